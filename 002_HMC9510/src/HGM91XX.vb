''' <summary>
''' Supplies a Controller with label tables in simplified Chinese (_C), traditional Chinese (_TW)
''' and English (_E) for digital inputs, outputs, ATS states and sensor curves, and prints a
''' configuration listing. The input and output getters first rewrite their mains-related entries
''' from the last two characters of the controller name, then return the stored array itself. The
''' shared PrintConfig formats the values in IndataConfig with names from GetName, in the language
''' chosen by InitValue(1), and writes them to a file in the startup folder. It then opens a print
''' preview whose BeginPrint, PrintPage and EndPrint handlers reopen, draw and close that file
''' through shared fields.
''' </summary>
Public Class HGM91XX
    Inherits Controller

    ''' <summary>
    ''' With this constructor _ConName starts as Nothing. Every Input and Output getter calls
    ''' EndsWith on it, so ConName must be assigned before any of them is read, or the read throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
    End Sub

    '控制器自定义的构造函数
    Public Sub New(ByVal strName As String)
        ' The name is stored exactly as given. Its last two characters later decide whether the
        ' mains-related input and output labels are shown or replaced by reserved text. For
        ' example, a name ending in "10" hides them in both tables.
        _ConName = strName
    End Sub

    ''' <summary>
    ''' Backing store for ConName and the only instance state besides the label arrays. Each Input
    ''' and Output getter tests its ending with EndsWith.
    ''' </summary>
    Private _ConName As String

    ''' <summary>
    ''' Nothing here checks the value. An empty string ends with neither "10" nor "20", so the
    ''' getters treat it like any other unmatched suffix. Nothing, however, makes them throw.
    ''' </summary>
    Public Overrides Property ConName() As String
        Get
            Return _ConName
        End Get
        Set(ByVal value As String)
            ' Assigning a new name does not touch the label arrays at once. The change takes
            ' effect on the next read of an Input or Output property, which rewrites the affected
            ' entries in place.
            _ConName = value
        End Set
    End Property

    ''' <summary>
    ''' Input function labels for codes 0 to 50, each prefixed with its own two-digit code, so a
    ''' stored code serves directly as the array index. Any code above 50 raises
    ''' IndexOutOfRangeException. Input_C rewrites entries 15, 16, 39, 45 and 46, so their text here
    ''' is only the starting value.
    ''' </summary>
    Private _Input_C() As String = {"00 用户自定义", "01 保留", "02 报警静音", "03 报警复位", "04 保留", _
        "05 灯测试", "06 面板按键禁止", "07 保留", "08 怠速模式", "09 自动停机禁止", _
        "10 自动开机禁止", "11 定时开机禁止", "12 保留", "13 发电合闸状态输入", "14 发电带载禁止", _
        "15 市电合闸状态输入", "16 市电带载禁止", "17 自动模式输入", "18 自动模式禁止", "19 保留", _
        "20 保留", "21 报警停机禁止", "22 仪表模式", "23 保留", "24 复位维护时间", _
        "25 保留", "26 温度高停机输入", "27 油压低停机输入", "28 保留", "29 远程开机(不带载)", _
        "30 手动开机输入", "31 保留", "32 保留", "33 模拟停机按键", "34 模拟手动按键", _
        "35 保留", "36 模拟自动按键", "37 模拟起动按键", "38 模拟发电合分闸按键", "39 模拟市电合分闸按键", _
        "40 保留", "41 保留", "42 保留", "43 保留", "44 保留", _
        "45 模拟市电正常", "46 模拟市电异常", "47 选择性配置1有效", "48 选择性配置2有效", "49 选择性配置3有效", "50 保留"}

    ''' <summary>
    ''' Traditional Chinese twin of _Input_C with the same 51 positions. Input_TW rewrites the same
    ''' five mains-related entries, so this array and the simplified and English ones must keep
    ''' identical indexing.
    ''' </summary>
    Private _Input_TW() As String = {"00 用戶自定義", "01 保留", "02 報警靜音", "03 報警複位", "04 保留", _
        "05 燈測試", "06 面板按鍵禁止", "07 保留", "08 怠速模式", "09 自動停機禁止", _
        "10 自動開機禁止", "11 定時開機禁止", "12 保留", "13 發電合閘狀態輸入", "14 發電帶載禁止", _
        "15 市電合閘狀態輸入", "16 市電帶載禁止", "17 自動模式輸入", "18 自動模式禁止", "19 保留", _
        "20 保留", "21 報警停機禁止", "22 儀錶模式", "23 保留", "24 複位維護時間", _
        "25 保留", "26 溫度高停機輸入", "27 油壓低停機輸入", "28 保留", "29 遠程開機(不帶載)", _
        "30 手動開機輸入", "31 保留", "32 保留", "33 模擬停機按鍵", "34 模擬手動按鍵", _
        "35 保留", "36 模擬自動按鍵", "37 模擬起動按鍵", "38 模擬發電合分閘按鍵", "39 模擬市電合分閘按鍵", _
        "40 保留", "41 保留", "42 保留", "43 保留", "44 保留", _
        "45 模擬市電正常", "46 模擬市電异常", "47 選擇性配置1有效", "48 選擇性配置2有效", "49 選擇性配置3有效", "50 保留"}


    '数字量输入口定义
    Private _Input_E() As String = {"00 User Configured", "01 Reserved", "02 Alarm Mute", "03 Alarm Reset ", "04 Reserved", _
        "05 Lamp Test", "06 Panel Lock", "07 Reserved", "08 Idle Speed Active", "09 Auto Stop Inhibit", _
        "10 Auto Start Inhibit", "11 Scheduled Run Inhibit", "12 Reserved", "13 Generator Closed Auxiliary", "14 Generator Load Inhibit", _
        "15 Mains Closed Auxiliary", "16 Mains Load Inhibit", "17 Auto Mode Lock", "18 Auto Mode Inhibit", "19 Reserved", _
        "20 Reserved", "21 Alarm Stop Inhibit", "22 Aux Instrument Mode", "23 Reserved", "24 Reset Maintenance Alarm", _
        "25 Reserved", "26 High Temperatue Shutdown", "27 Low Oil Pressure Shutdown", "28 Reserved", "29 Remote Start Off Load", _
        "30 Manual Start Auxiliary", "31 Reserved", "32 Reserved", "33 Simulate Stop Button", "34 Simulate Manual Button", _
        "35 Reserved", "36 Simulate Auto Button", "37 Simulate Start Button", "38 Simulate Generator Load Button", "39 Simulate Mains Load Button", _
        "40 Reserved", "41 Reserved", "42 Reserved", "43 Reserved", "44 Reserved", _
        "45 Auxiliary Mains OK", "46 Auxiliary Mains Fail", "47 Alternative Configuration 1", "48 Alternative Configuration 2", "49 Alternative Configuration 3", "50 Reserved"}


    '数字量输出口定义
    Private _Output_C() As String = {"000 未使用", "001 自定义时间段输出1", "002 自定义时间段输出2", "003 自定义时间段输出3", "004 自定义时间段输出4", _
        "005 自定义时间段输出5", "006 自定义时间段输出6", "007 自定义组合输出1", "008 自定义组合输出2", "009 自定义组合输出3", _
        "010 自定义组合输出4", "011 自定义组合输出5", "012 自定义组合输出6", "013 保留", "014 保留", _
        "015 保留", "016 保留", "017 风门控制", "018 音响报警", "019 百叶窗控制", _
        "020 燃油泵控制", "021 加热器控制", "022 冷却器控制", "023 预供油输出", "024 发电机充磁输出", _
        "025 机油预润滑输出", "026 遥控输出", "027 GSM电源", "028 保留", "029 发电合闸输出", _
        "030 发电分闸输出", "031 市电合闸输出", "032 保留", "033 起动继电器输出", "034 燃油继电器输出", _
        "035 怠速控制", "036 升速输出", "037 降速输出", "038 得电停机控制", "039 保留", _
        "040 保留", "041 保留", "042 保留", "043 起动成功输出", "044 发电正常输出", _
        "045 发电允许带载", "046 市电正常输出", "047 保留", "048 公共报警", "049 公共跳闸停机报警", _
        "050 公共停机报警", "051 公共跳闸不停机报警", "052 公共警告报警", "053 保留", "054 电池电压过高", _
        "055 电池电压过低", "056 充电失败", "057 保留", "058 保留", "059 保留", _
        "060 保留", "061 保留", "062 保留", "063 保留", "064 保留", _
        "065 保留", "066 保留", "067 保留", "068 保留", "069 输入口1有效", _
        "070 输入口2有效", "071 输入口3有效", "072 保留", "073 保留", "074 保留", _
        "075 保留", "076 保留", "077 保留", "078 保留", "079 保留", _
        "080 保留", "081 保留", "082 保留", "083 保留", "084 保留", _
        "085 保留", "086 保留", "087 保留", "088 保留", "089 保留", _
        "090 保留", "091 保留", "092 保留", "093 保留", "094 保留", _
        "095 保留", "096 保留", "097 保留", "098 保留", "099 紧急停机报警", _
        "100 起动失败报警", "101 停机失败警告", "102 欠速警告", "103 欠速停机", "104 超速警告", _
        "105 超速停机报警", "106 保留", "107 保留", "108 保留", "109 发电过频警告", _
        "110 发电过频停机", "111 发电过压警告", "112 发电过压停机", "113 发电欠频警告", "114 发电欠频停机", _
        "115 发电欠压警告", "116 发电欠压停机", "117 发电缺相", "118 发电逆相序", "119 保留", _
        "120 过功率报警", "121 保留", "122 逆功率", "123 过流报警", "124 保留", _
        "125 无市电", "126 市电过频", "127 市电过压", "128 市电欠频", "129 市电欠压", _
        "130 市电相序错误", "131 市电缺相", "132 保留", "133 保留", "134 保留", _
        "135 保留", "136 保留", "137 保留", "138 保留", "139 温度高警告", _
        "140 温度低警告", "141 温度高停机报警", "142 保留", "143 油压低警告", "144 油压低停机", _
        "145 油压传感器开路", "146 保留", "147 低燃油位", "148 保留", "149 保留", _
        "150 可编程传感器1高警告", "151 可编程传感器1低警告", "152 可编程传感器1高停机", "153 可编程传感器1低停机", "154 可编程传感器2高警告", _
        "155 可编程传感器2低警告", "156 可编程传感器2高停机", "157 可编程传感器2低停机", "158 油温高警告", "159 油温低警告", _
        "160 油温高停机", "161 保留", "162 箱温高警告", "163 箱温低警告", "164 箱温高停机", _
        "165 保留", "166 保留", "167 保留", "168 保留", "169 保留", _
        "170 保留", "171 保留", "172 保留", "173 保留", "174 保留", _
        "175 保留", "176 保留", "177 保留", "178 保留", "179 保留", _
        "180 保留", "181 保留", "182 保留", "183 保留", "184 保留", _
        "185 保留", "186 保留", "187 保留", "188 保留", "189 保留", _
        "190 保留", "191 保留", "192 保留", "193 保留", "194 保留", _
        "195 保留", "196 保留", "197 保留", "198 保留", "199 保留", _
        "200 保留", "201 保留", "202 保留", "203 保留", "204 保留", _
        "205 保留", "206 保留", "207 保留", "208 保留", "209 保留", _
        "210 保留", "211 保留", "212 保留", "213 保留", "214 保留", _
        "215 保留", "216 保留", "217 保留", "218 保留", "219 保留", _
        "220 保留", "221 保留", "222 保留", "223 保留", "224 保留", _
        "225 保留", "226 保留", "227 保留", "228 保留", "229 保留", _
        "230 系统在停机模式", "231 系统在手动模式", "232 保留", "233 系统在自动模式", "234 发电带载", _
        "235 市电带载", "236 保留", "237 保留", "238 保留", "239 保留"}

    '数字量输出口定义
    Private _Output_TW() As String = {"000 未使用", "001 自定義時間段輸出1", "002 自定義時間段輸出2", "003 自定義時間段輸出3", "004 自定義時間段輸出4", _
        "005 自定義時間段輸出5", "006 自定義時間段輸出6", "007 自定義組合輸出1", "008 自定義組合輸出2", "009 自定義組合輸出3", _
        "010 自定義組合輸出4", "011 自定義組合輸出5", "012 自定義組合輸出6", "013 保留", "014 保留", _
        "015 保留", "016 保留", "017 風門控制", "018 音響報警", "019 百葉窗控制", _
        "020 燃油泵控制", "021 加熱器控制", "022 冷却器控制", "023 預供油輸出", "024 發電機充磁輸出", _
        "025 機油預潤滑輸出", "026 遙控輸出", "027 GSM電源", "028 保留", "029 發電合閘輸出", _
        "030 發電分閘輸出", "031 市電合閘輸出", "032 保留", "033 起動繼電器輸出", "034 燃油繼電器輸出", _
        "035 怠速控制", "036 升速輸出", "037 降速輸出", "038 得電停機控制", "039 保留", _
        "040 保留", "041 保留", "042 保留", "043 起動成功輸出", "044 發電正常輸出", _
        "045 發電允許帶載", "046 市電正常輸出", "047 保留", "048 公共報警", "049 公共跳閘停機報警", _
        "050 公共停機報警", "051 公共跳閘不停機報警", "052 公共警告報警", "053 保留", "054 電池電壓過高", _
        "055 電池電壓過低", "056 充電失敗", "057 保留", "058 保留", "059 保留", _
        "060 保留", "061 保留", "062 保留", "063 保留", "064 保留", _
        "065 保留", "066 保留", "067 保留", "068 保留", "069 輸入口1有效", _
        "070 輸入口2有效", "071 輸入口3有效", "072 保留", "073 保留", "074 保留", _
        "075 保留", "076 保留", "077 保留", "078 保留", "079 保留", _
        "080 保留", "081 保留", "082 保留", "083 保留", "084 保留", _
        "085 保留", "086 保留", "087 保留", "088 保留", "089 保留", _
        "090 保留", "091 保留", "092 保留", "093 保留", "094 保留", _
        "095 保留", "096 保留", "097 保留", "098 保留", "099 緊急停機報警", _
        "100 起動失敗報警", "101 停機失敗警告", "102 欠速警告", "103 欠速停機", "104 超速警告", _
        "105 超速停機報警", "106 保留", "107 保留", "108 保留", "109 發電過頻警告", _
        "110 發電過頻停機", "111 發電過壓警告", "112 發電過壓停機", "113 發電欠頻警告", "114 發電欠頻停機", _
        "115 發電欠壓警告", "116 發電欠壓停機", "117 發電缺相", "118 發電逆相序", "119 保留", _
        "120 過功率報警", "121 保留", "122 逆功率", "123 過流報警", "124 保留", _
        "125 無市電", "126 市電過頻", "127 市電過壓", "128 市電欠頻", "129 市電欠壓", _
        "130 市電相序錯誤", "131 市電缺相", "132 保留", "133 保留", "134 保留", _
        "135 保留", "136 保留", "137 保留", "138 保留", "139 溫度高警告", _
        "140 溫度低警告", "141 溫度高停機報警", "142 保留", "143 油壓低警告", "144 油壓低停機", _
        "145 油壓傳感器開路", "146 保留", "147 低燃油位", "148 保留", "149 保留", _
        "150 可編程傳感器1高警告", "151 可編程傳感器1低警告", "152 可編程傳感器1高停機", "153 可編程傳感器1低停機", "154 可編程傳感器2高警告", _
        "155 可編程傳感器2低警告", "156 可編程傳感器2高停機", "157 可編程傳感器2低停機", "158 油溫高警告", "159 油溫低警告", _
        "160 油溫高停機", "161 保留", "162 箱溫高警告", "163 箱溫低警告", "164 箱溫高停機", _
        "165 保留", "166 保留", "167 保留", "168 保留", "169 保留", _
        "170 保留", "171 保留", "172 保留", "173 保留", "174 保留", _
        "175 保留", "176 保留", "177 保留", "178 保留", "179 保留", _
        "180 保留", "181 保留", "182 保留", "183 保留", "184 保留", _
        "185 保留", "186 保留", "187 保留", "188 保留", "189 保留", _
        "190 保留", "191 保留", "192 保留", "193 保留", "194 保留", _
        "195 保留", "196 保留", "197 保留", "198 保留", "199 保留", _
        "200 保留", "201 保留", "202 保留", "203 保留", "204 保留", _
        "205 保留", "206 保留", "207 保留", "208 保留", "209 保留", _
        "210 保留", "211 保留", "212 保留", "213 保留", "214 保留", _
        "215 保留", "216 保留", "217 保留", "218 保留", "219 保留", _
        "220 保留", "221 保留", "222 保留", "223 保留", "224 保留", _
        "225 保留", "226 保留", "227 保留", "228 保留", "229 保留", _
        "230 系統在停機模式", "231 系統在手動模式", "232 保留", "233 系統在自動模式", "234 發電帶載", _
        "235 市電帶載", "236 保留", "237 保留", "238 保留", "239 保留"}

    '数字量输出口定义
    Private _Output_E() As String = {"000 Not Used", "001 Custom Period 1", "002 Custom Period 2", "003 Custom Period 3", "004 Custom Period 4", _
        "005 Custom Period 5", "006 Custom Period 6", "007 Custom Combined 1", "008 Custom Combined 2", "009 Custom Combined 3", _
        "010 Custom Combined 4", "011 Custom Combined 5", "012 Custom Combined 6", "013 Reserved", "014 Reserved", _
        "015 Reserved", "016 Reserved", "017 Air Flap Control", "018 Audible Alarm", "019 Louver Control", _
        "020 Fuel Pump Control", "021 Heater Control", "022 Cooler Control", "023 Oil Pre-supply", "024 Generator Excite", _
        "025 Pre-lubricate", "026 Remote Control Output", "027 GSM Power Supply", "028 Reserved", "029 Close Gen Output", _
        "030 Open Gen Output", "031 Close Mains Output", "032 Reserved", "033 Start Relay", "034 Fuel Relay", _
        "035 Idle Control", "036 Speed Raise Relay", "037 Speed Drop Relay", "038 Energise to Stop", "039 Reserved", _
        "040 Reserved", "041 Reserved", "042 Reserved", "043 Crank Success", "044 Generator OK", _
        "045 Generator Load Available", "046 Mains Ok", "047 Reserved", "048 Common Alarm", "049 Common Trip and Stop", _
        "050 Common Shutdown", "051 Common Trip", "052 Common Warning", "053 Reserved", "054 Battery Over Voltage", _
        "055 Battery Under Voltage", "056 Charge Alternator Failure", "057 Reserved", "058 Reserved", "059 Reserved", _
        "060 Reserved", "061 Reserved", "062 Reserved", "063 Reserved", "064 Reserved", _
        "065 Reserved", "066 Reserved", "067 Reserved", "068 Reserved", "069 Digital Input 1 Active", _
        "070 Digital Input 2 Active", "071 Digital Input 3 Active", "072 Reserved", "073 Reserved", "074 Reserved", _
        "075 Reserved", "076 Reserved", "077 Reserved", "078 Reserved", "079 Reserved", _
        "080 Reserved", "081 Reserved", "082 Reserved", "083 Reserved", "084 Reserved", _
        "085 Reserved", "086 Reserved", "087 Reserved", "088 Reserved", "089 Reserved", _
        "090 Reserved", "091 Reserved", "092 Reserved", "093 Reserved", "094 Reserved", _
        "095 Reserved", "096 Reserved", "097 Reserved", "098 Reserved", "099 Emergency Stop", _
        "100 Fail to Start", "101 Fail to Stop", "102 Under Speed Warning", "103 Under Speed Shutdown", "104 Over Speed Warning", _
        "105 Over Speed Shutdown", "106 Reserved", "107 Reserved", "108 Reserved", "109 Gen Over Freq Warning", _
        "110 Gen Over Freq Shutdown", "111 Gen Over Volt Warning", "112 Gen Over Volt Shutdown", "113 Gen Under Freq Warning", "114 Gen Under Freq Shutdown", _
        "115 Gen Under Volt Warn", "116 Gen Under Volt Shutdown", "117 Gen Loss of Phase", "118 Gen Reverse Phase", "119 Reserved", _
        "120 Over Power Alarm", "121 Reserved", "122 Generator Reverse Power", "123 Over Current Alarm", "124 Reserved", _
        "125 Mains Inactive", "126 Mains Over Freq", "127 Mains Over Volt", "128 Mains Under Freq", "129 Mains Under Volt", _
        "130 Phase Sequence Wrong", "131 Mains Loss of Phase", "132 Reserved", "133 Reserved", "134 Reserved", _
        "135 Reserved", "136 Reserved", "137 Reserved", "138 Reserved", "139 High Temperature Warning", _
        "140 Low Temperature Warning", "141 High Temperature Shutdown", "142 Reserved", "143 Low Oil Pressure Warning", "144 Low Oil Pressure Shutdown", _
        "145 Oil Pressure Open Circuit", "146 Reserved", "147 Low Fuel Level", "148 Reserved", "149 Reserved", _
        "150 Flexible Sensor 1 High Warn", "151 Flexible Sensor 1 Low Warn", "152 Flexible Sensor 1 High Shutdown", "153 Flexible Sensor 1 Low Shutdown", "154 Flexible Sensor 2 High Warn", _
        "155 Flexible Sensor 2 Low Warn", "156 Flexible Sensor 2 High Shutdown", "157 Flexible Sensor 2 Low Shutdown", "158 High Oil Temperature Warn", "159 Low Oil Temperature Warn", _
        "160 High Oil Temp Shutdown", "161 Reserved", "162 High Canopy Temperature", "163 Low Canopy Temperature", "164 High Canopy Temp Shutdown", _
        "165 Reserved", "166 Reserved", "167 Reserved", "168 Reserved", "169 Reserved", _
        "170 Reserved", "171 Reserved", "172 Reserved", "173 Reserved", "174 Reserved", _
        "175 Reserved", "176 Reserved", "177 Reserved", "178 Reserved", "179 Reserved", _
        "180 Reserved", "181 Reserved", "182 Reserved", "183 Reserved", "184 Reserved", _
        "185 Reserved", "186 Reserved", "187 Reserved", "188 Reserved", "189 Reserved", _
        "190 Reserved", "191 Reserved", "192 Reserved", "193 Reserved", "194 Reserved", _
        "195 Reserved", "196 Reserved", "197 Reserved", "198 Reserved", "199 Reserved", _
        "200 Reserved", "201 Reserved", "202 Reserved", "203 Reserved", "204 Reserved", _
        "205 Reserved", "206 Reserved", "207 Reserved", "208 Reserved", "209 Reserved", _
        "210 Reserved", "211 Reserved", "212 Reserved", "213 Reserved", "214 Reserved", _
        "215 Reserved", "216 Reserved", "217 Reserved", "218 Reserved", "219 Reserved", _
        "220 Reserved", "221 Reserved", "222 Reserved", "223 Reserved", "224 Reserved", _
        "225 Reserved", "226 Reserved", "227 Reserved", "228 Reserved", "229 Reserved", _
        "230 Stop Mode", "231 Manual Mode", "232 Reserved", "233 Auto Mode", "234 Generator Load", _
        "235 Mains Load", "236 Reserved", "237 Reserved", "238 Reserved", "239 Reserved"}

    ''' <summary>
    ''' ATS state names for states 0 to 10, with no numeric prefix. Unlike the input and output
    ''' tables, the getters hand these arrays out without editing them.
    ''' </summary>
    Private _ATSState_C() As String = {"负载断开", "市电带载", "发电带载", "分闸", "开关转换", _
        "市电合闸", "发电合闸", "等待分闸", "等待发电合闸", "等待市电合闸", _
        "正常"}

    ''' <summary>
    ''' Traditional Chinese ATS state names in the same 11 positions as _ATSState_C. A state code
    ''' must mean the same thing in all three arrays, because each is indexed by the same number.
    ''' </summary>
    Private _ATSState_TW() As String = {"負載斷開", "市電帶載", "發電帶載", "分閘", "開關轉換", _
        "市電合閘", "發電合閘", "等待分閘", "等待發電合閘", "等待市電合閘", _
        "正常"}

    ''' <summary>
    ''' English ATS state names. ATSState_E returns this array itself, so a caller that writes into
    ''' the returned array changes what every later reader of this instance sees.
    ''' </summary>
    Private _ATSState_E() As String = {"Close Load", "Mains Load", "Gen Load", "Breaker Opening", "Transfer Rest", _
        "Mains Breaker Closed", "Gen Breaker Closed", "Wait Opening", "Wait Gen Close", "Wait Mains Close", _
        "Normal"}

    ''' <summary>
    ''' Pressure sensor curve names for codes 0 to 15, each prefixed with its code. The stored curve
    ''' code is the index, so a code above 15 falls outside the array.
    ''' </summary>
    Private _Pressure_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO 10Bar", "04 CURTIS", _
        "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", _
        "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    ''' <summary>
    ''' Traditional Chinese pressure curve names, aligned index by index with _Pressure_C and
    ''' _Pressure_E. Only the text differs.
    ''' </summary>
    Private _Pressure_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO 10Bar", "04 CURTIS", _
        "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", _
        "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}

    ''' <summary>
    ''' English pressure curve names. Entries 10 to 15 are reserved placeholders that keep the array
    ''' at 16 entries, so every code from 0 to 15 has a label.
    ''' </summary>
    Private _Pressure_E() As String = {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO 10Bar", "04 CURTIS", _
        "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", _
        "10 Reserved", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved"}

    ''' <summary>
    ''' Temperature sensor curve names for codes 0 to 15. Compared with the pressure tables,
    ''' position 10 holds a real curve instead of a reserved slot, and the VDO and DATCON entries
    ''' carry no range suffix.
    ''' </summary>
    Private _Temperature_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO", "04 CURTIS", _
        "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", _
        "10 PT100", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}

    ''' <summary>
    ''' Traditional Chinese temperature curve names, aligned index by index with the simplified and
    ''' English arrays.
    ''' </summary>
    Private _Temperature_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO", "04 CURTIS", _
        "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", _
        "10 PT100", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}

    ''' <summary>
    ''' English temperature curve names. Like the pressure list, it is padded with reserved entries
    ''' up to index 15.
    ''' </summary>
    Private _Temperature_E() As String = {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO", "04 CURTIS", _
        "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", _
        "10 PT100", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved"}

    '数字量输入口定义
    Public Overrides ReadOnly Property Input_C() As String()
        Get
            ' A name ending in "10" marks the five mains-related inputs as reserved; any other
            ' name, including one ending in "20", restores the mains labels. Both branches write
            ' all five entries, so the array reflects only the current name and never an earlier
            ' call.
            If (_ConName.EndsWith("10")) Then
                _Input_C(15) = "15 保留"
                _Input_C(16) = "16 保留"
                _Input_C(39) = "39 保留"
                _Input_C(45) = "45 保留"
                _Input_C(46) = "46 保留"
            Else
                _Input_C(15) = "15 市电合闸状态输入"
                _Input_C(16) = "16 市电带载禁止"
                _Input_C(39) = "39 模拟市电合分闸按键"
                _Input_C(45) = "45 模拟市电正常"
                _Input_C(46) = "46 模拟市电异常"
            End If
            ' Returns the field itself, not a copy. A caller that kept the array from an earlier
            ' read sees these five entries change when the name changes and any Input_C read
            ' happens again.
            Return _Input_C
        End Get
    End Property

    Public Overrides ReadOnly Property Input_TW() As String()
        Get
            ' Same rule as Input_C: only the "10" suffix hides the mains entries, and every other
            ' name restores them. Positions 15, 16, 39, 45 and 46 must match those edited in
            ' Input_C and Input_E.
            If (_ConName.EndsWith("10")) Then
                _Input_TW(15) = "15 保留"
                _Input_TW(16) = "16 保留"
                _Input_TW(39) = "39 保留"
                _Input_TW(45) = "45 保留"
                _Input_TW(46) = "46 保留"
            Else
                _Input_TW(15) = "15 市電合閘狀態輸入"
                _Input_TW(16) = "16 市電帶載禁止"
                _Input_TW(39) = "39 模擬市電合分閘按鍵"
                _Input_TW(45) = "45 模擬市電正常"
                _Input_TW(46) = "46 模擬市電異常"
            End If
            Return _Input_TW
        End Get
    End Property
    Public Overrides ReadOnly Property Input_E() As String()
        Get
            ' English form of the same suffix test. The replacement strings keep the two-digit
            ' prefix, so the entry still reads as code 15, 16, 39, 45 or 46 when listed.
            If (_ConName.EndsWith("10")) Then
                _Input_E(15) = "15 Reserved"
                _Input_E(16) = "16 Reserved"
                _Input_E(39) = "39 Reserved"
                _Input_E(45) = "45 Reserved"
                _Input_E(46) = "46 Reserved"
            Else
                _Input_E(15) = "15 Mains Closed Auxiliary"
                _Input_E(16) = "16 Mains Load Inhibit"
                _Input_E(39) = "39 Simulate Mains Load Button"
                _Input_E(45) = "45 Auxiliary Mains OK"
                _Input_E(46) = "46 Auxiliary Mains Fail"
            End If

            ' As with the Chinese getters, this returns the shared array after editing it, so
            ' earlier references see the new text.
            Return _Input_E
        End Get
    End Property


    '数字量输出口定义
    Public Overrides ReadOnly Property Output_C() As String()
        Get

            ' Outputs use a three-way test, unlike inputs. "20" restores the ten mains-related
            ' entries and "10" replaces them with reserved text. Any other suffix leaves them as
            ' the last read on this instance left them, which is the initial mains text if neither
            ' branch has run yet. Entries run from 000 to 239, so a code above 239 has no label.
            If (_ConName.EndsWith("20")) Then
                _Output_C(31) = "031 市电合闸输出"
                _Output_C(46) = "046 市电正常输出"
                _Output_C(125) = "125 无市电"
                _Output_C(126) = "126 市电过频"
                _Output_C(127) = "127 市电过压"
                _Output_C(128) = "128 市电欠频"
                _Output_C(129) = "129 市电欠压"
                _Output_C(130) = "130 市电相序错误"
                _Output_C(131) = "131 市电缺相"
                _Output_C(235) = "235 市电带载"
            ElseIf (_ConName.EndsWith("10")) Then
                ' Each reserved string keeps the three-digit prefix of its position; index 31, for
                ' example, becomes "031" plus the reserved word. The code the user sees therefore
                ' still matches the stored output function.
                _Output_C(31) = "031 保留"
                _Output_C(46) = "046 保留"
                _Output_C(125) = "125 保留"
                _Output_C(126) = "126 保留"
                _Output_C(127) = "127 保留"
                _Output_C(128) = "128 保留"
                _Output_C(129) = "129 保留"
                _Output_C(130) = "130 保留"
                _Output_C(131) = "131 保留"
                _Output_C(235) = "235 保留"
            End If
            ' Hands back the shared array. Because the edits above persist, the result for a name
            ' ending in neither "10" nor "20" depends on which suffix this property last saw.
            Return _Output_C
        End Get
    End Property

    Public Overrides ReadOnly Property Output_TW() As String()
        Get
            ' Uses the same positions as Output_C: 31, 46, 125 to 131 and 235. All three language
            ' getters must change together if a position is added or removed, or the languages
            ' will disagree.
            If (_ConName.EndsWith("20")) Then
                _Output_TW(31) = "031 市電合閘輸出"
                _Output_TW(46) = "046 市電正常輸出"
                _Output_TW(125) = "125 無市電"
                _Output_TW(126) = "126 市電過頻"
                _Output_TW(127) = "127 市電過壓"
                _Output_TW(128) = "128 市電欠頻"
                _Output_TW(129) = "129 市電欠壓"
                _Output_TW(130) = "130 市電相序錯誤"
                _Output_TW(131) = "131 市電缺相"
                _Output_TW(235) = "235 市電帶載"
            ElseIf (_ConName.EndsWith("10")) Then
                ' Traditional Chinese reserved text for the same ten positions. The three-digit
                ' prefixes are kept here too.
                _Output_TW(31) = "031 保留"
                _Output_TW(46) = "046 保留"
                _Output_TW(125) = "125 保留"
                _Output_TW(126) = "126 保留"
                _Output_TW(127) = "127 保留"
                _Output_TW(128) = "128 保留"
                _Output_TW(129) = "129 保留"
                _Output_TW(130) = "130 保留"
                _Output_TW(131) = "131 保留"
                _Output_TW(235) = "235 保留"
            End If
            Return _Output_TW
        End Get
    End Property

    '数字量输出口定义
    Public Overrides ReadOnly Property Output_E() As String()
        Get
            ' For a name ending in "20" these assignments restore the English mains labels. For
            ' "10" the branch below reserves them. Any other name leaves the array untouched.
            If (_ConName.EndsWith("20")) Then
                _Output_E(31) = "031 Close Mains Output"
                _Output_E(46) = "046 Mains Ok"
                _Output_E(125) = "125 Mains Inactive"
                _Output_E(126) = "126 Mains Over Freq"
                _Output_E(127) = "127 Mains Over Volt"
                _Output_E(128) = "128 Mains Under Freq"
                _Output_E(129) = "129 Mains Under Volt"
                _Output_E(130) = "130 Phase Sequence Wrong"
                _Output_E(131) = "131 Mains Loss of Phase"
                _Output_E(235) = "235 Mains load"
            ElseIf (_ConName.EndsWith("10")) Then
                _Output_E(31) = "031 Reserved"
                _Output_E(46) = "046 Reserved"
                _Output_E(125) = "125 Reserved"
                _Output_E(126) = "126 Reserved"
                _Output_E(127) = "127 Reserved"
                _Output_E(128) = "128 Reserved"
                _Output_E(129) = "129 Reserved"
                _Output_E(130) = "130 Reserved"
                _Output_E(131) = "131 Reserved"
                _Output_E(235) = "235 Reserved"
            End If
            ' Returns the edited field array, shared with every earlier caller of Output_E on this
            ' instance.
            Return _Output_E
        End Get
    End Property


    Public Overrides ReadOnly Property ATSState_C() As String()
        Get
            ' No suffix test applies to ATS states, so every read returns the same array
            ' unchanged.
            Return _ATSState_C
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_TW() As String()
        Get
            ' Plain pass-through of the traditional Chinese ATS names.
            Return _ATSState_TW
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_E() As String()
        Get
            ' Plain pass-through of the English ATS names.
            Return _ATSState_E
        End Get
    End Property
    Public Overrides ReadOnly Property Pressure_C() As String()
        Get
            ' The pressure and temperature getters pass through the 16-entry tables declared above
            ' without any name-dependent editing.
            Return _Pressure_C
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_TW() As String()
        Get
            ' Returns the traditional Chinese pressure curve array itself.
            Return _Pressure_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_E() As String()
        Get
            Return _Pressure_E
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_C() As String()
        Get
            ' Returns the simplified Chinese temperature curve array itself. Callers index it with
            ' a stored curve code from 0 to 15.
            Return _Temperature_C
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_TW() As String()
        Get
            Return _Temperature_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_E() As String()
        Get
            Return _Temperature_E
        End Get
    End Property

    ''' <summary>
    ''' Builds the whole listing in memory, writes it to the temp file, and only then shows the
    ''' preview. Any exception while building or writing shows the print-error message and returns
    ''' before the preview. Examples are a code outside a label table or more than 501 lines. The
    ''' Finally still closes the file, so an empty or partial file can remain.
    ''' </summary>
    Public Shared Sub PrintConfig()
        ' File number from FreeFile. FileOpen, Print and FileClose all address the file through
        ' this number rather than through an object.
        Dim fileNum As Integer
        Dim kk As Integer, i As Integer
        ' Holds up to 501 lines, indices 0 to 500. Slots left Nothing are skipped when writing,
        ' while slots holding "" become blank lines. An index past 500 throws and ends the method
        ' through the Catch.
        Dim tmpPrint(500) As String
        Dim strUserName As String
        Dim functionLine As String
        i = 0
        functionLine = ""
        Try

            ' Get the next file number.
            fileNum = FreeFile()

            ' This statement creates the file and opens it for output. 
            FileOpen(fileNum, System.Windows.Forms.Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", OpenMode.Output)

            ReadWriteFlag = False
            fr.Enabled = False
            fr.Enabled = True

            ' kk is the index of the last line written. Nearly every entry below first advances kk
            ' and then assigns, so slot 0 holds the Mains header. A slot stays Nothing only where
            ' a branch assigns nothing.
            kk = 0


            ' InitValue(1) picks the language throughout this method: 0 gives simplified Chinese,
            ' 2 traditional Chinese, and any other value English. Each section header repeats this
            ' three-way test.
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------市电设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------市電設置------------"
            Else
                tmpPrint(kk) = "------------Mains------------"
            End If

            kk = kk + 1
            ' CH_EN_TW uses the stored code as an index into the ParaSet table for the current
            ' language. A code outside that table throws, which aborts the whole listing through
            ' the Catch.
            tmpPrint(kk) = GetName(0) & " =  " & CH_EN_TW(IndataConfig(0), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)


            kk = kk + 1
            tmpPrint(kk) = GetName(1) & " = " & CStr(IndataConfig(1))
            kk = kk + 1
            ' Stored in tenths. The "/" operator yields a Double, so CStr shows the decimal: 505
            ' prints as 50.5 and 500 as 50. This line joins name and value with "=" and no spaces.
            tmpPrint(kk) = GetName(2) & "=" & CStr(IndataConfig(2) / 10)
            kk = kk + 1
            tmpPrint(kk) = GetName(3) & " = " & CStr(IndataConfig(3))
            kk = kk + 1
            tmpPrint(kk) = GetName(4) & " = " & CStr(IndataConfig(4))
            kk = kk + 1
            ' EnableLanguage prints the enabled text only for a stored 1. A 0, or any other value,
            ' prints the disabled text.
            tmpPrint(kk) = GetName(5) & " = " & EnableLanguage(IndataConfig(5))
            kk = kk + 1
            tmpPrint(kk) = GetName(6) & " = " & CStr(IndataConfig(6))
            kk = kk + 1
            tmpPrint(kk) = GetName(7) & " = " & CStr(IndataConfig(7))
            kk = kk + 1
            tmpPrint(kk) = GetName(8) & " = " & EnableLanguage(IndataConfig(8))
            kk = kk + 1
            tmpPrint(kk) = GetName(9) & " = " & CStr(IndataConfig(9))
            kk = kk + 1
            tmpPrint(kk) = GetName(10) & " = " & CStr(IndataConfig(10))
            kk = kk + 1
            tmpPrint(kk) = GetName(11) & " = " & CStr(IndataConfig(11))
            kk = kk + 1
            tmpPrint(kk) = GetName(12) & " = " & EnableLanguage(IndataConfig(12))
            kk = kk + 1
            tmpPrint(kk) = GetName(13) & " = " & CStr(IndataConfig(13))
            kk = kk + 1
            tmpPrint(kk) = GetName(14) & " = " & CStr(IndataConfig(14))
            kk = kk + 1
            tmpPrint(kk) = GetName(15) & " = " & CStr(IndataConfig(15))
            kk = kk + 1
            tmpPrint(kk) = GetName(16) & " = " & EnableLanguage(IndataConfig(16))
            '瞬时开关等待油压
            kk = kk + 1
            tmpPrint(kk) = GetName(17) & " = " & CStr(IndataConfig(17))

            kk = kk + 1
            tmpPrint(kk) = GetName(18) & " = " & CStr(IndataConfig(18))
            kk = kk + 1
            tmpPrint(kk) = GetName(19) & " = " & CStr(IndataConfig(19))
            kk = kk + 1
            tmpPrint(kk) = GetName(20) & " = " & EnableLanguage(IndataConfig(20))
            kk = kk + 1
            tmpPrint(kk) = GetName(21) & " = " & CStr(IndataConfig(21))
            kk = kk + 1
            tmpPrint(kk) = GetName(22) & " = " & CStr(IndataConfig(22))
            kk = kk + 1
            tmpPrint(kk) = GetName(23) & " = " & CStr(IndataConfig(23))
            kk = kk + 1
            tmpPrint(kk) = GetName(24) & " = " & EnableLanguage(IndataConfig(24))
            kk = kk + 1
            tmpPrint(kk) = GetName(25) & " = " & EnableLanguage(IndataConfig(25))
            ''状态延时参数
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------状态延时------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------状态延时------------"
            Else
                tmpPrint(kk) = "------------Staus Delay------------"
            End If
            ' Status delays 26 to 38 print as raw numbers in one loop, thirteen lines in all, each
            ' joined with "=" and no spaces.
            For i = 26 To 38

                kk = kk + 1
                tmpPrint(kk) = GetName(i) & "=" & CStr(IndataConfig(i))

            Next
            ''原动机设置参数
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------发动机设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------發動機設置------------"
            Else
                tmpPrint(kk) = "------------Engine ------------"
            End If
            kk = kk + 1
            ' Engine type is mapped through ParaSet.EngineType_*. The rest of the engine section
            ' mixes raw numbers and enable flags in index order from 40 to 72.
            tmpPrint(kk) = GetName(39) & " = " & CH_EN_TW(IndataConfig(39), ParaSet.EngineType_C, ParaSet.EngineType_E, ParaSet.EngineType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(40) & " = " & CStr(IndataConfig(40))
            kk = kk + 1
            tmpPrint(kk) = GetName(41) & " = " & CStr(IndataConfig(41))
            kk = kk + 1
            tmpPrint(kk) = GetName(42) & " = " & CStr(IndataConfig(42))
            kk = kk + 1
            tmpPrint(kk) = GetName(43) & " = " & CStr(IndataConfig(43))
            kk = kk + 1
            tmpPrint(kk) = GetName(44) & " = " & CStr(IndataConfig(44))
            kk = kk + 1
            tmpPrint(kk) = GetName(45) & " = " & EnableLanguage(IndataConfig(45))
            kk = kk + 1
            tmpPrint(kk) = GetName(46) & " = " & CStr(IndataConfig(46))
            kk = kk + 1
            tmpPrint(kk) = GetName(47) & " = " & CStr(IndataConfig(47))
            kk = kk + 1
            tmpPrint(kk) = GetName(48) & " = " & EnableLanguage(IndataConfig(48))
            kk = kk + 1
            tmpPrint(kk) = GetName(49) & " = " & CStr(IndataConfig(49))
            kk = kk + 1
            tmpPrint(kk) = GetName(50) & " = " & CStr(IndataConfig(50))
            kk = kk + 1
            tmpPrint(kk) = GetName(51) & " = " & EnableLanguage(IndataConfig(51))
            kk = kk + 1
            tmpPrint(kk) = GetName(52) & " = " & CStr(IndataConfig(52))
            kk = kk + 1
            tmpPrint(kk) = GetName(53) & " = " & CStr(IndataConfig(53))
            kk = kk + 1
            tmpPrint(kk) = GetName(54) & " = " & CStr(IndataConfig(54))
            kk = kk + 1
            tmpPrint(kk) = GetName(55) & " = " & EnableLanguage(IndataConfig(55))
            kk = kk + 1
            tmpPrint(kk) = GetName(56) & " = " & CStr(IndataConfig(56))
            kk = kk + 1
            tmpPrint(kk) = GetName(57) & " = " & CStr(IndataConfig(57))
            kk = kk + 1
            tmpPrint(kk) = GetName(58) & " = " & CStr(IndataConfig(58))
            kk = kk + 1
            ' Another value stored in tenths: 120 prints as 12, and 125 as 12.5.
            tmpPrint(kk) = GetName(59) & " = " & CStr(IndataConfig(59) / 10)
            kk = kk + 1
            tmpPrint(kk) = GetName(60) & " = " & EnableLanguage(IndataConfig(60))

            kk = kk + 1
            tmpPrint(kk) = GetName(61) & " = " & CStr(IndataConfig(61))

            kk = kk + 1
            tmpPrint(kk) = GetName(62) & " = " & CStr(IndataConfig(62))
            kk = kk + 1
            tmpPrint(kk) = GetName(63) & " = " & CStr(IndataConfig(63))
            kk = kk + 1
            tmpPrint(kk) = GetName(64) & " = " & EnableLanguage(IndataConfig(64))
            kk = kk + 1
            tmpPrint(kk) = GetName(65) & " = " & CStr(IndataConfig(65))
            kk = kk + 1
            tmpPrint(kk) = GetName(66) & " = " & CStr(IndataConfig(66))
            kk = kk + 1
            tmpPrint(kk) = GetName(67) & " = " & CStr(IndataConfig(67))
            kk = kk + 1
            tmpPrint(kk) = GetName(68) & " = " & EnableLanguage(IndataConfig(68))
            kk = kk + 1
            tmpPrint(kk) = GetName(69) & " = " & CStr(IndataConfig(69))
            kk = kk + 1
            tmpPrint(kk) = GetName(70) & " = " & CStr(IndataConfig(70))
            kk = kk + 1
            tmpPrint(kk) = GetName(71) & " = " & CStr(IndataConfig(71))
            kk = kk + 1
            tmpPrint(kk) = GetName(72) & " = " & CStr(IndataConfig(72))
            ' Index 73 is a code from 0 to 6 naming generator frequency, engine speed, oil
            ' pressure or a combination of them, and each language has its own Select. kk advances
            ' before the Select, so a code outside 0 to 6 leaves that slot Nothing and the line is
            ' silently dropped from the file.
            If InitValue(1) = 0 Then
                kk = kk + 1
                Select Case IndataConfig(73)
                    Case 0
                        tmpPrint(kk) = GetName(73) & "=发电频率"
                    Case 1
                        tmpPrint(kk) = GetName(73) & "=转速"
                    Case 2
                        tmpPrint(kk) = GetName(73) & "=发电频率+转速"
                    Case 3
                        tmpPrint(kk) = GetName(73) & "=机油压力"
                    Case 4
                        tmpPrint(kk) = GetName(73) & "=发电频率+机油压力"
                    Case 5
                        tmpPrint(kk) = GetName(73) & "=转速+机油压力"
                    Case 6
                        tmpPrint(kk) = GetName(73) & "=发电频率+转速+机油压力"
                End Select
            ElseIf InitValue(1) = 2 Then
                kk = kk + 1
                Select Case IndataConfig(73)
                    Case 0
                        tmpPrint(kk) = GetName(73) & "=發電頻率"
                    Case 1
                        tmpPrint(kk) = GetName(73) & "=轉速"
                    Case 2
                        tmpPrint(kk) = GetName(73) & "=發電頻率+轉速"
                    Case 3
                        tmpPrint(kk) = GetName(73) & "=機油壓力"
                    Case 4
                        tmpPrint(kk) = GetName(73) & "=發電頻率+機油壓力"
                    Case 5
                        tmpPrint(kk) = GetName(73) & "=轉速+機油壓力"
                    Case 6
                        tmpPrint(kk) = GetName(73) & "=發電頻率+轉速+機油壓力"
                End Select
            Else
                kk = kk + 1
                Select Case IndataConfig(73)
                    Case 0
                        tmpPrint(kk) = GetName(73) & "=Generator Frequency"
                    Case 1
                        tmpPrint(kk) = GetName(73) & "=Engine Speed"
                    Case 2
                        tmpPrint(kk) = GetName(73) & "=Generator Frequency+Engine Speed"
                    Case 3
                        tmpPrint(kk) = GetName(73) & "=Oil Pressure"
                    Case 4
                        tmpPrint(kk) = GetName(73) & "=Generator Frequency+Oil Pressure"
                    Case 5
                        tmpPrint(kk) = GetName(73) & "=Engine Speed+Oil Pressure"
                    Case 6
                        tmpPrint(kk) = GetName(73) & "=Generator Frequency+Engine Speed+Oil Pressure"
                End Select
            End If
            ' Indices 77 to 85 appear nowhere in this listing. The engine section ends at 76 and
            ' the generator section starts at 86.
            kk = kk + 1
            tmpPrint(kk) = GetName(74) & " = " & CStr(IndataConfig(74))
            kk = kk + 1
            tmpPrint(kk) = GetName(75) & " = " & CStr(IndataConfig(75))
            kk = kk + 1
            tmpPrint(kk) = GetName(76) & " = " & CStr(IndataConfig(76))

            '发电机设置
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------发电机设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------發電機設置------------"
            Else
                tmpPrint(kk) = "------------Generator ------------"
            End If
            kk = kk + 1
            ' The generator wiring type at 86 goes through the same MainsType tables as index 0,
            ' so both are read as codes in the same list.
            tmpPrint(kk) = GetName(86) & " = " & CH_EN_TW(IndataConfig(86), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(87) & " = " & CStr(IndataConfig(87))
            kk = kk + 1
            tmpPrint(kk) = GetName(88) & " = " & CStr(IndataConfig(88))
            kk = kk + 1
            tmpPrint(kk) = GetName(89) & " = " & CStr(IndataConfig(89))
            kk = kk + 1
            tmpPrint(kk) = GetName(90) & " = " & CStr(IndataConfig(90))
            kk = kk + 1
            tmpPrint(kk) = GetName(91) & " = " & CStr(IndataConfig(91))
            kk = kk + 1
            tmpPrint(kk) = GetName(92) & " = " & EnableLanguage(IndataConfig(92))
            kk = kk + 1
            tmpPrint(kk) = GetName(93) & " = " & CStr(IndataConfig(93))
            kk = kk + 1
            tmpPrint(kk) = GetName(94) & " = " & CStr(IndataConfig(94))
            kk = kk + 1
            tmpPrint(kk) = GetName(95) & " = " & EnableLanguage(IndataConfig(95))
            kk = kk + 1
            tmpPrint(kk) = GetName(96) & " = " & CStr(IndataConfig(96))
            kk = kk + 1
            tmpPrint(kk) = GetName(97) & " = " & CStr(IndataConfig(97))
            kk = kk + 1
            tmpPrint(kk) = GetName(98) & " = " & EnableLanguage(IndataConfig(98))
            kk = kk + 1
            tmpPrint(kk) = GetName(99) & " = " & CStr(IndataConfig(99))

            '发电机欠压保护使能
            kk = kk + 1
            ' Index 100 is not printed. From 101 the generator block mostly runs an enable flag
            ' followed by its values, up to the pair of flags at 123 and 124.
            tmpPrint(kk) = GetName(101) & " = " & EnableLanguage(IndataConfig(101))
            kk = kk + 1
            tmpPrint(kk) = GetName(102) & " = " & CStr(IndataConfig(102))
            kk = kk + 1
            tmpPrint(kk) = GetName(103) & " = " & CStr(IndataConfig(103))
            kk = kk + 1
            tmpPrint(kk) = GetName(104) & " = " & EnableLanguage(IndataConfig(104))
            kk = kk + 1
            tmpPrint(kk) = GetName(105) & " = " & CStr(IndataConfig(105))
            kk = kk + 1
            tmpPrint(kk) = GetName(106) & " = " & CStr(IndataConfig(106))
            kk = kk + 1
            tmpPrint(kk) = GetName(107) & " = " & EnableLanguage(IndataConfig(107))
            kk = kk + 1
            tmpPrint(kk) = GetName(108) & " = " & CStr(IndataConfig(108))
            kk = kk + 1
            tmpPrint(kk) = GetName(109) & " = " & CStr(IndataConfig(109))
            kk = kk + 1
            tmpPrint(kk) = GetName(110) & " = " & CStr(IndataConfig(110))
            kk = kk + 1
            tmpPrint(kk) = GetName(111) & " = " & EnableLanguage(IndataConfig(111))
            kk = kk + 1
            tmpPrint(kk) = GetName(112) & " = " & CStr(IndataConfig(112))
            kk = kk + 1
            tmpPrint(kk) = GetName(113) & " = " & CStr(IndataConfig(113))
            kk = kk + 1
            tmpPrint(kk) = GetName(114) & " = " & CStr(IndataConfig(114))
            kk = kk + 1
            tmpPrint(kk) = GetName(115) & " = " & EnableLanguage(IndataConfig(115))
            kk = kk + 1
            tmpPrint(kk) = GetName(116) & " = " & CStr(IndataConfig(116))
            kk = kk + 1
            tmpPrint(kk) = GetName(117) & " = " & CStr(IndataConfig(117))
            kk = kk + 1
            tmpPrint(kk) = GetName(118) & " = " & CStr(IndataConfig(118))
            kk = kk + 1
            tmpPrint(kk) = GetName(119) & " = " & EnableLanguage(IndataConfig(119))
            kk = kk + 1
            tmpPrint(kk) = GetName(120) & " = " & CStr(IndataConfig(120))
            kk = kk + 1
            tmpPrint(kk) = GetName(121) & " = " & CStr(IndataConfig(121))
            kk = kk + 1
            tmpPrint(kk) = GetName(122) & " = " & CStr(IndataConfig(122))
            kk = kk + 1
            tmpPrint(kk) = GetName(123) & " = " & EnableLanguage(IndataConfig(123))
            kk = kk + 1
            tmpPrint(kk) = GetName(124) & " = " & EnableLanguage(IndataConfig(124))

            '负载设置
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------负载设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------負載設置------------"
            Else
                tmpPrint(kk) = "------------Load ------------"
            End If

            '负载顺起偏置以下
            For i = 125 To 128

                ' The loop writes 125 to 128 as raw numbers. The assignment after it reuses slot
                ' kk, which still holds index 128, so 128 appears only once, as enable text,
                ' followed by 129.
                kk = kk + 1
                tmpPrint(kk) = GetName(i) & "=" & CStr(IndataConfig(i))
            Next
            tmpPrint(kk) = GetName(128) & " = " & EnableLanguage(IndataConfig(128))
            kk = kk + 1
            tmpPrint(kk) = GetName(129) & " = " & CStr(IndataConfig(129))


            kk = kk + 1
            ' Actions at 130, 138, 143 and 1100 use ParaSet.Action_*, while the later sensor, GSM
            ' and maintenance actions use ParaSet.Action_9560_*. Each stored code indexes
            ' whichever table is passed, so swapping the families changes the printed text.
            tmpPrint(kk) = GetName(130) & "=" & CH_EN_TW(IndataConfig(130), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(131) & " = " & CStr(IndataConfig(131))
            kk = kk + 1
            tmpPrint(kk) = GetName(132) & " = " & CStr(IndataConfig(132))
            kk = kk + 1
            tmpPrint(kk) = GetName(133) & " = " & CStr(IndataConfig(133))
            kk = kk + 1
            tmpPrint(kk) = GetName(134) & " = " & EnableLanguage(IndataConfig(134))
            kk = kk + 1
            tmpPrint(kk) = GetName(135) & " = " & CStr(IndataConfig(135))
            kk = kk + 1
            tmpPrint(kk) = GetName(136) & " = " & CStr(IndataConfig(136))
            kk = kk + 1
            tmpPrint(kk) = GetName(137) & " = " & CStr(IndataConfig(137))
            kk = kk + 1
            tmpPrint(kk) = GetName(138) & "=" & CH_EN_TW(IndataConfig(138), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(139) & " = " & EnableLanguage(IndataConfig(139))
            kk = kk + 1
            tmpPrint(kk) = GetName(140) & " = " & CStr(IndataConfig(140))
            kk = kk + 1
            tmpPrint(kk) = GetName(141) & " = " & CStr(IndataConfig(141))
            kk = kk + 1
            tmpPrint(kk) = GetName(142) & " = " & CStr(IndataConfig(142))
            kk = kk + 1
            tmpPrint(kk) = GetName(143) & "=" & CH_EN_TW(IndataConfig(143), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
            kk = kk + 1
            ' The load section continues with indices 1096 to 1100, far from 143. The listing
            ' order is set by this sequence of statements, not by index order, so a new setting
            ' must be placed here by hand.
            tmpPrint(kk) = GetName(1096) & " = " & CStr(IndataConfig(1096))

            kk = kk + 1
            tmpPrint(kk) = GetName(1097) & " = " & EnableLanguage(IndataConfig(1097))
            kk = kk + 1
            tmpPrint(kk) = GetName(1098) & " = " & CStr(IndataConfig(1098))
            kk = kk + 1
            tmpPrint(kk) = GetName(1099) & " = " & CStr(IndataConfig(1099))
            kk = kk + 1
            tmpPrint(kk) = GetName(1100) & " = " & CH_EN_TW(IndataConfig(1100), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)

            '开关设置
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------开关设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------開關設置------------"
            Else
                tmpPrint(kk) = "------------ATS ------------"
            End If
            kk = kk + 1
            tmpPrint(kk) = GetName(144) & " = " & CStr(IndataConfig(144))
            kk = kk + 1
            tmpPrint(kk) = GetName(145) & " = " & CStr(IndataConfig(145))
            kk = kk + 1
            tmpPrint(kk) = GetName(146) & " = " & CStr(IndataConfig(146))
            kk = kk + 1
            tmpPrint(kk) = GetName(147) & " = " & CStr(IndataConfig(147))
            kk = kk + 1
            tmpPrint(kk) = GetName(148) & " = " & EnableLanguage(IndataConfig(148))
            kk = kk + 1
            tmpPrint(kk) = GetName(149) & " = " & EnableLanguage(IndataConfig(149))
            kk = kk + 1
            tmpPrint(kk) = GetName(150) & " = " & EnableLanguage(IndataConfig(150))

            'Shangdian
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------模块设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------模塊設置------------"
            Else
                tmpPrint(kk) = "------------Module ------------"
            End If
            kk = kk + 1
            ' Module section: 152 goes through the ShangDianModule tables and 154 through the
            ' Language tables, while 153 and 155 print as raw numbers.
            tmpPrint(kk) = GetName(152) & " = " & CH_EN_TW(IndataConfig(152), ParaSet.ShangDianModule_C, ParaSet.ShangDianModule_E, ParaSet.ShangDianModule_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(153) & " = " & CStr(IndataConfig(153))
            kk = kk + 1
            tmpPrint(kk) = GetName(154) & " = " & CH_EN_TW(IndataConfig(154), ParaSet.Language_C, ParaSet.Language_E, ParaSet.Language_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(155) & " = " & CStr(IndataConfig(155))

            '显示位数
            kk = kk + 1
            ' Index 161 takes 0 or 1. Any other value matches no Case, so the slot already
            ' reserved by kk stays Nothing and no line appears. Both Chinese branches print the
            ' same text.
            If InitValue(1) = 0 Then

                Select Case IndataConfig(161)
                    Case 0
                        tmpPrint(kk) = GetName(161) & "=2位"
                    Case 1
                        tmpPrint(kk) = GetName(161) & "=1位"

                End Select

            ElseIf InitValue(1) = 2 Then

                Select Case IndataConfig(161)
                    Case 0
                        tmpPrint(kk) = GetName(161) & "=2位"
                    Case 1
                        tmpPrint(kk) = GetName(161) & "=1位"

                End Select

            Else

                Select Case IndataConfig(161)
                    Case 0
                        tmpPrint(kk) = GetName(161) & "=2 Bit"
                    Case 1
                        tmpPrint(kk) = GetName(161) & "=1 Bit"

                End Select
            End If

            'GSM设置参数
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------GSM设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------GSM設置------------"
            Else
                tmpPrint(kk) = "------------GSM ------------"

            End If
            ' Index 162 accepts 0 to 2. kk is advanced inside each language branch, so exactly one
            ' slot is used whichever language applies, and an unknown code leaves it Nothing.
            If InitValue(1) = 0 Then

                kk = kk + 1
                Select Case IndataConfig(162)
                    Case 0
                        tmpPrint(kk) = GetName(162) & "=GSM不使能"
                    Case 1
                        tmpPrint(kk) = GetName(162) & "=GSM使能"
                    Case 2
                        tmpPrint(kk) = GetName(162) & "=RS232使能"
                End Select
            ElseIf InitValue(1) = 2 Then

                kk = kk + 1
                Select Case IndataConfig(162)
                    Case 0
                        tmpPrint(kk) = GetName(162) & "=GSM不使能"
                    Case 1
                        tmpPrint(kk) = GetName(162) & "=GSM使能"
                    Case 2
                        tmpPrint(kk) = GetName(162) & "=RS232使能"
                End Select
            Else

                kk = kk + 1
                Select Case IndataConfig(162)
                    Case 0
                        tmpPrint(kk) = GetName(162) & "=GSM Disable"
                    Case 1
                        tmpPrint(kk) = GetName(162) & "=GSM Enable"
                    Case 2
                        tmpPrint(kk) = GetName(162) & "=RS232 Enable"
                End Select
            End If

            kk = kk + 1
            tmpPrint(kk) = GetName(163) & " = " & EnableLanguage(IndataConfig(163))

            kk = kk + 1
            ' The string is rebuilt from scratch for every field, because the same variable is
            ' reused for the next text field.
            strUserName = ""
            For i = 164 To 173
                ' Each word yields two characters, low byte first, for ten words and up to 20
                ' characters. A 16-bit word of &H4241 gives "A" then "B". A zero byte becomes a
                ' Chr(0) character inside the text, not an end marker.
                strUserName = strUserName & Chr((IndataConfig(i) And &HFF)) & Chr((IndataConfig(i) >> 8))
            Next
            tmpPrint(kk) = GetName(164) & " = " & strUserName


            kk = kk + 1
            tmpPrint(kk) = GetName(174) & " = " & EnableLanguage(IndataConfig(174))

            kk = kk + 1
            ' Same two-characters-per-word unpacking for words 175 to 184. The enable flag at 174
            ' prints just before it.
            strUserName = ""
            For i = 175 To 184
                strUserName = strUserName & Chr((IndataConfig(i) And &HFF)) & Chr((IndataConfig(i) >> 8))
            Next
            tmpPrint(kk) = GetName(175) & " = " & strUserName


            kk = kk + 1
            ' The three phone-number fields follow the same pattern, each an enable flag then ten
            ' packed words: 185 with 186 to 195, 196 with 197 to 206, and 207 with 208 to 217.
            tmpPrint(kk) = GetName(185) & " = " & EnableLanguage(IndataConfig(185))
            kk = kk + 1
            Dim strPhoneNum1 As String
            strPhoneNum1 = ""
            For i = 186 To 195
                strPhoneNum1 = strPhoneNum1 & Chr((IndataConfig(i) And &HFF)) & Chr((IndataConfig(i) >> 8))
            Next
            tmpPrint(kk) = GetName(186) & " = " & strPhoneNum1

            kk = kk + 1
            tmpPrint(kk) = GetName(196) & " = " & EnableLanguage(IndataConfig(196))

            '第二个电话号码
            kk = kk + 1
            Dim strPhoneNum2 As String
            strPhoneNum2 = ""
            For i = 197 To 206
                strPhoneNum2 = strPhoneNum2 & Chr((IndataConfig(i) And &HFF)) & Chr((IndataConfig(i) >> 8))
            Next
            tmpPrint(kk) = GetName(197) & " = " & strPhoneNum2


            kk = kk + 1
            tmpPrint(kk) = GetName(207) & " = " & EnableLanguage(IndataConfig(207))

            kk = kk + 1
            Dim strPhoneNum3 As String
            strPhoneNum3 = ""
            For i = 208 To 217
                strPhoneNum3 = strPhoneNum3 & Chr((IndataConfig(i) And &HFF)) & Chr((IndataConfig(i) >> 8))
            Next
            tmpPrint(kk) = GetName(208) & " = " & strPhoneNum3


            kk = kk + 1
            ' The index jumps from 217 to 268. Its action is mapped through the Action_9560
            ' tables, like the sensor actions further down.
            tmpPrint(kk) = GetName(268) & " = " & CH_EN_TW(IndataConfig(268), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)

            '定时开机设置
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------定时开机及维护设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------定時開機及維護設置------------"
            Else
                tmpPrint(kk) = "------------OnTimeStart ------------"
            End If
            kk = kk + 1
            ' Scheduled start settings run from 269 to 278, then maintenance from 279 to 286.
            ' Enable flags, mapped codes and raw numbers are interleaved in index order.
            tmpPrint(kk) = GetName(269) & " = " & EnableLanguage(IndataConfig(269))
            kk = kk + 1
            ' Index 270 maps through the DaiZai tables, with the stored code as the index.
            tmpPrint(kk) = GetName(270) & " = " & CH_EN_TW(IndataConfig(270), ParaSet.DaiZai_C, ParaSet.DaiZai_E, ParaSet.DaiZai_TW)
            kk = kk + 1
            ' Indices 271 and 281 both map through the Cycle tables, so the two schedules share
            ' one list of cycle codes.
            tmpPrint(kk) = GetName(271) & " = " & CH_EN_TW(IndataConfig(271), ParaSet.Cycle_C, ParaSet.Cycle_E, ParaSet.Cycle_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(272) & " = " & CStr(IndataConfig(272))
            kk = kk + 1
            tmpPrint(kk) = GetName(273) & " = " & CStr(IndataConfig(273))
            kk = kk + 1
            tmpPrint(kk) = GetName(274) & " = " & CStr(IndataConfig(274))
            kk = kk + 1
            tmpPrint(kk) = GetName(275) & " = " & CStr(IndataConfig(275))
            kk = kk + 1
            tmpPrint(kk) = GetName(276) & " = " & CStr(IndataConfig(276))
            kk = kk + 1
            tmpPrint(kk) = GetName(277) & " = " & EnableLanguage(IndataConfig(277))
            kk = kk + 1
            tmpPrint(kk) = GetName(278) & " = " & CStr(IndataConfig(278))
            kk = kk + 1
            tmpPrint(kk) = GetName(279) & " = " & CH_EN_TW(IndataConfig(279), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(280) & " = " & EnableLanguage(IndataConfig(280))
            kk = kk + 1
            tmpPrint(kk) = GetName(281) & " = " & CH_EN_TW(IndataConfig(281), ParaSet.Cycle_C, ParaSet.Cycle_E, ParaSet.Cycle_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(282) & " = " & CStr(IndataConfig(282))
            kk = kk + 1
            tmpPrint(kk) = GetName(283) & " = " & CStr(IndataConfig(283))
            kk = kk + 1
            tmpPrint(kk) = GetName(284) & " = " & CStr(IndataConfig(284))
            kk = kk + 1
            tmpPrint(kk) = GetName(285) & " = " & CStr(IndataConfig(285))
            kk = kk + 1
            tmpPrint(kk) = GetName(286) & " = " & CStr(IndataConfig(286))

            '温度传感器设置
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------传感器设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------传感器設置------------"
            Else
                tmpPrint(kk) = "------------Sensor ------------"
            End If
            kk = kk + 1
            ' Each sensor block starts with a type code, a curve code and an action code, then
            ' enable flags, each followed by its thresholds or delays, in index order.
            tmpPrint(kk) = GetName(287) & " = " & CH_EN_TW(IndataConfig(287), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            kk = kk + 1
            ' The temperature curve list is read through ConfigControl.Temperature_* rather than
            ' ParaSet, so it shows whatever those properties return at print time.
            tmpPrint(kk) = GetName(288) & " = " & CH_EN_TW(IndataConfig(288), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(289) & " = " & CH_EN_TW(IndataConfig(289), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(290) & " = " & EnableLanguage(IndataConfig(290))
            kk = kk + 1
            tmpPrint(kk) = GetName(291) & " = " & CStr(IndataConfig(291))
            kk = kk + 1
            tmpPrint(kk) = GetName(292) & " = " & CStr(IndataConfig(292))
            kk = kk + 1
            tmpPrint(kk) = GetName(293) & " = " & EnableLanguage(IndataConfig(293))
            kk = kk + 1
            tmpPrint(kk) = GetName(294) & " = " & CStr(IndataConfig(294))
            kk = kk + 1
            tmpPrint(kk) = GetName(295) & " = " & CStr(IndataConfig(295))
            kk = kk + 1
            tmpPrint(kk) = GetName(296) & " = " & EnableLanguage(IndataConfig(296))
            kk = kk + 1
            tmpPrint(kk) = GetName(297) & " = " & CStr(IndataConfig(297))
            kk = kk + 1
            tmpPrint(kk) = GetName(298) & " = " & CStr(IndataConfig(298))
            kk = kk + 1
            tmpPrint(kk) = GetName(299) & " = " & CStr(IndataConfig(299))
            kk = kk + 1
            tmpPrint(kk) = GetName(300) & " = " & EnableLanguage(IndataConfig(300))
            kk = kk + 1
            tmpPrint(kk) = GetName(301) & " = " & CStr(IndataConfig(301))
            kk = kk + 1
            tmpPrint(kk) = GetName(302) & " = " & CStr(IndataConfig(302))
            kk = kk + 1
            tmpPrint(kk) = GetName(303) & " = " & CStr(IndataConfig(303))


            '压力传感器设置
            kk = kk + 1
            ' The pressure block has no header of its own and continues directly under the sensor
            ' header. Its enable and value entries 330 to 337 come before its type at 338.
            tmpPrint(kk) = GetName(330) & " = " & EnableLanguage(IndataConfig(330))
            kk = kk + 1

            tmpPrint(kk) = GetName(331) & " = " & CStr(IndataConfig(331))
            kk = kk + 1
            tmpPrint(kk) = GetName(332) & " = " & CStr(IndataConfig(332))
            kk = kk + 1
            tmpPrint(kk) = GetName(333) & " = " & CStr(IndataConfig(333))
            kk = kk + 1
            tmpPrint(kk) = GetName(334) & " = " & EnableLanguage(IndataConfig(334))
            kk = kk + 1
            tmpPrint(kk) = GetName(335) & " = " & CStr(IndataConfig(335))
            kk = kk + 1
            tmpPrint(kk) = GetName(336) & " = " & CStr(IndataConfig(336))
            kk = kk + 1
            tmpPrint(kk) = GetName(337) & " = " & CStr(IndataConfig(337))

            kk = kk + 1
            tmpPrint(kk) = GetName(338) & " = " & CH_EN_TW(IndataConfig(338), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            kk = kk + 1
            ' The pressure curve at 339 is mapped through ConfigControl.Pressure_*, the pressure
            ' counterpart of the temperature lookup at 288.
            tmpPrint(kk) = GetName(339) & " = " & CH_EN_TW(IndataConfig(339), ConfigControl.Pressure_C, ConfigControl.Pressure_E, ConfigControl.Pressure_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(340) & " = " & CH_EN_TW(IndataConfig(340), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(341) & " = " & EnableLanguage(IndataConfig(341))
            kk = kk + 1
            tmpPrint(kk) = GetName(342) & " = " & CStr(IndataConfig(342))
            kk = kk + 1
            tmpPrint(kk) = GetName(343) & " = " & CStr(IndataConfig(343))
            kk = kk + 1
            tmpPrint(kk) = GetName(344) & " = " & EnableLanguage(IndataConfig(344))
            kk = kk + 1
            tmpPrint(kk) = GetName(345) & " = " & CStr(IndataConfig(345))
            kk = kk + 1
            tmpPrint(kk) = GetName(346) & " = " & CStr(IndataConfig(346))
            kk = kk + 1
            tmpPrint(kk) = GetName(347) & " = " & EnableLanguage(IndataConfig(347))
            kk = kk + 1
            tmpPrint(kk) = GetName(348) & " = " & CStr(IndataConfig(348))
            kk = kk + 1
            tmpPrint(kk) = GetName(349) & " = " & CStr(IndataConfig(349))
            kk = kk + 1
            tmpPrint(kk) = GetName(350) & " = " & CStr(IndataConfig(350))
            kk = kk + 1
            tmpPrint(kk) = GetName(351) & " = " & EnableLanguage(IndataConfig(351))

            kk = kk + 1
            tmpPrint(kk) = GetName(352) & " = " & CStr(IndataConfig(352))
            kk = kk + 1
            tmpPrint(kk) = GetName(353) & " = " & CStr(IndataConfig(353))
            kk = kk + 1
            tmpPrint(kk) = GetName(354) & " = " & CStr(IndataConfig(354))


            ' 可编程传感器
            kk = kk + 1
            tmpPrint(kk) = GetName(381) & " = " & CH_EN_TW(IndataConfig(381), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            kk = kk + 1
            ' The curve of this block, at 382, maps through ParaSet.Percentage_* rather than a
            ' ConfigControl curve table, unlike the blocks at 428, 471, 1101 and 1144.
            tmpPrint(kk) = GetName(382) & " = " & CH_EN_TW(IndataConfig(382), ParaSet.Percentage_C, ParaSet.Percentage_E, ParaSet.Percentage_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(383) & " = " & CH_EN_TW(IndataConfig(383), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(384) & " = " & EnableLanguage(IndataConfig(384))

            kk = kk + 1
            tmpPrint(kk) = GetName(385) & " = " & CStr(IndataConfig(385))
            kk = kk + 1
            tmpPrint(kk) = GetName(386) & " = " & CStr(IndataConfig(386))
            kk = kk + 1
            tmpPrint(kk) = GetName(387) & " = " & EnableLanguage(IndataConfig(387))

            kk = kk + 1
            tmpPrint(kk) = GetName(388) & " = " & CStr(IndataConfig(388))
            kk = kk + 1
            tmpPrint(kk) = GetName(389) & " = " & CStr(IndataConfig(389))
            kk = kk + 1
            tmpPrint(kk) = GetName(390) & " = " & EnableLanguage(IndataConfig(390))


            kk = kk + 1
            tmpPrint(kk) = GetName(391) & " = " & CStr(IndataConfig(391))
            kk = kk + 1
            tmpPrint(kk) = GetName(392) & " = " & CStr(IndataConfig(392))
            kk = kk + 1
            tmpPrint(kk) = GetName(393) & " = " & CStr(IndataConfig(393))

            kk = kk + 1
            tmpPrint(kk) = GetName(394) & " = " & EnableLanguage(IndataConfig(394))

            kk = kk + 1
            tmpPrint(kk) = GetName(395) & " = " & CStr(IndataConfig(395))
            kk = kk + 1
            tmpPrint(kk) = GetName(396) & " = " & CStr(IndataConfig(396))
            kk = kk + 1
            tmpPrint(kk) = GetName(397) & " = " & CStr(IndataConfig(397))

            kk = kk + 1
            ' The block from 424 lists its enable and values before its type at 428 and curve at
            ' 429.
            tmpPrint(kk) = GetName(424) & " = " & EnableLanguage(IndataConfig(424))

            kk = kk + 1
            tmpPrint(kk) = GetName(425) & " = " & CStr(IndataConfig(425))
            kk = kk + 1
            tmpPrint(kk) = GetName(426) & " = " & CStr(IndataConfig(426))
            kk = kk + 1
            tmpPrint(kk) = GetName(427) & " = " & CStr(IndataConfig(427))

            kk = kk + 1
            tmpPrint(kk) = GetName(428) & " = " & CH_EN_TW(IndataConfig(428), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)


            kk = kk + 1
            tmpPrint(kk) = GetName(429) & " = " & CH_EN_TW(IndataConfig(429), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(430) & " = " & CH_EN_TW(IndataConfig(430), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(431) & " = " & EnableLanguage(IndataConfig(431))
            kk = kk + 1
            tmpPrint(kk) = GetName(432) & " = " & CStr(IndataConfig(432))
            kk = kk + 1
            tmpPrint(kk) = GetName(433) & " = " & CStr(IndataConfig(433))

            kk = kk + 1
            tmpPrint(kk) = GetName(434) & " = " & EnableLanguage(IndataConfig(434))
            kk = kk + 1
            tmpPrint(kk) = GetName(435) & " = " & CStr(IndataConfig(435))
            kk = kk + 1
            tmpPrint(kk) = GetName(436) & " = " & CStr(IndataConfig(436))
            kk = kk + 1
            tmpPrint(kk) = GetName(437) & " = " & EnableLanguage(IndataConfig(437))
            kk = kk + 1
            tmpPrint(kk) = GetName(438) & " = " & CStr(IndataConfig(438))
            kk = kk + 1
            tmpPrint(kk) = GetName(439) & " = " & CStr(IndataConfig(439))
            kk = kk + 1
            tmpPrint(kk) = GetName(440) & " = " & CStr(IndataConfig(440))
            kk = kk + 1
            tmpPrint(kk) = GetName(441) & " = " & EnableLanguage(IndataConfig(441))

            kk = kk + 1
            tmpPrint(kk) = GetName(442) & " = " & CStr(IndataConfig(442))

            kk = kk + 1
            tmpPrint(kk) = GetName(443) & " = " & CStr(IndataConfig(443))
            kk = kk + 1
            tmpPrint(kk) = GetName(444) & " = " & CStr(IndataConfig(444))


            kk = kk + 1
            tmpPrint(kk) = GetName(471) & " = " & CH_EN_TW(IndataConfig(471), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(472) & " = " & CH_EN_TW(IndataConfig(472), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(473) & " = " & CH_EN_TW(IndataConfig(473), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(474) & " = " & EnableLanguage(IndataConfig(474))
            kk = kk + 1
            tmpPrint(kk) = GetName(475) & " = " & CStr(IndataConfig(475))
            kk = kk + 1
            tmpPrint(kk) = GetName(476) & " = " & CStr(IndataConfig(476))

            kk = kk + 1
            tmpPrint(kk) = GetName(477) & " = " & EnableLanguage(IndataConfig(477))
            kk = kk + 1
            tmpPrint(kk) = GetName(478) & " = " & CStr(IndataConfig(478))
            kk = kk + 1
            tmpPrint(kk) = GetName(479) & " = " & CStr(IndataConfig(479))
            kk = kk + 1
            tmpPrint(kk) = GetName(480) & " = " & EnableLanguage(IndataConfig(480))
            kk = kk + 1
            tmpPrint(kk) = GetName(481) & " = " & CStr(IndataConfig(481))
            kk = kk + 1
            tmpPrint(kk) = GetName(482) & " = " & CStr(IndataConfig(482))
            kk = kk + 1
            tmpPrint(kk) = GetName(483) & " = " & CStr(IndataConfig(483))
            kk = kk + 1
            tmpPrint(kk) = GetName(484) & " = " & EnableLanguage(IndataConfig(484))
            kk = kk + 1
            tmpPrint(kk) = GetName(485) & " = " & CStr(IndataConfig(485))

            kk = kk + 1
            tmpPrint(kk) = GetName(486) & " = " & CStr(IndataConfig(486))
            kk = kk + 1
            tmpPrint(kk) = GetName(487) & " = " & CStr(IndataConfig(487))
            ''emerge
            kk = kk + 1
            ' Index 1101 begins a block laid out exactly like the one at 471: type, curve and
            ' action, then four enable flags, each followed by its values, ending at 1117.
            tmpPrint(kk) = GetName(1101) & " = " & CH_EN_TW(IndataConfig(1101), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(1102) & " = " & CH_EN_TW(IndataConfig(1102), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(1103) & " = " & CH_EN_TW(IndataConfig(1103), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(1104) & " = " & EnableLanguage(IndataConfig(1104))
            kk = kk + 1
            tmpPrint(kk) = GetName(1105) & " = " & CStr(IndataConfig(1105))
            kk = kk + 1
            tmpPrint(kk) = GetName(1106) & " = " & CStr(IndataConfig(1106))

            kk = kk + 1
            tmpPrint(kk) = GetName(1107) & " = " & EnableLanguage(IndataConfig(1107))
            kk = kk + 1
            tmpPrint(kk) = GetName(1108) & " = " & CStr(IndataConfig(1108))
            kk = kk + 1
            tmpPrint(kk) = GetName(1109) & " = " & CStr(IndataConfig(1109))
            kk = kk + 1
            tmpPrint(kk) = GetName(1110) & " = " & EnableLanguage(IndataConfig(1110))
            kk = kk + 1
            tmpPrint(kk) = GetName(1111) & " = " & CStr(IndataConfig(1111))
            kk = kk + 1
            tmpPrint(kk) = GetName(1112) & " = " & CStr(IndataConfig(1112))
            kk = kk + 1
            tmpPrint(kk) = GetName(1113) & " = " & CStr(IndataConfig(1113))
            kk = kk + 1
            tmpPrint(kk) = GetName(1114) & " = " & EnableLanguage(IndataConfig(1114))
            kk = kk + 1
            tmpPrint(kk) = GetName(1115) & " = " & CStr(IndataConfig(1115))

            kk = kk + 1
            tmpPrint(kk) = GetName(1116) & " = " & CStr(IndataConfig(1116))
            kk = kk + 1
            tmpPrint(kk) = GetName(1117) & " = " & CStr(IndataConfig(1117))

            ' 可编程传感器2
            kk = kk + 1
            ' The block at 1144 repeats the 1101 layout one step of 43 indices later, ending at
            ' 1160.
            tmpPrint(kk) = GetName(1144) & " = " & CH_EN_TW(IndataConfig(1144), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(1145) & " = " & CH_EN_TW(IndataConfig(1145), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(1146) & " = " & CH_EN_TW(IndataConfig(1146), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(1147) & " = " & EnableLanguage(IndataConfig(1147))
            kk = kk + 1
            tmpPrint(kk) = GetName(1148) & " = " & CStr(IndataConfig(1148))
            kk = kk + 1
            tmpPrint(kk) = GetName(1149) & " = " & CStr(IndataConfig(1149))

            kk = kk + 1
            tmpPrint(kk) = GetName(1150) & " = " & EnableLanguage(IndataConfig(1150))
            kk = kk + 1
            tmpPrint(kk) = GetName(1151) & " = " & CStr(IndataConfig(1151))
            kk = kk + 1
            tmpPrint(kk) = GetName(1152) & " = " & CStr(IndataConfig(1152))
            kk = kk + 1
            tmpPrint(kk) = GetName(1153) & " = " & EnableLanguage(IndataConfig(1153))
            kk = kk + 1
            tmpPrint(kk) = GetName(1154) & " = " & CStr(IndataConfig(1154))
            kk = kk + 1
            tmpPrint(kk) = GetName(1155) & " = " & CStr(IndataConfig(1155))
            kk = kk + 1
            tmpPrint(kk) = GetName(1156) & " = " & CStr(IndataConfig(1156))
            kk = kk + 1
            tmpPrint(kk) = GetName(1157) & " = " & EnableLanguage(IndataConfig(1157))
            kk = kk + 1
            tmpPrint(kk) = GetName(1158) & " = " & CStr(IndataConfig(1158))

            kk = kk + 1
            tmpPrint(kk) = GetName(1159) & " = " & CStr(IndataConfig(1159))
            kk = kk + 1
            tmpPrint(kk) = GetName(1160) & " = " & CStr(IndataConfig(1160))

            '紧急停机
            kk = kk + 1
            ' Emergency stop settings: the enable flag at 1187, its action through Action_9560 at
            ' 1188, then two raw values.
            tmpPrint(kk) = GetName(1187) & " = " & EnableLanguage(IndataConfig(1187))
            kk = kk + 1
            tmpPrint(kk) = GetName(1188) & " = " & CH_EN_TW(IndataConfig(1188), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(1189) & " = " & CStr(IndataConfig(1189))
            kk = kk + 1
            tmpPrint(kk) = GetName(1190) & " = " & CStr(IndataConfig(1190))

            '开关量输入口设置
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------开关量输入口设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------開關量輸入口設置------------"
            Else
                tmpPrint(kk) = "------------Digital Inputs------------"
            End If

            ' Each digital input owns a block of 15 consecutive indices: 514, 529, 544, 559, 574,
            ' 589 and 604 start the seven blocks. Only the first four indices of a block match a
            ' Case, so the other eleven print nothing. The function text is parked in functionLine. Each of
            ' the next three settings overwrites the copy at kk and parks functionLine again two slots
            ' further on. The printed order per input is therefore active type, range, action,
            ' then function. Each input uses 7 slots of tmpPrint, and the skipped ones stay
            ' Nothing, so they are dropped from the file but still use up buffer capacity.
            For i = 514 To 633

                ' Only 28 of the 120 indices in this range match a Case, four for each of seven
                ' inputs. Indices 619 to 633 match nothing at all.
                Select Case i
                    ' A worked trace with kk at 100 on entry: slot 101 stays Nothing, then 102
                    ' holds the active type, 103 Nothing, 104 the range, 105 Nothing, 106 the
                    ' action and 107 the function, leaving kk at 107.
                    Case 514, 529, 544, 559, 574, 589, 604

                        If InitValue(1) = 0 Then

                            ' The function code indexes ConfigControl.Input_* directly. Since
                            ' those entries carry their own code prefix, a stored 2 prints a label
                            ' starting "02".
                            functionLine = GetName(i) & "=" & ConfigControl.Input_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then

                            functionLine = GetName(i) & "=" & ConfigControl.Input_TW(IndataConfig(i))
                        Else

                            functionLine = GetName(i) & "=" & ConfigControl.Input_E(IndataConfig(i))
                        End If

                        ' Two steps here: the first slot stays Nothing and the second gets functionLine,
                        ' which the next Case replaces with this input's active type.
                        kk = kk + 1

                        kk = kk + 1
                        tmpPrint(kk) = functionLine

                    Case 515, 530, 545, 560, 575, 590, 605

                        ' The active-type, range and action lists come from ParaSet and are
                        ' indexed by the stored code in the same way, so a code past the end of a
                        ' list ends the listing through the Catch.
                        tmpPrint(kk) = GetName(i) & " = " & CH_EN_TW(IndataConfig(i), ParaSet.InputAv_C, ParaSet.InputAv_E, ParaSet.InputAv_TW)
                        kk = kk + 1

                        kk = kk + 1
                        tmpPrint(kk) = functionLine

                    Case 516, 531, 546, 561, 576, 591, 606

                        tmpPrint(kk) = GetName(i) & " = " & CH_EN_TW(IndataConfig(i), ParaSet.InputRanage_C, ParaSet.InputRanage_E, ParaSet.InputRanage_TW)
                        kk = kk + 1

                        kk = kk + 1
                        tmpPrint(kk) = functionLine

                    Case 517, 532, 547, 562, 577, 592, 607

                        ' Only one step follows the action, so the function line lands directly
                        ' after it with no Nothing gap.
                        tmpPrint(kk) = GetName(i) & " = " & CH_EN_TW(IndataConfig(i), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)

                        kk = kk + 1
                        tmpPrint(kk) = functionLine

                End Select

            Next
            ''开关量输出口设置
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------开关量输出口设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------開關量輸出口設置------------"
            Else
                tmpPrint(kk) = "------------Config_Output------------"
            End If

            ' kk is advanced past the header here because each Case below writes at kk before
            ' advancing, the reverse of the input loop, which advances first.
            kk = kk + 1
            ' Only indices 709 to 712 match a Case: two outputs, each with an active-type setting
            ' and then its function. Every other index in 709 to 794 adds no line.
            For i = 709 To 794
                Select Case i
                    Case 709, 711

                        ' At this point functionLine still holds the previous function text; for
                        ' 709 that is the last input's function. It fills the next slot only until
                        ' the following Case writes this output's own function there.
                        tmpPrint(kk) = GetName(i) & " = " & CH_EN_TW(IndataConfig(i), ParaSet.OutputAv_C, ParaSet.OutputAv_E, ParaSet.OutputAv_TW)

                        kk = kk + 1
                        tmpPrint(kk) = functionLine
                    Case 710, 712

                        ' Output function codes index ConfigControl.Output_*, whose entries use
                        ' three-digit prefixes, so a stored 48 prints a label starting "048".
                        If InitValue(1) = 0 Then

                            functionLine = GetName(i) & "=" & ConfigControl.Output_C(IndataConfig(i))
                        ElseIf InitValue(1) = 2 Then

                            functionLine = GetName(i) & "=" & ConfigControl.Output_TW(IndataConfig(i))
                        Else

                            functionLine = GetName(i) & "=" & ConfigControl.Output_E(IndataConfig(i))
                        End If

                        ' The function replaces the text parked after the active type.
                        tmpPrint(kk) = functionLine

                        ' Advancing after the write leaves kk on an empty slot, ready for the next
                        ' active-type line. After 712 it stays one past the last output line.
                        kk = kk + 1

                End Select
            Next

            ' kk already points at an unused slot, so this increment leaves one slot Nothing,
            ' which the writer skips, and puts a real blank line after it.
            kk = kk + 1
            tmpPrint(kk) = ""

            ''选择型配置
            kk = kk + 1
            If InitValue(1) = 0 Then
                tmpPrint(kk) = "------------选择性配置设置------------"
            ElseIf InitValue(1) = 2 Then
                tmpPrint(kk) = "------------選擇性配置設置------------"
            Else
                tmpPrint(kk) = "------------ Alternative Configuration------------"
            End If

            kk = kk + 1
            ' Three alternative configurations follow, each an enable flag and nine settings: 895
            ' to 904, 905 to 914 and 915 to 924. The "" entries between them become blank lines in
            ' the file.
            tmpPrint(kk) = GetName(895) & " = " & EnableLanguage(IndataConfig(895))

            kk = kk + 1
            ' Indices 896, 906 and 916 map through the MainsType tables, like index 0.
            tmpPrint(kk) = GetName(896) & " = " & CH_EN_TW(IndataConfig(896), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(897) & " = " & CH_EN_TW(IndataConfig(897), ParaSet.MainsType_C, ParaSet.MainState_E, ParaSet.MainsType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(898) & " = " & CStr(IndataConfig(898))
            kk = kk + 1
            tmpPrint(kk) = GetName(899) & " = " & CStr(IndataConfig(899))
            kk = kk + 1
            tmpPrint(kk) = GetName(900) & " = " & CStr(IndataConfig(900))
            kk = kk + 1
            tmpPrint(kk) = GetName(901) & " = " & CStr(IndataConfig(901))
            kk = kk + 1
            tmpPrint(kk) = GetName(902) & " = " & CStr(IndataConfig(902))
            kk = kk + 1
            tmpPrint(kk) = GetName(903) & " = " & CStr(IndataConfig(903))
            kk = kk + 1
            tmpPrint(kk) = GetName(904) & " = " & CStr(IndataConfig(904))
            kk = kk + 1
            tmpPrint(kk) = ""
            kk = kk + 1
            tmpPrint(kk) = GetName(905) & " = " & EnableLanguage(IndataConfig(905))
            kk = kk + 1
            tmpPrint(kk) = GetName(906) & " = " & CH_EN_TW(IndataConfig(906), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(907) & " = " & CH_EN_TW(IndataConfig(907), ParaSet.MainsType_C, ParaSet.MainState_E, ParaSet.MainsType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(908) & " = " & CStr(IndataConfig(908))
            kk = kk + 1
            tmpPrint(kk) = GetName(909) & " = " & CStr(IndataConfig(909))
            kk = kk + 1
            tmpPrint(kk) = GetName(910) & " = " & CStr(IndataConfig(910))
            kk = kk + 1
            tmpPrint(kk) = GetName(911) & " = " & CStr(IndataConfig(911))
            kk = kk + 1
            tmpPrint(kk) = GetName(912) & " = " & CStr(IndataConfig(912))
            kk = kk + 1
            tmpPrint(kk) = GetName(913) & " = " & CStr(IndataConfig(913))
            kk = kk + 1
            tmpPrint(kk) = GetName(914) & " = " & CStr(IndataConfig(914))
            kk = kk + 1
            tmpPrint(kk) = ""
            kk = kk + 1
            tmpPrint(kk) = GetName(915) & " = " & EnableLanguage(IndataConfig(915))
            kk = kk + 1
            tmpPrint(kk) = GetName(916) & " = " & CH_EN_TW(IndataConfig(916), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(917) & " = " & CH_EN_TW(IndataConfig(917), ParaSet.MainsType_C, ParaSet.MainState_E, ParaSet.MainsType_TW)
            kk = kk + 1
            tmpPrint(kk) = GetName(918) & " = " & CStr(IndataConfig(918))
            kk = kk + 1
            tmpPrint(kk) = GetName(919) & " = " & CStr(IndataConfig(919))
            kk = kk + 1
            tmpPrint(kk) = GetName(920) & " = " & CStr(IndataConfig(920))
            kk = kk + 1
            tmpPrint(kk) = GetName(921) & " = " & CStr(IndataConfig(921))
            kk = kk + 1
            tmpPrint(kk) = GetName(922) & " = " & CStr(IndataConfig(922))
            kk = kk + 1
            tmpPrint(kk) = GetName(923) & " = " & CStr(IndataConfig(923))
            kk = kk + 1
            tmpPrint(kk) = GetName(924) & " = " & CStr(IndataConfig(924))


            Dim ii As Integer
            ' Walks all 501 slots rather than stopping at kk. This drops every Nothing slot left
            ' by the input and output loops and by unmatched Select cases.
            For ii = 0 To tmpPrint.GetUpperBound(0)
                If tmpPrint(ii) Is Nothing Then
                    Continue For
                End If

                'print to file
                If ii = tmpPrint.GetUpperBound(0) Then

                    ' Only slot 500 is written without a line break. If that slot is Nothing,
                    ' every written line, including the last, ends with CrLf.
                    Print(fileNum, tmpPrint(ii))
                Else

                    ' Print adds no terminator of its own, so vbCrLf is appended to make each slot
                    ' one line that ReadLine in pd_PrintPage returns separately.
                    Print(fileNum, tmpPrint(ii) & vbCrLf)
                End If
            Next
        Catch e1 As Exception

            ' Shows the message Common.Info returns for the print-error entry. Exit Sub skips the
            ' preview, and the Finally still closes the file first.
            MsgBox(Common.Info(ParaSet.info_Text.打印发生错误))
            Exit Sub

        Finally
            ' Close the file.
            FileClose(fileNum)
        End Try
        '第二次打印
        Try

            ' A new PrintDocument is built on every call and its three handlers are wired here.
            ' They share state with this method only through the Shared fields declared below.
            Dim printDoc As New System.Drawing.Printing.PrintDocument()

            ' printFont must be set before the preview renders, because pd_PrintPage measures and
            ' draws every line with it.
            printFont = New System.Drawing.Font("Arial", 10)

            ' BeginPrint must be wired along with the other handlers, because only it opens
            ' streamToPrint, which PrintPage reads and EndPrint closes.
            AddHandler printDoc.BeginPrint, AddressOf pd_BeginPrint
            AddHandler printDoc.EndPrint, AddressOf pd_EndPrint
            AddHandler printDoc.PrintPage, AddressOf pd_PrintPage

            '/*设置让打印预览控件显示一整页*/
            PrintPreviewDialog1.Document = printDoc
            ' Zoom 1 shows the page at full size, and the maximized window gives that size room.
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1 '    /*100% zoom*/
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' ShowDialog blocks until the preview closes. Rendering the preview raises BeginPrint,
            ' PrintPage for each page, and EndPrint; printing from the dialog raises them again
            ' against the same file.
            PrintPreviewDialog1.ShowDialog()

        Catch e1 As Exception
            ' If rendering failed after BeginPrint opened the file, this closes the reader so the
            ' file is not left open.
            If streamToPrint IsNot Nothing Then streamToPrint.Close()
            MsgBox(Common.Info(ParaSet.info_Text.打印发生错误))
        End Try


    End Sub

    ''' <summary>
    ''' One dialog instance is created for the class and reused by every PrintConfig call. Each call
    ''' only assigns a new Document to it.
    ''' </summary>
    Private Shared PrintPreviewDialog1 As New System.Windows.Forms.PrintPreviewDialog()
    ''' <summary>
    ''' Written by PrintConfig before the dialog opens and read by pd_PrintPage for line height and
    ''' drawing.
    ''' </summary>
    Private Shared printFont As System.Drawing.Font
    ''' <summary>
    ''' Opened by pd_BeginPrint, read by pd_PrintPage and closed by pd_EndPrint. It is Nothing until
    ''' the first BeginPrint runs.
    ''' </summary>
    Private Shared streamToPrint As System.IO.StreamReader
    ''' <summary>
    ''' Page counter drawn in each page header. BeginPrint resets it to 0 and each page raises it
    ''' first, so the first page shows 1.
    ''' </summary>
    Private Shared PageNum As Integer

    ''' <summary>
    ''' Turns a stored flag into text in the current language. Only a value of exactly 1 counts as
    ''' enabled; 0, 2 or any other value reads as disabled. Both Chinese branches return the same
    ''' strings.
    ''' </summary>
    Public Shared Function EnableLanguage(ByVal setting As UShort) As String

        If (InitValue(1) = 0) Then

            If setting = 1 Then
                Return ("使能")
            Else
                Return ("不使能")
            End If
        ElseIf (InitValue(1) = 2) Then
            If setting = 1 Then
                Return ("使能")
            Else
                Return ("不使能")
            End If
        Else
            If setting = 1 Then
                Return ("Enable")
            Else
                Return ("Disable")
            End If
        End If

    End Function

    ''' <summary>
    ''' Picks one of three parallel arrays by InitValue(1) and returns the entry at i, so the arrays
    ''' must be aligned index by index. An i at or beyond the chosen array's length throws
    ''' IndexOutOfRangeException, which PrintConfig's Catch turns into the error message.
    ''' </summary>
    Public Shared Function CH_EN_TW(ByVal i As UShort, ByVal CH() As String, ByVal En() As String, ByVal TW As String()) As String

        If (InitValue(1) = 0) Then

            Return CH(i)
        ElseIf (InitValue(1) = 2) Then
            Return TW(i)
        Else
            Return En(i)
        End If

    End Function

    ''' <summary>
    ''' Draws one page: a title, a page number, and up to iPageMaxLines lines read from
    ''' streamToPrint, split into two columns. The body is repeated for each language, and only the
    ''' title and page wording differ.
    ''' </summary>
    Private Shared Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '如果只打印第一页，iPageMaxLines不能太大，否则第一页无法打完
        Dim iPageMaxLines As Integer = 0
        Dim iLineNum As Integer = 0
        Dim yPos As Single = 0
        ' Both margins are pulled 50 units outward from the printer margins, so text starts above
        ' and to the left of MarginBounds.
        Dim leftMargin As Single = ev.MarginBounds.Left - 50
        Dim topMargin As Single = ev.MarginBounds.Top - 50
        Dim line As String = Nothing

        '每页的行数 = 纸页高度/字体高度
        iPageMaxLines = 2 * (CInt(ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)) + 7)

        ' iPageMaxLines, computed above, is twice the rows per column. For example, a 900-unit
        ' margin height and a 16-unit line height give CInt(56.25) = 56, plus 7, for 63 rows per
        ' column and 126 lines per page.
        PageNum = PageNum + 1

        If (InitValue(1) = 0) Then

            ' The title sits at a fixed y of 10 and the page number at y 30, at MarginBounds.Width
            ' minus 100. Neither depends on topMargin.
            ev.Graphics.DrawString("HGM9120模块配置清单", New System.Drawing.Font("Arial", 14), System.Drawing.Brushes.Black, leftMargin, 10, New System.Drawing.StringFormat())
            ev.Graphics.DrawString("第" & PageNum & "页", New System.Drawing.Font("Arial", 10), System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, 30, New System.Drawing.StringFormat())

            ' Stops at the line budget or at the end of the file. Unread lines stay in the reader
            ' for the next page, because streamToPrint persists across PrintPage calls.
            While (iLineNum < iPageMaxLines)
                ' ReadLine returns Nothing at the end of the file, and the loop stops there,
                ' leaving the rest of the page blank.
                line = streamToPrint.ReadLine()
                If (line Is Nothing) Then
                    Exit While
                End If

                If (iLineNum < (iPageMaxLines / 2)) Then
                    yPos = topMargin + (iLineNum * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin, yPos, New System.Drawing.StringFormat())
                ElseIf PageNum = 2 Then
                    yPos = topMargin + ((iLineNum - (iPageMaxLines / 2)) * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin + 400, yPos, New System.Drawing.StringFormat())
                Else
                    yPos = topMargin + ((iLineNum - (iPageMaxLines / 2)) * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin + 300, yPos, New System.Drawing.StringFormat())

                End If


                ' iLineNum counts only the lines drawn on this page, so every page restarts both
                ' columns at the top.
                iLineNum = iLineNum + 1
            End While
        ElseIf (InitValue(1) = 2) Then
            ' The traditional Chinese branch keeps the simplified layout exactly; only the title
            ' and the page label text change.
            ev.Graphics.DrawString("HGM9120模塊配置清單", New System.Drawing.Font("Arial", 14), System.Drawing.Brushes.Black, leftMargin, 10, New System.Drawing.StringFormat())
            ev.Graphics.DrawString("第" & PageNum & "頁", New System.Drawing.Font("Arial", 10), System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, 30, New System.Drawing.StringFormat())

            While (iLineNum < iPageMaxLines)
                line = streamToPrint.ReadLine()
                If (line Is Nothing) Then
                    Exit While
                End If

                If (iLineNum < (iPageMaxLines / 2)) Then
                    yPos = topMargin + (iLineNum * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin, yPos, New System.Drawing.StringFormat())
                ElseIf PageNum = 2 Then
                    yPos = topMargin + ((iLineNum - (iPageMaxLines / 2)) * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin + 400, yPos, New System.Drawing.StringFormat())
                Else
                    yPos = topMargin + ((iLineNum - (iPageMaxLines / 2)) * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin + 300, yPos, New System.Drawing.StringFormat())

                End If
                iLineNum = iLineNum + 1
            End While
        Else

            ' The English branch uses the same two-column layout, with an English title and a
            ' "Page n" label.
            ev.Graphics.DrawString("HGM9120 Configuration", New System.Drawing.Font("Arial", 14), System.Drawing.Brushes.Black, leftMargin, 10, New System.Drawing.StringFormat())
            ev.Graphics.DrawString("Page " & PageNum, New System.Drawing.Font("Arial", 10), System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, 30, New System.Drawing.StringFormat())

            While (iLineNum < iPageMaxLines)
                line = streamToPrint.ReadLine()
                If (line Is Nothing) Then
                    Exit While
                End If

                If (iLineNum < (iPageMaxLines / 2)) Then
                    yPos = topMargin + (iLineNum * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin, yPos, New System.Drawing.StringFormat())
                ElseIf PageNum = 2 Then
                    yPos = topMargin + ((iLineNum - (iPageMaxLines / 2)) * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin + 400, yPos, New System.Drawing.StringFormat())
                Else
                    yPos = topMargin + ((iLineNum - (iPageMaxLines / 2)) * printFont.GetHeight(ev.Graphics))
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, leftMargin + 300, yPos, New System.Drawing.StringFormat())

                End If


                iLineNum = iLineNum + 1
            End While

        End If

        ' Another page is requested only while unread text remains. Once the last line has been
        ' read, EndOfStream is true and the document ends.
        If Not (streamToPrint.EndOfStream) Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' Runs at the start of every preview render and every real print, so each run reads the file
    ''' from its first line and numbers pages from 1. Both Chinese languages are decoded in the
    ''' system ANSI code page, the one Print in PrintConfig writes. English uses the StreamReader
    ''' default, UTF-8 with byte-order-mark detection, which reads the same ASCII text.
    ''' </summary>
    Private Shared Sub pd_BeginPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs)

        PageNum = 0
        ' Each BeginPrint opens a new reader over the file and replaces streamToPrint. The
        ' previous reader was already closed by EndPrint, so a real print after the preview starts
        ' from the first line.
        If (InitValue(1) = 0) Then

            streamToPrint = New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath + "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.Default)
        ElseIf (InitValue(1) = 2) Then
            streamToPrint = New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath + "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.Default)
        Else
            streamToPrint = New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath + "\PrintConfigHGM7XXXTemp.hgm")
        End If

    End Sub

    ''' <summary>
    ''' Closes the reader after every render, preview or print, so the next BeginPrint can open the
    ''' file again.
    ''' </summary>
    Private Shared Sub pd_EndPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs)
        streamToPrint.Close()
        ' The completion message appears only for a real print to a printer that was not
        ' cancelled. Preview renders end without any message.
        If (ev.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter) Then
            If Not (ev.Cancel) Then
                MsgBox(Common.Info(ParaSet.info_Text.打印完毕), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
            End If
        End If
    End Sub

End Class
