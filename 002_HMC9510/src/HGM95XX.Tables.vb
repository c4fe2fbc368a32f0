Partial Public Class HGM95XX
    Inherits Controller

    ''' <summary>
    ''' Builds every display table for all three languages: input functions, output functions,
    ''' breaker states, pressure curves, temperature curves and alarm texts. That makes 19 arrays,
    ''' created fresh in each instance. The implicit base constructor of Controller runs before this
    ''' body, so anything that reads these fields during base construction still sees Nothing.
    ''' </summary>
    Public Sub New()

        ' Input function table. New String(100) declares the upper bound, not the length, so it
        ' holds 101 entries from 000 to 100. Visual Basic rejects at compile time an initializer
        ' whose count differs from the bound plus one. Adding an entry therefore means raising the
        ' bound in all three language tables together. The three-digit prefix repeats the entry's
        ' index. Because it is zero-padded, sorting the texts as strings keeps the numeric order.
        ' The 保留 entries, including the run from 069 to 100, hold their places so that later codes
        ' keep their numbers. A new function should replace one of them rather than be inserted.
        _Input_C = New String(100) {"000 用户自定义", "001 市电开关不控制输入", "002 报警静音", "003 报警复位", "004 60Hz选择", "005 灯测试", "006 面板按键禁止", "007 轻载有效", _
                        "008 低速模式", "009 自动停机禁止", "010 自动开机禁止", "011 定时开机禁止", "012 备车完毕输入", "013 发电合闸状态输入", "014 发电带载禁止", "015 市电合闸状态输入", _
                        "016 市电带载禁止", "017 自动模式输入", "018 自动模式失效", "019 保留", "020 保留", "021 禁止报警停机", "022 配电盘模式", "023 非并联模式", _
                        "024 复位维护时间", "025 保留", "026 温度高停机输入", "027 油压低停机输入", "028 远程开机(带载)", "029 远程开机(不带载)", "030 手动开机输入", "031 保留", _
                        "032 远程开机(孤岛)", "033 模拟停机按键", "034 模拟手动按键", "035 发动机起动失败(IN)", "036 模拟自动按键", "037 模拟起动按键", "038 模拟发电合分闸按键", "039 模拟市电合分闸按键", _
                        "040 NEL手动跳闸", "041 NEL手动重连", "042 功率管理模式", "043 保留", "044 保留", "045 模拟市电正常", "046 模拟市电异常", "047 选择性配置1有效", _
                        "048 选择性配置2有效", "049 选择性配置3有效", "050 保留", "051 升速输入", "052 降速输入", "053 升压输入", "054 降压输入", "055 市电解列转孤岛", _
                        "056 水位低停机输入", "057 爆震停机输入", "058 燃气泄漏停机输入", "059 后处理禁止再生", "060 后处理手动再生", "061 保留", "062 保留", "063 外部供电禁止带载", _
                        "064 外部供电输入", "065 手动模式输入", "066 百叶窗开输入", "067 百叶窗关输入", "068 仪表模式", "069 保留", "070 保留", "071 保留", _
                        "072 保留", "073 保留", "074 保留", "075 保留", "076 保留", "077 保留", "078 保留", "079 保留", _
                        "080 保留", "081 保留", "082 保留", "083 保留", "084 保留", "085 保留", "086 保留", "087 保留", _
                        "088 保留", "089 保留", "090 保留", "091 保留", "092 保留", "093 保留", "094 保留", "095 保留", _
                        "096 保留", "097 保留", "098 保留", "099 保留", "100 保留"}

        ' Traditional Chinese input texts on the same 101 positions as _Input_C. Each prefix must
        ' equal its index, and each entry must name the same function as that index in _Input_C
        ' and _Input_E.
        _Input_TW = New String(100) {"000 用戶自定義", "001 市電開關不控制輸入", "002 報警靜音", "003 報警複位", "004 60Hz選擇", "005 燈測試", "006 面板按鍵禁止", "007 輕載有效", _
                                   "008 低速模式", "009 自動停機禁止", "010 自動開機禁止", "011 定時開機禁止", "012 備車完畢輸入", "013 發電合閘狀態輸入", "014 發電帶載禁止", "015 市電合閘狀態輸入", _
                                   "016 市電帶載禁止", "017 自動模式輸入", "018 自動模式失效", "019 保留", "020 保留", "021 禁止報警停機", "022 配電盤模式", "023 非並聯模式", _
                                   "024 複位維護時間", "025 保留", "026 溫度高停機輸入", "027 油壓低停機輸入", "028 遠程開機(帶載)", "029 遠程開機(不帶載)", "030 手動開機輸入", "031 保留", _
                                   "032 遠程開機(孤島)", "033 模擬停機按鍵", "034 模擬手動按鍵", "035 發動機起動失敗(IN)", "036 模擬自動按鍵", "037 模擬起動按鍵", "038 模擬發電合分閘按鍵", "039 模擬市電合分閘按鍵", _
                                   "040 NEL手動跳閘", "041 NEL手動重連", "042 功率管理模式", "043 保留", "044 保留", "045 模擬市電正常", "046 模擬市电异常", "047 選擇性配置1有效", _
                                   "048 選擇性配置2有效", "049 選擇性配置3有效", "050 保留", "051 升速輸入", "052 降速輸入", "053 升壓輸入", "054 降壓輸入", "055 市電解列轉孤島", _
                                   "056 水位低停機輸入", "057 爆震停機輸入", "058 燃氣泄漏停機輸入", "059 後處理禁止再生", "060 後處理手動再生", "061 保留", "062 保留", "063 外部供電禁止帶載", _
                                   "064 外部供電輸入", "065 手動模式輸入", "066 百葉窗開輸入", "067 百葉窗關輸入", "068 儀表模式", "069 保留", "070 保留", "071 保留", _
                                   "072 保留", "073 保留", "074 保留", "075 保留", "076 保留", "077 保留", "078 保留", "079 保留", _
                                   "080 保留", "081 保留", "082 保留", "083 保留", "084 保留", "085 保留", "086 保留", "087 保留", _
                                   "088 保留", "089 保留", "090 保留", "091 保留", "092 保留", "093 保留", "094 保留", "095 保留", _
                                   "096 保留", "097 保留", "098 保留", "099 保留", "100 保留"}

        ' English input texts, 101 entries from 000 to 100. Prefixes and positions must match the
        ' two Chinese tables one for one.
        _Input_E = New String(100) {"000 User Configured", "001 Mains Breaker None", "002 Alarm Mute", "003 Alarm Reset", "004 60Hz Active", "005 Lamp Test", "006 Panel Lock", "007 Light Load", _
                               "008 Idle Speed Active", "009 Auto Stop Inhibit", "010 Auto Start Inhibit", "011 Scheduled Run Inhibit", "012 Ready Ok", "013 Generator Closed Auxiliary", "014 Generator Load Inhibit", "015 Mains Closed Auxiliary", _
                               "016 Mains Load Inhibit", "017 Auto Mode Lock", "018 Auto Mode Inhibit", "019 Reserved", "020 Reserved", "021 Alarm Stop Inhibit", "022 PowerDist Panel", "023 Non-parallel Mode", _
                               "024 Reset Maintenance Alarm", "025 Reserved", "026 High Temperatue Shutdown", "027 Low Oil Pressure Shutdown", "028 Remote Start On Load", "029 Remote Start Off Load", "030 Manual Start Auxiliary", "031 Reserved", _
                               "032 Remote Start in Island Mode", "033 Simulate Stop Button", "034 Simulate Manual Button", "035 Crank Failed(IN)", "036 Simulate Auto Button", "037 Simulate Start Button", "038 Simulate Generator Load Button", "039 Simulate Mains Load Button", _
                               "040 NEL Manual Trip", "041 NEL Manual Reconnection", "042 Power Management Mode", "043 Reserved", "044 Reserved", "045 Auxiliary Mains OK", "046 Auxiliary Mains Fail", "047 Configuration 1", _
                               "048 Configuration 2", "049 Configuration 3", "050 Reserved", "051 Speed Raise", "052 Speed Drop", "053 Voltage Raise", "054 Voltage Drop", "055 Mains Trip To Island", _
                               "056 Low Coolant Level", "057 Detonation Shutdown", "058 Gas Leak Shutdown", "059 After Regen Inhibit", "060 After Regen Force", "061 Reserved", "062 Reserved", "063 EXT PWR NO LOAD", _
                               "064 Extern Power Online", "065 Manu Mode Lock", "066 Louver Open Input", "067 Louver Close Input", "068 Instrument Mode", "069 Reserved", "070 Reserved", "071 Reserved", _
                               "072 Reserved", "073 Reserved", "074 Reserved", "075 Reserved", "076 Reserved", "077 Reserved", "078 Reserved", "079 Reserved", _
                               "080 Reserved", "081 Reserved", "082 Reserved", "083 Reserved", "084 Reserved", "085 Reserved", "086 Reserved", "087 Reserved", _
                               "088 Reserved", "089 Reserved", "090 Reserved", "091 Reserved", "092 Reserved", "093 Reserved", "094 Reserved", "095 Reserved", _
                               "096 Reserved", "097 Reserved", "098 Reserved", "099 Reserved", "100 Reserved"}

        ' Output function table with 300 entries, 000 to 299 (bound 299). The three-digit prefix
        ' of each text repeats its own index and must keep doing so. Local inputs are not numbered
        ' in one run. Input n active, for n from 1 to 12, is at 068 + n, so input 5 is 073.
        ' Expansion switch input n is at 080 + n, from 081 to 096. Input 13 comes after those, at
        ' 097. Programmable sensors 1 and 2 (150–157) are ordered high warning, low warning, high
        ' shutdown, low shutdown. Expansion channels 15 to 24 (162–201) use a different order in
        ' each group of four: high shutdown, high warning, low shutdown, low warning. Channel c
        ' starts at 162 + 4 × (c − 15); channel 20 starts at 182. PLC Flag n is at 239 + n, so
        ' flag 40 is 279. The 保留 slots, including the runs 202–229 and 280–299, hold places so
        ' that the codes after them do not move. A new output should take one of those slots
        ' rather than be inserted.
        _Output_C = New String(299) {"000 未使用", "001 自定义时间段输出1", "002 自定义时间段输出2", "003 自定义时间段输出3", "004 自定义时间段输出4", _
                                        "005 自定义时间段输出5", "006 自定义时间段输出6", "007 自定义组合输出1", "008 自定义组合输出2", "009 自定义组合输出3", _
                                        "010 自定义组合输出4", "011 自定义组合输出5", "012 自定义组合输出6", "013 保留", "014 轻载有效", _
                                        "015 燃气加浓控制", "016 燃气点火控制", "017 风门控制", "018 音响报警", "019 百叶窗控制", _
                                        "020 燃油泵控制", "021 加热器控制", "022 冷却器控制", "023 预供油输出", "024 发电机充磁输出", _
                                        "025 机油预润滑输出", "026 遥控输出", "027 GSM电源", "028 同步指示", "029 发电合闸输出", _
                                        "030 发电分闸输出", "031 市电合闸输出", "032 保留", "033 起动继电器输出", "034 燃油继电器输出", _
                                        "035 怠速控制", "036 升速输出", "037 降速输出", "038 得电停机控制", "039 脉冲降速输出", _
                                        "040 ECU停机", "041 ECU电源", "042 脉冲升速输出", "043 起动成功输出", "044 发电正常输出", _
                                        "045 发电允许带载", "046 市电正常输出", "047 正在同步", "048 公共报警", "049 公共跳闸停机报警", _
                                        "050 公共停机报警", "051 公共跳闸不停机报警", "052 公共警告报警", "053 保留", "054 电池电压过高", _
                                        "055 电池电压过低", "056 充电失败", "057 保留", "058 百叶窗开输出", "059 百叶窗关输出", _
                                        "060 ECU警告报警", "061 ECU停机报警", "062 ECU通讯失败", "063 PWM升压输出", "064 PWM降压输出", _
                                        "065 PWM升速输出", "066 PWM降速输出", "067 保留", "068 保留", "069 输入口1有效", _
                                        "070 输入口2有效", "071 输入口3有效", "072 输入口4有效", "073 输入口5有效", "074 输入口6有效", _
                                        "075 输入口7有效", "076 输入口8有效", "077 输入口9有效", "078 输入口10有效", "079 输入口11有效", _
                                        "080 输入口12有效", "081 扩展开关输入1有效", "082 扩展开关输入2有效", "083 扩展开关输入3有效", "084 扩展开关输入4有效", _
                                        "085 扩展开关输入5有效", "086 扩展开关输入6有效", "087 扩展开关输入7有效", "088 扩展开关输入8有效", "089 扩展开关输入9有效", _
                                        "090 扩展开关输入10有效", "091 扩展开关输入11有效", "092 扩展开关输入12有效", "093 扩展开关输入13有效", "094 扩展开关输入14有效", _
                                        "095 扩展开关输入15有效", "096 扩展开关输入16有效", "097 输入口13有效", "098 保留", "099 紧急停机报警", _
                                        "100 起动失败报警", "101 停机失败警告", "102 欠速警告", "103 欠速停机", "104 超速警告", "105 超速停机报警", _
                                        "106 保留", "107 保留", "108 保留", "109 发电过频警告", "110 发电过频停机", _
                                        "111 发电过压警告", "112 发电过压停机", "113 发电欠频警告", "114 发电欠频停机", "115 发电欠压警告", _
                                        "116 发电欠压停机", "117 发电缺相", "118 发电逆相序", "119 保留", "120 过功率报警", _
                                        "121 保留", "122 逆功率", "123 过流报警", "124 保留", "125 无市电", _
                                        "126 市电过频", "127 市电过压", "128 市电欠频", "129 市电欠压", "130 市电相序错误", _
                                        "131 市电缺相", "132 保留", "133 保留", "134 NEL1跳闸", "135 NEL2跳闸", _
                                        "136 NEL3跳闸", "137 保留", "138 保留", "139 温度高警告", "140 温度低警告", _
                                        "141 温度高停机报警", "142 保留", "143 油压低警告", "144 油压低停机", "145 油压传感器开路", _
                                        "146 保留", "147 低燃油位", "148 保留", "149 保留", "150 可编程传感器1高警告", _
                                        "151 可编程传感器1低警告", "152 可编程传感器1高停机", "153 可编程传感器1低停机", "154 可编程传感器2高警告", "155 可编程传感器2低警告", _
                                        "156 可编程传感器2高停机", "157 可编程传感器2低停机", "158 保留", "159 保留", "160 保留", _
                                        "161 保留", "162 扩展1传感15高停机", "163 扩展1传感15高警告", "164 扩展1传感15低停机", "165 扩展1传感15低警告", _
                                        "166 扩展1传感16高停机", "167 扩展1传感16高警告", "168 扩展1传感16低停机", "169 扩展1传感16低警告", "170 扩展1传感17高停机", _
                                        "171 扩展1传感17高警告", "172 扩展1传感17低停机", "173 扩展1传感17低警告", "174 扩展1传感18高停机", "175 扩展1传感18高警告", _
                                        "176 扩展1传感18低停机", "177 扩展1传感18低警告", "178 扩展1传感19高停机", "179 扩展1传感19高警告", "180 扩展1传感19低停机", _
                                        "181 扩展1传感19低警告", "182 扩展1传感20高停机", "183 扩展1传感20高警告", "184 扩展1传感20低停机", "185 扩展1传感20低警告", _
                                        "186 扩展1传感21高停机", "187 扩展1传感21高警告", "188 扩展1传感21低停机", "189 扩展1传感21低警告", "190 扩展1传感22高停机", _
                                        "191 扩展1传感22高警告", "192 扩展1传感22低停机", "193 扩展1传感22低警告", "194 扩展1传感23高停机", "195 扩展1传感23高警告", _
                                        "196 扩展1传感23低停机", "197 扩展1传感23低警告", "198 扩展1传感24高停机", "199 扩展1传感24高警告", "200 扩展1传感24低停机", _
                                        "201 扩展1传感24低警告", "202 保留", "203 保留", "204 保留", "205 保留", _
                                        "206 保留", "207 保留", "208 保留", "209 保留", "210 保留", _
                                        "211 保留", "212 保留", "213 保留", "214 保留", "215 保留", _
                                        "216 保留", "217 保留", "218 保留", "219 保留", "220 保留", _
                                        "221 保留", "222 保留", "223 保留", "224 保留", "225 保留", _
                                        "226 保留", "227 保留", "228 保留", "229 保留", "230 系统在停机模式", _
                                        "231 系统在手动模式", "232 保留", "233 系统在自动模式", "234 发电带载", "235 市电带载", _
                                        "236 保留", "237 保留", "238 保留", "239 保留", "240 PLC Flag 1", _
                                        "241 PLC Flag 2", "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", "245 PLC Flag 6", _
                                        "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", "249 PLC Flag 10", "250 PLC Flag 11", _
                                        "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", "254 PLC Flag 15", "255 PLC Flag 16", _
                                        "256 PLC Flag 17", "257 PLC Flag 18", "258 PLC Flag 19", "259 PLC Flag 20", "260 PLC Flag 21", _
                                        "261 PLC Flag 22", "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", "265 PLC Flag 26", _
                                        "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", "269 PLC Flag 30", "270 PLC Flag 31", _
                                        "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", "274 PLC Flag 35", "275 PLC Flag 36", _
                                        "276 PLC Flag 37", "277 PLC Flag 38", "278 PLC Flag 39", "279 PLC Flag 40", "280 保留", _
                                        "281 保留", "282 保留", "283 保留", "284 保留", "285 保留", _
                                        "286 保留", "287 保留", "288 保留", "289 保留", "290 保留", _
                                        "291 保留", "292 保留", "293 保留", "294 保留", "295 保留", _
                                        "296 保留", "297 保留", "298 保留", "299 保留"}

        ' Traditional Chinese output texts on the same 300 positions as _Output_C. Each prefix
        ' must equal its index, and each entry must name the same output as that index in
        ' _Output_C and _Output_E. The PLC Flag entries stay in English, as they do in the
        ' simplified table.
        _Output_TW = New String(299) {"000 未使用", "001 自定義時間段輸出1", "002 自定義時間段輸出2", "003 自定義時間段輸出3", "004 自定義時間段輸出4", _
                                        "005 自定義時間段輸出5", "006 自定義時間段輸出6", "007 自定義組合輸出1", "008 自定義組合輸出2", "009 自定義組合輸出3", _
                                        "010 自定義組合輸出4", "011 自定義組合輸出5", "012 自定義組合輸出6", "013 保留", "014 輕載有效", _
                                        "015 燃氣加濃控制", "016 燃氣點火控制", "017 風門控制", "018 音響報警", "019 百葉窗控制", _
                                        "020 燃油泵控制", "021 加熱器控制", "022 冷却器控制", "023 預供油輸出", "024 發電機充磁輸出", _
                                        "025 機油預潤滑輸出", "026 遙控輸出", "027 GSM電源", "028 同步指示", "029 發電合閘輸出", _
                                        "030 發電分閘輸出", "031 市電合閘輸出", "032 保留", "033 起動繼電器輸出", "034 燃油繼電器輸出", _
                                        "035 怠速控制", "036 升速輸出", "037 降速輸出", "038 得電停機控制", "039 脉衝降速輸出", _
                                        "040 ECU停機", "041 ECU電源", "042 脉衝升速輸出", "043 起動成功輸出", "044 發電正常輸出", _
                                        "045 發電允許帶載", "046 市電正常輸出", "047 正在同步", "048 公共報警", "049 公共跳閘停機報警", _
                                        "050 公共停機報警", "051 公共跳閘不停機報警", "052 公共警告報警", "053 保留", "054 電池電壓過高", _
                                        "055 電池電壓過低", "056 充電失敗", "057 保留", "058 百葉窗開輸出", "059 百葉窗關輸出", _
                                        "060 ECU警告報警", "061 ECU停機報警", "062 ECU通訊失敗", "063 PWM升壓輸出", "064 PWM降壓輸出", _
                                        "065 PWM升速輸出", "066 PWM降速輸出", "067 保留", "068 保留", "069 輸入口1有效", _
                                        "070 輸入口2有效", "071 輸入口3有效", "072 輸入口4有效", "073 輸入口5有效", "074 輸入口6有效", _
                                        "075 輸入口7有效", "076 輸入口8有效", "077 輸入口9有效", "078 輸入口10有效", "079 輸入口11有效", _
                                        "080 輸入口12有效", "081 擴展開關輸入1有效", "082 擴展開關輸入2有效", "083 擴展開關輸入3有效", "084 擴展開關輸入4有效", _
                                        "085 擴展開關輸入5有效", "086 擴展開關輸入6有效", "087 擴展開關輸入7有效", "088 擴展開關輸入8有效", "089 擴展開關輸入9有效", _
                                        "090 擴展開關輸入10有效", "091 擴展開關輸入11有效", "092 擴展開關輸入12有效", "093 擴展開關輸入13有效", "094 擴展開關輸入14有效", _
                                        "095 擴展開關輸入15有效", "096 擴展開關輸入16有效", "097 輸入口13有效", "098 保留", "099 緊急停機報警", _
                                        "100 起動失敗報警", "101 停機失敗警告", "102 欠速警告", "103 欠速停機", "104 超速警告", _
                                        "105 超速停機報警", "106 保留", "107 保留", "108 保留", "109 發電過頻警告", _
                                        "110 發電過頻停機", "111 發電過壓警告", "112 發電過壓停機", "113 發電欠頻警告", "114 發電欠頻停機", _
                                        "115 發電欠壓警告", "116 發電欠壓停機", "117 發電缺相", "118 發電逆相序", "119 保留", _
                                        "120 過功率報警", "121 保留", "122 逆功率", "123 過流報警", "124 保留", _
                                        "125 無市電", "126 市電過頻", "127 市電過壓", "128 市電欠頻", "129 市電欠壓", _
                                        "130 市電相序錯誤", "131 市電缺相", "132 保留", "133 保留", "134 NEL1跳閘", _
                                        "135 NEL2跳閘", "136 NEL3跳閘", "137 保留", "138 保留", "139 溫度高警告", _
                                        "140 溫度低警告", "141 溫度高停機報警", "142 保留", "143 油壓低警告", "144 油壓低停機", _
                                        "145 油壓傳感器開路", "146 保留", "147 低燃油位", "148 保留", "149 保留", _
                                        "150 可編程傳感器1高警告", "151 可編程傳感器1低警告", "152 可編程傳感器1高停機", "153 可編程傳感器1低停機", "154 可編程傳感器2高警告", _
                                        "155 可編程傳感器2低警告", "156 可編程傳感器2高停機", "157 可編程傳感器2低停機", "158 保留", "159 保留", _
                                        "160 保留", "161 保留", "162 擴展1傳感15高停機", "163 擴展1傳感15高警告", "164 擴展1傳感15低停機", _
                                        "165 擴展1傳感15低警告", "166 擴展1傳感16高停機", "167 擴展1傳感16高警告", "168 擴展1傳感16低停機", "169 擴展1傳感16低警告", _
                                        "170 擴展1傳感17高停機", "171 擴展1傳感17高警告", "172 擴展1傳感17低停機", "173 擴展1傳感17低警告", "174 擴展1傳感18高停機", _
                                        "175 擴展1傳感18高警告", "176 擴展1傳感18低停機", "177 擴展1傳感18低警告", "178 擴展1傳感19高停機", "179 擴展1傳感19高警告", _
                                        "180 擴展1傳感19低停機", "181 擴展1傳感19低警告", "182 擴展1傳感20高停機", "183 擴展1傳感20高警告", "184 擴展1傳感20低停機", _
                                        "185 擴展1傳感20低警告", "186 擴展1傳感21高停機", "187 擴展1傳感21高警告", "188 擴展1傳感21低停機", "189 擴展1傳感21低警告", _
                                        "190 擴展1傳感22高停機", "191 擴展1傳感22高警告", "192 擴展1傳感22低停機", "193 擴展1傳感22低警告", "194 擴展1傳感23高停機", _
                                        "195 擴展1傳感23高警告", "196 擴展1傳感23低停機", "197 擴展1傳感23低警告", "198 擴展1傳感24高停機", "199 擴展1傳感24高警告", _
                                        "200 擴展1傳感24低停機", "201 擴展1傳感24低警告", "202 保留", "203 保留", "204 保留", _
                                        "205 保留", "206 保留", "207 保留", "208 保留", "209 保留", _
                                        "210 保留", "211 保留", "212 保留", "213 保留", "214 保留", _
                                        "215 保留", "216 保留", "217 保留", "218 保留", "219 保留", _
                                        "220 保留", "221 保留", "222 保留", "223 保留", "224 保留", _
                                        "225 保留", "226 保留", "227 保留", "228 保留", "229 保留", _
                                        "230 系統在停機模式", "231 系統在手動模式", "232 保留", "233 系統在自動模式", "234 發電帶載", _
                                        "235 市電帶載", "236 保留", "237 保留", "238 保留", "239 保留", _
                                        "240 PLC Flag 1", "241 PLC Flag 2", "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", _
                                        "245 PLC Flag 6", "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", "249 PLC Flag 10", _
                                        "250 PLC Flag 11", "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", "254 PLC Flag 15", _
                                        "255 PLC Flag 16", "256 PLC Flag 17", "257 PLC Flag 18", "258 PLC Flag 19", "259 PLC Flag 20", _
                                        "260 PLC Flag 21", "261 PLC Flag 22", "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", _
                                        "265 PLC Flag 26", "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", "269 PLC Flag 30", _
                                        "270 PLC Flag 31", "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", "274 PLC Flag 35", _
                                        "275 PLC Flag 36", "276 PLC Flag 37", "277 PLC Flag 38", "278 PLC Flag 39", "279 PLC Flag 40", _
                                        "280 保留", "281 保留", "282 保留", "283 保留", "284 保留", _
                                        "285 保留", "286 保留", "287 保留", "288 保留", "289 保留", _
                                        "290 保留", "291 保留", "292 保留", "293 保留", "294 保留", _
                                        "295 保留", "296 保留", "297 保留", "298 保留", "299 保留"}

        ' English output texts on the same 300 positions. The source lines here hold nine or ten
        ' entries, not five as in the Chinese tables. Use the three-digit prefix, not the line
        ' layout, to find an index when comparing the three tables.
        _Output_E = New String(299) {"000 Not Used", "001 Custom Period 1", "002 Custom Period 2", "003 Custom Period 3", "004 Custom Period 4", "005 Custom Period 5", "006 Custom Period 6", "007 Custom Combined 1", "008 Custom Combined 2", _
                                     "009 Custom Combined 3", "010 Custom Combined 4", "011 Custom Combined 5", "012 Custom Combined 6", "013 Reserved", "014 Light Load", "015 Gas Choke On", "016 Gas Ignition", "017 Air Flap Control", "018 Audible Alarm", _
                                     "019 Louver Control", "020 Fuel Pump Control", "021 Heater Control", "022 Cooler Control", "023 Oil Pre-supply", "024 Generator Excite", "025 Pre-lubricate", "026 Remote Control Output", "027 GSM Power Supply", "028 Sync Indication", _
                                     "029 Close Gen Output", "030 Open Gen Output", "031 Close Mains Output", "032 Reserved", "033 Start Relay", "034 Fuel Relay", "035 Idle Control", "036 Speed Raise Relay", "037 Speed Drop Relay", "038 Energise to Stop", _
                                     "039 Speed Drop Pulse", "040 ECU Stop", "041 ECU Power Supply", "042 Speed Raise Pulse", "043 Crank Success", "044 Generator OK", "045 Generator Load Available", "046 Mains Ok", "047 Synchronizing output", "048 Common Alarm", _
                                     "049 Common Trip and Stop", "050 Common Shutdown", "051 Common Trip", "052 Common Warning", "053 Reserved", "054 Battery Over Voltage", "055 Battery Under Voltage", "056 Charge Alternator Failure", "057 Reserved", "058 Louver Open Output", _
                                     "059 Louver Close Output", "060 ECU Warning", "061 ECU Shutdown", "062 ECU Communication Failure", "063 PWM Voltage Raise", "064 PWM Voltage Drop", "065 PWM Speed Raise", "066 PWM Speed Drop", "067 Reserved", "068 Reserved", _
                                     "069 Input 1 Active", "070 Input 2 Active", "071 Input 3 Active", "072 Input 4 Active", "073 Input 5 Active", "074 Input 6 Active", "075 Input 7 Active", "076 Input 8 Active", "077 Input 9 Active", "078 Input 10 Active", _
                                     "079 Input 11 Active", "080 Input 12 Active", "081 Exp DI Input 1", "082 Exp DI Input 2", "083 Exp DI Input 3", "084 Exp DI Input 4", "085 Exp DI Input 5", "086 Exp DI Input 6", "087 Exp DI Input 7", "088 Exp DI Input 8", _
                                     "089 Exp DI Input 9", "090 Exp DI Input 10", "091 Exp DI Input 11", "092 Exp DI Input 12", "093 Exp DI Input 13", "094 Exp DI Input 14", "095 Exp DI Input 15", "096 Exp DI Input 16", "097 Input 13 Active", "098 Reserved", _
                                     "099 Emergency Stop", "100 Fail to Start", "101 Fail to Stop", "102 Under Speed Warning", "103 Under Speed Shutdown", "104 Over Speed Warning", "105 Over Speed Shutdown", "106 Reserved", "107 Reserved", "108 Reserved", _
                                     "109 Gen Over Freq Warning", "110 Gen Over Freq Shutdown", "111 Gen Over Volt Warning", "112 Gen Over Volt Shutdown", "113 Gen Under Freq Warning", "114 Gen Under Freq Shutdown", "115 Gen Under Volt Warning", "116 Gen Under Volt Shutdown", "117 Gen Loss of Phase", "118 Gen Phase Sequence Wrong", _
                                     "119 Reserved", "120 Over Power Alarm", "121 Reserved", "122 Generator Reverse Power", "123 Over Current Alarm", "124 Reserved", "125 Reserved", "126 Reserved", "127 Reserved", "128 Reserved", _
                                     "129 Reserved", "130 Reserved", "131 Reserved", "132 Reserved", "133 Reserved", "134 NEL1 Trip", "135 NEL2 Trip", "136 NEL3 Trip", "137 Reserved", "138 Reserved", _
                                     "139 High Temperature Warning", "140 Low Temperature Warning", "141 High Temperature Shutdown", "142 Reserved", "143 Low Oil Pressure Warning", "144 Low Oil Pressure Shutdown", "145 Oil Pressure Open Circuit", "146 Reserved", "147 Low Fuel Level", "148 Reserved", _
                                     "149 Reserved", "150 Flexible Sensor 1 High Warn", "151 Flexible Sensor 1 Low Warn", "152 Flexible Sensor 1 High Shutdown", "153 Flexible Sensor 1 Low Shutdown", "154 Flexible Sensor 2 High Warn", "155 Flexible Sensor 2 Low Warn", "156 Flexible Sensor 2 High Shutdown", "157 Flexible Sensor 2 Low Shutdown", "158 Reserved", _
                                     "159 Reserved", "160 Reserved", "161 Reserved", "162 Exp1Ch15 High Shut", "163 Exp1Ch15 High Warn", "164 Exp1Ch15 Low Shut", "165 Exp1Ch15 Low Warn", "166 Exp1Ch16 High Shut", "167 Exp1Ch16 High Warn", "168 Exp1Ch16 Low Shut", _
                                     "169 Exp1Ch16 Low Warn", "170 Exp1Ch17 High Shut", "171 Exp1Ch17 High Warn", "172 Exp1Ch17 Low Shut", "173 Exp1Ch17 Low Warn", "174 Exp1Ch18 High Shut", "175 Exp1Ch18 High Warn", "176 Exp1Ch18 Low Shut", "177 Exp1Ch18 Low Warn", "178 Exp1Ch19 High Shut", _
                                     "179 Exp1Ch19 High Warn", "180 Exp1Ch19 Low Shut", "181 Exp1Ch19 Low Warn", "182 Exp1Ch20 High Shut", "183 Exp1Ch20 High Warn", "184 Exp1Ch20 Low Shut", "185 Exp1Ch20 Low Warn", "186 Exp1Ch21 High Shut", "187 Exp1Ch21 High Warn", "188 Exp1Ch21 Low Shut", _
                                     "189 Exp1Ch21 Low Warn", "190 Exp1Ch22 High Shut", "191 Exp1Ch22 High Warn", "192 Exp1Ch22 Low Shut", "193 Exp1Ch22 Low Warn", "194 Exp1Ch23 High Shut", "195 Exp1Ch23 High Warn", "196 Exp1Ch23 Low Shut", "197 Exp1Ch23 Low Warn", "198 Exp1Ch24 High Shut", _
                                     "199 Exp1Ch24 High Warn", "200 Exp1Ch24 Low Shut", "201 Exp1Ch24 Low Warn", "202 Reserved", "203 Reserved", "204 Reserved", "205 Reserved", "206 Reserved", "207 Reserved", "208 Reserved", _
                                     "209 Reserved", "210 Reserved", "211 Reserved", "212 Reserved", "213 Reserved", "214 Reserved", "215 Reserved", "216 Reserved", "217 Reserved", "218 Reserved", _
                                     "219 Reserved", "220 Reserved", "221 Reserved", "222 Reserved", "223 Reserved", "224 Reserved", "225 Reserved", "226 Reserved", "227 Reserved", "228 Reserved", _
                                     "229 Reserved", "230 Stop Mode", "231 Manual Mode", "232 Reserved", "233 Auto Mode", "234 Generator Load", "235 Mains Load", "236 Reserved", "237 Reserved", "238 Reserved", _
                                     "239 Reserved", "240 PLC Flag 1", "241 PLC Flag 2", "242 PLC Flag 3", "243 PLC Flag 4", "244 PLC Flag 5", "245 PLC Flag 6", "246 PLC Flag 7", "247 PLC Flag 8", "248 PLC Flag 9", _
                                     "249 PLC Flag 10", "250 PLC Flag 11", "251 PLC Flag 12", "252 PLC Flag 13", "253 PLC Flag 14", "254 PLC Flag 15", "255 PLC Flag 16", "256 PLC Flag 17", "257 PLC Flag 18", "258 PLC Flag 19", _
                                     "259 PLC Flag 20", "260 PLC Flag 21", "261 PLC Flag 22", "262 PLC Flag 23", "263 PLC Flag 24", "264 PLC Flag 25", "265 PLC Flag 26", "266 PLC Flag 27", "267 PLC Flag 28", "268 PLC Flag 29", _
                                     "269 PLC Flag 30", "270 PLC Flag 31", "271 PLC Flag 32", "272 PLC Flag 33", "273 PLC Flag 34", "274 PLC Flag 35", "275 PLC Flag 36", "276 PLC Flag 37", "277 PLC Flag 38", "278 PLC Flag 39", _
                                     "279 PLC Flag 40", "280 Reserved", "281 Reserved", "282 Reserved", "283 Reserved", "284 Reserved", "285 Reserved", "286 Reserved", "287 Reserved", "288 Reserved", _
                                     "289 Reserved", "290 Reserved", "291 Reserved", "292 Reserved", "293 Reserved", "294 Reserved", "295 Reserved", "296 Reserved", "297 Reserved", "298 Reserved", _
                                     "299 Reserved"}

        ' Breaker state texts. They carry no prefix, so the position is the state number, from 0
        ' to 7. Positions 0 to 3 run the closing sequence: synchronizing, close delay, waiting for
        ' the closed input, closed. Positions 4 to 7 run the opening sequence: ramping off load,
        ' open delay, waiting for the open input, opened. All three language tables must keep this
        ' order and exactly eight entries.
        _ATSState_C = New String(7) {"正在同步", "合闸延时", "等待合闸输入", "已合闸", "正在卸载", "分闸延时", "等待分闸输入", "已分闸"}
        ' Traditional Chinese breaker states in the same eight positions as _ATSState_C. Entry 0
        ' is written the same in both scripts.
        _ATSState_TW = New String(7) {"正在同步", "合閘延時", "等待合閘輸入", "已合閘", "正在卸載", "分閘延時", "等待分閘輸入", "已分閘"}
        ' English breaker states. Same eight positions and the same close-then-open order as the
        ' Chinese tables.
        _ATSState_E = New String(7) {"Synchronizing", "Close Delay", "Wait Close Input", "Closed", "Ramp off-Load", "Opening Delay", "Wait Opening Input", "Opened"}
        ' Pressure sensor curve list with 18 entries, 00 to 17. The two-digit prefix repeats the
        ' index. 00 switches the input off. 01 and 02 select a user-defined resistance or 4–20 mA
        ' curve. 03 to 14 select fixed curves, and 15 is reserved. 16 and 17 turn the input into a
        ' digital input active low or active high. Codes 00–09 and 16–17 name the same items as in
        ' the temperature table, but 10 to 15 differ. For example, 10 here is VDO 5Bar, while in
        ' the temperature table it is PT100. A code must therefore be read against the table for
        ' the kind of sensor it belongs to.
        _Pressure_C = New String(17) {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO 10Bar", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", _
                                    "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 保留", "16 数字输入低有效", "17 数字输入高有效"}
        ' Traditional Chinese pressure curves. Same 18 codes in the same order as _Pressure_C;
        ' only the Chinese wording changes script.
        _Pressure_TW = New String(17) {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO 10Bar", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", _
                                    "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 保留", "16 數字輸入低有效", "17 數字輸入高有效"}
        ' English pressure curves. Same 18 codes; 16 and 17 are the two digital-input options, in
        ' the same order as the Chinese tables.
        _Pressure_E = New String(17) {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO 10Bar", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", _
                                    "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 Reserved", "16 Digital Closed", "17 Digital Open"}

        ' Temperature sensor curve list, kept at the same 18 entries as the pressure list. It also
        ' keeps 00–09 and the digital options at 16 and 17 in the same places. From 10 onward it
        ' has its own items: PT100, SUZUKI and PRO, then 13 to 15 reserved. The reserved slots
        ' keep the digital options at 16 and 17 in line with the pressure table.
        _Temperature_C = New String(17) {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", _
                                    "12 PRO", "13 保留", "14 保留", "15 保留", _
                                    "16 数字输入低有效", "17 数字输入高有效"}

        ' Traditional Chinese temperature curves. Same 18 codes in the same order as
        ' _Temperature_C.
        _Temperature_TW = New String(17) {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", _
                                    "12 PRO", "13 保留", "14 保留", "15 保留", _
                                    "16 數字輸入低有效", "17 數字輸入高有效"}

        ' English temperature curves. Same 18 codes; 13 to 15 stay reserved so that the digital
        ' options remain at 16 and 17.
        _Temperature_E = New String(17) {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO", _
                                    "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", _
                                    "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", _
                                    "12 PRO", "13 Reserved", "14 Reserved", "15 Reserved", _
                                    "16 Digital Closed", "17 Digital Open"}

        ' Simplified Chinese alarm texts: 480 entries, indices 0 to 479 (bound 479). Unlike the
        ' input and output tables, no entry carries a number prefix, so the array position alone
        ' is the alarm index. Every source line of this initializer holds exactly eight entries.
        ' Line k of the list, counting from zero, therefore holds indices 8k to 8k + 7. That is
        ' the quickest way to find an index here and at the same place in the traditional Chinese
        ' and English alarm tables.
        _PLCAlarmStr_C = New String(479) {"紧急停机报警", "超速报警停机", "欠速报警停机", "速度信号丢失报警", "发电过频报警停机", "发电欠频停机", "发电过压停机", "发电欠压停机", _
                                            "起动失败报警", "发电过流停机", "维护1时间到", "ECU报警停机", "逆功率报警停机", "过功率报警停机", "温度高输入报警停机", "油压低输入报警停机", _
                                            "ECU通信失败报警停机", "MSC ID错误报警停机", "电压总线错误报警停机", "发电相序错误报警停机", "电压总线相序错误停机", "电流不平衡报警停机", "接地故障报警停机", "失磁故障报警停机", _
                                            "温度传感器开路", "温度高报警停机", "保留", "保留", "油压传感器开路", "保留", "油压低报警停机", "保留", _
                                            "液位传感器开路", "保留", "保留", "保留", "可编程传感器1开路", "可编程1高报警停机", "可编程1低报警停机", "保留", _
                                            "可编程传感器2开路", "可编程2高报警停机", "可编程2低报警停机", "保留", "保留", "保留", "保留", "保留", _
                                            "输入模块1通信失败", "输入模块1排气温度高", "输入模块1传感器15开路", "输入模块1传感器15高", "输入模块1传感器15低", "输入模块1传感器16开路", "输入模块1传感器16高", "输入模块1传感器16低", _
                                            "输入模块1传感器17开路", "输入模块1传感器17高", "输入模块1传感器17低", "输入模块1传感器18开路", "输入模块1传感器18高", "输入模块1传感器18低", "输入模块1传感器19开路", "输入模块1传感器19高", _
                                            "输入模块1传感器19低", "输入模块1传感器20开路", "输入模块1传感器20高", "输入模块1传感器20低", "输入模块1传感器21开路", "输入模块1传感器21高", "输入模块1传感器21低", "输入模块1传感器22开路", _
                                            "输入模块1传感器22高", "输入模块1传感器22低", "输入模块1传感器23开路", "输入模块1传感器23高", "输入模块1传感器23低", "输入模块1传感器24开路", "输入模块1传感器24高", "输入模块1传感器24低", _
                                            "输入模块2通信失败", "输入模块2排气温度高", "输入模块2传感器15开路", "输入模块2传感器15高", "输入模块2传感器15低", "输入模块2传感器16开路", "输入模块2传感器16高", "输入模块2传感器16低", _
                                            "输入模块2传感器17开路", "输入模块2传感器17高", "输入模块2传感器17低", "输入模块2传感器18开路", "输入模块2传感器18高", "输入模块2传感器18低", "输入模块2传感器19开路", "输入模块2传感器19高", _
                                            "输入模块2传感器19低", "输入模块2传感器20开路", "输入模块2传感器20高", "输入模块2传感器20低", "输入模块2传感器21开路", "输入模块2传感器21高", "输入模块2传感器21低", "输入模块2传感器22开路", _
                                            "输入模块2传感器22高", "输入模块2传感器22低", "输入模块2传感器23开路", "输入模块2传感器23高", "输入模块2传感器23低", "输入模块2传感器24开路", "输入模块2传感器24高", "输入模块2传感器24低", _
                                            "输入口1停机", "输入口2停机", "输入口3停机", "输入口4停机", "输入口5停机", "输入口6停机", "输入口7停机", "输入口8停机", _
                                            "保留", "保留", "保留", "保留", "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
                                            "保留", "保留", "扩展开关输入通信失败", "扩展开关输出通信失败", "扩展开关输入1", "扩展开关输入2", "扩展开关输入3", "扩展开关输入4", _
                                            "扩展开关输入5", "扩展开关输入6", "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", "扩展开关输入11", "扩展开关输入12", _
                                            "扩展开关输入13", "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", "保留", "保留", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
                                            "过流跳闸停机", "维护1时间到", "逆功率跳闸停机", "过功率跳闸停机", "输入口1跳闸停机", "输入口2跳闸停机", "输入口3跳闸停机", "输入口4跳闸停机", _
                                            "输入口5跳闸停机", "输入口6跳闸停机", "输入口7跳闸停机", "输入口8跳闸停机", "保留", "保留", "扩展开关输入通信失败", "扩展开关输出通信失败", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", "保留", "保留", "扩展开关输入1", "扩展开关输入2", _
                                            "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", "扩展开关输入6", "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", _
                                            "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", "市电过频跳闸停机", "市电欠频跳闸停机", _
                                            "市电过压跳闸停机", "市电欠压跳闸停机", "市电频率变化跳闸停机", "市电矢量漂移跳闸停机", "同步失败跳闸停机", "失磁故障跳闸停机", "接地故障跳闸停机", "电流不平衡跳闸停机", _
                                            "过流跳闸不停机", "维护1时间到", "逆功率跳闸不停机", "过功率跳闸不停机", "输入口1跳闸不停机", "输入口2跳闸不停机", "输入口3跳闸不停机", "输入口4跳闸不停机", _
                                            "输入口5跳闸不停机", "输入口6跳闸不停机", "输入口7跳闸不停机", "输入口8跳闸不停机", "保留", "保留", "扩展开关输入通信失败", "扩展开关输出通信失败", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", "保留", "保留", "扩展开关输入1", "扩展开关输入2", _
                                            "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", "扩展开关输入6", "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", _
                                            "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", "保留", "保留", _
                                            "发电容量不足", "市电开关失败", "发电开关失败", "MSC模块少跳闸不停机", "失磁故障跳闸不停机", "接地故障跳闸不停机", "电流不平衡跳闸不停机", "同步失败跳闸不停机", _
                                            "超速警告", "欠速警告", "速度信号丢失警告", "发电过频警告", "发电欠频警告", "发电过压警告", "发电欠压警告", "发电过流警告", _
                                            "停机失败警告", "充电失败警告", "电池过压警告", "电池欠压警告", "维护1时间到", "逆功率警告", "过功率警告", "ECU警告", _
                                            "发电缺相警告 ", "发电逆相序警告", "同步失败警告", "电流不平衡警告", "接地故障警告", "失磁故障警告", "市电开关失败警告", "发电开关失败警告", _
                                            "温度传感器开路", "温度高警告", "保留", "GOV达到限制值", "油压传感器开路", "保留", "油压低警告", "AVR达到限制值", _
                                            "液位传感器开路", "保留", "液位低警告", "保留", "可编程传感器1开路", "可编程传感器1高", "可编程传感器1低", "保留", _
                                            "可编程传感器2开路", "可编程传感器2高", "可编程传感器2低", "保留", "保留", "保留", "保留", "保留", _
                                            "输入模块1通信失败", "输入模块1排气温度高", "输入模块1传感器15开路", "输入模块1传感器15高", "输入模块1传感器15低", "输入模块1传感器16开路", "输入模块1传感器16高", "输入模块1传感器16低", _
                                            "输入模块1传感器17开路", "输入模块1传感器17高", "输入模块1传感器17低", "输入模块1传感器18开路", "输入模块1传感器18高", "输入模块1传感器18低", "输入模块1传感器19开路", "输入模块1传感器19高", _
                                            "输入模块1传感器19低", "输入模块1传感器20开路", "输入模块1传感器20高", "输入模块1传感器20低", "输入模块1传感器21开路", "输入模块1传感器21高", "输入模块1传感器21低", "输入模块1传感器22开路", _
                                            "输入模块1传感器22高", "输入模块1传感器22低", "输入模块1传感器23开路", "输入模块1传感器23高", "输入模块1传感器23低", "输入模块1传感器24开路", "输入模块1传感器24高", "输入模块1传感器24低", _
                                            "输入模块2通信失败", "输入模块2排气温度高", "输入模块2传感器15开路", "输入模块2传感器15高", "输入模块2传感器15低", "输入模块2传感器16开路", "输入模块2传感器16高", "输入模块2传感器16低", _
                                            "输入模块2传感器17开路", "输入模块2传感器17高", "输入模块2传感器17低", "输入模块2传感器18开路", "输入模块2传感器18高", "输入模块2传感器18低", "输入模块2传感器19开路", "输入模块2传感器19高", _
                                            "输入模块2传感器19低", "输入模块2传感器20开路", "输入模块2传感器20高", "输入模块2传感器20低", "输入模块2传感器21开路", "输入模块2传感器21高", "输入模块2传感器21低", "输入模块2传感器22开路", _
                                            "输入模块2传感器22高", "输入模块2传感器22低", "输入模块2传感器23开路", "输入模块2传感器23高", "输入模块2传感器23低", "输入模块2传感器24开路", "输入模块2传感器24高", "输入模块2传感器24低", _
                                            "GSM通信失败警告", "扩展开关输入通信失败", "扩展开关输出通信失败", "扩展开关输入1", "扩展开关输入2", "扩展开关输入3", "扩展开关输入4", "扩展开关输入5", _
                                            "扩展开关输入6", "扩展开关输入7", "扩展开关输入8", "扩展开关输入9", "扩展开关输入10", "扩展开关输入11", "扩展开关输入12", "扩展开关输入13", _
                                            "扩展开关输入14", "扩展开关输入15", "扩展开关输入16", "市电过频警告", "市电欠频警告", "市电过压警告", "市电欠压警告", "市电频率变化警告", _
                                            "市电矢量漂移警告", "频率误差大警告", "MSC模块少警告", "保留", "保留", "保留", "保留", "保留", _
                                            "输入口1警告", "输入口2警告", "输入口3警告", "输入口4警告", "输入口5警告", "输入口6警告", "输入口7警告", "输入口8警告", _
                                            "保留", "保留", "保留", "保留", "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20"}

        ' Traditional Chinese alarm texts on the same 480 positions as _PLCAlarmStr_C. An entry
        ' added, removed or moved in one alarm table must change at the same index here and in
        ' _PLCAlarmStr_E. Otherwise the same alarm index shows different alarms depending on the
        ' language. The abbreviations ECU, MSC, GSM, GOV, AVR and PLC stay as in the simplified
        ' table. Only the script of the Chinese words differs.
        _PLCAlarmStr_TW = New String(479) {"緊急停機報警", "超速報警停機", "欠速報警停機", "速度信號丟失報警", "發電過頻報警停機", "發電欠頻停機", "發電過壓停機", "發電欠壓停機", _
                                            "起動失敗報警", "發電過流停機", "維護1時間到", "ECU報警停機", "逆功率報警停機", "過功率報警停機", "溫度高輸入報警停機", "油壓低輸入報警停機", _
                                            "ECU通信失敗報警停機", "MSC ID錯誤報警停機", "電壓總綫錯誤報警停機", "發電相序錯誤報警停機", "電壓總綫相序錯誤停機", "電流不平衡報警停機", "接地故障報警停機", "失磁故障報警停機", _
                                            "溫度傳感器開路", "溫度高報警停機", "保留", "保留", "油壓傳感器開路", "保留", "油壓低報警停機", "保留", _
                                            "液位傳感器開路", "保留", "保留", "保留", "可編程傳感器1開路", "可編程1高報警停機", "可編程1低報警停機", "保留", _
                                            "可編程傳感器2開路", "可編程2高報警停機", "可編程2低報警停機", "保留", "保留", "保留", "保留", "保留", _
                                            "輸入模塊1通信失敗", "輸入模塊1排氣溫度高", "輸入模塊1傳感器15開路", "輸入模塊1傳感器15高", "輸入模塊1傳感器15低", "輸入模塊1傳感器16開路", "輸入模塊1傳感器16高", "輸入模塊1傳感器16低", _
                                            "輸入模塊1傳感器17開路", "輸入模塊1傳感器17高", "輸入模塊1傳感器17低", "輸入模塊1傳感器18開路", "輸入模塊1傳感器18高", "輸入模塊1傳感器18低", "輸入模塊1傳感器19開路", "輸入模塊1傳感器19高", _
                                            "輸入模塊1傳感器19低", "輸入模塊1傳感器20開路", "輸入模塊1傳感器20高", "輸入模塊1傳感器20低", "輸入模塊1傳感器21開路", "輸入模塊1傳感器21高", "輸入模塊1傳感器21低", "輸入模塊1傳感器22開路", _
                                            "輸入模塊1傳感器22高", "輸入模塊1傳感器22低", "輸入模塊1傳感器23開路", "輸入模塊1傳感器23高", "輸入模塊1傳感器23低", "輸入模塊1傳感器24開路", "輸入模塊1傳感器24高", "輸入模塊1傳感器24低", _
                                            "輸入模塊2通信失敗", "輸入模塊2排氣溫度高", "輸入模塊2傳感器15開路", "輸入模塊2傳感器15高", "輸入模塊2傳感器15低", "輸入模塊2傳感器16開路", "輸入模塊2傳感器16高", "輸入模塊2傳感器16低", _
                                            "輸入模塊2傳感器17開路", "輸入模塊2傳感器17高", "輸入模塊2傳感器17低", "輸入模塊2傳感器18開路", "輸入模塊2傳感器18高", "輸入模塊2傳感器18低", "輸入模塊2傳感器19開路", "輸入模塊2傳感器19高", _
                                            "輸入模塊2傳感器19低", "輸入模塊2傳感器20開路", "輸入模塊2傳感器20高", "輸入模塊2傳感器20低", "輸入模塊2傳感器21開路", "輸入模塊2傳感器21高", "輸入模塊2傳感器21低", "輸入模塊2傳感器22開路", _
                                            "輸入模塊2傳感器22高", "輸入模塊2傳感器22低", "輸入模塊2傳感器23開路", "輸入模塊2傳感器23高", "輸入模塊2傳感器23低", "輸入模塊2傳感器24開路", "輸入模塊2傳感器24高", "輸入模塊2傳感器24低", _
                                            "輸入口1停機", "輸入口2停機", "輸入口3停機", "輸入口4停機", "輸入口5停機", "輸入口6停機", "輸入口7停機", "輸入口8停機", _
                                            "保留", "保留", "保留", "保留", "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", _
                                            "保留", "保留", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", "擴展開關輸入1", "擴展開關輸入2", "擴展開關輸入3", "擴展開關輸入4", _
                                            "擴展開關輸入5", "擴展開關輸入6", "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", "擴展開關輸入11", "擴展開關輸入12", _
                                            "擴展開關輸入13", "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", "保留", "保留", "保留", "保留", _
                                            "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", _
                                            "過流跳閘停機", "維護1時間到", "逆功率跳閘停機", "過功率跳閘停機", "輸入口1跳閘停機", "輸入口2跳閘停機", "輸入口3跳閘停機", "輸入口4跳閘停機", _
                                            "輸入口5跳閘停機", "輸入口6跳閘停機", "輸入口7跳閘停機", "輸入口8跳閘停機", "保留", "保留", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", "保留", "保留", "擴展開關輸入1", "擴展開關輸入2", _
                                            "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", "擴展開關輸入6", "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", _
                                            "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", "市電過頻跳閘停機", "市電欠頻跳閘停機", _
                                            "市電過壓跳閘停機", "市電欠壓跳閘停機", "市電頻率變化跳閘停機", "市電矢量漂移跳閘停機", "同步失敗跳閘停機", "失磁故障跳閘停機", "接地故障跳閘停機", "電流不平衡跳閘停機", _
                                            "過流跳閘不停機", "維護1時間到", "逆功率跳閘不停機", "過功率跳閘不停機", "輸入口1跳閘不停機", "輸入口2跳閘不停機", "輸入口3跳閘不停機", "輸入口4跳閘不停機", _
                                            "輸入口5跳閘不停機", "輸入口6跳閘不停機", "輸入口7跳閘不停機", "輸入口8跳閘不停機", "保留", "保留", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", _
                                            "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", _
                                            "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", _
                                            "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20", "保留", "保留", "擴展開關輸入1", "擴展開關輸入2", _
                                            "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", "擴展開關輸入6", "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", _
                                            "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", "保留", "保留", _
                                            "發電容量不足", "市電開關失敗", "發電開關失敗", "MSC模塊少跳閘不停機", "失磁故障跳閘不停機", "接地故障跳閘不停機", "電流不平衡跳閘不停機", "同步失敗跳閘不停機", _
                                            "超速警告", "欠速警告", "速度信號丟失警告", "發電過頻警告", "發電欠頻警告", "發電過壓警告", "發電欠壓警告", "發電過流警告", _
                                            "停機失敗警告", "充電失敗警告", "電池過壓警告", "電池欠壓警告", "維護1時間到", "逆功率警告", "過功率警告", "ECU警告", _
                                            "發電缺相警告 ", "發電逆相序警告", "同步失敗警告", "電流不平衡警告", "接地故障警告", "失磁故障警告", "市電開關失敗警告", "發電開關失敗警告", _
                                            "溫度傳感器開路", "溫度高警告", "保留", "GOV達到限制值", "油壓傳感器開路", "保留", "油壓低警告", "AVR達到限制值", _
                                            "液位傳感器開路", "保留", "液位低警告", "保留", "可編程傳感器1開路", "可編程傳感器1高", "可編程傳感器1低", "保留", _
                                            "可編程傳感器2開路", "可編程傳感器2高", "可編程傳感器2低", "保留", "保留", "保留", "保留", "保留", _
                                            "輸入模塊1通信失敗", "輸入模塊1排氣溫度高", "輸入模塊1傳感器15開路", "輸入模塊1傳感器15高", "輸入模塊1傳感器15低", "輸入模塊1傳感器16開路", "輸入模塊1傳感器16高", "輸入模塊1傳感器16低", _
                                            "輸入模塊1傳感器17開路", "輸入模塊1傳感器17高", "輸入模塊1傳感器17低", "輸入模塊1傳感器18開路", "輸入模塊1傳感器18高", "輸入模塊1傳感器18低", "輸入模塊1傳感器19開路", "輸入模塊1傳感器19高", _
                                            "輸入模塊1傳感器19低", "輸入模塊1傳感器20開路", "輸入模塊1傳感器20高", "輸入模塊1傳感器20低", "輸入模塊1傳感器21開路", "輸入模塊1傳感器21高", "輸入模塊1傳感器21低", "輸入模塊1傳感器22開路", _
                                            "輸入模塊1傳感器22高", "輸入模塊1傳感器22低", "輸入模塊1傳感器23開路", "輸入模塊1傳感器23高", "輸入模塊1傳感器23低", "輸入模塊1傳感器24開路", "輸入模塊1傳感器24高", "輸入模塊1傳感器24低", _
                                            "輸入模塊2通信失敗", "輸入模塊2排氣溫度高", "輸入模塊2傳感器15開路", "輸入模塊2傳感器15高", "輸入模塊2傳感器15低", "輸入模塊2傳感器16開路", "輸入模塊2傳感器16高", "輸入模塊2傳感器16低", _
                                            "輸入模塊2傳感器17開路", "輸入模塊2傳感器17高", "輸入模塊2傳感器17低", "輸入模塊2傳感器18開路", "輸入模塊2傳感器18高", "輸入模塊2傳感器18低", "輸入模塊2傳感器19開路", "輸入模塊2傳感器19高", _
                                            "輸入模塊2傳感器19低", "輸入模塊2傳感器20開路", "輸入模塊2傳感器20高", "輸入模塊2傳感器20低", "輸入模塊2傳感器21開路", "輸入模塊2傳感器21高", "輸入模塊2傳感器21低", "輸入模塊2傳感器22開路", _
                                            "輸入模塊2傳感器22高", "輸入模塊2傳感器22低", "輸入模塊2傳感器23開路", "輸入模塊2傳感器23高", "輸入模塊2傳感器23低", "輸入模塊2傳感器24開路", "輸入模塊2傳感器24高", "輸入模塊2傳感器24低", _
                                            "GSM通信失敗警告", "擴展開關輸入通信失敗", "擴展開關輸出通信失敗", "擴展開關輸入1", "擴展開關輸入2", "擴展開關輸入3", "擴展開關輸入4", "擴展開關輸入5", _
                                            "擴展開關輸入6", "擴展開關輸入7", "擴展開關輸入8", "擴展開關輸入9", "擴展開關輸入10", "擴展開關輸入11", "擴展開關輸入12", "擴展開關輸入13", _
                                            "擴展開關輸入14", "擴展開關輸入15", "擴展開關輸入16", "市電過頻警告", "市電欠頻警告", "市電過壓警告", "市電欠壓警告", "市電頻率變化警告", _
                                            "市電矢量漂移警告", "頻率誤差大警告", "MSC模塊少警告", "保留", "保留", "保留", "保留", "保留", _
                                            "輸入口1警告", "輸入口2警告", "輸入口3警告", "輸入口4警告", "輸入口5警告", "輸入口6警告", "輸入口7警告", "輸入口8警告", _
                                            "保留", "保留", "保留", "保留", "PLC功能1", "PLC功能2", "PLC功能3", "PLC功能4", _
                                            "PLC功能5", "PLC功能6", "PLC功能7", "PLC功能8", "PLC功能9", "PLC功能10", "PLC功能11", "PLC功能12", _
                                            "PLC功能13", "PLC功能14", "PLC功能15", "PLC功能16", "PLC功能17", "PLC功能18", "PLC功能19", "PLC功能20"}

        ' English alarm texts on the same 480 positions and block boundaries as _PLCAlarmStr_C.
        ' The English wording often drops the shutdown, trip or warning word. For example, "Over
        ' Current" appears at 9, 176, 240 and 311, and "Reverse Power" appears in three blocks
        ' with the same text. Which kind of alarm an entry is therefore follows only from its
        ' block, never from the string. Any change made here must be matched at the same index in
        ' the two Chinese tables.
        _PLCAlarmStr_E = New String(479) {"Emergency Stop", "Over Speed", "Under Speed", "Loss of Speed Signal", "Over Frequency", "Under Frequency", "Over Voltage", "Under Voltage", _
                                    "Fail to Start", "Over Current", "Maintenance 1 Due", "ECU Shutdown", "Reverse Power Shutdown", "Over Power Shutdown", "Aux High Temp Shutdown", "Aux Low OP Shutdown", _
                                    "ECU Com Fail Shutdown", "MSC ID Error", "Volt Bus Error", "Gen Phase Seq Wrong", "Bus Phase Seq Wrong", "Negative Seq Current", "Earth Fault", "Loss of Excitation", _
                                    "Temp Sensor Open", "High Temp Shutdown", "Reserved", "Reserved", "Pressure Sensor Open", "Reserved", "Low OP Shutdown", "Reserved", _
                                    "Level Sensor Open", "Reserved", "Reserved", "Reserved", "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "Reserved", _
                                    "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
                                    "EXP 1 Com Fail", "EXP 1 ExhaustTempHigh", "EXP 1 Sensor 15 Open", "EXP 1 Sensor 15 High", "EXP 1 Sensor 15 Low", "EXP 1 Sensor 16 Open", "EXP 1 Sensor 16 High", "EXP 1 Sensor 16 Low", _
                                    "EXP 1 Sensor 17 Open", "EXP 1 Sensor 17 High", "EXP 1 Sensor 17 Low", "EXP 1 Sensor 18 Open", "EXP 1 Sensor 18 High", "EXP 1 Sensor 18 Low", "EXP 1 Sensor 19 Open", "EXP 1 Sensor 19 High", _
                                    "EXP 1 Sensor 19 Low", "EXP 1 Sensor 20 Open", "EXP 1 Sensor 20 High", "EXP 1 Sensor 20 Low", "EXP 1 Sensor 21 Open", "EXP 1 Sensor 21 High", "EXP 1 Sensor 21 Low", "EXP 1 Sensor 22 Open", _
                                    "EXP 1 Sensor 22 High", "EXP 1 Sensor 22 Low", "EXP 1 Sensor 23 Open", "EXP 1 Sensor 23 High", "EXP 1 Sensor 23 Low", "EXP 1 Sensor 24 Open", "EXP 1 Sensor 24 High", "EXP 1 Sensor 24 Low", _
                                    "EXP 2 Com Fail", "EXP 2 ExhaustTempHigh", "EXP 2 Sensor 15 Open", "EXP 2 Sensor 15 High", "EXP 2 Sensor 15 Low", "EXP 2 Sensor 16 Open", "EXP 2 Sensor 16 High", "EXP 2 Sensor 16 Low", _
                                    "EXP 2 Sensor 17 Open", "EXP 2 Sensor 17 High", "EXP 2 Sensor 17 Low", "EXP 2 Sensor 18 Open", "EXP 2 Sensor 18 High", "EXP 2 Sensor 18 Low", "EXP 2 Sensor 19 Open", "EXP 2 Sensor 19 High", _
                                    "EXP 2 Sensor 19 Low", "EXP 2 Sensor 20 Open", "EXP 2 Sensor 20 High", "EXP 2 Sensor 20 Low", "EXP 2 Sensor 21 Open", "EXP 2 Sensor 21 High", "EXP 2 Sensor 21 Low", "EXP 2 Sensor 22 Open", _
                                    "EXP 2 Sensor 22 High", "EXP 2 Sensor 22 Low", "EXP 2 Sensor 23 Open", "EXP 2 Sensor 23 High", "EXP 2 Sensor 23 Low", "EXP 2 Sensor 24 Open", "EXP 2 Sensor 24 High", "EXP 2 Sensor 24 Low", _
                                    "Aux Input 1 Shutdown", "Aux Input 2 Shutdown", "Aux Input 3 Shutdown", "Aux Input 4 Shutdown", "Aux Input 5 Shutdown", "Aux Input 6 Shutdown", "Aux Input 7 Shutdown", "Aux Input 8 Shutdown", _
                                    "Reserved", "Reserved", "Reserved", "Reserved", "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", _
                                    "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", _
                                    "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20", _
                                    "Reserved", "Reserved", "Exp DI Com Fail", "Exp DOUT Com Fail", "Exp DI Input 1", "Exp DI Input 2", "Exp DI Input 3", "Exp DI Input 4", _
                                    "Exp DI Input 5", "Exp DI Input 6", "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", "Exp DI Input 11", "Exp DI Input 12", _
                                    "Exp DI Input 13", "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", "Reserved", "Reserved", "Reserved", "Reserved", _
                                    "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
                                    "Over Current", "Maintenance 1 Due", "Reverse Power", "Over Power", "Input 1 ELE Trip", "Input 2 ELE Trip", "Input 3 ELE Trip", "Input 4 ELE Trip", _
                                    "Input 5 ELE Trip", "Input 6 ELE Trip", "Input 7 ELE Trip", "Input 8 ELE Trip", "Reserved", "Reserved", "Exp DI Com Fail", "Exp DOUT Com Fail", _
                                    "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", _
                                    "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", _
                                    "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20", "Reserved", "Reserved", "Exp DI Input 1", "Exp DI Input 2", _
                                     "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", "Exp DI Input 6", "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", _
                                     "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", "Mains Over Freq", "Mains Under Freq", _
                                     "Mains Over Voltage", "Mains Under Voltage", "Mains ROCOF", "Mains Vector Shift", "Fail to Sync ", "Loss of Excitation", "Earth Fault", "Negative Seq Current", _
                                     "Over Current", "Maintenance 1 Due", "Reverse Power", "Over Power", "Input 1 Trip", "Input 2 Trip", "Input 3 Trip", "Input 4 Trip", _
                                     "Input 5 Trip", "Input 6 Trip", "Input 7 Trip", "Input 8 Trip", "Reserved", "Reserved", "Exp DI Com Fail", "Exp DOUT Com Fail", _
                                     "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", _
                                     "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", _
                                     "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20", "Reserved", "Reserved", "Exp DI Input 1", "Exp DI Input 2", _
                                     "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", "Exp DI Input 6", "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", _
                                     "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", "Reserved", "Reserved", _
                                     "Gen Capacity Insuffice ", "Mains Breaker Fail", "Gen Breaker Fail", "MSC Too Few Sets", "Loss of Excitation", "Earth Fault", "Negative Seq Current", "Fail to Sync", _
                                     "Over Speed", "Under Speed", "Loss Of Speed", "Over Frequency", "Under Frequency", "Over Voltage", "Under Voltage", "Over Current", _
                                     "Fail to Stop", "Charge Alt Fail", "Battery High Voltage ", "Battery Low Voltage", "Maintenance 1 Due", "Reverse Power", "Over Power", "ECU Warn", _
                                     "Gen Loss Of Phase", "Gen Phase Seq Wrong", "Fail to Sync ", "Negative Seq Current", "Earth Fault", "Loss of Excitation", "Mains Breaker Warn", "Gen Breaker Warn", _
                                     "Temp Sensor Open", "High Temp Warn", "Reserved", "GOV Reach Limit", "Pressure Sensor Open", "Reserved", "Low OP Warn", "AVR Reach Limit", _
                                     "Level Sensor Open", "Reserved", "Low Level Warn", "Reserved", "Flexible Sensor 1 Open", "Flexible Sensor 1 High", "Flexible Sensor 1 Low", "Reserved", _
                                     "Flexible Sensor 2 Open", "Flexible Sensor 2 High", "Flexible Sensor 2 Low", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
                                     "EXP 1 Com Fail", "EXP 1 ExhaustTempHigh", "EXP 1 Sensor 15 Open", "EXP 1 Sensor 15 High", "EXP 1 Sensor 15 Low", "EXP 1 Sensor 16 Open", "EXP 1 Sensor 16 High", "EXP 1 Sensor 16 Low", _
                                     "EXP 1 Sensor 17 Open", "EXP 1 Sensor 17 High", "EXP 1 Sensor 17 Low", "EXP 1 Sensor 18 Open", "EXP 1 Sensor 18 High", "EXP 1 Sensor 18 Low", "EXP 1 Sensor 19 Open", "EXP 1 Sensor 19 High", _
                                     "EXP 1 Sensor 19 Low", "EXP 1 Sensor 20 Open", "EXP 1 Sensor 20 High", "EXP 1 Sensor 20 Low", "EXP 1 Sensor 21 Open", "EXP 1 Sensor 21 High", "EXP 1 Sensor 21 Low", "EXP 1 Sensor 22 Open", _
                                     "EXP 1 Sensor 22 High", "EXP 1 Sensor 22 Low", "EXP 1 Sensor 23 Open", "EXP 1 Sensor 23 High", "EXP 1 Sensor 23 Low", "EXP 1 Sensor 24 Open", "EXP 1 Sensor 24 High", "EXP 1 Sensor 24 Low", _
                                     "EXP 2 Com Fail", "EXP 2 ExhaustTempHigh", "EXP 2 Sensor 15 Open", "EXP 2 Sensor 15 High", "EXP 2 Sensor 15 Low", "EXP 2 Sensor 16 Open", "EXP 2 Sensor 16 High", "EXP 2 Sensor 16 Low", _
                                     "EXP 2 Sensor 17 Open", "EXP 2 Sensor 17 High", "EXP 2 Sensor 17 Low", "EXP 2 Sensor 18 Open", "EXP 2 Sensor 18 High", "EXP 2 Sensor 18 Low", "EXP 2 Sensor 19 Open", "EXP 2 Sensor 19 High", _
                                     "EXP 2 Sensor 19 Low", "EXP 2 Sensor 20 Open", "EXP 2 Sensor 20 High", "EXP 2 Sensor 20 Low", "EXP 2 Sensor 21 Open", "EXP 2 Sensor 21 High", "EXP 2 Sensor 21 Low", "EXP 2 Sensor 22 Open", _
                                     "EXP 2 Sensor 22 High", "EXP 2 Sensor 22 Low", "EXP 2 Sensor 23 Open", "EXP 2 Sensor 23 High", "EXP 2 Sensor 23 Low", "EXP 2 Sensor 24 Open", "EXP 2 Sensor 24 High", "EXP 2 Sensor 24 Low", _
                                     "GSM Com Fail Warn", "Exp DI Com Fail", "Exp DOUT Com Fail", "Exp DI Input 1", "Exp DI Input 2", "Exp DI Input 3", "Exp DI Input 4", "Exp DI Input 5", _
                                     "Exp DI Input 6", "Exp DI Input 7", "Exp DI Input 8", "Exp DI Input 9", "Exp DI Input 10", "Exp DI Input 11", "Exp DI Input 12", "Exp DI Input 13", _
                                     "Exp DI Input 14", "Exp DI Input 15", "Exp DI Input 16", "Mains Over Freq", "Mains Under Freq", "Mains Over Voltage", "Mains Under Voltage", "Mains ROCOF", _
                                     "Mains Vector Shift", "Freq Error Too High", "MSC Too Few Sets", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
                                     "Aux Input 1 Warn", "Aux Input 2 Warn", "Aux Input 3 Warn", "Aux Input 4 Warn", "Aux Input 5 Warn", "Aux Input 6 Warn", "Aux Input 7 Warn", "Aux Input 8 Warn", _
                                     "Reserved", "Reserved", "Reserved", "Reserved", "PLC Function 1", "PLC Function 2", "PLC Function 3", "PLC Function 4", _
                                     "PLC Function 5", "PLC Function 6", "PLC Function 7", "PLC Function 8", "PLC Function 9", "PLC Function 10", "PLC Function 11", "PLC Function 12", _
                                     "PLC Function 13", "PLC Function 14", "PLC Function 15", "PLC Function 16", "PLC Function 17", "PLC Function 18", "PLC Function 19", "PLC Function 20"}

    End Sub

End Class
