' Fills, on every construction, label tables for a controller: input port functions, output port
' functions, breaker states, pressure and temperature sensor curves, and alarm texts. Each table
' is three parallel arrays holding simplified Chinese (_C), traditional Chinese (_TW) and English
' (_E) text. Position i in the three arrays of one table names the same item, so an index used
' with one language must mean the same in the other two. Each array states its upper bound, and
' Visual Basic refuses to compile it unless the initializer supplies exactly bound + 1 strings.
' The tables are filled first, and the given name is stored in _ConName last.
Partial Public Class HGM93XXMPU
    Inherits Controller
    Public Sub New(ByVal strName As String)
        '输入端口动作
        '9510
        _Input_C = New String(50) {"00 用户自定义", "01 均衡运行测试", "02 报警静音", "03 报警复位", _
                                    "04 60Hz有效", "05 灯测试", "06 面板按键禁止", "07 脉冲升速输入", _
                                    "08 怠速模式", "09 自动停机禁止", "10 自动开机禁止", "11 定时开机禁止", _
                                    "12 脉冲降速输入", "13 发电合闸状态输入", "14 发电带载禁止", "15 市电合闸状态输入", _
                                    "16 市电带载禁止", "17 自动模式输入", "18 自动模式禁止", "19 控制器LCD背光控制", _
                                    "20 控制器音响控制", "21 报警停机禁止", "22 仪表模式", "23 复位维护1时间", _
                                    "24 复位维护2时间", "25 复位维护3时间", "26 温度高停机输入", "27 油压低停机输入", _
                                    "28 远程开机(带载)", "29 远程开机(不带载)", "30 手动开机输入", "31 远程开机(按需)", _
                                    "32 保留", "33 模拟停机按键", "34 模拟手动按键", "35 保留", _
                                    "36 模拟自动按键", "37 模拟起动按键", "38 模拟发电合分闸按键", "39 模拟市电合分闸按键", _
                                    "40 水位低停机输入", "41 爆震停机输入", "42 保留", "43 保留", _
                                    "44 主用选择", "45 模拟市电正常", "46 模拟市电异常", "47 选择性配置1有效", _
                                    "48 选择性配置2有效", "49 选择性配置3有效", "50 燃气泄漏停机输入"}

        ' Traditional Chinese twin of _Input_C, which is filled just before it. New String(50)
        ' gives indices 0 to 50, which is 51 slots, and the compiler rejects the statement unless
        ' exactly 51 strings follow. Each label opens with its own two-digit index, so index 28
        ' reads "28 遠程開機(帶載)" here and "28 远程开机(带载)" in _Input_C. Entries 32, 35, 42 and 43 are
        ' reserved placeholders that hold their positions so later entries keep their numbers.
        ' Deleting one here would shift every later label onto the wrong index in this array while
        ' the other two arrays stay put.
        _Input_TW = New String(50) {"00 用戶自定義", "01 均衡運行測試", "02 報警靜音", "03 報警複位", _
                                    "04 60Hz有效", "05 燈測試", "06 面板按鍵禁止", "07 脉衝升速輸入", _
                                    "08 怠速模式", "09 自動停機禁止", "10 自動開機禁止", "11 定時開機禁止", _
                                    "12 脉衝降速輸入", "13 發電合閘狀態輸入", "14 發電帶載禁止", "15 市電合閘狀態輸入", _
                                    "16 市電帶載禁止", "17 自動模式輸入", "18 自動模式禁止", "19 控制器LCD背光控制", _
                                    "20 控制器音響控制", "21 報警停機禁止", "22 儀錶模式", "23 複位維護1時間", _
                                    "24 複位維護2時間", "25 複位維護3時間", "26 溫度高停機輸入", "27 油壓低停機輸入", _
                                    "28 遠程開機(帶載)", "29 遠程開機(不帶載)", "30 手動開機輸入", "31 遠程開機(按需)", _
                                    "32 保留", "33 模擬停機按鍵", "34 模擬手動按鍵", "35 保留", _
                                    "36 模擬自動按鍵", "37 模擬起動按鍵", "38 模擬發電合分閘按鍵", "39 模擬市電合分閘按鍵", _
                                    "40 水位低停機輸入", "41 爆震停機輸入", "42 保留", "43 保留", _
                                    "44 主用選擇", "45 模擬市電正常", "46 模擬市電异常", "47 選擇性配置1有效", _
                                    "48 選擇性配置2有效", "49 選擇性配置3有效", "50 燃氣泄漏停機輸入"}

        ' English labels for the same 51 input functions, in the same order as _Input_C and
        ' _Input_TW. The printed prefix and the array index agree for every entry; for example,
        ' _Input_E(47) is "47 Alternative Configuration 1". To add a function, append it at index
        ' 51 in all three arrays and raise all three bounds from 50 to 51 together. Inserting in
        ' the middle, or changing only one array, puts the tables out of step, and the number
        ' written into a label would then no longer match its index.
        _Input_E = New String(50) {"00 User Configured", "01 Balance Test", "02 Alarm Mute", "03 Reset Alarm", _
                                    "04 60Hz Active", "05 Lamp Test", "06 Panel Lock", "07 Speed Raise Pulse", _
                                    "08 Idle Speed Active", "09 Auto Stop Inhibit", "10 Auto Start Inhibit", "11 Scheduled Run Inhibit", _
                                    "12 Speed Drop Pulse", "13 Generator Closed Auxiliary", "14 Generator Load Inhibit", "15 Mains Closed Auxiliary", _
                                    "16 Mains Load Inhibit", "17 Auto Mode Lock", "18 Auto Mode Inhibit", "19 Controller Backlit", _
                                    "20 Controller Buzzer", "21 Alarm Stop Inhibit", "22 Aux Instrument Mode", "23 Reset Maintenance 1", _
                                    "24 Reset Maintenance 2", "25 Reset Maintenance 3", "26 High Temperatue Shutdown", "27 Low Oil Pressure Shutdown", _
                                    "28 Remote Start On Load", "29 Remote Start Off Load", "30 Manual Start Auxiliary", "31 RemoteStart Demand", _
                                    "32 Reserved", "33 Simulate Stop Button", "34 Simulate Manual Button", "35 Reserved", _
                                    "36 Simulate Auto Button", "37 Simulate Start Button", "38 Simulate Generator Load Button", "39 Simulate Mains Load Button", _
                                    "40 Low Coolant Level", "41 Detonation Shutdown", "42 Reserved", "43 Reserved", _
                                    "44 First Priority", "45 Auxiliary Mains OK", "46 Auxiliary Mains Fail", "47 Alternative Configuration 1", _
                                    "48 Alternative Configuration 2", "49 Alternative Configuration 3", "50 Gas Leak Shutdown"}

        '输出端口动作
        '9510
        _Output_C = New String(299) {"000 未使用", "001 自定义时间段输出1", "002 自定义时间段输出2", "003 自定义时间段输出3", _
                                    "004 自定义时间段输出4", "005 自定义时间段输出5", "006 自定义时间段输出6", "007 自定义组合输出1", _
                                    "008 自定义组合输出2", "009 自定义组合输出3", "010 自定义组合输出4", "011 自定义组合输出5", _
                                    "012 自定义组合输出6", "013 保留", "014 机油泵控制", "015 燃气加浓控制", _
                                    "016 燃气点火控制", "017 风门控制", "018 音响报警", "019 百叶窗控制", _
                                    "020 燃油泵控制", "021 加热器控制", "022 冷却器控制", "023 预供燃油输出", _
                                    "024 发电机充磁输出", "025 机油预润滑输出", "026 遥控输出", "027 GSM电源", _
                                    "028 保留", "029 发电合闸输出", "030 分闸输出", "031 市电合闸输出", _
                                    "032 保留", "033 起动继电器输出", "034 燃油继电器输出", "035 怠速控制", _
                                    "036 升速输出", "037 降速输出", "038 得电停机控制", "039 脉冲降速输出", _
                                    "040 ECU停机", "041 ECU电源", "042 脉冲升速输出", "043 起动成功输出", _
                                    "044 发电正常输出", "045 发电有效", "046 市电正常输出", "047 保留", _
                                    "048 公共报警", "049 公共跳闸停机报警", "050 公共停机报警", "051 公共跳闸不停机报警", _
                                    "052 公共警告报警", "053 保留", "054 电池电压过高", "055 电池电压过低", _
                                    "056 充电失败", "057 保留", "058 保留", "059 ECU钥匙开关", _
                                    "060 ECU警告报警", "061 ECU停机报警", "062 ECU通信失败", "063 保留", _
                                    "064 保留", "065 保留", "066 保留", "067 保留", "068 保留", _
                                    "069 输入口1有效", "070 输入口2有效", "071 输入口3有效", "072 输入口4有效", _
                                    "073 输入口5有效", "074 输入口6有效", "075 输入口7有效", "076 输入口8有效", _
                                    "077 保留", "078 保留", "079 保留", "080 保留", _
                                    "081 扩展开关输入1有效", "082 扩展开关输入2有效", "083 扩展开关输入3有效", "084 扩展开关输入4有效", _
                                    "085 扩展开关输入5有效", "086 扩展开关输入6有效", "087 扩展开关输入7有效", "088 扩展开关输入8有效", _
                                    "089 扩展开关输入9有效", "090 扩展开关输入10有效", "091 扩展开关输入11有效", "092 扩展开关输入12有效", _
                                    "093 扩展开关输入13有效", "094 扩展开关输入14有效", "095 扩展开关输入15有效", "096 扩展开关输入16有效", _
                                    "097 保留", "098 保留", "099 紧急停机报警", "100 起动失败报警", _
                                    "101 停机失败警告", "102 欠速警告", "103 欠速停机", "104 超速警告", _
                                    "105 超速停机报警", "106 保留", "107 保留", "108 保留", _
                                    "109 发电过频警告", "110 发电过频停机", "111 发电过压警告", "112 发电过压停机", _
                                    "113 发电欠频警告", "114 发电欠频停机", "115 发电欠压警告", "116 发电欠压停机", _
                                    "117 发电缺相", "118 发电逆相序", "119 保留", "120 过功率报警", _
                                    "121 保留", "122 逆功率", "123 过流报警", "124 保留", _
                                    "125 无市电", "126 市电过频", "127 市电过压", "128 市电欠频", _
                                    "129 市电欠压", "130 市电相序错误", "131 市电缺相", "132 保留", _
                                    "133 保留", "134 保留", "135 保留", "136 保留", _
                                    "137 保留", "138 保留", "139 温度高警告", "140 温度低警告", _
                                    "141 温度高停机报警", "142 保留", "143 油压低警告", "144 油压低停机", _
                                    "145 油压传感器开路", "146 保留", "147 低燃油位", "148 保留", _
                                    "149 保留", "150 可编程传感器1高警告", "151 可编程传感器1低警告", "152 可编程传感器1高停机", _
                                    "153 可编程传感器1低停机", "154 可编程传感器2高警告", "155 可编程传感器2低警告", "156 可编程传感器2高停机", _
                                    "157 可编程传感器2低停机", "158 保留", "159 保留", "160 保留", _
                                    "161 保留", "162 扩展1传感15高停机", "163 扩展1传感15高警告", "164 扩展1传感15低停机", _
                                    "165 扩展1传感15低警告", "166 扩展1传感16高停机", "167 扩展1传感16高警告", "168 扩展1传感16低停机", _
                                    "169 扩展1传感16低警告", "170 扩展1传感17高停机", "171 扩展1传感17高警告", "172 扩展1传感17低停机", _
                                    "173 扩展1传感17低警告", "174 扩展1传感18高停机", "175 扩展1传感18高警告", "176 扩展1传感18低停机", _
                                    "177 扩展1传感18低警告", "178 扩展1传感19高停机", "179 扩展1传感19高警告", "180 扩展1传感19低停机", _
                                    "181 扩展1传感19低警告", "182 扩展1传感20高停机", "183 扩展1传感20高警告", "184 扩展1传感20低停机", _
                                    "185 扩展1传感20低警告", "186 扩展1传感21高停机", "187 扩展1传感21高警告", "188 扩展1传感21低停机", _
                                    "189 扩展1传感21低警告", "190 扩展1传感22高停机", "191 扩展1传感22高警告", "192 扩展1传感22低停机", _
                                    "193 扩展1传感22低警告", "194 扩展1传感23高停机", "195 扩展1传感23高警告", "196 扩展1传感23低停机", _
                                    "197 扩展1传感23低警告", "198 扩展1传感24高停机", "199 扩展1传感24高警告", "200 扩展1传感24低停机", _
                                    "201 扩展1传感24低警告", _
                                    "202 保留", "203 保留", "204 保留", "205 保留", _
                                    "206 保留", "207 保留", "208 保留", "209 保留", _
                                    "210 保留", "211 保留", "212 保留", "213 保留", _
                                    "214 保留", "215 保留", "216 保留", "217 保留", _
                                    "218 保留", "219 保留", "220 保留", "221 保留", _
                                    "222 保留", "223 保留", "224 保留", "225 保留", _
                                    "226 保留", "227 保留", "228 保留", "229 保留", _
                                    "230 系统在停机模式", "231 系统在手动模式", "232 保留", "233 系统在自动模式", _
                                    "234 发电带载指示", "235 市电带载指示", "236 保留", "237 保留", _
                                    "238 保留", "239 保留", "240 PLC Flag 1", "241 PLC Flag 2", _
                                    "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", "245 PLC Flag 6", _
                                    "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", "249 PLC Flag 10", _
                                    "250 PLC Flag 11", "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", _
                                    "254 PLC Flag 15", "255 PLC Flag 16", "256 PLC Flag 17", "257 PLC Flag 18", _
                                    "258 PLC Flag 19", "259 PLC Flag 20", "260 PLC Flag 21", "261 PLC Flag 22", _
                                    "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", "265 PLC Flag 26", _
                                    "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", "269 PLC Flag 30", _
                                    "270 PLC Flag 31", "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", _
                                    "274 PLC Flag 35", "275 PLC Flag 36", "276 PLC Flag 37", "277 PLC Flag 38", _
                                    "278 PLC Flag 39", "279 PLC Flag 40", _
                                    "280 保留", "281 保留", "282 保留", "283 保留", _
                                    "284 保留", "285 保留", "286 保留", "287 保留", _
                                    "288 保留", "289 保留", "290 保留", "291 保留", _
                                    "292 保留", "293 保留", "294 保留", "295 保留", _
                                    "296 保留", "297 保留", "298 保留", "299 保留"}

        ' Traditional Chinese output-function labels, with 300 slots (New String(299), indices 0
        ' to 299), mirroring _Output_C entry for entry. Each entry has a three-digit prefix equal
        ' to its index. The table is grouped by ranges. Entries 069 to 076 mark digital inputs 1
        ' to 8, so input n sits at 68 + n. Entries 081 to 096 mark expansion switch inputs 1 to
        ' 16, at 80 + n. Entries 240 to 279 are PLC Flag 1 to 40, at 239 + n, so flag 12 is at
        ' 251. Reserved runs such as 202 to 229 and 280 to 299 keep these ranges fixed.
        _Output_TW = New String(299) {"000 未使用", "001 自定義時間段輸出1", "002 自定義時間段輸出2", "003 自定義時間段輸出3", _
                                    "004 自定義時間段輸出4", "005 自定義時間段輸出5", "006 自定義時間段輸出6", "007 自定義組合輸出1", _
                                    "008 自定義組合輸出2", "009 自定義組合輸出3", "010 自定義組合輸出4", "011 自定義組合輸出5", _
                                    "012 自定義組合輸出6", "013 保留", "014 機油泵控制", "015 燃氣加濃控制", _
                                    "016 燃氣點火控制", "017 風門控制", "018 音響報警", "019 百葉窗控制", _
                                    "020 燃油泵控制", "021 加熱器控制", "022 冷却器控制", "023 預供燃油輸出", _
                                    "024 發電機充磁輸出", "025 機油預潤滑輸出", "026 遙控輸出", "027 GSM電源", _
                                    "028 保留", "029 發電合閘輸出", "030 分閘輸出", "031 市電合閘輸出", _
                                    "032 保留", "033 起動繼電器輸出", "034 燃油繼電器輸出", "035 怠速控制", _
                                    "036 升速輸出", "037 降速輸出", "038 得電停機控制", "039 脉衝降速輸出", _
                                    "040 ECU停機", "041 ECU電源", "042 脉衝升速輸出", "043 起動成功輸出", _
                                    "044 發電正常輸出", "045 發電有效", "046 市電正常輸出", "047 保留", _
                                    "048 公共報警", "049 公共跳閘停機報警", "050 公共停機報警", "051 公共跳閘不停機報警", _
                                    "052 公共警告報警", "053 保留", "054 電池電壓過高", "055 電池電壓過低", _
                                    "056 充電失敗", "057 保留", "058 保留", "059 ECU鑰匙開關", _
                                    "060 ECU警告報警", "061 ECU停機報警", "062 ECU通信失敗", "063 保留", _
                                    "064 保留", "065 保留", "066 保留", "067 保留", "068 保留", _
                                    "069 輸入口1有效", "070 輸入口2有效", "071 輸入口3有效", "072 輸入口4有效", _
                                    "073 輸入口5有效", "074 輸入口6有效", "075 輸入口7有效", "076 輸入口8有效", _
                                    "077 保留", "078 保留", "079 保留", "080 保留", _
                                    "081 擴展開關輸入1有效", "082 擴展開關輸入2有效", "083 擴展開關輸入3有效", "084 擴展開關輸入4有效", _
                                    "085 擴展開關輸入5有效", "086 擴展開關輸入6有效", "087 擴展開關輸入7有效", "088 擴展開關輸入8有效", _
                                    "089 擴展開關輸入9有效", "090 擴展開關輸入10有效", "091 擴展開關輸入11有效", "092 擴展開關輸入12有效", _
                                    "093 擴展開關輸入13有效", "094 擴展開關輸入14有效", "095 擴展開關輸入15有效", "096 擴展開關輸入16有效", _
                                    "097 保留", "098 保留", "099 緊急停機報警", "100 起動失敗報警", _
                                    "101 停機失敗警告", "102 欠速警告", "103 欠速停機", "104 超速警告", _
                                    "105 超速停機報警", "106 保留", "107 保留", "108 保留", _
                                    "109 發電過頻警告", "110 發電過頻停機", "111 發電過壓警告", "112 發電過壓停機", _
                                    "113 發電欠頻警告", "114 發電欠頻停機", "115 發電欠壓警告", "116 發電欠壓停機", _
                                    "117 發電缺相", "118 發電逆相序", "119 保留", "120 過功率報警", _
                                    "121 保留", "122 逆功率", "123 過流報警", "124 保留", _
                                    "125 無市電", "126 市電過頻", "127 市電過壓", "128 市電欠頻", _
                                    "129 市電欠壓", "130 市電相序錯誤", "131 市電缺相", "132 保留", _
                                    "133 保留", "134 保留", "135 保留", "136 保留", _
                                    "137 保留", "138 保留", "139 溫度高警告", "140 溫度低警告", _
                                    "141 溫度高停機報警", "142 保留", "143 油壓低警告", "144 油壓低停機", _
                                    "145 油壓傳感器開路", "146 保留", "147 低燃油位", "148 保留", _
                                    "149 保留", "150 可編程傳感器1高警告", "151 可編程傳感器1低警告", "152 可編程傳感器1高停機", _
                                    "153 可編程傳感器1低停機", "154 可編程傳感器2高警告", "155 可編程傳感器2低警告", "156 可編程傳感器2高停機", _
                                    "157 可編程傳感器2低停機", "158 保留", "159 保留", "160 保留", _
                                    "161 保留", "162 擴展1傳感15高停機", "163 擴展1傳感15高警告", "164 擴展1傳感15低停機", _
                                    "165 擴展1傳感15低警告", "166 擴展1傳感16高停機", "167 擴展1傳感16高警告", "168 擴展1傳感16低停機", _
                                    "169 擴展1傳感16低警告", "170 擴展1傳感17高停機", "171 擴展1傳感17高警告", "172 擴展1傳感17低停機", _
                                    "173 擴展1傳感17低警告", "174 擴展1傳感18高停機", "175 擴展1傳感18高警告", "176 擴展1傳感18低停機", _
                                    "177 擴展1傳感18低警告", "178 擴展1傳感19高停機", "179 擴展1傳感19高警告", "180 擴展1傳感19低停機", _
                                    "181 擴展1傳感19低警告", "182 擴展1傳感20高停機", "183 擴展1傳感20高警告", "184 擴展1傳感20低停機", _
                                    "185 擴展1傳感20低警告", "186 擴展1傳感21高停機", "187 擴展1傳感21高警告", "188 擴展1傳感21低停機", _
                                    "189 擴展1傳感21低警告", "190 擴展1傳感22高停機", "191 擴展1傳感22高警告", "192 擴展1傳感22低停機", _
                                    "193 擴展1傳感22低警告", "194 擴展1傳感23高停機", "195 擴展1傳感23高警告", "196 擴展1傳感23低停機", _
                                    "197 擴展1傳感23低警告", "198 擴展1傳感24高停機", "199 擴展1傳感24高警告", "200 擴展1傳感24低停機", _
                                    "201 擴展1傳感24低警告", _
                                    "202 保留", "203 保留", "204 保留", "205 保留", _
                                    "206 保留", "207 保留", "208 保留", "209 保留", _
                                    "210 保留", "211 保留", "212 保留", "213 保留", _
                                    "214 保留", "215 保留", "216 保留", "217 保留", _
                                    "218 保留", "219 保留", "220 保留", "221 保留", _
                                    "222 保留", "223 保留", "224 保留", "225 保留", _
                                    "226 保留", "227 保留", "228 保留", "229 保留", _
                                    "230 系統在停機模式", "231 系統在手動模式", "232 保留", "233 系統在自動模式", _
                                    "234 發電帶載指示", "235 市電帶載指示", "236 保留", "237 保留", _
                                    "238 保留", "239 保留", "240 PLC Flag 1", "241 PLC Flag 2", _
                                    "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", "245 PLC Flag 6", _
                                    "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", "249 PLC Flag 10", _
                                    "250 PLC Flag 11", "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", _
                                    "254 PLC Flag 15", "255 PLC Flag 16", "256 PLC Flag 17", "257 PLC Flag 18", _
                                    "258 PLC Flag 19", "259 PLC Flag 20", "260 PLC Flag 21", "261 PLC Flag 22", _
                                    "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", "265 PLC Flag 26", _
                                    "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", "269 PLC Flag 30", _
                                    "270 PLC Flag 31", "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", _
                                    "274 PLC Flag 35", "275 PLC Flag 36", "276 PLC Flag 37", "277 PLC Flag 38", _
                                    "278 PLC Flag 39", "279 PLC Flag 40", _
                                    "280 保留", "281 保留", "282 保留", "283 保留", _
                                    "284 保留", "285 保留", "286 保留", "287 保留", _
                                    "288 保留", "289 保留", "290 保留", "291 保留", _
                                    "292 保留", "293 保留", "294 保留", "295 保留", _
                                    "296 保留", "297 保留", "298 保留", "299 保留"}

        ' English output labels, aligned index for index with _Output_C and _Output_TW. The
        ' expansion channel block runs from 162 to 201, with four entries for each channel 15 to
        ' 24 in the order high shutdown, high warning, low shutdown, low warning. A label
        ' therefore sits at 162 + 4 × (channel − 15) + k, with k from 0 to 3. Channel 18 low
        ' shutdown gives 162 + 12 + 2 = 176, "176 Exp1Ch18 Low Shut". The flexible sensor block
        ' 150 to 157 uses a different order (high warn, low warn, high shut, low shut), so that
        ' offset rule does not apply there.
        _Output_E = New String(299) {"000 Not Used", "001 Custom Period 1", "002 Custom Period 2", "003 Custom Period 3", _
                                    "004 Custom Period 4", "005 Custom Period 5", "006 Custom Period 6", "007 Custom Combined 1", _
                                    "008 Custom Combined 2", "009 Custom Combined 3", "010 Custom Combined 4", "011 Custom Combined 5", _
                                    "012 Custom Combined 6", "013 Reserved", "014 Oil Pump Control", "015 Gas Choke On", _
                                    "016 Gas Ignition", "017 Air Flap Control", "018 Audible Alarm", "019 Louver Control", _
                                    "020 Fuel Pump Control", "021 Heater Control", "022 Cooler Control", "023 Oil Pre-supply", _
                                    "024 Generator Excite", "025 Pre-lubricate", "026 Remote Control Output", "027 GSM Power Supply", _
                                    "028 Reserved", "029 Close Gen Output", "030 Open Output", "031 Close Mains Output", _
                                    "032 Reserved", "033 Start Relay", "034 Fuel Relay", "035 Idle Control", _
                                    "036 Speed Raise Relay", "037 Speed Drop Relay", "038 Energise to Stop", "039 Speed Drop Pulse", _
                                    "040 ECU Stop", "041 ECU Power Supply", "042 Speed Raise Pulse", "043 Crank Success", _
                                    "044 Generator OK", "045 Generator Load Available", "046 Mains Ok", "047 Reserved", _
                                    "048 Common Alarm", "049 Common Trip and Stop", "050 Common Shutdown", "051 Common Trip", _
                                    "052 Common Warning", "053 Reserved", "054 Battery Over Voltage", "055 Battery Under Voltage", _
                                    "056 Charge Alternator Failure", "057 Reserved", "058 Reserved", "059 ECU Key Switch", _
                                    "060 ECU Warning", "061 ECU Shutdown", "062 ECU Communication Failure", "063 Reserved", _
                                    "064 Reserved", "065 Reserved", "066 Reserved", "067 Reserved", "068 Reserved", _
                                    "069 Digital Input 1 Active", "070 Digital Input 2 Active", "071 Digital Input 3 Active", "072 Digital Input 4 Active", _
                                    "073 Digital Input 5 Active", "074 Digital Input 6 Active", "075 Digital Input 7 Active", "076 Digital Input 8 Active", _
                                    "077 Reserved", "078 Reserved", "079 Reserved", "080 Reserved", _
                                    "081 Exp DI Input 1", "082 Exp DI Input 2", "083 Exp DI Input 3", "084 Exp DI Input 4", _
                                    "085 Exp DI Input 5", "086 Exp DI Input 6", "087 Exp DI Input 7", "088 Exp DI Input 8", _
                                    "089 Exp DI Input 9", "090 Exp DI Input 10", "091 Exp DI Input 11", "092 Exp DI Input 12", _
                                    "093 Exp DI Input 13", "094 Exp DI Input 14", "095 Exp DI Input 15", "096 Exp DI Input 16", _
                                    "097 Reserved", "098 Reserved", "099 Emergency Stop", "100 Fail to Start", _
                                    "101 Fail to Stop", "102 Under Speed Warning", "103 Under Speed Shutdown", "104 Over Speed Warning", _
                                    "105 Over Speed Shutdown", "106 Reserved", "107 Reserved", "108 Reserved", _
                                    "109 Gen Over Freq Warning", "110 Gen Over Freq Shutdown", "111 Gen Over Volt Warning", "112 Gen Over Volt Shutdown", _
                                    "113 Gen Under Freq Warning", "114 Gen Under Freq Shutdown", "115 Gen Under Volt Warn", "116 Gen Under Volt Shutdown", _
                                    "117 Gen Loss of Phase", "118 Gen Reverse Phase", "119 Reserved", "120 Over Power Alarm", _
                                    "121 Reserved", "122 Generator Reverse Power", "123 Over Current Alarm", "124 Reserved", _
                                    "125 Mains Inactive", "126 Mains Over Freq", "127 Mains Over Volt", "128 Mains Under Freq", _
                                    "129 Mains Under Volt", "130 Phase Sequence Wrong", "131 Mains Loss of Phase", "132 Reserved", _
                                    "133 Reserved", "134 Reserved", "135 Reserved", "136 Reserved", _
                                    "137 Reserved", "138 Reserved", "139 High Temperature Warning", "140 Low Temperature Warning", _
                                    "141 High Temperature Shutdown", "142 Reserved", "143 Low Oil Pressure Warning", "144 Low Oil Pressure Shutdown", _
                                    "145 Oil Pressure Open Circuit", "146 Reserved", "147 Low Fuel Level", "148 Reserved", _
                                    "149 Reserved", "150 Flexible Sensor 1 High Warn", "151 Flexible Sensor 1 Low Warn", "152 Flexible Sensor 1 High Shutdown", _
                                    "153 Flexible Sensor 1 Low Shutdown", "154 Flexible Sensor 2 High Warn", "155 Flexible Sensor 2 Low Warn", "156 Flexible Sensor 2 High Shutdown", _
                                    "157 Flexible Sensor 2 Low Shutdown", "158 Reserved", "159 Reserved", "160 Reserved", _
                                    "161 Reserved", "162 Exp1Ch15 High Shut", "163 Exp1Ch15 High Warn", "164 Exp1Ch15 Low Shut", _
                                    "165 Exp1Ch15 Low Warn", "166 Exp1Ch16 High Shut", "167 Exp1Ch16 High Warn", "168 Exp1Ch16 Low Shut", _
                                    "169 Exp1Ch16 Low Warn", "170 Exp1Ch17 High Shut", "171 Exp1Ch17 High Warn", "172 Exp1Ch17 Low Shut", _
                                    "173 Exp1Ch17 Low Warn", "174 Exp1Ch18 High Shut", "175 Exp1Ch18 High Warn", "176 Exp1Ch18 Low Shut", _
                                    "177 Exp1Ch18 Low Warn", "178 Exp1Ch19 High Shut", "179 Exp1Ch19 High Warn", "180 Exp1Ch19 Low Shut", _
                                    "181 Exp1Ch19 Low Warn", "182 Exp1Ch20 High Shut", "183 Exp1Ch20 High Warn", "184 Exp1Ch20 Low Shut", _
                                    "185 Exp1Ch20 Low Warn", "186 Exp1Ch21 High Shut", "187 Exp1Ch21 High Warn", "188 Exp1Ch21 Low Shut", _
                                    "189 Exp1Ch21 Low Warn", "190 Exp1Ch22 High Shut", "191 Exp1Ch22 High Warn", "192 Exp1Ch22 Low Shut", _
                                    "193 Exp1Ch22 Low Warn", "194 Exp1Ch23 High Shut", "195 Exp1Ch23 High Warn", "196 Exp1Ch23 Low Shut", _
                                    "197 Exp1Ch23 Low Warn", "198 Exp1Ch24 High Shut", "199 Exp1Ch24 High Warn", "200 Exp1Ch24 Low Shut", _
                                    "201 Exp1Ch24 Low Warn", _
                                    "202 Reserved", "203 Reserved", "204 Reserved", "205 Reserved", _
                                    "206 Reserved", "207 Reserved", "208 Reserved", "209 Reserved", _
                                    "210 Reserved", "211 Reserved", "212 Reserved", "213 Reserved", _
                                    "214 Reserved", "215 Reserved", "216 Reserved", "217 Reserved", _
                                    "218 Reserved", "219 Reserved", "220 Reserved", "221 Reserved", _
                                    "222 Reserved", "223 Reserved", "224 Reserved", "225 Reserved", _
                                    "226 Reserved", "227 Reserved", "228 Reserved", "229 Reserved", _
                                    "230 Stop Mode", "231 Manual Mode", "232 Reserved", "233 Auto Mode", _
                                    "234 Generator Load", "235 Mains Load", "236 Reserved", "237 Reserved", _
                                    "238 Reserved", "239 Reserved", "240 PLC Flag 1", "241 PLC Flag 2", _
                                    "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", "245 PLC Flag 6", _
                                    "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", "249 PLC Flag 10", _
                                    "250 PLC Flag 11", "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", _
                                    "254 PLC Flag 15", "255 PLC Flag 16", "256 PLC Flag 17", "257 PLC Flag 18", _
                                    "258 PLC Flag 19", "259 PLC Flag 20", "260 PLC Flag 21", "261 PLC Flag 22", _
                                    "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", "265 PLC Flag 26", _
                                    "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", "269 PLC Flag 30", _
                                    "270 PLC Flag 31", "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", _
                                    "274 PLC Flag 35", "275 PLC Flag 36", "276 PLC Flag 37", "277 PLC Flag 38", _
                                    "278 PLC Flag 39", "279 PLC Flag 40", _
                                    "280 Reserved", "281 Reserved", "282 Reserved", "283 Reserved", _
                                    "284 Reserved", "285 Reserved", "286 Reserved", "287 Reserved", _
                                    "288 Reserved", "289 Reserved", "290 Reserved", "291 Reserved", _
                                    "292 Reserved", "293 Reserved", "294 Reserved", "295 Reserved", _
                                    "296 Reserved", "297 Reserved", "298 Reserved", "299 Reserved"}

        '断路器状态
        '9510
        _ATSState_C = New String(10) {"负载断开", "市电带载", "发电带载", "分闸", "开关转换", "市电合闸", "发电合闸", "等待分闸", "等待发电合闸", "等待市电合闸", "正常"}

        ' Traditional Chinese breaker-state labels, matching _ATSState_C position for position.
        ' New String(10) holds 11 entries, indices 0 to 10. Unlike the port and sensor tables,
        ' these labels carry no numeric prefix. Nothing in the text shows the index, so alignment
        ' rests on order alone: index 5 is "市電合閘" here and "市电合闸" in _ATSState_C. Reading any
        ' index outside 0 to 10 throws IndexOutOfRangeException.
        _ATSState_TW = New String(10) {"負載斷開", "市電帶載", "發電帶載", "分閘", "開關轉換", "市電合閘", "發電合閘", "等待分閘", "等待發電合閘", "等待市電合閘", "正常"}

        ' English breaker-state labels in the same order; for example, index 8 is "Wait Gen Close"
        ' and index 10 is "Normal". Because there is no prefix, swapping two entries here still
        ' compiles and runs. It silently changes which state each index names, in English only, so
        ' the three state arrays have to be edited together.
        _ATSState_E = New String(10) {"Close Load", "Mains Load", "Gen Load", "Breaker Opening", "Transfer Rest", "Mains Breaker Closed", "Gen Breaker Closed", "Wait Opening", "Wait Gen Close", "Wait Mains Close", "Normal"}

        '压力传感器规格
        '9510
        _Pressure_C = New String(15) {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO 10Bar", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", _
                                    "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 保留"}

        ' Traditional Chinese pressure-sensor curve labels, with 16 entries (New String(15),
        ' indices 0 to 15), parallel to _Pressure_C. Each two-digit prefix equals its index. Index
        ' 0 is "not used", 1 is a user resistance curve and 2 is a user 4-20 mA curve. Indices 3
        ' to 14 are fixed sensor curves named by type and range, and only 15 is reserved. The
        ' two-digit prefix could count to 99, but the array bound, not the prefix width, limits
        ' the table.
        _Pressure_TW = New String(15) {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO 10Bar", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", _
                                    "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 保留"}

        ' English pressure-sensor labels, parallel to the two Chinese arrays; _Pressure_E(2) is
        ' "02 User Configured(4-20mA)". The pressure and temperature tables share meaning only at
        ' indices 0 to 2. From index 3 on they diverge: index 10 is a 5-bar range entry here but
        ' "10 PT100" in _Temperature_E. An index chosen for one table must not be looked up in the
        ' other.
        _Pressure_E = New String(15) {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO 10Bar", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", _
                                    "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 Reserved"}
        '温度传感器规格
        '9510
        _Temperature_C = New String(15) {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO", _
                                       "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", _
                                       "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", _
                                       "12 PRO", "13 保留", "14 保留", "15 保留"}

        ' Traditional Chinese temperature-sensor labels, with 16 slots indexed 0 to 15, parallel
        ' to _Temperature_C, each prefix equal to its index. Here indices 13, 14 and 15 are
        ' reserved, while the pressure tables reserve only 15, because this list has two fewer
        ' fixed curves. As a result, entries 11 and 12 here name the curves that sit at 13 and 14
        ' in the pressure tables.
        _Temperature_TW = New String(15) {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO", _
                                       "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", _
                                       "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", _
                                       "12 PRO", "13 保留", "14 保留", "15 保留"}

        ' English temperature-sensor labels; for example, _Temperature_E(10) is "10 PT100" and
        ' _Temperature_E(13) is "13 Reserved". Filling a reserved slot with a new curve keeps
        ' every other index stable. Appending past 15 instead needs the bound raised from 15 in
        ' all three temperature arrays. The compiler then flags any array whose initializer count
        ' disagrees with its bound.
        _Temperature_E = New String(15) {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO", _
                                       "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", _
                                       "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", _
                                       "12 PRO", "13 Reserved", "14 Reserved", "15 Reserved"}

        '报警字符串
        '9510
        _PLCAlarmStr_C = New String(479) {"紧急停机报警", "超速报警停机", "欠速报警停机", "速度信号丢失报警", _
                                            "发电过频报警停机", "发电欠频停机", "发电过压停机", "发电欠压停机", _
                                            "起动失败报警", "发电过流停机", "维护1时间到", "ECU报警停机", _
                                            "逆功率报警停机", "过功率报警停机", "温度高输入报警停机", "油压低输入报警停机", _
                                            "ECU通信失败报警停机", "保留", "保留", "发电相序错误报警停机", _
                                            "保留", "电流不平衡报警停机", "接地故障报警停机", "失磁故障报警停机", _
                                            "温度传感器开路", "温度高报警停机", "保留", "保留", _
                                            "油压传感器开路", "保留", "油压低报警停机", "保留", _
                                            "液位传感器开路", "保留", "保留", "保留", _
                                            "可编程传感器1开路", "可编程1高报警停机", "可编程1低报警停机", "保留", _
                                            "可编程传感器2开路", "可编程2高报警停机", "可编程2低报警停机", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "输入模块1通信失败", "输入模块1排气温度高", "输入模块1传感器15开路", "输入模块1传感器15高", _
                                            "输入模块1传感器15低", "输入模块1传感器16开路", "输入模块1传感器16高", "输入模块1传感器16低", _
                                            "输入模块1传感器17开路", "输入模块1传感器17高", "输入模块1传感器17低", "输入模块1传感器18开路", _
                                            "输入模块1传感器18高", "输入模块1传感器18低", "输入模块1传感器19开路", "输入模块1传感器19高", _
                                            "输入模块1传感器19低", "输入模块1传感器20开路", "输入模块1传感器20高", "输入模块1传感器20低", _
                                            "输入模块1传感器21开路", "输入模块1传感器21高", "输入模块1传感器21低", "输入模块1传感器22开路", _
                                            "输入模块1传感器22高", "输入模块1传感器22低", "输入模块1传感器23开路", "输入模块1传感器23高", _
                                            "输入模块1传感器23低", "输入模块1传感器24开路", "输入模块1传感器24高", "输入模块1传感器24低", _
                                            "输入模块2通信失败", "输入模块2排气温度高", "输入模块2传感器15开路", "输入模块2传感器15高", _
                                            "输入模块2传感器15低", "输入模块2传感器16开路", "输入模块2传感器16高", "输入模块2传感器16低", _
                                            "输入模块2传感器17开路", "输入模块2传感器17高", "输入模块2传感器17低", "输入模块2传感器18开路", _
                                            "输入模块2传感器18高", "输入模块2传感器18低", "输入模块2传感器19开路", "输入模块2传感器19高", _
                                            "输入模块2传感器19低", "输入模块2传感器20开路", "输入模块2传感器20高", "输入模块2传感器20低", _
                                            "输入模块2传感器21开路", "输入模块2传感器21高", "输入模块2传感器21低", "输入模块2传感器22开路", _
                                            "输入模块2传感器22高", "输入模块2传感器22低", "输入模块2传感器23开路", "输入模块2传感器23高", _
                                            "输入模块2传感器23低", "输入模块2传感器24开路", "输入模块2传感器24高", "输入模块2传感器24低", _
                                            "输入口1停机", "输入口2停机", "输入口3停机", "输入口4停机", _
                                            "输入口5停机", "输入口6停机", "输入口7停机", "输入口8停机", _
                                            "保留", "保留", "保留", "保留", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
                                            "维护2时间到", "维护3时间到", "扩展开关输入通信失败", "扩展开关输出通信失败", _
                                            "扩展开关输入1", "扩展开关输入2", "扩展开关输入3", "扩展开关输入4", _
                                            "扩展开关输入5", "扩展开关输入6", "扩展开关输入7", "扩展开关输入8", _
                                            "扩展开关输入9", "扩展开关输入10", "扩展开关输入11", "扩展开关输入12", _
                                            "扩展开关输入13", "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "过流跳闸停机", "维护1时间到", "逆功率跳闸停机", "过功率跳闸停机", _
                                            "输入口1跳闸停机", "输入口2跳闸停机", "输入口3跳闸停机", "输入口4跳闸停机", _
                                            "输入口5跳闸停机", "输入口6跳闸停机", "输入口7跳闸停机", "输入口8跳闸停机", _
                                            "保留", "保留", "扩展开关输入通信失败", "扩展开关输出通信失败", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
                                            "维护2时间到", "维护3时间到", "扩展开关输入1", "扩展开关输入2", _
                                            "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", "扩展开关输入6", _
                                            "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", _
                                            "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", "扩展开关输入14", _
                                            "扩展开关输入15", "扩展开关输入16", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "失磁故障跳闸停机", "接地故障跳闸停机", "电流不平衡跳闸停机", _
                                            "过流跳闸不停机", "维护1时间到", "逆功率跳闸不停机", "过功率跳闸不停机", _
                                            "输入口1跳闸不停机", "输入口2跳闸不停机", "输入口3跳闸不停机", "输入口4跳闸不停机", _
                                            "输入口5跳闸不停机", "输入口6跳闸不停机", "输入口7跳闸不停机", "输入口8跳闸不停机", _
                                            "保留", "保留", "扩展开关输入通信失败", "扩展开关输出通信失败", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
                                            "维护2时间到", "维护3时间到", "扩展开关输入1", "扩展开关输入2", _
                                            "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", "扩展开关输入6", _
                                            "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", _
                                            "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", "扩展开关输入14", _
                                            "扩展开关输入15", "扩展开关输入16", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "失磁故障跳闸不停机", "接地故障跳闸不停机", "电流不平衡跳闸不停机", "保留", _
                                            "超速警告", "欠速警告", "速度信号丢失警告", "发电过频警告", _
                                            "发电欠频警告", "发电过压警告", "发电欠压警告", "发电过流警告", _
                                            "停机失败警告", "充电失败警告", "电池过压警告", "电池欠压警告", _
                                            "维护1时间到", "逆功率警告", "过功率警告", "ECU警告", _
                                            "发电缺相警告 ", "发电逆相序警告", "保留", "电流不平衡警告", _
                                            "接地故障警告", "失磁故障警告", "市电开关失败警告", "发电开关失败警告", _
                                            "温度传感器开路", "温度高警告", "保留", "保留", _
                                            "油压传感器开路", "保留", "油压低警告", "保留", _
                                            "液位传感器开路", "保留", "液位低警告", "保留", _
                                            "可编程传感器1开路", "可编程传感器1高", "可编程传感器1低", "保留", _
                                            "可编程传感器2开路", "可编程传感器2高", "可编程传感器2低", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "输入模块1通信失败", "输入模块1排气温度高", "输入模块1传感器15开路", "输入模块1传感器15高", _
                                            "输入模块1传感器15低", "输入模块1传感器16开路", "输入模块1传感器16高", "输入模块1传感器16低", _
                                            "输入模块1传感器17开路", "输入模块1传感器17高", "输入模块1传感器17低", "输入模块1传感器18开路", _
                                            "输入模块1传感器18高", "输入模块1传感器18低", "输入模块1传感器19开路", "输入模块1传感器19高", _
                                            "输入模块1传感器19低", "输入模块1传感器20开路", "输入模块1传感器20高", "输入模块1传感器20低", _
                                            "输入模块1传感器21开路", "输入模块1传感器21高", "输入模块1传感器21低", "输入模块1传感器22开路", _
                                            "输入模块1传感器22高", "输入模块1传感器22低", "输入模块1传感器23开路", "输入模块1传感器23高", _
                                            "输入模块1传感器23低", "输入模块1传感器24开路", "输入模块1传感器24高", "输入模块1传感器24低", _
                                            "输入模块2通信失败", "输入模块2排气温度高", "输入模块2传感器15开路", "输入模块2传感器15高", _
                                            "输入模块2传感器15低", "输入模块2传感器16开路", "输入模块2传感器16高", "输入模块2传感器16低", _
                                            "输入模块2传感器17开路", "输入模块2传感器17高", "输入模块2传感器17低", "输入模块2传感器18开路", _
                                            "输入模块2传感器18高", "输入模块2传感器18低", "输入模块2传感器19开路", "输入模块2传感器19高", _
                                            "输入模块2传感器19低", "输入模块2传感器20开路", "输入模块2传感器20高", "输入模块2传感器20低", _
                                            "输入模块2传感器21开路", "输入模块2传感器21高", "输入模块2传感器21低", "输入模块2传感器22开路", _
                                            "输入模块2传感器22高", "输入模块2传感器22低", "输入模块2传感器23开路", "输入模块2传感器23高", _
                                            "输入模块2传感器23低", "输入模块2传感器24开路", "输入模块2传感器24高", "输入模块2传感器24低", _
                                            "GSM通信失败警告", "扩展开关输入通信失败", "扩展开关输出通信失败", "扩展开关输入1", _
                                            "扩展开关输入2", "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", _
                                            "扩展开关输入6", "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", _
                                            "扩展开关输入10", "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", _
                                            "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "维护2时间到", "维护3时间到", "保留", _
                                            "输入口1警告", "输入口2警告", "输入口3警告", "输入口4警告", _
                                            "输入口5警告", "输入口6警告", "输入口7警告", "输入口8警告", _
                                            "保留", "保留", "保留", "保留", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20"}


        ' Traditional Chinese alarm texts, with 480 entries (New String(479)), parallel to
        ' _PLCAlarmStr_C and with no numeric prefix. By their wording the entries fall into four
        ' consecutive groups: 0 to 175 are shutdown alarms, 176 to 239 trip-and-stop alarms, 240
        ' to 303 trip-without-stop alarms and 304 to 479 warnings. The group sizes are 176, 64, 64
        ' and 176. The same text recurs across groups; 維護1時間到 appears at 10, 177, 241 and 316, so
        ' a label cannot be mapped back to a single index.
        _PLCAlarmStr_TW = New String(479) {"緊急停機報警", "超速報警停機", "欠速報警停機", "速度信號丟失報警", _
                                            "發電過頻報警停機", "發電欠頻停機", "發電過壓停機", "發電欠壓停機", _
                                            "起動失敗報警", "發電過流停機", "維護1時間到", "ECU報警停機", _
                                            "逆功率報警停機", "過功率報警停機", "溫度高輸入報警停機", "油壓低輸入報警停機", _
                                            "ECU通信失敗報警停機", "保留", "保留", "發電相序錯誤報警停機", _
                                            "保留", "電流不平衡報警停機", "接地故障報警停機", "失磁故障報警停機", _
                                            "溫度傳感器開路", "溫度高報警停機", "保留", "保留", _
                                            "油壓傳感器開路", "保留", "油壓低報警停機", "保留", _
                                            "液位傳感器開路", "保留", "保留", "保留", _
                                            "可編程傳感器1開路", "可編程1高報警停機", "可編程1低報警停機", "保留", _
                                            "可編程傳感器2開路", "可編程2高報警停機", "可編程2低報警停機", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "輸入模塊1通信失敗", "輸入模塊1排氣溫度高", "輸入模塊1傳感器15開路", "輸入模塊1傳感器15高", _
                                            "輸入模塊1傳感器15低", "輸入模塊1傳感器16開路", "輸入模塊1傳感器16高", "輸入模塊1傳感器16低", _
                                            "輸入模塊1傳感器17開路", "輸入模塊1傳感器17高", "輸入模塊1傳感器17低", "輸入模塊1傳感器18開路", _
                                            "輸入模塊1傳感器18高", "輸入模塊1傳感器18低", "輸入模塊1傳感器19開路", "輸入模塊1傳感器19高", _
                                            "輸入模塊1傳感器19低", "輸入模塊1傳感器20開路", "輸入模塊1傳感器20高", "輸入模塊1傳感器20低", _
                                            "輸入模塊1傳感器21開路", "輸入模塊1傳感器21高", "輸入模塊1傳感器21低", "輸入模塊1傳感器22開路", _
                                            "輸入模塊1傳感器22高", "輸入模塊1傳感器22低", "輸入模塊1傳感器23開路", "輸入模塊1傳感器23高", _
                                            "輸入模塊1傳感器23低", "輸入模塊1傳感器24開路", "輸入模塊1傳感器24高", "輸入模塊1傳感器24低", _
                                            "輸入模塊2通信失敗", "輸入模塊2排氣溫度高", "輸入模塊2傳感器15開路", "輸入模塊2傳感器15高", _
                                            "輸入模塊2傳感器15低", "輸入模塊2傳感器16開路", "輸入模塊2傳感器16高", "輸入模塊2傳感器16低", _
                                            "輸入模塊2傳感器17開路", "輸入模塊2傳感器17高", "輸入模塊2傳感器17低", "輸入模塊2傳感器18開路", _
                                            "輸入模塊2傳感器18高", "輸入模塊2傳感器18低", "輸入模塊2傳感器19開路", "輸入模塊2傳感器19高", _
                                            "輸入模塊2傳感器19低", "輸入模塊2傳感器20開路", "輸入模塊2傳感器20高", "輸入模塊2傳感器20低", _
                                            "輸入模塊2傳感器21開路", "輸入模塊2傳感器21高", "輸入模塊2傳感器21低", "輸入模塊2傳感器22開路", _
                                            "輸入模塊2傳感器22高", "輸入模塊2傳感器22低", "輸入模塊2傳感器23開路", "輸入模塊2傳感器23高", _
                                            "輸入模塊2傳感器23低", "輸入模塊2傳感器24開路", "輸入模塊2傳感器24高", "輸入模塊2傳感器24低", _
                                            "輸入口1停機", "輸入口2停機", "輸入口3停機", "輸入口4停機", _
                                            "輸入口5停機", "輸入口6停機", "輸入口7停機", "輸入口8停機", _
                                            "保留", "保留", "保留", "保留", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
                                            "維護2時間到", "維護3時間到", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", _
                                            "擴展開關輸入1", "擴展開關輸入2", "擴展開關輸入3", "擴展開關輸入4", _
                                            "擴展開關輸入5", "擴展開關輸入6", "擴展開關輸入7", "擴展開關輸入8", _
                                            "擴展開關輸入9", "擴展開關輸入10", "擴展開關輸入11", "擴展開關輸入12", _
                                            "擴展開關輸入13", "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "過流跳閘停機", "維護1時間到", "逆功率跳閘停機", "過功率跳閘停機", _
                                            "輸入口1跳閘停機", "輸入口2跳閘停機", "輸入口3跳閘停機", "輸入口4跳閘停機", _
                                            "輸入口5跳閘停機", "輸入口6跳閘停機", "輸入口7跳閘停機", "輸入口8跳閘停機", _
                                            "保留", "保留", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
                                            "維護2時間到", "維護3時間到", "擴展開關輸入1", "擴展開關輸入2", _
                                            "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", "擴展開關輸入6", _
                                            "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", _
                                            "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", "擴展開關輸入14", _
                                            "擴展開關輸入15", "擴展開關輸入16", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "失磁故障跳閘停機", "接地故障跳閘停機", "電流不平衡跳閘停機", _
                                            "過流跳閘不停機", "維護1時間到", "逆功率跳閘不停機", "過功率跳閘不停機", _
                                            "輸入口1跳閘不停機", "輸入口2跳閘不停機", "輸入口3跳閘不停機", "輸入口4跳閘不停機", _
                                            "輸入口5跳閘不停機", "輸入口6跳閘不停機", "輸入口7跳閘不停機", "輸入口8跳閘不停機", _
                                            "保留", "保留", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
                                            "維護2時間到", "維護3時間到", "擴展開關輸入1", "擴展開關輸入2", _
                                            "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", "擴展開關輸入6", _
                                            "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", _
                                            "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", "擴展開關輸入14", _
                                            "擴展開關輸入15", "擴展開關輸入16", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "失磁故障跳閘不停機", "接地故障跳閘不停機", "電流不平衡跳閘不停機", "保留", _
                                            "超速警告", "欠速警告", "速度信號丟失警告", "發電過頻警告", _
                                            "發電欠頻警告", "發電過壓警告", "發電欠壓警告", "發電過流警告", _
                                            "停機失敗警告", "充電失敗警告", "電池過壓警告", "電池欠壓警告", _
                                            "維護1時間到", "逆功率警告", "過功率警告", "ECU警告", _
                                            "發電缺相警告 ", "發電逆相序警告", "保留", "電流不平衡警告", _
                                            "接地故障警告", "失磁故障警告", "市電開關失敗警告", "發電開關失敗警告", _
                                            "溫度傳感器開路", "溫度高警告", "保留", "保留", _
                                            "油壓傳感器開路", "保留", "油壓低警告", "保留", _
                                            "液位傳感器開路", "保留", "液位低警告", "保留", _
                                            "可編程傳感器1開路", "可編程傳感器1高", "可編程傳感器1低", "保留", _
                                            "可編程傳感器2開路", "可編程傳感器2高", "可編程傳感器2低", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "輸入模塊1通信失敗", "輸入模塊1排氣溫度高", "輸入模塊1傳感器15開路", "輸入模塊1傳感器15高", _
                                            "輸入模塊1傳感器15低", "輸入模塊1傳感器16開路", "輸入模塊1傳感器16高", "輸入模塊1傳感器16低", _
                                            "輸入模塊1傳感器17開路", "輸入模塊1傳感器17高", "輸入模塊1傳感器17低", "輸入模塊1傳感器18開路", _
                                            "輸入模塊1傳感器18高", "輸入模塊1傳感器18低", "輸入模塊1傳感器19開路", "輸入模塊1傳感器19高", _
                                            "輸入模塊1傳感器19低", "輸入模塊1傳感器20開路", "輸入模塊1傳感器20高", "輸入模塊1傳感器20低", _
                                            "輸入模塊1傳感器21開路", "輸入模塊1傳感器21高", "輸入模塊1傳感器21低", "輸入模塊1傳感器22開路", _
                                            "輸入模塊1傳感器22高", "輸入模塊1傳感器22低", "輸入模塊1傳感器23開路", "輸入模塊1傳感器23高", _
                                            "輸入模塊1傳感器23低", "輸入模塊1傳感器24開路", "輸入模塊1傳感器24高", "輸入模塊1傳感器24低", _
                                            "輸入模塊2通信失敗", "輸入模塊2排氣溫度高", "輸入模塊2傳感器15開路", "輸入模塊2傳感器15高", _
                                            "輸入模塊2傳感器15低", "輸入模塊2傳感器16開路", "輸入模塊2傳感器16高", "輸入模塊2傳感器16低", _
                                            "輸入模塊2傳感器17開路", "輸入模塊2傳感器17高", "輸入模塊2傳感器17低", "輸入模塊2傳感器18開路", _
                                            "輸入模塊2傳感器18高", "輸入模塊2傳感器18低", "輸入模塊2傳感器19開路", "輸入模塊2傳感器19高", _
                                            "輸入模塊2傳感器19低", "輸入模塊2傳感器20開路", "輸入模塊2傳感器20高", "輸入模塊2傳感器20低", _
                                            "輸入模塊2傳感器21開路", "輸入模塊2傳感器21高", "輸入模塊2傳感器21低", "輸入模塊2傳感器22開路", _
                                            "輸入模塊2傳感器22高", "輸入模塊2傳感器22低", "輸入模塊2傳感器23開路", "輸入模塊2傳感器23高", _
                                            "輸入模塊2傳感器23低", "輸入模塊2傳感器24開路", "輸入模塊2傳感器24高", "輸入模塊2傳感器24低", _
                                            "GSM通信失敗警告", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", "擴展開關輸入1", _
                                            "擴展開關輸入2", "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", _
                                            "擴展開關輸入6", "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", _
                                            "擴展開關輸入10", "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", _
                                            "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", _
                                            "保留", "維護2時間到", "維護3時間到", "保留", _
                                            "輸入口1警告", "輸入口2警告", "輸入口3警告", "輸入口4警告", _
                                            "輸入口5警告", "輸入口6警告", "輸入口7警告", "輸入口8警告", _
                                            "保留", "保留", "保留", "保留", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20"}


        ' English alarm texts in the same 480-slot order. Sensor blocks repeat a fixed pattern. A
        ' module block starting at base b has the communication failure at b and exhaust
        ' temperature at b + 1. It then has open, high and low for sensors 15 to 24 at b + 2 + 3 ×
        ' (sensor − 15) plus 0, 1 or 2. The bases are 48 and 80 in the shutdown group and 352 and
        ' 384 in the warning group. Module 1 sensor 20 high in the shutdown group is 48 + 2 + 15 +
        ' 1 = 66, "EXP 1 Sensor 20 High". Aux inputs 1 to 8 start at 112, 180, 244 and 448 in the
        ' four groups.
        _PLCAlarmStr_E = New String(479) {"Emergency Stop", "Over Speed", "Under Speed", "Loss of Speed Signal", _
                                            "Over Frequency", "Under Frequency", "Over Voltage", "Under Voltage", _
                                            "Fail to Start", "Over Current", "Maintenance 1 Due", "ECU Shutdown", _
                                            "Reverse Power Shutdown", "Over Power Shutdown", "Aux High Temp Shutdown", "Aux Low OP Shutdown", _
                                            "ECU Com Fail Shutdown", "Reserved", "Reserved", "Gen Phase Seq Wrong", _
                                            "Reserved", "Negative Seq Current", "Earth Fault", "Loss of Excitation", _
                                            "Temp Sensor Open", "High Temp Shutdown", "Reserved", "Reserved", _
                                            "Pressure Sensor Open", "Reserved", "Low OP Shutdown", "Reserved", _
                                            "Level Sensor Open", "Reserved", "Reserved", "Reserved", _
                                            "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "Reserved", _
                                            "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "EXP 1 Com Fail", "EXP 1 ExhaustTempHigh", "EXP 1 Sensor 15 Open", "EXP 1 Sensor 15 High", _
                                            "EXP 1 Sensor 15 Low", "EXP 1 Sensor 16 Open", "EXP 1 Sensor 16 High", "EXP 1 Sensor 16 Low", _
                                            "EXP 1 Sensor 17 Open", "EXP 1 Sensor 17 High", "EXP 1 Sensor 17 Low", "EXP 1 Sensor 18 Open", _
                                            "EXP 1 Sensor 18 High", "EXP 1 Sensor 18 Low", "EXP 1 Sensor 19 Open", "EXP 1 Sensor 19 High", _
                                            "EXP 1 Sensor 19 Low", "EXP 1 Sensor 20 Open", "EXP 1 Sensor 20 High", "EXP 1 Sensor 20 Low", _
                                            "EXP 1 Sensor 21 Open", "EXP 1 Sensor 21 High", "EXP 1 Sensor 21 Low", "EXP 1 Sensor 22 Open", _
                                            "EXP 1 Sensor 22 High", "EXP 1 Sensor 22 Low", "EXP 1 Sensor 23 Open", "EXP 1 Sensor 23 High", _
                                            "EXP 1 Sensor 23 Low", "EXP 1 Sensor 24 Open", "EXP 1 Sensor 24 High", "EXP 1 Sensor 24 Low", _
                                            "EXP 2 Com Fail", "EXP 2 ExhaustTempHigh", "EXP 2 Sensor 15 Open", "EXP 2 Sensor 15 High", _
                                            "EXP 2 Sensor 15 Low", "EXP 2 Sensor 16 Open", "EXP 2 Sensor 16 High", "EXP 2 Sensor 16 Low", _
                                            "EXP 2 Sensor 17 Open", "EXP 2 Sensor 17 High", "EXP 2 Sensor 17 Low", "EXP 2 Sensor 18 Open", _
                                            "EXP 2 Sensor 18 High", "EXP 2 Sensor 18 Low", "EXP 2 Sensor 19 Open", "EXP 2 Sensor 19 High", _
                                            "EXP 2 Sensor 19 Low", "EXP 2 Sensor 20 Open", "EXP 2 Sensor 20 High", "EXP 2 Sensor 20 Low", _
                                            "EXP 2 Sensor 21 Open", "EXP 2 Sensor 21 High", "EXP 2 Sensor 21 Low", "EXP 2 Sensor 22 Open", _
                                            "EXP 2 Sensor 22 High", "EXP 2 Sensor 22 Low", "EXP 2 Sensor 23 Open", "EXP 2 Sensor 23 High", _
                                            "EXP 2 Sensor 23 Low", "EXP 2 Sensor 24 Open", "EXP 2 Sensor 24 High", "EXP 2 Sensor 24 Low", _
                                            "Aux Input 1 Shutdown", "Aux Input 2 Shutdown", "Aux Input 3 Shutdown", "Aux Input 4 Shutdown", _
                                            "Aux Input 5 Shutdown", "Aux Input 6 Shutdown", "Aux Input 7 Shutdown", "Aux Input 8 Shutdown", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", _
                                            "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", _
                                            "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", _
                                            "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", _
                                            "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20", _
                                            "Maintenance 2 Due", "Maintenance 3 Due", "Exp DI Com Fail", "Exp DOUT Com Fail", _
                                            "Exp DI Input 1", "Exp DI Input 2", "Exp DI Input 3", "Exp DI Input 4", _
                                            "Exp DI Input 5", "Exp DI Input 6", "Exp DI Input 7", "Exp DI Input 8", _
                                            "Exp DI Input 9", "Exp DI Input 10", "Exp DI Input 11", "Exp DI Input 12", _
                                            "Exp DI Input 13", "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "Over Current", "Maintenance 1 Due", "Reverse Power", "Over Power", _
                                            "Input 1 ELE Trip", "Input 2 ELE Trip", "Input 3 ELE Trip", "Input 4 ELE Trip", _
                                            "Input 5 ELE Trip", "Input 6 ELE Trip", "Input 7 ELE Trip", "Input 8 ELE Trip", _
                                            "Reserved", "Reserved", "Exp DI Com Fail", "Exp DOUT Com Fail", _
                                            "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", _
                                            "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", _
                                            "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", _
                                            "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", _
                                            "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20", _
                                            "Maintenance 2 Due", "Maintenance 3 Due", "Exp DI Input 1", "Exp DI Input 2", _
                                            "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", "Exp DI Input 6", _
                                            "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", _
                                            "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", "Exp DI Input 14", _
                                            "Exp DI Input 15", "Exp DI Input 16", "Reserved", "Reserved", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "Reserved", "Loss of Excitation", "Earth Fault", "Negative Seq Current", _
                                            "Over Current", "Maintenance 1 Due", "Reverse Power", "Over Power", _
                                            "Input 1 Trip", "Input 2 Trip", "Input 3 Trip", "Input 4 Trip", _
                                            "Input 5 Trip", "Input 6 Trip", "Input 7 Trip", "Input 8 Trip", _
                                            "Reserved", "Reserved", "Exp DI Com Fail", "Exp DOUT Com Fail", _
                                            "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", _
                                            "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", _
                                            "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", _
                                            "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", _
                                            "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20", _
                                            "Maintenance 2 Due", "Maintenance 3 Due", "Exp DI Input 1", "Exp DI Input 2", _
                                            "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", "Exp DI Input 6", _
                                            "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", _
                                            "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", "Exp DI Input 14", _
                                            "Exp DI Input 15", "Exp DI Input 16", "Reserved", "Reserved", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "Loss of Excitation", "Earth Fault", "Negative Seq Current", "Reserved", _
                                            "Over Speed", "Under Speed", "Loss Of Speed", "Over Frequency", _
                                            "Under Frequency", "Over Voltage", "Under Voltage", "Over Current", _
                                            "Fail to Stop", "Charge Alt Fail", "Battery High Voltage ", "Battery Low Voltage", _
                                            "Maintenance 1 Due", "Reverse Power", "Over Power", "ECU Warn", _
                                            "Gen Loss Of Phase", "Gen Phase Seq Wrong", "Reserved", "Negative Seq Current", _
                                            "Earth Fault", "Loss of Excitation", "Mains Breaker Warn", "Gen Breaker Warn", _
                                            "Temp Sensor Open", "High Temp Warn", "Reserved", "Reserved", _
                                            "Pressure Sensor Open", "Reserved", "Low OP Warn", "Reserved", _
                                            "Level Sensor Open", "Reserved", "Low Level Warn", "Reserved", _
                                            "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "Reserved", _
                                            "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "EXP 1 Com Fail", "EXP 1 ExhaustTempHigh", "EXP 1 Sensor 15 Open", "EXP 1 Sensor 15 High", _
                                            "EXP 1 Sensor 15 Low", "EXP 1 Sensor 16 Open", "EXP 1 Sensor 16 High", "EXP 1 Sensor 16 Low", _
                                            "EXP 1 Sensor 17 Open", "EXP 1 Sensor 17 High", "EXP 1 Sensor 17 Low", "EXP 1 Sensor 18 Open", _
                                            "EXP 1 Sensor 18 High", "EXP 1 Sensor 18 Low", "EXP 1 Sensor 19 Open", "EXP 1 Sensor 19 High", _
                                            "EXP 1 Sensor 19 Low", "EXP 1 Sensor 20 Open", "EXP 1 Sensor 20 High", "EXP 1 Sensor 20 Low", _
                                            "EXP 1 Sensor 21 Open", "EXP 1 Sensor 21 High", "EXP 1 Sensor 21 Low", "EXP 1 Sensor 22 Open", _
                                            "EXP 1 Sensor 22 High", "EXP 1 Sensor 22 Low", "EXP 1 Sensor 23 Open", "EXP 1 Sensor 23 High", _
                                            "EXP 1 Sensor 23 Low", "EXP 1 Sensor 24 Open", "EXP 1 Sensor 24 High", "EXP 1 Sensor 24 Low", _
                                            "EXP 2 Com Fail", "EXP 2 ExhaustTempHigh", "EXP 2 Sensor 15 Open", "EXP 2 Sensor 15 High", _
                                            "EXP 2 Sensor 15 Low", "EXP 2 Sensor 16 Open", "EXP 2 Sensor 16 High", "EXP 2 Sensor 16 Low", _
                                            "EXP 2 Sensor 17 Open", "EXP 2 Sensor 17 High", "EXP 2 Sensor 17 Low", "EXP 2 Sensor 18 Open", _
                                            "EXP 2 Sensor 18 High", "EXP 2 Sensor 18 Low", "EXP 2 Sensor 19 Open", "EXP 2 Sensor 19 High", _
                                            "EXP 2 Sensor 19 Low", "EXP 2 Sensor 20 Open", "EXP 2 Sensor 20 High", "EXP 2 Sensor 20 Low", _
                                            "EXP 2 Sensor 21 Open", "EXP 2 Sensor 21 High", "EXP 2 Sensor 21 Low", "EXP 2 Sensor 22 Open", _
                                            "EXP 2 Sensor 22 High", "EXP 2 Sensor 22 Low", "EXP 2 Sensor 23 Open", "EXP 2 Sensor 23 High", _
                                            "EXP 2 Sensor 23 Low", "EXP 2 Sensor 24 Open", "EXP 2 Sensor 24 High", "EXP 2 Sensor 24 Low", _
                                            "GSM Com Fail Warn", "Exp DI Com Fail", "Exp DOUT Com Fail", "Exp DI Input 1", _
                                            "Exp DI Input 2", "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", _
                                            "Exp DI Input 6", "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", _
                                            "Exp DI Input 10", "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", _
                                            "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", "Reserved", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "Reserved", "Maintenance 2 Due", "Maintenance 3 Due", "Reserved", _
                                            "Aux Input 1 Warn", "Aux Input 2 Warn", "Aux Input 3 Warn", "Aux Input 4 Warn", _
                                            "Aux Input 5 Warn", "Aux Input 6 Warn", "Aux Input 7 Warn", "Aux Input 8 Warn", _
                                            "Reserved", "Reserved", "Reserved", "Reserved", _
                                            "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", _
                                            "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", _
                                            "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", _
                                            "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", _
                                            "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20"}
        ' Stores the caller's name last. strName is not used to pick or alter any table, so every
        ' instance gets identical label arrays whatever name it is given. The value is stored as
        ' passed, with no check for Nothing or an empty string. Each construction allocates new
        ' copies of all 18 arrays.
        _ConName = strName
    End Sub
End Class
