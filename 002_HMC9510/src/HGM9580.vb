''' <summary>
''' Supplies the HGM9580 controller's selectable-option lists in three languages to its Controller
''' base, and prints the module's configuration. Each list is an instance array whose positions
''' match the entries' numeric prefixes, so a stored setting indexes it directly. PrintConfig is the
''' shared entry point. It formats IndataConfig values into labelled lines in the language picked by
''' InitValue(1): 0 gives the simplified-Chinese text, 2 the traditional-Chinese text, and any other
''' value English. It writes those lines to a temporary file and opens a print preview. The
''' preview's BeginPrint, PrintPage and EndPrint handlers share a static reader, font and page
''' counter to read that file back in two columns per page.
''' </summary>
Public Class HGM9580
    Inherits Controller
    ''' <summary>
    ''' Backing store for ConName; it stays Nothing when the parameterless constructor is used and
    ''' nothing sets ConName afterwards.
    ''' </summary>
    Dim _ConName As String
    ''' <summary>
    ''' Body-text font, created in PrintConfig before the preview opens. pd_PrintPage uses its
    ''' height for both line spacing and the per-page line count, so it must exist before any page
    ''' is rendered.
    ''' </summary>
    Private Shared printFont As Drawing.Font
    ''' <summary>
    ''' Reader over the temporary listing file. pd_BeginPrint opens it, pd_PrintPage consumes it
    ''' line by line and pd_EndPrint closes it. It is shared so that the handlers of successive
    ''' pages keep one read position in the file.
    ''' </summary>
    Private Shared streamToPrint As IO.StreamReader
    ''' <summary>
    ''' One preview dialog serves every PrintConfig call; each call attaches a freshly built
    ''' PrintDocument to it before showing it.
    ''' </summary>
    Private Shared PrintPreviewDialog1 As New PrintPreviewDialog
    ''' <summary>
    ''' Header page counter. pd_BeginPrint resets it to 0 and each pd_PrintPage call increments it
    ''' before drawing, so the first page shows 1. pd_PrintPage also compares it with 2 to choose
    ''' the right-column offset.
    ''' </summary>
    Private Shared PageNum As Integer

    '----------------配置控制器-------------------
    Dim _Input_C() As String = { _
        "00 用户自定义", "01 保留", "02 报警静音", "03 报警复位", "04 保留", "05 灯测试", _
        "06 面板按键禁止", "07 保留", "08 保留", "09 保留", "10 保留", "11 保留", _
        "12 保留", "13 母排合闸状态输入", "14 母排带载禁止", "15 保留", "16 保留", "17 自动模式输入", _
        "18 自动模式禁止", "19 保留", "20 保留", "21 保留", "22 仪表模式", "23 保留", _
        "24 保留", "25 保留", "26 保留", "27 保留", "28 远程合闸(带载)", "29 保留", _
        "30 保留", "31 保留", "32 保留", "33 保留", "34 模拟手动按键", "35 保留", _
        "36 模拟自动按键", "37 保留", "38 模拟母排合闸按键", "39 模拟母排分闸按键", "40 保留", "41 保留", _
        "42 保留", "43 保留", "44 保留", "45 保留", "46 保留", "47 保留", "48 保留", "49 保留", "50 保留"}
    ''' <summary>
    ''' Traditional-Chinese counterpart of the simplified input-function list above, with 51 entries
    ''' numbered 00 to 50. All three input lists must keep the same length and order, because the
    ''' same stored number indexes whichever list the language setting picks.
    ''' </summary>
    Dim _Input_TW() As String = { _
        "00 用戶自定義", "01 保留", "02 報警靜音", "03 報警複位", "04 保留", "05 燈測試", _
        "06 面板按鍵禁止", "07 保留", "08 保留", "09 保留", "10 保留", "11 保留", _
        "12 保留", "13 母排合閘狀態輸入", "14 母排帶載禁止", "15 保留", "16 保留", "17 自動模式輸入", _
        "18 自動模式禁止", "19 保留", "20 保留", "21 保留", "22 儀錶模式", "23 保留", _
        "24 保留", "25 保留", "26 保留", "27 保留", "28 遠程合閘(帶載)", "29 保留", _
        "30 保留", "31 保留", "32 保留)", "33 保留", "34 模擬手動按鍵", "35 保留", _
        "36 模擬自動按鍵", "37 保留", "38 模擬母排合閘按鍵", "39 模擬母排分閘按鍵", "40 保留", "41 保留", _
        "42 保留", "43 保留", "44 保留", "45 保留", "46 保留", "47 保留", "48 保留", "49 保留", "50 保留"}
    ''' <summary>
    ''' English input-function names. Entry n carries the prefix n, so a stored input-function value
    ''' of 13 selects "13 Bus Closed Auxiliary".
    ''' </summary>
    Dim _Input_E() As String = { _
        "00 User Configured", "01 Reserved", "02 Alarm Mute", "03 Alarm Reset", "04 Reserved", "05 Lamp Test", _
        "06 Panel Lock", "07 Reserved", "08 Reserved", "09 Reserved", "10 Reserved", "11 Reserved", _
        "12 Reserved", "13 Bus Closed Auxiliary", "14 Bus Load Inhibit", "15 Reserved", "16 Reserved", "17 Auto Mode Lock", _
        "18 Auto Mode Inhibit", "19 Reserved", "20 Reserved", "21 Reserved", "22 Aux Instrument Mode", "23 Reserved", _
        "24 Reserved", "25 Reserved", "26 Reserved", "27 Reserved", "28 Remote Close On Load", "29 Reserved", _
        "30 Reserved", "31 Reserved", "32 Reserved", "33 Reserved", "34 Simulate Manual Button", "35 Reserved", _
        "36 Simulate Auto Button", "37 Reserved", "38 Simulate Bus Colse Button", "39 Simulate Bus Open Button", "40 Reserved", "41 Reserved", _
        "42 Reserved", "43 Reserved", "44 Reserved", "45 Reserved", "46 Reserved", "47 Reserved", "48 Reserved", "49 Reserved", "50 Reserved"}

    ''' <summary>
    ''' Output-function names in simplified Chinese, 240 entries numbered 000 to 239; the array
    ''' position equals the three-digit prefix. A stored value above 239 would fall outside every
    ''' output list.
    ''' </summary>
    Dim _Output_C() As String = { _
        "000 未使用", "001 保留", "002 保留", "003 保留", "004 保留", "005 保留", _
        "006 保留", "007 自定义组合输出1", "008 自定义组合输出2", "009 自定义组合输出3", "010 自定义组合输出4", "011 自定义组合输出5", _
        "012 自定义组合输出6", "013 保留", "014 保留", "015 保留", "016 保留", "017 保留", _
        "018 音响报警", "019 保留", "020 保留", "021 保留", "022 保留", "023 保留", _
        "024 保留", "025 保留", "026 遥控输出", "027 保留", "028 保留", "029 母排合闸输出", _
        "030 母排分闸输出", "031 保留", "032 保留", "033 保留", "034 保留", "035 保留", _
        "036 保留", "037 保留", "038 保留", "039 保留", "040 保留", "041 保留", _
        "042 保留", "043 保留", "044 母排1正常输出", "045 保留", "046 母排2正常输出", "047 正在同步", _
        "048 公共报警", "049 保留", "050 保留", "051 公共跳闸报警", "052 公共警告报警", "053 保留", _
        "054 电池电压过高", "055 电池电压过低", "056 保留", "057 保留", "058 保留", "059 保留", _
        "060 保留", "061 保留", "062 保留", "063 保留", "064 保留", "065 保留", _
        "066 保留", "067 保留", "068 保留", "069 输入口1有效", "070 输入口2有效", "071 输入口3有效", _
        "072 输入口4有效", "073 输入口5有效", "074 输入口6有效", "075 输入口7有效", "076 保留", "077 保留", _
        "078 保留", "079 保留", "080 保留", "081 保留", "082 保留", "083 保留", _
        "084 保留", "085 保留", "086 保留", "087 保留", "088 保留", "089 保留", _
        "090 保留", "091 保留", "092 保留", "093 保留", "094 保留", "095 保留", _
        "096 保留", "097 保留", "098 保留", "099 保留", "100 保留", "101 保留", _
        "102 保留", "103 保留", "104 保留", "105 保留", "106 保留", "107 保留", _
        "108 保留", "109 保留", "110 保留", "111 保留", "112 保留", "113 保留", _
        "114 保留", "115 保留", "116 保留", "117 保留", "118 保留", "119 保留", _
        "120 保留", "121 保留", "122 保留", "123 保留", "124 保留", "125 保留", _
        "126 保留", "127 保留", "128 保留", "129 保留", "130 保留", "131 保留", _
        "132 保留", "133 保留", "134 保留", "135 保留", "136 保留", "137 保留", _
        "138 保留", "139 保留", "140 保留", "141 保留", "142 保留", "143 保留", _
        "144 保留", "145 保留", "146 保留", "147 保留", "148 保留", "149 保留", _
        "150 保留", "151 保留", "152 保留", "153 保留", "154 保留", "155 保留", _
        "156 保留", "157 保留", "158 保留", "159 保留", "160 保留", "161 保留", _
        "162 保留", "163 保留", "164 保留", "165 保留", "166 保留", "167 保留", _
        "168 保留", "169 保留", "170 保留", "171 保留", "172 保留", "173 保留", _
        "174 保留", "175 保留", "176 保留", "177 保留", "178 保留", "179 保留", _
        "180 保留", "181 保留", "182 保留", "183 保留", "184 保留", "185 保留", _
        "186 保留", "187 保留", "188 保留", "189 保留", "190 保留", "191 保留", _
        "192 保留", "193 保留", "194 保留", "195 保留", "196 保留", "197 保留", _
        "198 保留", "199 保留", "200 保留", "201 保留", "202 保留", "203 保留", _
        "204 保留", "205 保留", "206 保留", "207 保留", "208 保留", "209 保留", _
        "210 保留", "211 保留", "212 保留", "213 保留", "214 保留", "215 保留", _
        "216 保留", "217 保留", "218 保留", "219 保留", "220 保留", "221 保留", _
        "222 保留", "223 保留", "224 保留", "225 保留", "226 保留", "227 保留", _
        "228 保留", "229 保留", "230 保留", "231 系统在手动模式", "232 保留", "233 系统在自动模式", _
        "234 母排带载指示", "235 保留", "236 保留", "237 保留", "238 保留", "239 保留"}
    ''' <summary>
    ''' Traditional-Chinese output-function list. Like the other two output lists it has 240 entries
    ''' in the same order, so one stored number maps to the same function in every language.
    ''' </summary>
    Dim _Output_TW() As String = { _
        "000 未使用", "001 保留", "002 保留", "003 保留", "004 保留", "005 保留", _
        "006 保留", "007 自定義組合輸出1", "008 自定義組合輸出2", "009 自定義組合輸出3", "010 自定義組合輸出4", "011 自定義組合輸出5", _
        "012 自定義組合輸出6", "013 保留", "014 保留", "015 保留", "016 保留", "017 保留", _
        "018 音響報警", "019 保留", "020 保留", "021 保留", "022 保留", "023 保留", _
        "024 保留", "025 保留", "026 遙控輸出", "027 保留", "028 保留", "029 母排合閘輸出", _
        "030 母排分閘輸出", "031 保留", "032 保留", "033 保留", "034 保留", "035 保留", _
        "036 保留", "037 保留", "038 保留", "039 保留", "040 保留", "041 保留", _
        "042 保留", "043 保留", "044 母排正常輸出", "045 保留", "046 市電正常輸出", "047 正在同步", _
        "048 公共報警", "049 保留", "050 保留", "051 公共跳閘報警", "052 公共警告報警", "053 保留", _
        "054 電池電壓過高", "055 電池電壓過低", "056 保留", "057 保留", "058 保留", "059 保留", _
        "060 保留", "061 保留", "062 保留", "063 保留", "064 保留", "065 保留", _
        "066 保留", "067 保留", "068 保留", "069 輸入口1有效", "070 輸入口2有效", "071 輸入口3有效", _
        "072 輸入口4有效", "073 輸入口5有效", "074 輸入口6有效", "075 輸入口7有效", "076 保留", "077 保留", _
        "078 保留", "079 保留", "080 保留", "081 保留", "082 保留", "083 保留", _
        "084 保留", "085 保留", "086 保留", "087 保留", "088 保留", "089 保留", _
        "090 保留", "091 保留", "092 保留", "093 保留", "094 保留", "095 保留", _
        "096 保留", "097 保留", "098 保留", "099 保留", "100 保留", "101 保留", _
        "102 保留", "103 保留", "104 保留", "105 保留", "106 保留", "107 保留", _
        "108 保留", "109 保留", "110 保留", "111 保留", "112 保留", "113 保留", _
        "114 保留", "115 保留", "116 保留", "117 保留", "118 保留", "119 保留", _
        "120 保留", "121 保留", "122 保留", "123 保留", "124 保留", "125 保留", _
        "126 保留", "127 保留", "128 保留", "129 保留", "130 保留", "131 保留", _
        "132 保留", "133 保留", "134 保留", "135 保留", "136 保留", "137 保留", _
        "138 保留", "139 保留", "140 保留", "141 保留", "142 保留", "143 保留", _
        "144 保留", "145 保留", "146 保留", "147 保留", "148 保留", "149 保留", _
        "150 保留", "151 保留", "152 保留", "153 保留", "154 保留", "155 保留", _
        "156 保留", "157 保留", "158 保留", "159 保留", "160 保留", "161 保留", _
        "162 保留", "163 保留", "164 保留", "165 保留", "166 保留", "167 保留", _
        "168 保留", "169 保留", "170 保留", "171 保留", "172 保留", "173 保留", _
        "174 保留", "175 保留", "176 保留", "177 保留", "178 保留", "179 保留", _
        "180 保留", "181 保留", "182 保留", "183 保留", "184 保留", "185 保留", _
        "186 保留", "187 保留", "188 保留", "189 保留", "190 保留", "191 保留", _
        "192 保留", "193 保留", "194 保留", "195 保留", "196 保留", "197 保留", _
        "198 保留", "199 保留", "200 保留", "201 保留", "202 保留", "203 保留", _
        "204 保留", "205 保留", "206 保留", "207 保留", "208 保留", "209 保留", _
        "210 保留", "211 保留", "212 保留", "213 保留", "214 保留", "215 保留", _
        "216 保留", "217 保留", "218 保留", "219 保留", "220 保留", "221 保留", _
        "222 保留", "223 保留", "224 保留", "225 保留", "226 保留", "227 保留", _
        "228 保留", "229 保留", "230 保留", "231 系統在手動模式", "232 保留", "233 系統在自動模式", _
        "234 母排帶載指示", "235 保留", "236 保留", "237 保留", "238 保留", "239 保留"}
    ''' <summary>
    ''' English output-function list. For example, a stored value of 29 selects "029 Close Bus
    ''' Output" and 234 selects "234 Bus Load".
    ''' </summary>
    Dim _Output_E() As String = { _
        "000 Not Used", "001 Reserved", "002 Reserved", "003 Reserved", "004 Reserved", "005 Reserved", _
        "006 Reserved", "007 Custom Combined 1", "008 Custom Combined 2", "009 Custom Combined 3", "010 Custom Combined 4", "011 Custom Combined 5", _
        "012 Custom Combined 6", "013 Reserved", "014 Reserved", "015 Reserved", "016 Reserved", "017 Reserved", _
        "018 Audible Alarm", "019 Reserved", "020 Reserved", "021 Reserved", "022 Reserved", "023 Reserved", _
        "024 Reserved", "025 Reserved", "026 Remote Control Output", "027 Reserved", "028 Reserved", "029 Close Bus Output", _
        "030 Open Bus Output", "031 Reserved", "032 Reserved", "033 Reserved", "034 Reserved", "035 Reserved", _
        "036 Reserved", "037 Reserved", "038 Reserved", "039 Reserved", "040 Reserved", "041 Reserved", _
        "042 Reserved", "043 Reserved", "044 Bus OK", "045 Reserved", "046 Mains Ok", "047 Synchronizing output", _
        "048 Common Alarm", "049 Reserved", "050 Reserved", "051 Common Trip", "052 Common Warning", "053 Reserved", _
        "054 Battery Over Voltage", "055 Battery Under Voltage", "056 Reserved", "057 Reserved", "058 Reserved", "059 Reserved", _
        "060 Reserved", "061 Reserved", "062 Reserved", "063 Reserved", "064 Reserved", "065 Reserved", _
        "066 Reserved", "067 Reserved", "068 Reserved", "069 Digital Input 1 Active", "070 Digital Input 2 Active", "071 Digital Input 3 Active", _
        "072 Digital Input 4 Active", "073 Digital Input 5 Active", "074 Digital Input 6 Active", "075 Digital Input 7 Active", "076 Reserved", "077 Reserved", _
        "078 Reserved", "079 Reserved", "080 Reserved", "081 Reserved", "082 Reserved", "083 Reserved", _
        "084 Reserved", "085 Reserved", "086 Reserved", "087 Reserved", "088 Reserved", "089 Reserved", _
        "090 Reserved", "091 Reserved", "092 Reserved", "093 Reserved", "094 Reserved", "095 Reserved", _
        "096 Reserved", "097 Reserved", "098 Reserved", "099 Reserved", "100 Reserved", "101 Reserved", _
        "102 Reserved", "103 Reserved", "104 Reserved", "105 Reserved", "106 Reserved", "107 Reserved", _
        "108 Reserved", "109 Reserved", "110 Reserved", "111 Reserved", "112 Reserved", "113 Reserved", _
        "114 Reserved", "115 Reserved", "116 Reserved", "117 Reserved", "118 Reserved", "119 Reserved", _
        "120 Reserved", "121 Reserved", "122 Reserved", "123 Reserved", "124 Reserved", "125 Reserved", _
        "126 Reserved", "127 Reserved", "128 Reserved", "129 Reserved", "130 Reserved", "131 Reserved", _
        "132 Reserved", "133 Reserved", "134 Reserved", "135 Reserved", "136 Reserved", "137 Reserved", _
        "138 Reserved", "139 Reserved", "140 Reserved", "141 Reserved", "142 Reserved", "143 Reserved", _
        "144 Reserved", "145 Reserved", "146 Reserved", "147 Reserved", "148 Reserved", "149 Reserved", _
        "150 Reserved", "151 Reserved", "152 Reserved", "153 Reserved", "154 Reserved", "155 Reserved", _
        "156 Reserved", "157 Reserved", "158 Reserved", "159 Reserved", "160 Reserved", "161 Reserved", _
        "162 Reserved", "163 Reserved", "164 Reserved", "165 Reserved", "166 Reserved", "167 Reserved", _
        "168 Reserved", "169 Reserved", "170 Reserved", "171 Reserved", "172 Reserved", "173 Reserved", _
        "174 Reserved", "175 Reserved", "176 Reserved", "177 Reserved", "178 Reserved", "179 Reserved", _
        "180 Reserved", "181 Reserved", "182 Reserved", "183 Reserved", "184 Reserved", "185 Reserved", _
        "186 Reserved", "187 Reserved", "188 Reserved", "189 Reserved", "190 Reserved", "191 Reserved", _
        "192 Reserved", "193 Reserved", "194 Reserved", "195 Reserved", "196 Reserved", "197 Reserved", _
        "198 Reserved", "199 Reserved", "200 Reserved", "201 Reserved", "202 Reserved", "203 Reserved", _
        "204 Reserved", "205 Reserved", "206 Reserved", "207 Reserved", "208 Reserved", "209 Reserved", _
        "210 Reserved", "211 Reserved", "212 Reserved", "213 Reserved", "214 Reserved", "215 Reserved", _
        "216 Reserved", "217 Reserved", "218 Reserved", "219 Reserved", "220 Reserved", "221 Reserved", _
        "222 Reserved", "223 Reserved", "224 Reserved", "225 Reserved", "226 Reserved", "227 Reserved", _
        "228 Reserved", "229 Reserved", "230 Reserved", "231 Manual Mode", "232 Reserved", "233 Auto Mode", _
        "234 Bus Load", "235 Reserved", "236 Reserved", "237 Reserved", "238 Reserved", "239 Reserved"}

    ''' <summary>
    ''' Eight breaker-state texts: four for the closing sequence, then four for the opening
    ''' sequence. A state number 0 to 7 indexes them directly.
    ''' </summary>
    Dim _ATSState_C() As String = { _
        "等待合闸", "合闸延时", "等待合闸输入", "已合闸", "等待分闸", "分闸延时", "等待分闸输入", "已分闸"}
    ''' <summary>
    ''' Traditional-Chinese breaker states, in the same order and count (8) as the simplified list.
    ''' </summary>
    Dim _ATSState_TW() As String = { _
        "等待合閘", "合閘延時", "等待合閘輸入", "已合閘", "等待分閘", "分閘延時", "等待分閘輸入", "已分閘"}
    ''' <summary>
    ''' English breaker states. Index 3 is "Closed" and index 7 is "Opened", matching positions 3
    ''' and 7 of the Chinese lists.
    ''' </summary>
    Dim _ATSState_E() As String = { _
        "Wait Close", "Close Delay", "Wait Close Input", "Closed", "Wait Opening", "Opening Delay", "Wait Opening Input", "Opened"}

    '---------------基础模拟量设置
    'Pressure
    Dim _Pressure_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO 10Bar", "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    ''' <summary>
    ''' Traditional-Chinese pressure-sensor curve choices. Each pressure list has 16 entries
    ''' numbered 00 to 15, where 00 means the input is unused and 01 and 02 are user-defined curves.
    ''' </summary>
    Dim _Pressure_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO 10Bar", "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    ''' <summary>
    ''' English pressure-sensor curve choices, parallel entry for entry with the two Chinese
    ''' pressure lists.
    ''' </summary>
    Dim _Pressure_E() As String = {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO 10Bar", "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", "10 Reserved", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Temperature-sensor curve choices. They mirror the pressure lists except that position 10 is
    ''' PT100 instead of a reserved slot, so the two kinds of list cannot be swapped.
    ''' </summary>
    Dim _Temperature_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 PT100", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    ''' <summary>
    ''' Traditional-Chinese temperature curve choices, 16 entries with PT100 at index 10.
    ''' </summary>
    Dim _Temperature_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 PT100", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    ''' <summary>
    ''' English temperature curve choices, 16 entries numbered 00 to 15.
    ''' </summary>
    Dim _Temperature_E() As String = {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 PT100", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Creates an instance with no name; ConName returns Nothing until it is set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Creates an instance whose ConName starts as the given string.
    ''' </summary>
    Public Sub New(ByVal strName As String)
        _ConName = strName
    End Sub

    ''' <summary>
    ''' Read-write controller name, kept in _ConName and overriding the Controller base member.
    ''' </summary>
    Public Overrides Property ConName As String
        Get
            Return _ConName
        End Get
        Set(ByVal value As String)
            _ConName = value
        End Set
    End Property
    ''' <summary>
    ''' Each list property returns the field's array itself rather than a copy, so a caller that
    ''' writes into the array changes the list for this instance.
    ''' </summary>
    Public Overrides ReadOnly Property Input_C As String()
        Get
            Return _Input_C
        End Get
    End Property

    ''' <summary>
    ''' Returns the traditional-Chinese input list of this instance.
    ''' </summary>
    Public Overrides ReadOnly Property Input_TW As String()
        Get
            Return _Input_TW
        End Get
    End Property

    ''' <summary>
    ''' Returns the English input list of this instance.
    ''' </summary>
    Public Overrides ReadOnly Property Input_E As String()
        Get
            Return _Input_E
        End Get
    End Property


    ''' <summary>
    ''' Returns the simplified-Chinese output list. PrintConfig indexes an Output_* list with stored
    ''' output-function values.
    ''' </summary>
    Public Overrides ReadOnly Property Output_C As String()
        Get
            Return _Output_C
        End Get
    End Property

    Public Overrides ReadOnly Property Output_TW As String()
        Get
            Return _Output_TW
        End Get
    End Property

    ''' <summary>
    ''' Returns the English output list.
    ''' </summary>
    Public Overrides ReadOnly Property Output_E As String()
        Get
            Return _Output_E
        End Get
    End Property

    ''' <summary>
    ''' Returns the simplified-Chinese breaker-state texts, indexed by state number 0 to 7.
    ''' </summary>
    Public Overrides ReadOnly Property ATSState_C As String()
        Get
            Return _ATSState_C
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_TW As String()
        Get
            Return _ATSState_TW
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_E As String()
        Get
            Return _ATSState_E
        End Get
    End Property

    '模拟量模拟量模拟量模拟量

    Public Overrides ReadOnly Property Pressure_C As String()
        Get
            Return _Pressure_C
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_TW As String()
        Get
            Return _Pressure_TW
        End Get
    End Property

    ''' <summary>
    ''' Returns the English pressure-curve list.
    ''' </summary>
    Public Overrides ReadOnly Property Pressure_E As String()
        Get
            Return _Pressure_E
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_C As String()
        Get
            Return _Temperature_C
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_TW As String()
        Get
            Return _Temperature_TW
        End Get
    End Property



    ''' <summary>
    ''' Returns the English temperature-curve list.
    ''' </summary>
    Public Overrides ReadOnly Property Temperature_E As String()
        Get
            Return _Temperature_E
        End Get
    End Property


    ''' <summary>
    ''' Builds a plain-text configuration listing in the current language, writes it to the
    ''' temporary file and then shows a maximised print preview of it. If building or writing the
    ''' listing fails, it closes the file, shows the print-error message and returns without opening
    ''' the preview.
    ''' </summary>
    Public Shared Sub PrintConfig()
        ' i walks the parameter indices in the section loops and later the buffer slots; ii is the
        ' index of the last buffer slot filled.
        Dim i, fileNum, ii As Integer
        Dim strLine As String
        ' Line buffer with 501 slots (0 to 500). Slots never filled stay Nothing, and the write
        ' loop skips them.
        Dim tempString(500) As String

        i = 0
        strLine = ""

        Try
            ' Takes an unused VB file number, so the legacy FileOpen, Print and FileClose calls
            ' can address the file.
            fileNum = FreeFile()
            ' Output mode creates or truncates the temporary file, so each run starts from an
            ' empty listing. pd_BeginPrint reads back this same path.
            FileOpen(fileNum, Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", OpenMode.Output)
            ReadWriteFlag = False
            fr.Enabled = False
            fr.Enabled = True

            ' Slot 0 holds the first section header; every later entry increments ii before
            ' writing, so ii always points at the last slot written.
            ii = 0
            ' Every section header and choice list follows one pattern: InitValue(1) = 0 gives
            ' simplified text, 2 gives traditional text, and anything else gives English.
            If InitValue(1) = 0 Then
                tempString(ii) = "------------电池电压------------"
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = "------------電池電壓------------"
            Else
                tempString(ii) = "------------Battery Voltage------------"
            End If

            ii = ii + 1
            ' Removes "(V)" from the name and labels the raw value in tenths of a volt, so a
            ' stored 240 prints as "(0.1V)=240", which reads as 24.0 V.
            tempString(ii) = Replace(GetName(59), "(V)", "") & "(0.1V)=" & IndataConfig(59)
            ii = ii + 1
            ' Parameters 64 and 60 are on/off switches. EnableLanguage prints the enabled word
            ' only for the value 1; any other value prints the disabled word.
            tempString(ii) = GetName(64) & "=" & EnableLanguage(IndataConfig(64))
            ii = ii + 1
            tempString(ii) = GetName(65) & "=" & IndataConfig(65)
            ii = ii + 1
            tempString(ii) = GetName(66) & "=" & IndataConfig(66)
            ii = ii + 1
            tempString(ii) = GetName(67) & "=" & IndataConfig(67)

            ii = ii + 1
            tempString(ii) = GetName(60) & "=" & EnableLanguage(IndataConfig(60))
            ii = ii + 1
            tempString(ii) = GetName(61) & "=" & IndataConfig(61)
            ii = ii + 1
            tempString(ii) = GetName(62) & "=" & IndataConfig(62)
            ii = ii + 1
            tempString(ii) = GetName(63) & "=" & IndataConfig(63)
            ii = ii + 1
            ' Blank separators are stored as empty strings, not left as Nothing, so the write loop
            ' still emits them as empty lines.
            tempString(ii) = ""

            ii = ii + 1
            If InitValue(1) = 0 Then
                tempString(ii) = "------------母排设置------------"
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = "------------母排設置------------"
            Else
                tempString(ii) = "------------Bus------------"
            End If

            ' Scans parameters 86 to 124, but only 86, 92, 93 and 94 produce lines. Every other
            ' index jumps to nextjs, which bypasses the append.
            For i = 86 To 124
                Select Case (i)
                    Case 92
                        ' Parameter 92 is an on/off switch, printed through EnableLanguage.
                        strLine = GetName(i) & " =" & EnableLanguage(IndataConfig(i))

                    Case 86
                        If InitValue(1) = 0 Then
                            ' Parameter 86 is printed as text from the ParaSet MainsType list of
                            ' the current language, indexed by the stored value.
                            strLine = GetName(i) & " =" & ParaSet.MainsType_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then
                            strLine = GetName(i) & " =" & ParaSet.MainsType_TW(IndataConfig(i))
                        Else
                            strLine = GetName(i) & " =" & ParaSet.MainsType_E(IndataConfig(i))
                        End If

                    Case 93, 94
                        If InitValue(1) = 0 Then
                            ' For 93 and 94, the Chinese names have the substring 发电 (or 發電 in the
                            ' traditional branch) replaced with 母排 before printing. English names
                            ' are printed unchanged, and that branch writes "=" without the
                            ' leading space the Chinese branches use.
                            strLine = Replace(GetName(i), "发电", "母排") & " =" & IndataConfig(i)
                        ElseIf InitValue(1) = 2 Then
                            strLine = Replace(GetName(i), "發電", "母排") & " =" & IndataConfig(i)
                        Else
                            strLine = GetName(i) & "=" & IndataConfig(i)
                        End If

                    ' Indices 87 to 91 and the Case Else range skip to the label just before Next.
                    ' This keeps strLine from the previous index from being appended again.
                    Case 87 To 91
                        GoTo nextjs

                    Case Else
                        GoTo nextjs
                End Select

                ' Reached only by the four printed cases, so ii advances exactly once per printed
                ' parameter.
                ii = ii + 1
                tempString(ii) = strLine
nextjs:
            Next
            ii = ii + 1
            tempString(ii) = ""

            ii = ii + 1
            If InitValue(1) = 0 Then
                tempString(ii) = "------------开关设置------------"
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = "------------開關設置------------"
            Else
                tempString(ii) = "------------Switch------------"
            End If

            'PICKUP
            ii = ii + 1
            ' Parameters 145 and 146 have "(s)" relabelled as "(0.1s)", so a stored 50 prints as
            ' 50 and reads as 5.0 s.
            tempString(ii) = Replace(GetName(145), "(s)", "(0.1s)") & "=" & IndataConfig(145)
            ii = ii + 1
            tempString(ii) = Replace(GetName(146), "(s)", "(0.1s)") & "=" & IndataConfig(146)

            ii = ii + 1
            tempString(ii) = ""

            '数字量输入
            ii = ii + 1
            If InitValue(1) = 0 Then
                tempString(ii) = "------------开关量输入口设置------------"
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = "------------開關量輸入口設置------------"
            Else
                tempString(ii) = "------------Digital Inputs------------"
            End If
            ' Digital inputs occupy 15 consecutive parameters each, starting at 514, 529, 544,
            ' 559, 574, 589 and 604 (seven inputs). Only the first four parameters of each block
            ' are printed, and indices 619 to 633 fall to Case Else and are skipped.
            For i = 514 To 633
                Select Case (i)
                    ' Block offset 0 is the input function, looked up in ConfigControl's Input
                    ' list. For example, input 3 starts at 514 + 2 × 15 = 544, so its function is
                    ' parameter 544.
                    Case 514, 529, 544, 559, 574, 589, 604
                        If InitValue(1) = 0 Then
                            strLine = GetName(i) & "=" & ConfigControl.Input_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then
                            strLine = GetName(i) & "=" & ConfigControl.Input_TW(IndataConfig(i))
                        Else
                            strLine = GetName(i) & "=" & ConfigControl.Input_E(IndataConfig(i))
                        End If

                    ' Offset 1 of each input block is printed from the ParaSet InputAv list.
                    Case 515, 530, 545, 560, 575, 590, 605
                        If InitValue(1) = 0 Then
                            strLine = GetName(i) & "=" & ParaSet.InputAv_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then
                            strLine = GetName(i) & "=" & ParaSet.InputAv_TW(IndataConfig(i))
                        Else
                            strLine = GetName(i) & "=" & ParaSet.InputAv_E(IndataConfig(i))
                        End If

                    ' Offset 2 of each input block is printed from the ParaSet InputRanage list.
                    Case 516, 531, 546, 561, 576, 591, 606
                        If InitValue(1) = 0 Then
                            strLine = GetName(i) & "=" & ParaSet.InputRanage_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then
                            strLine = GetName(i) & "=" & ParaSet.InputRanage_TW(IndataConfig(i))
                        Else
                            strLine = GetName(i) & "=" & ParaSet.InputRanage_E(IndataConfig(i))
                        End If

                    ' Offset 3 of each input block is printed from the ParaSet Action list, the
                    ' same list used later for parameter 1036.
                    Case 517, 532, 547, 562, 577, 592, 607
                        If InitValue(1) = 0 Then
                            strLine = GetName(i) & "=" & ParaSet.Action_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then
                            strLine = GetName(i) & "=" & ParaSet.Action_TW(IndataConfig(i))
                        Else
                            strLine = GetName(i) & "=" & ParaSet.Action_E(IndataConfig(i))
                        End If

                    ' Offsets 4 to 14 of the first six input blocks are skipped. The seventh
                    ' block's offsets 608 to 618 reach Case Else and are skipped the same way.
                    Case 518 To 528, 533 To 543, 548 To 558, 563 To 573, 578 To 588, 593 To 603
                        GoTo nextinput
                    Case Else
                        GoTo nextinput
                End Select
                ii = ii + 1
                tempString(ii) = strLine
nextinput:
            Next

            'OUTPUT
            ii = ii + 1
            tempString(ii) = ""
            ii = ii + 1
            If InitValue(1) = 0 Then
                tempString(ii) = "------------继电器输出口设置------------"
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = "------------繼電器輸出口設置------------"
            Else
                tempString(ii) = "------------Relay Outputs------------"
            End If
            ' Relay-output parameters run 709 to 894. Only 709 to 724 and 759 to 794 are printed;
            ' 725 to 758 and 795 to 894 are skipped.
            For i = 709 To 894
                Select Case (i) 'Output_E配置
                    ' In the first group, odd indices 709 to 723 (eight relays) take their text
                    ' from the ParaSet OutputAv list.
                    Case 709, 711, 713, 715, 717, 719, 721, 723
                        If InitValue(1) = 0 Then
                            strLine = GetName(i) & "=" & ParaSet.OutputAv_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then
                            strLine = GetName(i) & "=" & ParaSet.OutputAv_TW(IndataConfig(i))
                        Else
                            strLine = GetName(i) & "=" & ParaSet.OutputAv_E(IndataConfig(i))
                        End If

                    ' Every even index in both printed ranges (8 + 18 = 26 of them) is an output
                    ' function, looked up in ConfigControl's Output list. For example, a stored
                    ' value of 29 prints the close-bus entry.
                    Case 710, 712, 714, 716, 718, 720, 722, 724, 760, 762, 764, 766, 768, 770, 772, 774, 776, 778, 780, 782, 784, 786, 788, 790, 792, 794
                        If InitValue(1) = 0 Then
                            strLine = GetName(i) & "=" & ConfigControl.Output_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then
                            strLine = GetName(i) & "=" & ConfigControl.Output_TW(IndataConfig(i))
                        Else
                            strLine = GetName(i) & "=" & ConfigControl.Output_E(IndataConfig(i))
                        End If
                    ' The odd indices of the second range, 759 to 793 (18 of them), use the
                    ' ParaSet Av list instead of OutputAv.
                    Case 759, 761, 763, 765, 767, 769, 771, 773, 775, 777, 779, 781, 783, 785, 787, 789, 791, 793
                        If InitValue(1) = 0 Then
                            strLine = GetName(i) & "=" & ParaSet.Av_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then
                            strLine = GetName(i) & "=" & ParaSet.Av_TW(IndataConfig(i))
                        Else
                            strLine = GetName(i) & "=" & ParaSet.Av_E(IndataConfig(i))
                        End If

                    ' These skips, like the Case Else below, jump past the append so no stale
                    ' strLine is written.
                    Case 725 To 758
                        GoTo nextoutput

                    Case Else
                        GoTo nextoutput
                End Select
                ii = ii + 1
                tempString(ii) = strLine
nextoutput:
            Next
            '-------------------------------------------------------------

            '模块配置
            ii = ii + 1
            tempString(ii) = ""
            ii = ii + 1
            If InitValue(1) = 0 Then
                tempString(ii) = "------------模块配置------------"
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = "------------模塊配置------------"
            Else
                tempString(ii) = "------------Module Settings------------"
            End If


            ii = ii + 1
            If InitValue(1) = 0 Then
                ' Parameter 152 is printed from the ParaSet ShangDianModule list of the current
                ' language.
                tempString(ii) = GetName(152) & "=" & ParaSet.ShangDianModule_C(IndataConfig(152))
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = GetName(152) & "=" & ParaSet.ShangDianModule_TW(IndataConfig(152))
            Else
                tempString(ii) = GetName(152) & "=" & ParaSet.ShangDianModule_E(IndataConfig(152))
            End If

            ii = ii + 1
            ' Parameters 153, 155 and 161 are printed as raw numbers with no unit added.
            tempString(ii) = GetName(153) & "=" & IndataConfig(153)

            ii = ii + 1
            If InitValue(1) = 0 Then
                ' Parameter 154 is printed as text from the ParaSet Language list, indexed by its
                ' stored value.
                tempString(ii) = GetName(154) & "=" & ParaSet.Language_C(IndataConfig(154))
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = GetName(154) & "=" & ParaSet.Language_TW(IndataConfig(154))
            Else
                tempString(ii) = GetName(154) & "=" & ParaSet.Language_E(IndataConfig(154))
            End If

            ii = ii + 1
            tempString(ii) = GetName(155) & "=" & IndataConfig(155)

            ii = ii + 1
            tempString(ii) = GetName(161) & "=" & IndataConfig(161)

            ii = ii + 1
            tempString(ii) = ""

            '----------------------------------------------------------------

            ii = ii + 1
            If InitValue(1) = 0 Then
                tempString(ii) = "------------同步设置------------"
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = "------------同步設置------------"
            Else
                tempString(ii) = "------------Sync------------"
            End If

            ii = ii + 1
            ' The sync section mostly prints raw values; where a unit is known, it is added to the
            ' label rather than scaled into the value.
            tempString(ii) = GetName(991) & "=" & IndataConfig(991)

            ii = ii + 1
            tempString(ii) = GetName(992) & "=" & IndataConfig(992)

            ii = ii + 1
            ' 993 and 994 are labelled in tenths of a hertz, so a stored 2 reads as 0.2 Hz.
            tempString(ii) = GetName(993) & "(0.1Hz)=" & IndataConfig(993)

            '频率差
            ii = ii + 1
            tempString(ii) = GetName(994) & "(0.1Hz)=" & IndataConfig(994)

            ii = ii + 1
            tempString(ii) = GetName(995) & "=" & IndataConfig(995)

            ii = ii + 1
            ' Parameter 1035 is labelled in tenths of a second.
            tempString(ii) = GetName(1035) & "(0.1s)=" & IndataConfig(1035)

            ii = ii + 1
            If InitValue(1) = 0 Then
                ' Parameter 1036 uses the same Action list as offset 3 of each input block.
                tempString(ii) = GetName(1036) & "=" & ParaSet.Action_C(IndataConfig(1036))
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = GetName(1036) & "=" & ParaSet.Action_TW(IndataConfig(1036))
            Else
                tempString(ii) = GetName(1036) & "=" & ParaSet.Action_E(IndataConfig(1036))
            End If

            ii = ii + 1
            tempString(ii) = GetName(1040) & "=" & IndataConfig(1040)

            ii = ii + 1
            ' The baud-rate text comes from a single ParaSet MSCBaudRate list, with no
            ' per-language variant.
            tempString(ii) = GetName(1049) & "=" & ParaSet.MSCBaudRate(IndataConfig(1049))

            ' Parameter 1041 is mapped inline: 0 gives none, 1 gives warn and 2 gives trip. Any
            ' other value still advances ii but leaves that slot Nothing, so no line appears for
            ' it.
            If InitValue(1) = 0 Then
                ii = ii + 1
                Select Case (IndataConfig(1041))
                    Case 0
                        tempString(ii) = GetName(1041) & "=无"
                    Case 1
                        tempString(ii) = GetName(1041) & "=警告"
                    Case 2
                        tempString(ii) = GetName(1041) & "=跳闸"
                End Select
            ElseIf InitValue(1) = 2 Then
                ii = ii + 1
                Select Case (IndataConfig(1041))
                    Case 0
                        tempString(ii) = GetName(1041) & "=無"
                    Case 1
                        tempString(ii) = GetName(1041) & "=警告"
                    Case 2
                        tempString(ii) = GetName(1041) & "=跳閘"
                End Select
            Else
                ii = ii + 1
                Select Case (IndataConfig(1041))
                    Case 0
                        tempString(ii) = GetName(1041) & "=None"
                    Case 1
                        tempString(ii) = GetName(1041) & "=Warn"
                    Case 2
                        tempString(ii) = GetName(1041) & "=Trip"
                End Select
            End If

            '---------- 同步校准 --------------------

            ii = ii + 1
            tempString(ii) = ""

            ii = ii + 1
            If InitValue(1) = 0 Then
                tempString(ii) = "------------同步校准------------"
            ElseIf InitValue(1) = 2 Then
                tempString(ii) = "------------同步校準------------"
            Else
                tempString(ii) = "------------Sync Calibration------------"
            End If

            ii = ii + 1
            tempString(ii) = GetName(1050) & "=" & IndataConfig(1050)

            ii = ii + 1
            ' Parameter 996 is labelled in hundredths of a hertz ("0.10Hz").
            tempString(ii) = GetName(996) & "(0.10Hz)=" & IndataConfig(996)

            ii = ii + 1
            ' Parameters 1009, 1010, 1001 and 1002 are printed with a percent sign after the raw
            ' value.
            tempString(ii) = GetName(1009) & "=" & IndataConfig(1009) & "%"

            ii = ii + 1
            tempString(ii) = GetName(1010) & "=" & IndataConfig(1010) & "%"

            ii = ii + 1
            tempString(ii) = GetName(1001) & "=" & IndataConfig(1001) & "%"

            ii = ii + 1
            tempString(ii) = GetName(1002) & "=" & IndataConfig(1002) & "%"
            '-----------------------------------------------


            For i = 0 To tempString.GetUpperBound(0)
                ' Unused slots are skipped, but empty-string separators still print as blank
                ' lines.
                If tempString(i) Is Nothing Then Continue For

                ' Only slot 500 is written without a trailing CRLF. A shorter listing therefore
                ' ends with a line break after its last real line.
                If i = tempString.GetUpperBound(0) Then
                    Print(fileNum, tempString(i))
                Else
                    Print(fileNum, tempString(i) & vbCrLf)
                End If
            Next i

            ' The file is closed before the preview starts, so the reader in pd_BeginPrint can
            ' open it and sees the complete listing.
            FileClose(fileNum)
        Catch ex As Exception
            ' Closes the file opened above before reporting the error; the Return keeps the
            ' preview from showing a partial or missing listing.
            FileClose(fileNum)
            MsgBox(Common.Info(ParaSet.info_Text.打印发生错误))
            Return
        End Try


        '------------------------------------------
        Try
            ' Created before the handlers run, because pd_PrintPage divides the page height by
            ' this font's height.
            printFont = New Drawing.Font("Arial", 10)

            ' A new document is built on every call, so each handler is attached once per document
            ' and nothing carries over from earlier runs.
            Dim pd As New Drawing.Printing.PrintDocument
            AddHandler pd.BeginPrint, AddressOf HGM9580.pd_BeginPrint
            AddHandler pd.EndPrint, AddressOf HGM9580.pd_EndPrint
            AddHandler pd.PrintPage, AddressOf HGM9580.pd_PrintPage

            ' Showing the preview renders the document, which raises BeginPrint, then PrintPage
            ' until HasMorePages is False, then EndPrint. Printing from the dialog repeats that
            ' cycle for the printer, reopening the file and restarting the page count.
            PrintPreviewDialog1.Document = pd
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1

            PrintPreviewDialog1.WindowState = Windows.Forms.FormWindowState.Maximized
            ' ShowDialog blocks until the user closes the preview, so the stream is only touched
            ' again after all rendering has finished.
            PrintPreviewDialog1.ShowDialog()
            ' The reader is closed here as well as in pd_EndPrint, so the file is released once
            ' the dialog is gone.
            streamToPrint.Close()
        Catch ex As Exception
            ' The reader may still be Nothing if the failure happened before pd_BeginPrint ran, so
            ' it is checked before being closed.
            If streamToPrint IsNot Nothing Then streamToPrint.Close()
            MsgBox(Common.Info(ParaSet.info_Text.打印发生错误))
        End Try

    End Sub

    '7. 单片机使能/不使能设置
    Public Shared Function EnableLanguage(ByVal setting As UInt16) As String
        ' Turns an on/off setting into text in the current language. Only 1 counts as enabled, so
        ' 0, 2 and every other value return the disabled word.
        If InitValue(1) = 0 Then
            If setting = 1 Then
                Return "使能"
            Else
                Return "不使能"
            End If
        ElseIf InitValue(1) = 2 Then
            ' The traditional-Chinese branch returns the same two words as the simplified branch.
            If setting = 1 Then
                Return "使能"
            Else
                Return "不使能"
            End If
        Else
            ' English fallback for any InitValue(1) other than 0 or 2.
            If setting = 1 Then
                Return "Enable"
            Else
                Return "Disable"
            End If
        End If
    End Function
    ''' <summary>
    ''' Draws one page: a title, a page number and up to CountLine listing lines, split into a left
    ''' column and a right column. It sets HasMorePages from whether the reader still has unread
    ''' data.
    ''' </summary>
    Private Shared Sub pd_PrintPage(ByVal sender As Object, ByVal ev As Printing.PrintPageEventArgs)
        Dim CountLine As Integer = 0
        Dim yPos As Single = 0
        ' Both margins are moved 50 units up and left of the margin bounds (hundredths of an inch
        ' in the default page unit), so text starts beyond the printer's margin box.
        Dim leftMargin As Single = ev.MarginBounds.Left - 50
        Dim topMargin As Single = ev.MarginBounds.Top - 50
        Dim count As Integer = 0
        Dim Line As String = Nothing
        ' Lines that fit the margin height, plus 7, per column, doubled for two columns. For
        ' example, a 900-unit height and a 16-unit font height give CInt(56.25) = 56, then 56 + 7
        ' = 63 lines per column and 126 per page.
        CountLine = 2 * (CInt(ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)) + 7)
        ' Incremented before the header is drawn, so the number shown is this page's number.
        PageNum += 1
        If InitValue(1) = 0 Then
            ' The title sits at y = 10 and the page number at x = width − 100, y = 30, both above
            ' topMargin, so the listing lines do not overlap them.
            ev.Graphics.DrawString("HGM9580模块配置清单", New Drawing.Font("Arial", 14), _
                Brushes.Black, leftMargin, 10, New StringFormat())
            ev.Graphics.DrawString("第" & PageNum & "页", New Drawing.Font("Arial", 10), _
                Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())
            ' Reads until the page's line quota is used or the file ends. count is both the number
            ' of lines drawn and the row position.
            While (count < CountLine)
                Line = streamToPrint.ReadLine()
                If Not Line Is Nothing Then
                    ' The first half of the quota fills the left column. Row n is placed at
                    ' topMargin + n × font height.
                    If count < CountLine / 2 Then
                        yPos = topMargin + (count * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
                    Else
                        ' The second half restarts at the top row. Its x offset is 400 on page 2
                        ' and 300 on every other page.
                        If PageNum = 2 Then
                            yPos = CSng(topMargin + ((count - (CountLine / 2)) * printFont.GetHeight(ev.Graphics)))
                            ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin + 400, yPos, New StringFormat())
                        Else
                            yPos = CSng(topMargin + ((count - (CountLine / 2)) * printFont.GetHeight(ev.Graphics)))
                            ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin + 300, yPos, New StringFormat())
                        End If
                    End If
                Else
                    ' ReadLine returns Nothing at end of file, which ends this page early.
                    Exit While
                End If
                count += 1
            End While

        ElseIf InitValue(1) = 2 Then
            ev.Graphics.DrawString("HGM9580模塊配置清單", New Drawing.Font("Arial", 14), _
                Brushes.Black, leftMargin, 10, New StringFormat())
            ev.Graphics.DrawString("第" & PageNum & "頁", New Drawing.Font("Arial", 10), _
                Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())
            While (count < CountLine)
                Line = streamToPrint.ReadLine()
                If Not Line Is Nothing Then
                    If count < CountLine / 2 Then
                        yPos = topMargin + (count * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
                    Else
                        If PageNum = 2 Then
                            yPos = CSng(topMargin + ((count - (CountLine / 2)) * printFont.GetHeight(ev.Graphics)))
                            ' Same column layout as the simplified branch: 400 on page 2, 300
                            ' elsewhere.
                            ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin + 400, yPos, New StringFormat())
                        Else
                            yPos = CSng(topMargin + ((count - (CountLine / 2)) * printFont.GetHeight(ev.Graphics)))
                            ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin + 300, yPos, New StringFormat())
                        End If
                    End If
                Else
                    Exit While
                End If
                count += 1
            End While
        Else
            ev.Graphics.DrawString("HGM9580 Configuration", New Drawing.Font("Arial", 14), _
                Brushes.Black, leftMargin, 10, New StringFormat())
            ev.Graphics.DrawString("Page " & PageNum, New Drawing.Font("Arial", 10), _
                Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())
            While (count < CountLine)
                Line = streamToPrint.ReadLine()
                If Not Line Is Nothing Then
                    If count < CountLine / 2 Then
                        yPos = topMargin + (count * printFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
                    Else
                        If PageNum = 2 Then
                            yPos = CSng(topMargin + ((count - (CountLine / 2)) * printFont.GetHeight(ev.Graphics)))
                            ' The English branch shifts the right column by 480 on page 2 instead
                            ' of 400; other pages use 300.
                            ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin + 480, yPos, New StringFormat())
                        Else
                            yPos = CSng(topMargin + ((count - (CountLine / 2)) * printFont.GetHeight(ev.Graphics)))
                            ev.Graphics.DrawString(Line, printFont, Brushes.Black, leftMargin + 300, yPos, New StringFormat())
                        End If
                    End If
                Else
                    Exit While
                End If
                count += 1
            End While
        End If
        ' Another page is requested only while unread data remains. A listing that ends exactly at
        ' a page's quota produces no empty extra page.
        If Not streamToPrint.EndOfStream Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
    End Sub

    Private Shared Sub pd_BeginPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs)
        PageNum = 0
        ' Both Chinese languages are decoded in the system ANSI code page that Print wrote them in,
        ' and English in StreamReader's default UTF-8. The path must stay identical to the one
        ' PrintConfig writes.
        If InitValue(1) = 0 Then
            streamToPrint = New IO.StreamReader _
            (Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.Default)
        ElseIf InitValue(1) = 2 Then
            streamToPrint = New IO.StreamReader _
            (Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.Default)
        Else
            streamToPrint = New IO.StreamReader _
            (Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm")
        End If

    End Sub

    ''' <summary>
    ''' Releases the file after each render. The completion message appears only when the output
    ''' went to a printer and the job was not cancelled, so rendering the preview shows nothing.
    ''' </summary>
    Private Shared Sub pd_EndPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs)
        streamToPrint.Close()
        If ev.PrintAction = Printing.PrintAction.PrintToPrinter AndAlso Not ev.Cancel Then
            MsgBox(Common.Info(ParaSet.info_Text.打印完毕), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
        End If
    End Sub

End Class
