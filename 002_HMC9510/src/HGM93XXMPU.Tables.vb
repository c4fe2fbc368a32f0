Option Strict Off
Option Explicit On

Partial Public Class HGM93XXMPU
    Inherits Controller

    ''' <summary>
    ''' Every instance builds its own eighteen label tables: six kinds (inputs, outputs, transfer
    ''' states, pressure curves, temperature curves, alarms) in three languages each. Visual Basic
    ''' runs the parameterless Controller constructor implicitly before this body, so these arrays
    ''' are still Nothing while that constructor runs. The three languages of one kind must stay
    ''' index-aligned, because one index has to pick the same item whichever language is shown.
    ''' </summary>
    Public Sub New()
        ' A Visual Basic array bound is the highest index, not the length. New String(50) gives 51
        ' slots, 0 to 50, which matches the last input assignment. To add input 51, raise this
        ' bound and the two below it. Otherwise the new assignment throws IndexOutOfRangeException
        ' and the object is never built.
        _Input_C = New String(50) {}
        _Input_TW = New String(50) {}
        _Input_E = New String(50) {}
        _Output_C = New String(299) {}
        _Output_TW = New String(299) {}
        _Output_E = New String(299) {}
        _ATSState_C = New String(10) {}
        _ATSState_TW = New String(10) {}
        _ATSState_E = New String(10) {}
        _Pressure_C = New String(15) {}
        _Pressure_TW = New String(15) {}
        _Pressure_E = New String(15) {}
        _Temperature_C = New String(15) {}
        _Temperature_TW = New String(15) {}
        _Temperature_E = New String(15) {}
        ' Bound 479 gives 480 alarm slots, 0 to 479, and every one is assigned in each language
        ' below. A slot skipped in only one language would stay Nothing, so a lookup would return
        ' no text in that language alone.
        _PLCAlarmStr_C = New String(479) {}
        _PLCAlarmStr_TW = New String(479) {}
        _PLCAlarmStr_E = New String(479) {}

#Region "中文"
        ' Each input label starts with its own index as two digits and a space, so "07" sits at
        ' index 7. The prefix is part of the displayed text, and moving an entry means rewriting
        ' both its index and its prefix in all three languages.
        _Input_C(0) = "00 用户自定义" 'USERCONFIGED
        _Input_C(1) = "01 均衡运行测试" 'BALANCETEST
        _Input_C(2) = "02 报警静音" 'ALARMMUTE
        _Input_C(3) = "03 报警复位" 'RESETALARM
        _Input_C(4) = "04 60Hz有效" '60HZACTIVE '60Hz有效
        _Input_C(5) = "05 灯测试" 'LAMPTEST    '指示灯测试
        _Input_C(6) = "06 面板按键禁止" 'PANELLOCK'面板按键禁止
        _Input_C(7) = "07 脉冲升速输入" 'SPDUP '脉冲升速
        _Input_C(8) = "08 怠速模式" 'IDLEMODE  '怠速工作模式
        ' Entries 9 to 11 have no English mnemonic in the trailing comment. They are identified
        ' only by index, like every other entry.
        _Input_C(9) = "09 自动停机禁止" '自动停机禁止
        _Input_C(10) = "10 自动开机禁止" '自动开机禁止
        _Input_C(11) = "11 定时开机禁止" '定时开机禁止
        _Input_C(12) = "12 脉冲降速输入" 'SPDDN '脉冲降速
        _Input_C(13) = "13 发电合闸状态输入" 'GENLOAD '发电机空开手动闭合
        _Input_C(14) = "14 发电带载禁止" 'GENLOADINHIBIT '发电机空开闭合禁止
        _Input_C(15) = "15 市电合闸状态输入" 'MAINSLOAD '市电空开手动闭合
        _Input_C(16) = "16 市电带载禁止" 'MAINSLOADINHIBIT '市电空开闭合禁止
        _Input_C(17) = "17 自动模式输入" 'AUTOMODEINPUT '自动模式锁定
        _Input_C(18) = "18 自动模式禁止" 'AutoModeInhibit
        _Input_C(19) = "19 控制器LCD背光控制" 'CONTROLLERBACKLIGHT '面板LCD背光控制
        _Input_C(20) = "20 控制器音响控制" 'CONTROLLERBackBUZ '面板音响控制
        _Input_C(21) = "21 报警停机禁止" '报警停机禁止
        _Input_C(22) = "22 仪表模式" 'AUXINSTMODE '仪表模式
        ' Reset maintenance n is at 22 + n, giving 23 to 25 for maintenance 1 to 3.
        _Input_C(23) = "23 复位维护1时间" 'RESETMAINTENANCE1 '复位维护1时间
        _Input_C(24) = "24 复位维护2时间" 'RESETMAINTENANCE1 '复位维护2时间
        _Input_C(25) = "25 复位维护3时间" 'RESETMAINTENANCE1 '复位维护3时间
        _Input_C(26) = "26 温度高停机输入" 'HIGHTEMP '温度高停机输入
        _Input_C(27) = "27 油压低停机输入" 'LOWOIL '油压低停机输入
        _Input_C(28) = "28 远程开机(带载)" 'REMOTESTARTONLOAD '远程起动(带负载)
        _Input_C(29) = "29 远程开机(不带载)" 'REMOTESTARTOFFLOAD '远程起动(不带负载)
        _Input_C(30) = "30 手动开机输入" 'MANUALSTART '手动起动辅助输入
        _Input_C(31) = "31 远程开机(按需)" '按需启停
        ' Reserved slots hold their place. Deleting one would shift every later input down by one
        ' and break the match between index and prefix.
        _Input_C(32) = "32 保留" 'PEAKSHAVING '削峰填谷
        _Input_C(33) = "33 模拟停机按键" 'ACTSTOPKEY '模拟停机控制按键
        _Input_C(34) = "34 模拟手动按键" 'ACTMANUALKEY '模拟手动控制按键
        _Input_C(35) = "35 保留" 'ACTREMOTESTARTONLOADKEY '模拟远程控制带载按键
        _Input_C(36) = "36 模拟自动按键" 'ACTAUTOKEY '模拟自动控制按键
        _Input_C(37) = "37 模拟起动按键" 'ACTSTARTKEY '模拟起动控制按键
        _Input_C(38) = "38 模拟发电合分闸按键" 'ACTGLOSEOPENKEY '模拟发电合分闸按键,按1次表示发电合闸
        _Input_C(39) = "39 模拟市电合分闸按键" 'ACTMLOSEOPENKEY '模拟市电合分闸按键,按1次表示市电合闸
        _Input_C(40) = "40 水位低停机输入" 'LOWCOOLANT '水位偏低停机输入监视
        _Input_C(41) = "41 爆震停机输入" 'DETONATION '爆震停机输入
        ' Slots 42 and 43 are reserved. They keep later functions such as first priority at index
        ' 44.
        _Input_C(42) = "42 保留" '扩展开关输入通信失败
        _Input_C(43) = "43 保留" '扩展开关输入
        _Input_C(44) = "44 主用选择" 'DAILYTEST '主用选择
        _Input_C(45) = "45 模拟市电正常" 'AUXILIARY MAINS OK
        _Input_C(46) = "46 模拟市电异常" 'AUXILIARY MAINS FAIL
        ' Alternative configuration n is at 46 + n, giving 47 to 49 for configurations 1 to 3.
        _Input_C(47) = "47 选择性配置1有效" 'ALTERNATIVE CONFIGURATION 1
        _Input_C(48) = "48 选择性配置2有效" 'ALTERNATIVE CONFIGURATION 2
        _Input_C(49) = "49 选择性配置3有效" 'ALTERNATIVE CONFIGURATION 3
        ' Index 50 is the last slot, equal to the array bound set at the top of the constructor.
        _Input_C(50) = "50 燃气泄漏停机输入" '燃气泄漏停机输入
#End Region

#Region "Chinese Tradition"
        ' The Traditional Chinese inputs repeat the Simplified table slot for slot. Each entry
        ' must keep the same index and two-digit prefix as its counterpart.
        _Input_TW(0) = "00 用戶自定義" 'USERCONFIGED
        _Input_TW(1) = "01 均衡運行測試" 'BALANCETEST
        _Input_TW(2) = "02 報警靜音" 'ALARMMUTE
        _Input_TW(3) = "03 報警複位" 'RESETALARM
        _Input_TW(4) = "04 60Hz有效" '60HZACTIVE
        _Input_TW(5) = "05 燈測試" 'LAMPTEST
        _Input_TW(6) = "06 面板按鍵禁止" 'PANELLOCK
        _Input_TW(7) = "07 脉衝升速輸入" 'SPDUP
        _Input_TW(8) = "08 怠速模式" 'IDLEMODE
        _Input_TW(9) = "09 自動停機禁止" '自動停機禁止
        _Input_TW(10) = "10 自動開機禁止" '自動開機禁止
        _Input_TW(11) = "11 定時開機禁止" '定時開機禁止
        _Input_TW(12) = "12 脉衝降速輸入" 'SPDDN '脉衝降速
        _Input_TW(13) = "13 發電合閘狀態輸入" 'GENLOAD '發電機空開手動閉合
        _Input_TW(14) = "14 發電帶載禁止" 'GENLOADINHIBIT '發電機空開閉合禁止
        _Input_TW(15) = "15 市電合閘狀態輸入" 'MAINSLOAD '市電空開手動閉合
        _Input_TW(16) = "16 市電帶載禁止" 'MAINSLOADINHIBIT '市電空開閉合禁止
        _Input_TW(17) = "17 自動模式輸入" 'AUTOMODEINPUT '自動模式鎖定
        _Input_TW(18) = "18 自動模式禁止" 'AutoModeInhibit
        _Input_TW(19) = "19 控制器LCD背光控制" 'CONTROLLERBACKLIGHT '面板LCD背光控制
        _Input_TW(20) = "20 控制器音響控制" 'CONTROLLERBACKBUZ '面板音響控制
        _Input_TW(21) = "21 報警停機禁止" '報警停機禁止
        _Input_TW(22) = "22 儀錶模式" 'AUXINSTMODE '儀錶模式
        _Input_TW(23) = "23 複位維護1時間" 'RESETMAINTENANCE1 '複位維護1時間
        ' Index 24 is reset maintenance 2, as its label says; the index decides which function it
        ' is.
        _Input_TW(24) = "24 複位維護2時間" 'RESETMAINTENANCE1 '複位維護1時間
        _Input_TW(25) = "25 複位維護3時間" 'RESETMAINTENANCE1 '複位維護1時間
        _Input_TW(26) = "26 溫度高停機輸入" 'HIGHTEMP '溫度高停機輸入
        _Input_TW(27) = "27 油壓低停機輸入" 'LOWOIL '油壓低停機輸入
        _Input_TW(28) = "28 遠程開機(帶載)" 'REMOTESTARTONLOAD '遠程起動(帶負載)
        _Input_TW(29) = "29 遠程開機(不帶載)" 'REMOTESTARTOFFLOAD '遠程起動(不帶負載)
        _Input_TW(30) = "30 手動開機輸入" 'MANUALSTART
        _Input_TW(31) = "31 遠程開機(按需)" '按需啟停
        _Input_TW(32) = "32 保留" '削峯填谷
        _Input_TW(33) = "33 模擬停機按鍵" 'ACTSTOPKEY
        _Input_TW(34) = "34 模擬手動按鍵" 'ACTMANUALKEY
        _Input_TW(35) = "35 保留" 'ACTREMOTESTARTONLOADKEY '模擬遠程控制帶載按鍵
        _Input_TW(36) = "36 模擬自動按鍵" 'ACTAUTOKEY
        _Input_TW(37) = "37 模擬起動按鍵" 'ACTSTARTKEY
        _Input_TW(38) = "38 模擬發電合分閘按鍵" 'ACTGLOSEOPENKEY
        _Input_TW(39) = "39 模擬市電合分閘按鍵" 'ACTMLOSEOPENKEY
        _Input_TW(40) = "40 水位低停機輸入" 'LOWCOOLANT
        _Input_TW(41) = "41 爆震停機輸入" 'DETONATION
        _Input_TW(42) = "42 保留" '擴展開關輸入通信失敗
        _Input_TW(43) = "43 保留" '擴展開關輸入
        _Input_TW(44) = "44 主用選擇" 'DAILYTEST
        _Input_TW(45) = "45 模擬市電正常" 'AUXILIARY MAINS OK
        _Input_TW(46) = "46 模擬市電异常" 'AUXILIARY MAINS FAIL
        _Input_TW(47) = "47 選擇性配置1有效" 'ALTERNATIVE CONFIGURATION 1
        _Input_TW(48) = "48 選擇性配置2有效" 'ALTERNATIVE CONFIGURATION 2
        _Input_TW(49) = "49 選擇性配置3有效" 'ALTERNATIVE CONFIGURATION 3
        _Input_TW(50) = "50 燃氣泄漏停機輸入" '燃氣泄漏停機輸入
#End Region

#Region "English"
        ' The English inputs follow the same 0 to 50 order with the same prefixes. Index n here
        ' must describe the same function as index n in both Chinese tables.
        _Input_E(0) = "00 User Configured"
        _Input_E(1) = "01 Balance Test"
        _Input_E(2) = "02 Alarm Mute"
        _Input_E(3) = "03 Reset Alarm"
        _Input_E(4) = "04 60Hz Active"
        _Input_E(5) = "05 Lamp Test"
        _Input_E(6) = "06 Panel Lock"
        _Input_E(7) = "07 Speed Raise Pulse" 'SPDUP DO NOT translate to lower case since this is used in logic checker
        _Input_E(8) = "08 Idle Speed Active"
        _Input_E(9) = "09 Auto Stop Inhibit"
        _Input_E(10) = "10 Auto Start Inhibit"
        _Input_E(11) = "11 Scheduled Run Inhibit"
        _Input_E(12) = "12 Speed Drop Pulse" 'SPDDN DO NOT translate to lower case since this is used in logic checker
        _Input_E(13) = "13 Generator Closed Auxiliary"
        _Input_E(14) = "14 Generator Load Inhibit"
        _Input_E(15) = "15 Mains Closed Auxiliary"
        _Input_E(16) = "16 Mains Load Inhibit"
        _Input_E(17) = "17 Auto Mode Lock"
        _Input_E(18) = "18 Auto Mode Inhibit"
        _Input_E(19) = "19 Controller Backlit"
        _Input_E(20) = "20 Controller Buzzer"
        _Input_E(21) = "21 Alarm Stop Inhibit"
        _Input_E(22) = "22 Aux Instrument Mode"
        _Input_E(23) = "23 Reset Maintenance 1"
        _Input_E(24) = "24 Reset Maintenance 2"
        _Input_E(25) = "25 Reset Maintenance 3"
        _Input_E(26) = "26 High Temperatue Shutdown"
        _Input_E(27) = "27 Low Oil Pressure Shutdown"
        _Input_E(28) = "28 Remote Start On Load"
        _Input_E(29) = "29 Remote Start Off Load"
        _Input_E(30) = "30 Manual Start Auxiliary"
        _Input_E(31) = "31 RemoteStart Demand"
        _Input_E(32) = "32 Reserved"
        _Input_E(33) = "33 Simulate Stop Button"  'HMI DO NOT translate to lower case since this is used in logic check
        _Input_E(34) = "34 Simulate Manual Button"
        _Input_E(35) = "35 Reserved"
        _Input_E(36) = "36 Simulate Auto Button"
        _Input_E(37) = "37 Simulate Start Button"
        _Input_E(38) = "38 Simulate Generator Load Button"
        _Input_E(39) = "39 Simulate Mains Load Button"
        _Input_E(40) = "40 Low Coolant Level"
        _Input_E(41) = "41 Detonation Shutdown"
        _Input_E(42) = "42 Reserved"
        _Input_E(43) = "43 Reserved"
        _Input_E(44) = "44 First Priority"
        _Input_E(45) = "45 Auxiliary Mains OK"
        _Input_E(46) = "46 Auxiliary Mains Fail"
        _Input_E(47) = "47 Alternative Configuration 1"
        _Input_E(48) = "48 Alternative Configuration 2"
        _Input_E(49) = "49 Alternative Configuration 3"
        _Input_E(50) = "50 Gas Leak Shutdown"
#End Region


#Region "中文"
        ' Output labels use a three-digit prefix, 000 to 299, equal to the index. Index 0 is "not
        ' used", the label for an output with no function assigned.
        _Output_C(0) = "000 未使用"
        ' Custom period output n is at index n for 1 to 6. Custom combined output n is at 6 + n,
        ' giving 7 to 12.
        _Output_C(1) = "001 自定义时间段输出1"
        _Output_C(2) = "002 自定义时间段输出2"
        _Output_C(3) = "003 自定义时间段输出3"
        _Output_C(4) = "004 自定义时间段输出4"
        _Output_C(5) = "005 自定义时间段输出5"
        _Output_C(6) = "006 自定义时间段输出6"
        _Output_C(7) = "007 自定义组合输出1"
        _Output_C(8) = "008 自定义组合输出2"
        _Output_C(9) = "009 自定义组合输出3"
        _Output_C(10) = "010 自定义组合输出4"
        _Output_C(11) = "011 自定义组合输出5"
        _Output_C(12) = "012 自定义组合输出6"
        ' Slot 13 is reserved and holds the position, so oil pump control stays at 14.
        _Output_C(13) = "013 保留" '输出保留
        _Output_C(14) = "014 机油泵控制" 'Oil Pump Control
        _Output_C(15) = "015 燃气加浓控制" 'Gas Choke On
        _Output_C(16) = "016 燃气点火控制" 'GAS_IGNITION
        _Output_C(17) = "017 风门控制" 'AIR_FLAP_CONTROL
        _Output_C(18) = "018 音响报警" 'AUDIBLE_ALARM
        _Output_C(19) = "019 百叶窗控制" 'LOUVER_CONTROL
        _Output_C(20) = "020 燃油泵控制" 'FUEL PUMP CONTROL
        _Output_C(21) = "021 加热器控制" 'HEATER CONTROL
        _Output_C(22) = "022 冷却器控制" 'COOLER CONTROL
        _Output_C(23) = "023 预供燃油输出" 'FUEL PRE SUPPLY
        _Output_C(24) = "024 发电机充磁输出" 'GEN EXCITE
        _Output_C(25) = "025 机油预润滑输出" 'PRE-LUBRICATE
        _Output_C(26) = "026 遥控输出" 'REMOTE CONTROL OUT 'CM222G
        _Output_C(27) = "027 GSM电源" 'GSM Power Supply 
        _Output_C(28) = "028 保留"

#Region "通用控制"
        ' The general control group covers 29 to 68. Only closing is split by source (29 for
        ' generator, 31 for mains); 030 is the one open output, with no source named in its label.
        _Output_C(29) = "029 发电合闸输出" 'Close Gen Output
        _Output_C(30) = "030 分闸输出" 'Open Output
        _Output_C(31) = "031 市电合闸输出" 'Close Mains Output
        _Output_C(32) = "032 保留" 'RESERVED
        _Output_C(33) = "033 起动继电器输出" 'Start Relay
        _Output_C(34) = "034 燃油继电器输出" 'Fuel Relay
        _Output_C(35) = "035 怠速控制" 'SPEED CONTROL
        _Output_C(36) = "036 升速输出" 'Speed Raise Relay
        _Output_C(37) = "037 降速输出" 'Speed Drop Relay
        _Output_C(38) = "038 得电停机控制" 'MAGNETIC SHUTDOWN
        _Output_C(39) = "039 脉冲降速输出" 'Speed Drop Pulse
        _Output_C(40) = "040 ECU停机" 'ECU_STOP
        _Output_C(41) = "041 ECU电源" 'ECU_POWER
        _Output_C(42) = "042 脉冲升速输出" 'Speed Raise Pulse
        _Output_C(43) = "043 起动成功输出" 'Crank Success
        _Output_C(44) = "044 发电正常输出" 'GEN_OK
        _Output_C(45) = "045 发电有效" 'GENLOAD必须优先于READYLOADGEN
        _Output_C(46) = "046 市电正常输出" 'MAINS_OK
        _Output_C(47) = "047 保留" 'RESERVED
        ' Common alarm outputs 48 to 52 group alarms by severity: any alarm, trip and stop,
        ' shutdown, trip without stop, warning.
        _Output_C(48) = "048 公共报警"
        _Output_C(49) = "049 公共跳闸停机报警"
        _Output_C(50) = "050 公共停机报警"
        _Output_C(51) = "051 公共跳闸不停机报警"
        _Output_C(52) = "052 公共警告报警"
        _Output_C(53) = "053 保留"
        _Output_C(54) = "054 电池电压过高" 'BATTERY OVER VOLTAGE
        _Output_C(55) = "055 电池电压过低" 'BATTERY UNDER VOLTAGE
        _Output_C(56) = "056 充电失败" 'CHARGE FAILURE
        _Output_C(57) = "057 保留" 'Reserved.
        _Output_C(58) = "058 保留" 'Reserved.
        _Output_C(59) = "059 ECU钥匙开关" 'ECU_KEYSWITCH
        _Output_C(60) = "060 ECU警告报警" 'ECU_WARN
        _Output_C(61) = "061 ECU停机报警" 'ECU_STOP
        _Output_C(62) = "062 ECU通信失败" 'ECU COMMS FAIL
        ' Slots 63 to 68 are reserved in every language. The trailing comments name functions the
        ' shown labels do not offer.
        _Output_C(63) = "063 保留" 'COOLANT LEVEL
        _Output_C(64) = "064 保留" 'COOLANT TEMP SW 'CM222G
        _Output_C(65) = "065 保留" 'EMERGENCY STOP
        _Output_C(66) = "066 保留" 'User Configured Output 4'CM222G
        _Output_C(67) = "067 保留" 'User Configured Input 4
        _Output_C(68) = "068 保留" 'User Configured Input 5 
#End Region

#Region "DI输出"
        ' Digital input n active is at 68 + n, so input 1 is 69 and input 8 is 76.
        _Output_C(69) = "069 输入口1有效" 'Digital Input A.B.C
        _Output_C(70) = "070 输入口2有效" 'Digital Input A.B.C
        _Output_C(71) = "071 输入口3有效" 'Digital Input A.B.C
        _Output_C(72) = "072 输入口4有效" 'Digital Input A.B.C
        _Output_C(73) = "073 输入口5有效" 'Digital Input A.B.C
        _Output_C(74) = "074 输入口6有效" 'Digital Input A.B.C
        _Output_C(75) = "075 输入口7有效" 'Digital Input A.B.C
        _Output_C(76) = "076 输入口8有效" 'Digital Input A.B.C
        ' Slots 77 to 80 are reserved and keep the expansion inputs starting at 81.
        _Output_C(77) = "077 保留" 'Emergency Stop 'CM222G
        _Output_C(78) = "078 保留" 'Emergency Stop 'CM222G
        _Output_C(79) = "079 保留" 'Emergency Stop 'CM222G
        _Output_C(80) = "080 保留" 'Emergency Stop 'CM222G

        ' Expansion switch input n active is at 80 + n, so input 16 is 96. Slots 97 and 98 are
        ' reserved and fill the gap before the fault alarms.
        _Output_C(81) = "081 扩展开关输入1有效"
        _Output_C(82) = "082 扩展开关输入2有效"
        _Output_C(83) = "083 扩展开关输入3有效"
        _Output_C(84) = "084 扩展开关输入4有效"
        _Output_C(85) = "085 扩展开关输入5有效"
        _Output_C(86) = "086 扩展开关输入6有效"
        _Output_C(87) = "087 扩展开关输入7有效"
        _Output_C(88) = "088 扩展开关输入8有效"
        _Output_C(89) = "089 扩展开关输入9有效"
        _Output_C(90) = "090 扩展开关输入10有效"
        _Output_C(91) = "091 扩展开关输入11有效"
        _Output_C(92) = "092 扩展开关输入12有效"
        _Output_C(93) = "093 扩展开关输入13有效"
        _Output_C(94) = "094 扩展开关输入14有效"
        _Output_C(95) = "095 扩展开关输入15有效"
        _Output_C(96) = "096 扩展开关输入16有效"
        _Output_C(97) = "097 保留"
        _Output_C(98) = "098 保留"
#End Region

#Region "故障报警"
        ' Fault-alarm outputs run from 99 to 229, with reserved slots kept inside the range so
        ' that each alarm's index stays fixed.
        _Output_C(99) = "099 紧急停机报警"
        _Output_C(100) = "100 起动失败报警"
        _Output_C(101) = "101 停机失败警告"
        ' Speed pairs put the warning at the even index and the shutdown at the odd one (102/103,
        ' 104/105). The frequency and voltage pairs from 109 to 116 do the reverse, so index
        ' parity cannot be used to tell warnings from shutdowns.
        _Output_C(102) = "102 欠速警告"
        _Output_C(103) = "103 欠速停机"
        _Output_C(104) = "104 超速警告"
        _Output_C(105) = "105 超速停机报警"
        _Output_C(106) = "106 保留"
        _Output_C(107) = "107 保留"
        _Output_C(108) = "108 保留"
        ' Frequency and voltage each have a warning at an odd index followed by the shutdown at
        ' the next even one: over frequency 109/110, over voltage 111/112, under frequency
        ' 113/114, under voltage 115/116.
        _Output_C(109) = "109 发电过频警告"
        _Output_C(110) = "110 发电过频停机"
        _Output_C(111) = "111 发电过压警告"
        _Output_C(112) = "112 发电过压停机"
        _Output_C(113) = "113 发电欠频警告"
        _Output_C(114) = "114 发电欠频停机"
        _Output_C(115) = "115 发电欠压警告"
        _Output_C(116) = "116 发电欠压停机"
        _Output_C(117) = "117 发电缺相"
        _Output_C(118) = "118 发电逆相序"
        _Output_C(119) = "119 保留"
        _Output_C(120) = "120 过功率报警"
        _Output_C(121) = "121 保留"
        _Output_C(122) = "122 逆功率"
        _Output_C(123) = "123 过流报警"
        _Output_C(124) = "124 保留"
        ' Mains outputs 125 to 131 have single conditions, with no warning/shutdown pairs as on
        ' the generator side.
        _Output_C(125) = "125 无市电"
        _Output_C(126) = "126 市电过频"
        _Output_C(127) = "127 市电过压"
        _Output_C(128) = "128 市电欠频"
        _Output_C(129) = "129 市电欠压"
        _Output_C(130) = "130 市电相序错误"
        _Output_C(131) = "131 市电缺相"
        _Output_C(132) = "132 保留"
        _Output_C(133) = "133 保留"
        _Output_C(134) = "134 保留"
        _Output_C(135) = "135 保留"
        _Output_C(136) = "136 保留"
        _Output_C(137) = "137 保留"
        _Output_C(138) = "138 保留"
        ' Slots 139 to 149 carry the fixed engine sensor alarms. The reserved ones among them
        ' (142, 146, 148, 149) keep later indices in place.
        _Output_C(139) = "139 温度高警告" '通道4模拟量传感器事件
        _Output_C(140) = "140 温度低警告" '发动机温度低
        _Output_C(141) = "141 温度高停机报警"
        _Output_C(142) = "142 保留" 'CM222G
        _Output_C(143) = "143 油压低警告" '通道1模拟量传感器事件
        _Output_C(144) = "144 油压低停机"
        _Output_C(145) = "145 油压传感器开路" '通道1开路
        _Output_C(146) = "146 保留" '油压高
        _Output_C(147) = "147 低燃油位" '通道3开关量输入事件
        _Output_C(148) = "148 保留" '燃油压力低
        _Output_C(149) = "149 保留" '燃油压力低警告
        ' Programmable sensor k starts at 150 + 4 × (k − 1), in the order high warning, low
        ' warning, high shutdown, low shutdown. Sensor 2 therefore starts at 154 and ends at 157.
        _Output_C(150) = "150 可编程传感器1高警告"
        _Output_C(151) = "151 可编程传感器1低警告"
        _Output_C(152) = "152 可编程传感器1高停机"
        _Output_C(153) = "153 可编程传感器1低停机"
        _Output_C(154) = "154 可编程传感器2高警告"
        _Output_C(155) = "155 可编程传感器2低警告"
        _Output_C(156) = "156 可编程传感器2高停机"
        _Output_C(157) = "157 可编程传感器2低停机"

        _Output_C(158) = "158 保留"
        _Output_C(159) = "159 保留"
        _Output_C(160) = "160 保留"
        _Output_C(161) = "161 保留"

        ' Each expansion channel from 15 to 24 takes four slots in the order high shutdown, high
        ' warning, low shutdown, low warning, starting at 162 + 4 × (channel − 15). Channel 20
        ' gives 182 to 185. This order differs from the programmable-sensor block at 150, so a
        ' loop written for one block mislabels the other.
        _Output_C(162) = "162 扩展1传感15高停机"
        _Output_C(163) = "163 扩展1传感15高警告"
        _Output_C(164) = "164 扩展1传感15低停机"
        _Output_C(165) = "165 扩展1传感15低警告"
        _Output_C(166) = "166 扩展1传感16高停机"
        _Output_C(167) = "167 扩展1传感16高警告"
        _Output_C(168) = "168 扩展1传感16低停机"
        _Output_C(169) = "169 扩展1传感16低警告"
        _Output_C(170) = "170 扩展1传感17高停机"
        _Output_C(171) = "171 扩展1传感17高警告"
        _Output_C(172) = "172 扩展1传感17低停机"
        _Output_C(173) = "173 扩展1传感17低警告"
        _Output_C(174) = "174 扩展1传感18高停机"
        _Output_C(175) = "175 扩展1传感18高警告"
        _Output_C(176) = "176 扩展1传感18低停机"
        _Output_C(177) = "177 扩展1传感18低警告"
        _Output_C(178) = "178 扩展1传感19高停机"
        _Output_C(179) = "179 扩展1传感19高警告"
        _Output_C(180) = "180 扩展1传感19低停机"
        _Output_C(181) = "181 扩展1传感19低警告"
        _Output_C(182) = "182 扩展1传感20高停机"
        _Output_C(183) = "183 扩展1传感20高警告"
        _Output_C(184) = "184 扩展1传感20低停机"
        _Output_C(185) = "185 扩展1传感20低警告"
        _Output_C(186) = "186 扩展1传感21高停机"
        _Output_C(187) = "187 扩展1传感21高警告"
        _Output_C(188) = "188 扩展1传感21低停机"
        _Output_C(189) = "189 扩展1传感21低警告"
        _Output_C(190) = "190 扩展1传感22高停机"
        _Output_C(191) = "191 扩展1传感22高警告"
        _Output_C(192) = "192 扩展1传感22低停机"
        _Output_C(193) = "193 扩展1传感22低警告"
        _Output_C(194) = "194 扩展1传感23高停机"
        _Output_C(195) = "195 扩展1传感23高警告"
        _Output_C(196) = "196 扩展1传感23低停机"
        _Output_C(197) = "197 扩展1传感23低警告"
        _Output_C(198) = "198 扩展1传感24高停机"
        _Output_C(199) = "199 扩展1传感24高警告"
        _Output_C(200) = "200 扩展1传感24低停机"
        _Output_C(201) = "201 扩展1传感24低警告"


        ' Slots 202 to 229 are all reserved. They close the fault range before the status outputs
        ' at 230.
        _Output_C(202) = "202 保留"
        _Output_C(203) = "203 保留"
        _Output_C(204) = "204 保留"
        _Output_C(205) = "205 保留"
        _Output_C(206) = "206 保留"
        _Output_C(207) = "207 保留"
        _Output_C(208) = "208 保留"
        _Output_C(209) = "209 保留"
        _Output_C(210) = "210 保留"
        _Output_C(211) = "211 保留"
        _Output_C(212) = "212 保留"
        _Output_C(213) = "213 保留"
        _Output_C(214) = "214 保留"
        _Output_C(215) = "215 保留"
        _Output_C(216) = "216 保留"
        _Output_C(217) = "217 保留"
        _Output_C(218) = "218 保留"
        _Output_C(219) = "219 保留"
        _Output_C(220) = "220 保留"
        _Output_C(221) = "221 保留"
        _Output_C(222) = "222 保留"
        _Output_C(223) = "223 保留"
        _Output_C(224) = "224 保留"
        _Output_C(225) = "225 保留"
        _Output_C(226) = "226 保留"
        _Output_C(227) = "227 保留"
        _Output_C(228) = "228 保留"
        _Output_C(229) = "229 保留"
#End Region

#Region "状态指示"
        ' Status outputs run from 230 to 239. Stop, manual and auto mode are 230, 231 and 233,
        ' with 232 reserved between them.
        _Output_C(230) = "230 系统在停机模式"
        _Output_C(231) = "231 系统在手动模式"
        _Output_C(232) = "232 保留"
        _Output_C(233) = "233 系统在自动模式"
        ' Generator load at 234 and mains load at 235 are indicators, separate from the
        ' breaker-close outputs at 29 and 31.
        _Output_C(234) = "234 发电带载指示" ' 'NO RUN WITH LOAD 
        _Output_C(235) = "235 市电带载指示"
        _Output_C(236) = "236 保留" ' 'Flag 37
        _Output_C(237) = "237 保留"
        _Output_C(238) = "238 保留"
        _Output_C(239) = "239 保留"
#End Region

#Region "PLC"
        ' PLC flag n is at 239 + n, so flag 1 is 240 and flag 40 is 279.
        _Output_C(240) = "240 PLC Flag 1"
        _Output_C(241) = "241 PLC Flag 2"
        _Output_C(242) = "242 PLC Flag 3"
        _Output_C(243) = "243 PLC Flag 4"
        _Output_C(244) = "244 PLC Flag 5"
        _Output_C(245) = "245 PLC Flag 6"
        _Output_C(246) = "246 PLC Flag 7"
        _Output_C(247) = "247 PLC Flag 8"
        _Output_C(248) = "248 PLC Flag 9"
        _Output_C(249) = "249 PLC Flag 10"

        _Output_C(250) = "250 PLC Flag 11"
        _Output_C(251) = "251 PLC Flag 12"
        _Output_C(252) = "252 PLC Flag 13"
        _Output_C(253) = "253 PLC Flag 14"
        _Output_C(254) = "254 PLC Flag 15"
        _Output_C(255) = "255 PLC Flag 16"
        _Output_C(256) = "256 PLC Flag 17"
        _Output_C(257) = "257 PLC Flag 18"
        _Output_C(258) = "258 PLC Flag 19"
        _Output_C(259) = "259 PLC Flag 20"

        _Output_C(260) = "260 PLC Flag 21"
        _Output_C(261) = "261 PLC Flag 22"
        _Output_C(262) = "262 PLC Flag 23"
        _Output_C(263) = "263 PLC Flag 24"
        _Output_C(264) = "264 PLC Flag 25"
        _Output_C(265) = "265 PLC Flag 26"
        _Output_C(266) = "266 PLC Flag 27"
        _Output_C(267) = "267 PLC Flag 28"
        _Output_C(268) = "268 PLC Flag 29"
        _Output_C(269) = "269 PLC Flag 30"

        _Output_C(270) = "270 PLC Flag 31"
        _Output_C(271) = "271 PLC Flag 32"
        _Output_C(272) = "272 PLC Flag 33"
        _Output_C(273) = "273 PLC Flag 34"
        _Output_C(274) = "274 PLC Flag 35"
        _Output_C(275) = "275 PLC Flag 36"
        _Output_C(276) = "276 PLC Flag 37"
        _Output_C(277) = "277 PLC Flag 38"
        _Output_C(278) = "278 PLC Flag 39"
        _Output_C(279) = "279 PLC Flag 40"
#End Region

#End Region

#Region "中文 扩展控制与通用控制共用索引值"
        ' Slots 280 to 299 are reserved in all three languages. The region name says extension and
        ' general control share these index values.
        _Output_C(280) = "280 保留"
        _Output_C(281) = "281 保留"
        _Output_C(282) = "282 保留"
        _Output_C(283) = "283 保留"
        _Output_C(284) = "284 保留"
        _Output_C(285) = "285 保留"
        _Output_C(286) = "286 保留"
        _Output_C(287) = "287 保留"
        _Output_C(288) = "288 保留"
        _Output_C(289) = "289 保留"

        _Output_C(290) = "290 保留"
        _Output_C(291) = "291 保留"
        _Output_C(292) = "292 保留"
        _Output_C(293) = "293 保留"
        _Output_C(294) = "294 保留"
        _Output_C(295) = "295 保留"
        _Output_C(296) = "296 保留"
        _Output_C(297) = "297 保留"
        _Output_C(298) = "298 保留"
        _Output_C(299) = "299 保留"
#End Region

#Region "台湾"
        ' The Traditional Chinese outputs repeat the Simplified table slot for slot, from 000 to
        ' 299, with identical prefixes.
        _Output_TW(0) = "000 未使用"
        _Output_TW(1) = "001 自定義時間段輸出1"
        _Output_TW(2) = "002 自定義時間段輸出2"
        _Output_TW(3) = "003 自定義時間段輸出3"
        _Output_TW(4) = "004 自定義時間段輸出4"
        _Output_TW(5) = "005 自定義時間段輸出5"
        _Output_TW(6) = "006 自定義時間段輸出6"
        _Output_TW(7) = "007 自定義組合輸出1"
        _Output_TW(8) = "008 自定義組合輸出2"
        _Output_TW(9) = "009 自定義組合輸出3"
        _Output_TW(10) = "010 自定義組合輸出4"
        _Output_TW(11) = "011 自定義組合輸出5"
        _Output_TW(12) = "012 自定義組合輸出6"
        _Output_TW(13) = "013 保留" '输出保留
        _Output_TW(14) = "014 機油泵控制" 'Oil Pump Control
        _Output_TW(15) = "015 燃氣加濃控制" 'Gas Choke On
        _Output_TW(16) = "016 燃氣點火控制" 'GAS_IGNITION
        _Output_TW(17) = "017 風門控制" 'AIR_FLAP_CONTROL
        _Output_TW(18) = "018 音響報警" 'AUDIBLE_ALARM
        _Output_TW(19) = "019 百葉窗控制" 'LOUVER_CONTROL
        _Output_TW(20) = "020 燃油泵控制" 'FUEL PUMP CONTROL
        _Output_TW(21) = "021 加熱器控制" 'HEATER CONTROL
        _Output_TW(22) = "022 冷却器控制" 'COOLER CONTROL
        _Output_TW(23) = "023 預供燃油輸出" 'FUEL PRE SUPPLY
        _Output_TW(24) = "024 發電機充磁輸出" 'GEN EXCITE
        _Output_TW(25) = "025 機油預潤滑輸出" 'PRE-LUBRICATE
        _Output_TW(26) = "026 遙控輸出" 'REMOTE CONTROL OUT 'CM222G
        _Output_TW(27) = "027 GSM電源" 'GSM Power Supply 
        _Output_TW(28) = "028 保留"

#Region "通用控制"
        ' These are the same general control slots 29 to 68 as in the Simplified table.
        _Output_TW(29) = "029 發電合閘輸出" 'Close Gen Output
        _Output_TW(30) = "030 分閘輸出" 'Open Output
        _Output_TW(31) = "031 市電合閘輸出" 'Close Mains Output
        _Output_TW(32) = "032 保留" 'RESERVED
        _Output_TW(33) = "033 起動繼電器輸出" 'Start Relay
        _Output_TW(34) = "034 燃油繼電器輸出" 'Fuel Relay
        _Output_TW(35) = "035 怠速控制" 'SPEED CONTROL
        _Output_TW(36) = "036 升速輸出" 'Speed Raise Relay
        _Output_TW(37) = "037 降速輸出" 'Speed Drop Relay
        _Output_TW(38) = "038 得電停機控制" 'MAGNETIC SHUTDOWN
        _Output_TW(39) = "039 脉衝降速輸出" 'Speed Drop Pulse
        _Output_TW(40) = "040 ECU停機" 'ECU_STOP
        _Output_TW(41) = "041 ECU電源" 'ECU_POWER
        _Output_TW(42) = "042 脉衝升速輸出" 'Speed Raise Pulse
        _Output_TW(43) = "043 起動成功輸出" 'Crank Success
        _Output_TW(44) = "044 發電正常輸出" 'GEN_OK
        _Output_TW(45) = "045 發電有效" 'GENLOAD必须优先于READYLOADGEN
        _Output_TW(46) = "046 市電正常輸出" 'MAINS_OK
        _Output_TW(47) = "047 保留" 'RESERVED
        _Output_TW(48) = "048 公共報警"
        _Output_TW(49) = "049 公共跳閘停機報警"
        _Output_TW(50) = "050 公共停機報警"
        _Output_TW(51) = "051 公共跳閘不停機報警"
        _Output_TW(52) = "052 公共警告報警"
        _Output_TW(53) = "053 保留"
        _Output_TW(54) = "054 電池電壓過高" 'BATTERY OVER VOLTAGE
        _Output_TW(55) = "055 電池電壓過低" 'BATTERY UNDER VOLTAGE
        _Output_TW(56) = "056 充電失敗" 'CHARGE FAILURE
        _Output_TW(57) = "057 保留" 'Reserved.
        _Output_TW(58) = "058 保留" 'Reserved.
        _Output_TW(59) = "059 ECU鑰匙開關" 'ECU_KEYSWITCH
        _Output_TW(60) = "060 ECU警告報警" 'ECU_WARN
        _Output_TW(61) = "061 ECU停機報警" 'ECU_STOP
        _Output_TW(62) = "062 ECU通信失敗" 'ECU COMMS FAIL
        _Output_TW(63) = "063 保留" 'COOLANT LEVEL
        _Output_TW(64) = "064 保留" 'COOLANT TEMP SW 'CM222G
        _Output_TW(65) = "065 保留" 'EMERGENCY STOP
        _Output_TW(66) = "066 保留" 'User Configured Output 4'CM222G
        _Output_TW(67) = "067 保留" 'User Configured Input 4
        _Output_TW(68) = "068 保留" 'User Configured Input 5 
#End Region

#Region "DI輸出"
        ' Digital input n active is again at 68 + n.
        _Output_TW(69) = "069 輸入口1有效" 'Digital Input A.B.C
        _Output_TW(70) = "070 輸入口2有效" 'Digital Input A.B.C
        _Output_TW(71) = "071 輸入口3有效" 'Digital Input A.B.C
        _Output_TW(72) = "072 輸入口4有效" 'Digital Input A.B.C
        _Output_TW(73) = "073 輸入口5有效" 'Digital Input A.B.C
        _Output_TW(74) = "074 輸入口6有效" 'Digital Input A.B.C
        _Output_TW(75) = "075 輸入口7有效" 'Digital Input A.B.C
        _Output_TW(76) = "076 輸入口8有效" 'Digital Input A.B.C
        _Output_TW(77) = "077 保留" 'Emergency Stop 'CM222G
        _Output_TW(78) = "078 保留" 'Emergency Stop 'CM222G
        _Output_TW(79) = "079 保留" 'Emergency Stop 'CM222G
        _Output_TW(80) = "080 保留" 'Emergency Stop 'CM222G

        ' Expansion switch input n active is again at 80 + n.
        _Output_TW(81) = "081 擴展開關輸入1有效"
        _Output_TW(82) = "082 擴展開關輸入2有效"
        _Output_TW(83) = "083 擴展開關輸入3有效"
        _Output_TW(84) = "084 擴展開關輸入4有效"
        _Output_TW(85) = "085 擴展開關輸入5有效"
        _Output_TW(86) = "086 擴展開關輸入6有效"
        _Output_TW(87) = "087 擴展開關輸入7有效"
        _Output_TW(88) = "088 擴展開關輸入8有效"
        _Output_TW(89) = "089 擴展開關輸入9有效"
        _Output_TW(90) = "090 擴展開關輸入10有效"
        _Output_TW(91) = "091 擴展開關輸入11有效"
        _Output_TW(92) = "092 擴展開關輸入12有效"
        _Output_TW(93) = "093 擴展開關輸入13有效"
        _Output_TW(94) = "094 擴展開關輸入14有效"
        _Output_TW(95) = "095 擴展開關輸入15有效"
        _Output_TW(96) = "096 擴展開關輸入16有效"
        _Output_TW(97) = "097 保留"
        _Output_TW(98) = "098 保留"
#End Region

#Region "故障報警"
        ' The fault-alarm range is again 99 to 229, with warning/shutdown pairs at the same
        ' indices as the Simplified table.
        _Output_TW(99) = "099 緊急停機報警"
        _Output_TW(100) = "100 起動失敗報警"
        _Output_TW(101) = "101 停機失敗警告"
        _Output_TW(102) = "102 欠速警告"
        _Output_TW(103) = "103 欠速停機"
        _Output_TW(104) = "104 超速警告"
        _Output_TW(105) = "105 超速停機報警"
        _Output_TW(106) = "106 保留"
        _Output_TW(107) = "107 保留"
        _Output_TW(108) = "108 保留"
        _Output_TW(109) = "109 發電過頻警告"
        _Output_TW(110) = "110 發電過頻停機"
        _Output_TW(111) = "111 發電過壓警告"
        _Output_TW(112) = "112 發電過壓停機"
        _Output_TW(113) = "113 發電欠頻警告"
        _Output_TW(114) = "114 發電欠頻停機"
        _Output_TW(115) = "115 發電欠壓警告"
        _Output_TW(116) = "116 發電欠壓停機"
        _Output_TW(117) = "117 發電缺相"
        _Output_TW(118) = "118 發電逆相序"
        _Output_TW(119) = "119 保留"
        _Output_TW(120) = "120 過功率報警"
        _Output_TW(121) = "121 保留"
        _Output_TW(122) = "122 逆功率"
        _Output_TW(123) = "123 過流報警"
        _Output_TW(124) = "124 保留"
        _Output_TW(125) = "125 無市電"
        _Output_TW(126) = "126 市電過頻"
        _Output_TW(127) = "127 市電過壓"
        _Output_TW(128) = "128 市電欠頻"
        _Output_TW(129) = "129 市電欠壓"
        _Output_TW(130) = "130 市電相序錯誤"
        _Output_TW(131) = "131 市電缺相"
        _Output_TW(132) = "132 保留"
        _Output_TW(133) = "133 保留"
        _Output_TW(134) = "134 保留"
        _Output_TW(135) = "135 保留"
        _Output_TW(136) = "136 保留"
        _Output_TW(137) = "137 保留" 'Mains single failure
        _Output_TW(138) = "138 保留"
        _Output_TW(139) = "139 溫度高警告" '通道4模拟量传感器事件
        _Output_TW(140) = "140 溫度低警告" '发动机温度低
        _Output_TW(141) = "141 溫度高停機報警"
        _Output_TW(142) = "142 保留"
        _Output_TW(143) = "143 油壓低警告" '通道1模拟量传感器事件
        _Output_TW(144) = "144 油壓低停機"
        _Output_TW(145) = "145 油壓傳感器開路" '通道1开路
        _Output_TW(146) = "146 保留" '油压高
        _Output_TW(147) = "147 低燃油位" '通道3开关量输入事件
        _Output_TW(148) = "148 保留" '燃油压力低
        _Output_TW(149) = "149 保留" '燃油压力低警告
        _Output_TW(150) = "150 可編程傳感器1高警告"
        _Output_TW(151) = "151 可編程傳感器1低警告"
        _Output_TW(152) = "152 可編程傳感器1高停機"
        _Output_TW(153) = "153 可編程傳感器1低停機"
        _Output_TW(154) = "154 可編程傳感器2高警告"
        _Output_TW(155) = "155 可編程傳感器2低警告"
        _Output_TW(156) = "156 可編程傳感器2高停機"
        _Output_TW(157) = "157 可編程傳感器2低停機"
        _Output_TW(158) = "158 保留"
        _Output_TW(159) = "159 保留"
        _Output_TW(160) = "160 保留"
        _Output_TW(161) = "161 保留"

        ' The expansion channel blocks start at 162 + 4 × (channel − 15), as in the Simplified
        ' table.
        _Output_TW(162) = "162 擴展1傳感15高停機"
        _Output_TW(163) = "163 擴展1傳感15高警告"
        _Output_TW(164) = "164 擴展1傳感15低停機"
        _Output_TW(165) = "165 擴展1傳感15低警告"
        _Output_TW(166) = "166 擴展1傳感16高停機"
        _Output_TW(167) = "167 擴展1傳感16高警告"
        _Output_TW(168) = "168 擴展1傳感16低停機"
        _Output_TW(169) = "169 擴展1傳感16低警告"
        _Output_TW(170) = "170 擴展1傳感17高停機"
        _Output_TW(171) = "171 擴展1傳感17高警告"
        _Output_TW(172) = "172 擴展1傳感17低停機"
        _Output_TW(173) = "173 擴展1傳感17低警告"
        _Output_TW(174) = "174 擴展1傳感18高停機"
        _Output_TW(175) = "175 擴展1傳感18高警告"
        _Output_TW(176) = "176 擴展1傳感18低停機"
        _Output_TW(177) = "177 擴展1傳感18低警告"
        _Output_TW(178) = "178 擴展1傳感19高停機"
        _Output_TW(179) = "179 擴展1傳感19高警告"
        _Output_TW(180) = "180 擴展1傳感19低停機"
        _Output_TW(181) = "181 擴展1傳感19低警告"
        _Output_TW(182) = "182 擴展1傳感20高停機"
        _Output_TW(183) = "183 擴展1傳感20高警告"
        _Output_TW(184) = "184 擴展1傳感20低停機"
        _Output_TW(185) = "185 擴展1傳感20低警告"
        _Output_TW(186) = "186 擴展1傳感21高停機"
        _Output_TW(187) = "187 擴展1傳感21高警告"
        _Output_TW(188) = "188 擴展1傳感21低停機"
        _Output_TW(189) = "189 擴展1傳感21低警告"
        _Output_TW(190) = "190 擴展1傳感22高停機"
        _Output_TW(191) = "191 擴展1傳感22高警告"
        _Output_TW(192) = "192 擴展1傳感22低停機"
        _Output_TW(193) = "193 擴展1傳感22低警告"
        _Output_TW(194) = "194 擴展1傳感23高停機"
        _Output_TW(195) = "195 擴展1傳感23高警告"
        _Output_TW(196) = "196 擴展1傳感23低停機"
        _Output_TW(197) = "197 擴展1傳感23低警告"
        _Output_TW(198) = "198 擴展1傳感24高停機"
        _Output_TW(199) = "199 擴展1傳感24高警告"
        _Output_TW(200) = "200 擴展1傳感24低停機"
        _Output_TW(201) = "201 擴展1傳感24低警告"


        _Output_TW(202) = "202 保留"
        _Output_TW(203) = "203 保留"
        _Output_TW(204) = "204 保留"
        _Output_TW(205) = "205 保留"
        _Output_TW(206) = "206 保留"
        _Output_TW(207) = "207 保留"
        _Output_TW(208) = "208 保留"
        _Output_TW(209) = "209 保留"
        _Output_TW(210) = "210 保留"
        _Output_TW(211) = "211 保留"

        _Output_TW(212) = "212 保留"
        _Output_TW(213) = "213 保留"
        _Output_TW(214) = "214 保留"
        _Output_TW(215) = "215 保留"
        _Output_TW(216) = "216 保留"
        _Output_TW(217) = "217 保留"
        _Output_TW(218) = "218 保留"
        _Output_TW(219) = "219 保留"
        _Output_TW(220) = "220 保留"
        _Output_TW(221) = "221 保留"

        _Output_TW(222) = "222 保留"
        _Output_TW(223) = "223 保留"
        _Output_TW(224) = "224 保留"
        _Output_TW(225) = "225 保留"
        _Output_TW(226) = "226 保留"
        _Output_TW(227) = "227 保留"
        _Output_TW(228) = "228 保留"
        _Output_TW(229) = "229 保留"
#End Region

#Region "状态指示"
        ' The status slots 230 to 239 match the Simplified table. The doubled quote marks in the
        ' trailing comments are only comment text.
        _Output_TW(230) = "230 系統在停機模式" ' '"系统在停止模式"
        _Output_TW(231) = "231 系統在手動模式" ' '"系统在手动模式"
        _Output_TW(232) = "232 保留" ' '"远程控制"
        _Output_TW(233) = "233 系統在自動模式"
        _Output_TW(234) = "234 發電帶載指示" ' '"发电机负载"
        _Output_TW(235) = "235 市電帶載指示" ' '"市电正常"
        _Output_TW(236) = "236 保留" ' 'Flag 37
        _Output_TW(237) = "237 保留" ' 'Flag 38
        _Output_TW(238) = "238 保留" ' 'Flag 39
        _Output_TW(239) = "239 保留" ' 'Flag 40
#End Region

#Region "PLC"
        ' PLC flag n is at 239 + n, the same as in the other two languages.
        _Output_TW(240) = "240 PLC Flag 1"
        _Output_TW(241) = "241 PLC Flag 2"
        _Output_TW(242) = "242 PLC Flag 3"
        _Output_TW(243) = "243 PLC Flag 4"
        _Output_TW(244) = "244 PLC Flag 5"
        _Output_TW(245) = "245 PLC Flag 6"
        _Output_TW(246) = "246 PLC Flag 7"
        _Output_TW(247) = "247 PLC Flag 8"
        _Output_TW(248) = "248 PLC Flag 9"
        _Output_TW(249) = "249 PLC Flag 10"

        _Output_TW(250) = "250 PLC Flag 11"
        _Output_TW(251) = "251 PLC Flag 12"
        _Output_TW(252) = "252 PLC Flag 13"
        _Output_TW(253) = "253 PLC Flag 14"
        _Output_TW(254) = "254 PLC Flag 15"
        _Output_TW(255) = "255 PLC Flag 16"
        _Output_TW(256) = "256 PLC Flag 17"
        _Output_TW(257) = "257 PLC Flag 18"
        _Output_TW(258) = "258 PLC Flag 19"
        _Output_TW(259) = "259 PLC Flag 20"

        _Output_TW(260) = "260 PLC Flag 21"
        _Output_TW(261) = "261 PLC Flag 22"
        _Output_TW(262) = "262 PLC Flag 23"
        _Output_TW(263) = "263 PLC Flag 24"
        _Output_TW(264) = "264 PLC Flag 25"
        _Output_TW(265) = "265 PLC Flag 26"
        _Output_TW(266) = "266 PLC Flag 27"
        _Output_TW(267) = "267 PLC Flag 28"
        _Output_TW(268) = "268 PLC Flag 29"
        _Output_TW(269) = "269 PLC Flag 30"

        _Output_TW(270) = "270 PLC Flag 31"
        _Output_TW(271) = "271 PLC Flag 32"
        _Output_TW(272) = "272 PLC Flag 33"
        _Output_TW(273) = "273 PLC Flag 34"
        _Output_TW(274) = "274 PLC Flag 35"
        _Output_TW(275) = "275 PLC Flag 36"
        _Output_TW(276) = "276 PLC Flag 37"
        _Output_TW(277) = "277 PLC Flag 38"
        _Output_TW(278) = "278 PLC Flag 39"
        _Output_TW(279) = "279 PLC Flag 40"
#End Region

#End Region

#Region "台湾  扩展控制与通用控制共用索引值"
        ' Slots 280 to 299 are reserved, as in the other two languages.
        _Output_TW(280) = "280 保留"
        _Output_TW(281) = "281 保留"
        _Output_TW(282) = "282 保留"
        _Output_TW(283) = "283 保留"
        _Output_TW(284) = "284 保留"
        _Output_TW(285) = "285 保留"
        _Output_TW(286) = "286 保留"
        _Output_TW(287) = "287 保留"
        _Output_TW(288) = "288 保留"
        _Output_TW(289) = "289 保留"

        _Output_TW(290) = "290 保留"
        _Output_TW(291) = "291 保留"
        _Output_TW(292) = "292 保留"
        _Output_TW(293) = "293 保留"
        _Output_TW(294) = "294 保留"
        _Output_TW(295) = "295 保留"
        _Output_TW(296) = "296 保留"
        _Output_TW(297) = "297 保留"
        _Output_TW(298) = "298 保留"
        _Output_TW(299) = "299 保留"
#End Region

#Region "英文"
        ' The English outputs keep the same 000 to 299 order and prefixes, so index n must name
        ' the same output as the two Chinese tables.
        _Output_E(0) = "000 Not Used"
        _Output_E(1) = "001 Custom Period 1"
        _Output_E(2) = "002 Custom Period 2"
        _Output_E(3) = "003 Custom Period 3"
        _Output_E(4) = "004 Custom Period 4"
        _Output_E(5) = "005 Custom Period 5"
        _Output_E(6) = "006 Custom Period 6"
        _Output_E(7) = "007 Custom Combined 1"
        _Output_E(8) = "008 Custom Combined 2"
        _Output_E(9) = "009 Custom Combined 3"
        _Output_E(10) = "010 Custom Combined 4"
        _Output_E(11) = "011 Custom Combined 5"
        _Output_E(12) = "012 Custom Combined 6"
        _Output_E(13) = "013 Reserved" 'USER_CONFIGED
        _Output_E(14) = "014 Oil Pump Control"
        _Output_E(15) = "015 Gas Choke On"
        _Output_E(16) = "016 Gas Ignition"
        _Output_E(17) = "017 Air Flap Control"
        _Output_E(18) = "018 Audible Alarm"
        _Output_E(19) = "019 Louver Control"
        _Output_E(20) = "020 Fuel Pump Control"
        _Output_E(21) = "021 Heater Control"
        _Output_E(22) = "022 Cooler Control"
        _Output_E(23) = "023 Oil Pre-supply"
        _Output_E(24) = "024 Generator Excite"
        _Output_E(25) = "025 Pre-lubricate"
        _Output_E(26) = "026 Remote Control Output" 'CM222G
        _Output_E(27) = "027 GSM Power Supply" 'CM222G
        _Output_E(28) = "028 Reserved" 'Flag 27

#Region "通用控制"
        ' The English general control group is again 29 to 68.
        _Output_E(29) = "029 Close Gen Output"
        _Output_E(30) = "030 Open Output"
        _Output_E(31) = "031 Close Mains Output"
        _Output_E(32) = "032 Reserved" 'RESERVED
        _Output_E(33) = "033 Start Relay"
        _Output_E(34) = "034 Fuel Relay"
        _Output_E(35) = "035 Idle Control"
        _Output_E(36) = "036 Speed Raise Relay"
        _Output_E(37) = "037 Speed Drop Relay"
        _Output_E(38) = "038 Energise to Stop"
        _Output_E(39) = "039 Speed Drop Pulse" 'SPEED Drop
        _Output_E(40) = "040 ECU Stop"
        _Output_E(41) = "041 ECU Power Supply"
        _Output_E(42) = "042 Speed Raise Pulse" 'SPEED UP
        _Output_E(43) = "043 Crank Success"
        _Output_E(44) = "044 Generator OK"
        _Output_E(45) = "045 Generator Load Available" 'Internally readyloadmains must proceed before genload
        _Output_E(46) = "046 Mains Ok"
        _Output_E(47) = "047 Reserved" 'RESERVED
        _Output_E(48) = "048 Common Alarm"
        _Output_E(49) = "049 Common Trip and Stop"
        _Output_E(50) = "050 Common Shutdown"
        _Output_E(51) = "051 Common Trip"
        _Output_E(52) = "052 Common Warning"
        _Output_E(53) = "053 Reserved"
        _Output_E(54) = "054 Battery Over Voltage"
        _Output_E(55) = "055 Battery Under Voltage"
        _Output_E(56) = "056 Charge Alternator Failure"
        _Output_E(57) = "057 Reserved"
        _Output_E(58) = "058 Reserved"
        _Output_E(59) = "059 ECU Key Switch"
        _Output_E(60) = "060 ECU Warning"
        _Output_E(61) = "061 ECU Shutdown"
        _Output_E(62) = "062 ECU Communication Failure"
        _Output_E(63) = "063 Reserved" 'COOLANT LEVEL
        _Output_E(64) = "064 Reserved" 'COOLANT TEMP SW
        _Output_E(65) = "065 Reserved" 'EMERGENCY STOP
        _Output_E(66) = "066 Reserved" 'User Configured Output 4 'CM222G
        _Output_E(67) = "067 Reserved" 'User Configured Input 4
        _Output_E(68) = "068 Reserved" 'User Configured Input 5 
#End Region

#Region "DO输出"
        ' Digital input n active is at 68 + n, so "069" is input 1.
        _Output_E(69) = "069 Digital Input 1 Active" 'Digital Input A.B.C
        _Output_E(70) = "070 Digital Input 2 Active" 'Digital Input A.B.C
        _Output_E(71) = "071 Digital Input 3 Active" 'Digital Input A.B.C
        _Output_E(72) = "072 Digital Input 4 Active" 'Digital Input A.B.C
        _Output_E(73) = "073 Digital Input 5 Active" 'Digital Input A.B.C
        _Output_E(74) = "074 Digital Input 6 Active" 'Digital Input A.B.C
        _Output_E(75) = "075 Digital Input 7 Active" 'Digital Input A.B.C
        _Output_E(76) = "076 Digital Input 8 Active" 'Digital Input A.B.C
        _Output_E(77) = "077 Reserved" 'INPUT 1
        _Output_E(78) = "078 Reserved" 'INPUT 2 'CM222G
        _Output_E(79) = "079 Reserved" 'INPUT 3 'CM222G
        _Output_E(80) = "080 Reserved" 'INPUT 4 'CM222G
        ' "Exp DI Input n" sits at 80 + n. It names the same slot the Chinese labels call
        ' expansion switch input n active.
        _Output_E(81) = "081 Exp DI Input 1"
        _Output_E(82) = "082 Exp DI Input 2"
        _Output_E(83) = "083 Exp DI Input 3"
        _Output_E(84) = "084 Exp DI Input 4"
        _Output_E(85) = "085 Exp DI Input 5"
        _Output_E(86) = "086 Exp DI Input 6"
        _Output_E(87) = "087 Exp DI Input 7"
        _Output_E(88) = "088 Exp DI Input 8"
        _Output_E(89) = "089 Exp DI Input 9"
        _Output_E(90) = "090 Exp DI Input 10"
        _Output_E(91) = "091 Exp DI Input 11"
        _Output_E(92) = "092 Exp DI Input 12"
        _Output_E(93) = "093 Exp DI Input 13"
        _Output_E(94) = "094 Exp DI Input 14"
        _Output_E(95) = "095 Exp DI Input 15"
        _Output_E(96) = "096 Exp DI Input 16"
        _Output_E(97) = "097 Reserved" 'ALARM MUTE
        _Output_E(98) = "098 Reserved" 'DELAYEDOVERRIDE '98 KIP GENLOAD重写LLOP GENLOAD
#End Region

#Region "故障报警"
        ' The English fault range 99 to 229 keeps the Chinese index layout. The reserved slots
        ' keep their positions even where a trailing comment names an older meaning.
        _Output_E(99) = "099 Emergency Stop"
        _Output_E(100) = "100 Fail to Start"
        _Output_E(101) = "101 Fail to Stop"
        _Output_E(102) = "102 Under Speed Warning" ' 'UNDER SPEED PRE ALARM
        _Output_E(103) = "103 Under Speed Shutdown" ' 'UNDER SPEED
        _Output_E(104) = "104 Over Speed Warning" ' 'OVERSPEED PRE ALARM
        _Output_E(105) = "105 Over Speed Shutdown" ' 'OVERSPEED
        _Output_E(106) = "106 Reserved" ' 'CRANK FAIL DELAY
        _Output_E(107) = "107 Reserved" 'Throttle open
        _Output_E(108) = "108 Reserved" 'Throttle tracking error detection
        _Output_E(109) = "109 Gen Over Freq Warning" 'OVERFREQ PRE ALARM
        _Output_E(110) = "110 Gen Over Freq Shutdown" 'OVER FREQUENCY
        _Output_E(111) = "111 Gen Over Volt Warning" 'OVERVOLTS PRE ALARM
        _Output_E(112) = "112 Gen Over Volt Shutdown" 'OVERVOLTS
        _Output_E(113) = "113 Gen Under Freq Warning" 'UNDERFREQ PRE ALARM
        _Output_E(114) = "114 Gen Under Freq Shutdown" 'UNDERFREQUENCY
        _Output_E(115) = "115 Gen Under Volt Warn" 'UNDERVOLTS PREALARM
        _Output_E(116) = "116 Gen Under Volt Shutdown" 'UNDERVOLTS 'UNDERPREALARM
        _Output_E(117) = "117 Gen Loss of Phase" 'LOSS OF PHASE
        _Output_E(118) = "118 Gen Reverse Phase" 'REVERSE PHASE 'CM222G
        _Output_E(119) = "119 Reserved" 'Battery High Voltage
        _Output_E(120) = "120 Over Power Alarm" 'OVER LOAD
        _Output_E(121) = "121 Reserved" 'Under Load 
        _Output_E(122) = "122 Generator Reverse Power"
        _Output_E(123) = "123 Over Current Alarm"
        _Output_E(124) = "124 Reserved"
        _Output_E(125) = "125 Mains Inactive" 'Mains Inactive
        _Output_E(126) = "126 Mains Over Freq" 'Mains Over frequency
        _Output_E(127) = "127 Mains Over Volt" 'Mains Over Volt
        _Output_E(128) = "128 Mains Under Freq" 'Mains Under frequency
        _Output_E(129) = "129 Mains Under Volt" 'MAINS UNDER VOLT
        _Output_E(130) = "130 Phase Sequence Wrong" 'MAINS PHASE SEQ WRONG
        _Output_E(131) = "131 Mains Loss of Phase" 'MAINS LOSS OF PHASE
        _Output_E(132) = "132 Reserved" 'RPM Sensor
        _Output_E(133) = "133 Reserved" 'Bearing temperature high
        _Output_E(134) = "134 Reserved" 'Over current
        _Output_E(135) = "135 Reserved" 'ungrounded
        _Output_E(136) = "136 Reserved" 'loss excitation
        _Output_E(137) = "137 Reserved" 'Mains single failure
        _Output_E(138) = "138 Reserved" 'Mains triphase failure
        _Output_E(139) = "139 High Temperature Warning"
        _Output_E(140) = "140 Low Temperature Warning"
        _Output_E(141) = "141 High Temperature Shutdown" ' 'COOLANT TEMP
        _Output_E(142) = "142 Reserved"
        _Output_E(143) = "143 Low Oil Pressure Warning" 'LOW OIL PRESSURE PRE ALARM
        _Output_E(144) = "144 Low Oil Pressure Shutdown" 'LOW OIL PRESSURE
        _Output_E(145) = "145 Oil Pressure Open Circuit" 'INPUT FOR SENDER FAIL
        _Output_E(146) = "146 Reserved" 'HIGH OIL PRESSURE
        _Output_E(147) = "147 Low Fuel Level" 'LOW FUEL LEVEL
        _Output_E(148) = "148 Reserved" 'Fuel Input Pressure
        _Output_E(149) = "149 Reserved" 'Fuel Input Pressure PreAlarm
        _Output_E(150) = "150 Flexible Sensor 1 High Warn" 'Flexible Sensor 1 high warn
        _Output_E(151) = "151 Flexible Sensor 1 Low Warn" 'Flexible Sensor 1 low warn
        _Output_E(152) = "152 Flexible Sensor 1 High Shutdown" 'Flaxible sensor 1 high stop
        _Output_E(153) = "153 Flexible Sensor 1 Low Shutdown" 'Flaxible sensor 1 low stop
        _Output_E(154) = "154 Flexible Sensor 2 High Warn" 'Flaxible sensor 2 high warn
        _Output_E(155) = "155 Flexible Sensor 2 Low Warn" 'Flaxible sensor 2 low warn
        _Output_E(156) = "156 Flexible Sensor 2 High Shutdown" 'Flaxible sensor 2 high stop
        _Output_E(157) = "157 Flexible Sensor 2 Low Shutdown" 'Flaxible sensor 2 low stop
        _Output_E(158) = "158 Reserved"
        _Output_E(159) = "159 Reserved"
        _Output_E(160) = "160 Reserved"
        _Output_E(161) = "161 Reserved"
        ' The compact English form "Exp1ChNN" names channel NN of expansion 1. Its four slots use
        ' the order high shutdown, high warning, low shutdown, low warning, as in Chinese.
        _Output_E(162) = "162 Exp1Ch15 High Shut"
        _Output_E(163) = "163 Exp1Ch15 High Warn"
        _Output_E(164) = "164 Exp1Ch15 Low Shut"
        _Output_E(165) = "165 Exp1Ch15 Low Warn"
        _Output_E(166) = "166 Exp1Ch16 High Shut"
        _Output_E(167) = "167 Exp1Ch16 High Warn"
        _Output_E(168) = "168 Exp1Ch16 Low Shut"
        _Output_E(169) = "169 Exp1Ch16 Low Warn"
        _Output_E(170) = "170 Exp1Ch17 High Shut"
        _Output_E(171) = "171 Exp1Ch17 High Warn"
        _Output_E(172) = "172 Exp1Ch17 Low Shut"
        _Output_E(173) = "173 Exp1Ch17 Low Warn"
        _Output_E(174) = "174 Exp1Ch18 High Shut"
        _Output_E(175) = "175 Exp1Ch18 High Warn"
        _Output_E(176) = "176 Exp1Ch18 Low Shut"
        _Output_E(177) = "177 Exp1Ch18 Low Warn"
        _Output_E(178) = "178 Exp1Ch19 High Shut"
        _Output_E(179) = "179 Exp1Ch19 High Warn"
        _Output_E(180) = "180 Exp1Ch19 Low Shut"
        _Output_E(181) = "181 Exp1Ch19 Low Warn"
        _Output_E(182) = "182 Exp1Ch20 High Shut"
        _Output_E(183) = "183 Exp1Ch20 High Warn"
        _Output_E(184) = "184 Exp1Ch20 Low Shut"
        _Output_E(185) = "185 Exp1Ch20 Low Warn"
        _Output_E(186) = "186 Exp1Ch21 High Shut"
        _Output_E(187) = "187 Exp1Ch21 High Warn"
        _Output_E(188) = "188 Exp1Ch21 Low Shut"
        _Output_E(189) = "189 Exp1Ch21 Low Warn"
        _Output_E(190) = "190 Exp1Ch22 High Shut"
        _Output_E(191) = "191 Exp1Ch22 High Warn"
        _Output_E(192) = "192 Exp1Ch22 Low Shut"
        _Output_E(193) = "193 Exp1Ch22 Low Warn"
        _Output_E(194) = "194 Exp1Ch23 High Shut"
        _Output_E(195) = "195 Exp1Ch23 High Warn"
        _Output_E(196) = "196 Exp1Ch23 Low Shut"
        _Output_E(197) = "197 Exp1Ch23 Low Warn"
        _Output_E(198) = "198 Exp1Ch24 High Shut"
        _Output_E(199) = "199 Exp1Ch24 High Warn"
        _Output_E(200) = "200 Exp1Ch24 Low Shut"
        _Output_E(201) = "201 Exp1Ch24 Low Warn"


        _Output_E(202) = "202 Reserved"
        _Output_E(203) = "203 Reserved"
        _Output_E(204) = "204 Reserved"
        _Output_E(205) = "205 Reserved"
        _Output_E(206) = "206 Reserved"
        _Output_E(207) = "207 Reserved"
        _Output_E(208) = "208 Reserved"
        _Output_E(209) = "209 Reserved"
        _Output_E(210) = "210 Reserved"
        _Output_E(211) = "211 Reserved"

        _Output_E(212) = "212 Reserved"
        _Output_E(213) = "213 Reserved"
        _Output_E(214) = "214 Reserved"
        _Output_E(215) = "215 Reserved"
        _Output_E(216) = "216 Reserved"
        _Output_E(217) = "217 Reserved"
        _Output_E(218) = "218 Reserved"
        _Output_E(219) = "219 Reserved"
        _Output_E(220) = "220 Reserved"
        _Output_E(221) = "221 Reserved"

        _Output_E(222) = "222 Reserved"
        _Output_E(223) = "223 Reserved"
        _Output_E(224) = "224 Reserved"
        _Output_E(225) = "225 Reserved"
        _Output_E(226) = "226 Reserved"
        _Output_E(227) = "227 Reserved"
        _Output_E(228) = "228 Reserved"
        _Output_E(229) = "229 Reserved"
#End Region

#Region "状态指示"
        ' The English status labels use the same 230 to 239 slots.
        _Output_E(230) = "230 Stop Mode" ' 'STOP MODE
        _Output_E(231) = "231 Manual Mode" ' 'MANUAL MODE
        _Output_E(232) = "232 Reserved" ' 'REMOTECONTROL
        _Output_E(233) = "233 Auto Mode" ' 'AUTO MODE
        _Output_E(234) = "234 Generator Load" ' 'READY LOAD GEN
        _Output_E(235) = "235 Mains Load" ' 'MAINS LOAD
        _Output_E(236) = "236 Reserved" ' 'Flag 37
        _Output_E(237) = "237 Reserved" ' 'Flag 38
        _Output_E(238) = "238 Reserved" ' 'Flag 39
        _Output_E(239) = "239 Reserved" ' 'Flag 40
#End Region

#Region "PLC"
        ' PLC flag n is at 239 + n.
        _Output_E(240) = "240 PLC Flag 1"
        _Output_E(241) = "241 PLC Flag 2"
        _Output_E(242) = "242 PLC Flag 3"
        _Output_E(243) = "243 PLC Flag 4"
        _Output_E(244) = "244 PLC Flag 5"
        _Output_E(245) = "245 PLC Flag 6"
        _Output_E(246) = "246 PLC Flag 7"
        _Output_E(247) = "247 PLC Flag 8"
        _Output_E(248) = "248 PLC Flag 9"
        _Output_E(249) = "249 PLC Flag 10"

        _Output_E(250) = "250 PLC Flag 11"
        _Output_E(251) = "251 PLC Flag 12"
        _Output_E(252) = "252 PLC Flag 13"
        _Output_E(253) = "253 PLC Flag 14"
        _Output_E(254) = "254 PLC Flag 15"
        _Output_E(255) = "255 PLC Flag 16"
        _Output_E(256) = "256 PLC Flag 17"
        _Output_E(257) = "257 PLC Flag 18"
        _Output_E(258) = "258 PLC Flag 19"
        _Output_E(259) = "259 PLC Flag 20"

        _Output_E(260) = "260 PLC Flag 21"
        _Output_E(261) = "261 PLC Flag 22"
        _Output_E(262) = "262 PLC Flag 23"
        _Output_E(263) = "263 PLC Flag 24"
        _Output_E(264) = "264 PLC Flag 25"
        _Output_E(265) = "265 PLC Flag 26"
        _Output_E(266) = "266 PLC Flag 27"
        _Output_E(267) = "267 PLC Flag 28"
        _Output_E(268) = "268 PLC Flag 29"
        _Output_E(269) = "269 PLC Flag 30"

        _Output_E(270) = "270 PLC Flag 31"
        _Output_E(271) = "271 PLC Flag 32"
        _Output_E(272) = "272 PLC Flag 33"
        _Output_E(273) = "273 PLC Flag 34"
        _Output_E(274) = "274 PLC Flag 35"
        _Output_E(275) = "275 PLC Flag 36"
        _Output_E(276) = "276 PLC Flag 37"
        _Output_E(277) = "277 PLC Flag 38"
        _Output_E(278) = "278 PLC Flag 39"
        _Output_E(279) = "279 PLC Flag 40"
#End Region

#End Region

#Region "英文  扩展控制与通用控制共用索引值"
        ' Slots 280 to 299 are reserved, as in both Chinese tables.
        _Output_E(280) = "280 Reserved" 'RESERVED
        _Output_E(281) = "281 Reserved" 'RESERVED
        _Output_E(282) = "282 Reserved" 'RESERVED
        _Output_E(283) = "283 Reserved" 'RESERVED
        _Output_E(284) = "284 Reserved" 'RESERVED
        _Output_E(285) = "285 Reserved" 'RESERVED
        _Output_E(286) = "286 Reserved" 'RESERVED
        _Output_E(287) = "287 Reserved" 'RESERVED
        _Output_E(288) = "288 Reserved" 'RESERVED
        _Output_E(289) = "289 Reserved" 'RESERVED

        _Output_E(290) = "290 Reserved" 'RESERVED
        _Output_E(291) = "291 Reserved" 'RESERVED
        _Output_E(292) = "292 Reserved" 'RESERVED
        _Output_E(293) = "293 Reserved" 'RESERVED
        _Output_E(294) = "294 Reserved" 'RESERVED
        _Output_E(295) = "295 Reserved" 'RESERVED
        _Output_E(296) = "296 Reserved" 'RESERVED
        _Output_E(297) = "297 Reserved" 'RESERVED

        _Output_E(298) = "298 Reserved" 'RESERVED
        _Output_E(299) = "299 Reserved" 'RESERVED
#End Region


#Region "中文  ATS控制   03版1.4以上使用"
        ' Transfer-switch states have no number prefix, so the index is the only key. There are
        ' eleven states, 0 to 10: 5 and 6 are a breaker closed, 7 to 9 are waiting states, and 10
        ' is normal. Any state value above 10 lies outside the array.
        _ATSState_C(0) = "负载断开"
        _ATSState_C(1) = "市电带载"
        _ATSState_C(2) = "发电带载"
        _ATSState_C(3) = "分闸"
        _ATSState_C(4) = "开关转换"
        _ATSState_C(5) = "市电合闸"
        _ATSState_C(6) = "发电合闸"
        _ATSState_C(7) = "等待分闸"
        _ATSState_C(8) = "等待发电合闸"
        _ATSState_C(9) = "等待市电合闸"
        _ATSState_C(10) = "正常"
#End Region

#Region "台湾  ATS控制"
        ' The Traditional Chinese transfer states use the same eleven indices as the Simplified
        ' table.
        _ATSState_TW(0) = "負載斷開"
        _ATSState_TW(1) = "市電帶載"
        _ATSState_TW(2) = "發電帶載"
        _ATSState_TW(3) = "分閘"
        _ATSState_TW(4) = "開關轉換"
        _ATSState_TW(5) = "市電合閘"
        _ATSState_TW(6) = "發電合閘"
        _ATSState_TW(7) = "等待分閘"
        _ATSState_TW(8) = "等待發電合閘"
        _ATSState_TW(9) = "等待市電合閘"
        _ATSState_TW(10) = "正常"
#End Region

#Region "英文  ATS控制"
        ' The English transfer states use the same eleven indices. A state is identified by its
        ' index, not by how its English text reads.
        _ATSState_E(0) = "Close Load"
        _ATSState_E(1) = "Mains Load"
        _ATSState_E(2) = "Gen Load"
        _ATSState_E(3) = "Breaker Opening"
        _ATSState_E(4) = "Transfer Rest"
        _ATSState_E(5) = "Mains Breaker Closed"
        _ATSState_E(6) = "Gen Breaker Closed"
        _ATSState_E(7) = "Wait Opening"
        _ATSState_E(8) = "Wait Gen Close"
        _ATSState_E(9) = "Wait Mains Close"
        _ATSState_E(10) = "Normal"
#End Region

#Region "中文  传感器源类型"
        ' Pressure sensor sources: 0 means no sensor, 1 and 2 are user-defined curves (resistance,
        ' 4-20mA), 3 to 14 are fixed curves, and 15 is reserved. Each label carries its two-digit
        ' index.
        _Pressure_C(0) = "00 不使用"
        _Pressure_C(1) = "01 自定义电阻曲线"
        _Pressure_C(2) = "02 自定义4-20mA曲线"
        ' One curve family appears at both 3 and 10, and another at 6, 11 and 12; only the bar
        ' range in the label differs. The index, not the name, selects the range, so these entries
        ' must not be merged.
        _Pressure_C(3) = "03 VDO 10Bar"
        _Pressure_C(4) = "04 CURTIS"
        _Pressure_C(5) = "05 VOLVO-EC"
        _Pressure_C(6) = "06 DATCON 10Bar"
        _Pressure_C(7) = "07 SGX"
        _Pressure_C(8) = "08 SGD"
        _Pressure_C(9) = "09 SGH"
        _Pressure_C(10) = "10 VDO 5Bar"
        _Pressure_C(11) = "11 DATCON 5Bar"
        _Pressure_C(12) = "12 DATCON 7Bar"
        _Pressure_C(13) = "13 SUZUKI"
        _Pressure_C(14) = "14 PRO"
        _Pressure_C(15) = "15 保留"
#End Region

#Region "台湾  传感器源类型"
        ' These are the same sixteen pressure slots in Traditional Chinese. The fixed curve names
        ' are identical across languages.
        _Pressure_TW(0) = "00 不使用"
        _Pressure_TW(1) = "01 自定義電阻曲綫"
        _Pressure_TW(2) = "02 自定義4-20mA曲綫"
        _Pressure_TW(3) = "03 VDO 10Bar"
        _Pressure_TW(4) = "04 CURTIS"
        _Pressure_TW(5) = "05 VOLVO-EC"
        _Pressure_TW(6) = "06 DATCON 10Bar"
        _Pressure_TW(7) = "07 SGX"
        _Pressure_TW(8) = "08 SGD"
        _Pressure_TW(9) = "09 SGH"
        _Pressure_TW(10) = "10 VDO 5Bar"
        _Pressure_TW(11) = "11 DATCON 5Bar"
        _Pressure_TW(12) = "12 DATCON 7Bar"
        _Pressure_TW(13) = "13 SUZUKI"
        _Pressure_TW(14) = "14 PRO"
        _Pressure_TW(15) = "15 保留"
#End Region

#Region "英文  传感器源类型"
        ' These are the same sixteen pressure slots in English, with index 0 "Not Used".
        _Pressure_E(0) = "00 Not Used"
        _Pressure_E(1) = "01 User Configured(Resistance)"
        _Pressure_E(2) = "02 User Configured(4-20mA)"
        _Pressure_E(3) = "03 VDO 10Bar"
        _Pressure_E(4) = "04 CURTIS"
        _Pressure_E(5) = "05 VOLVO-EC"
        _Pressure_E(6) = "06 DATCON 10Bar"
        _Pressure_E(7) = "07 SGX"
        _Pressure_E(8) = "08 SGD"
        _Pressure_E(9) = "09 SGH"
        _Pressure_E(10) = "10 VDO 5Bar"
        _Pressure_E(11) = "11 DATCON 5Bar"
        _Pressure_E(12) = "12 DATCON 7Bar"
        _Pressure_E(13) = "13 SUZUKI"
        _Pressure_E(14) = "14 PRO"
        _Pressure_E(15) = "15 Reserved"
#End Region

#Region "中文  传感器源类型"
        ' Temperature sources share slots 0 to 2 with pressure (none, resistance curve, 4-20mA
        ' curve). Slots 13 to 15 are reserved.
        _Temperature_C(0) = "00 不使用"
        _Temperature_C(1) = "01 自定义电阻曲线"
        _Temperature_C(2) = "02 自定义4-20mA曲线"
        _Temperature_C(3) = "03 VDO"
        _Temperature_C(4) = "04 CURTIS"
        _Temperature_C(5) = "05 VOLVO-EC"
        _Temperature_C(6) = "06 DATCON"
        _Temperature_C(7) = "07 SGX"
        _Temperature_C(8) = "08 SGD"
        _Temperature_C(9) = "09 SGH"
        _Temperature_C(10) = "10 PT100"
        ' Temperature and pressure share the first ten labels (0 to 9), but from 10 they diverge:
        ' here 10 is PT100, and names that are shared sit two slots lower than in the pressure
        ' table (13 there becomes 11 here). An index read from one table must never be used to
        ' look up the other.
        _Temperature_C(11) = "11 SUZUKI"
        _Temperature_C(12) = "12 PRO"
        _Temperature_C(13) = "13 保留"
        _Temperature_C(14) = "14 保留"
        _Temperature_C(15) = "15 保留"
#End Region

#Region "台湾  传感器源类型"
        ' These are the same sixteen temperature slots in Traditional Chinese.
        _Temperature_TW(0) = "00 不使用"
        _Temperature_TW(1) = "01 自定義電阻曲綫"
        _Temperature_TW(2) = "02 自定義4-20mA曲綫"
        _Temperature_TW(3) = "03 VDO"
        _Temperature_TW(4) = "04 CURTIS"
        _Temperature_TW(5) = "05 VOLVO-EC"
        _Temperature_TW(6) = "06 DATCON"
        _Temperature_TW(7) = "07 SGX"
        _Temperature_TW(8) = "08 SGD"
        _Temperature_TW(9) = "09 SGH"
        _Temperature_TW(10) = "10 PT100"
        _Temperature_TW(11) = "11 SUZUKI"
        _Temperature_TW(12) = "12 PRO"
        _Temperature_TW(13) = "13 保留" ''温度源3
        _Temperature_TW(14) = "14 保留" ''液压源3
        _Temperature_TW(15) = "15 保留" ''液位源3
#End Region

#Region "英文  传感器源类型"
        ' These are the same sixteen temperature slots in English.
        _Temperature_E(0) = "00 Not Used"
        _Temperature_E(1) = "01 User Configured(Resistance)"
        _Temperature_E(2) = "02 User Configured(4-20mA)" ''4~20mA温度传感器
        _Temperature_E(3) = "03 VDO"
        _Temperature_E(4) = "04 CURTIS"
        _Temperature_E(5) = "05 VOLVO-EC"
        _Temperature_E(6) = "06 DATCON"
        _Temperature_E(7) = "07 SGX"
        _Temperature_E(8) = "08 SGD"
        _Temperature_E(9) = "09 SGH"
        _Temperature_E(10) = "10 PT100"
        _Temperature_E(11) = "11 SUZUKI"
        _Temperature_E(12) = "12 PRO"
        _Temperature_E(13) = "13 Reserved" ''温度源3
        _Temperature_E(14) = "14 Reserved" ''液压源3
        _Temperature_E(15) = "15 Reserved" ''液位源3
#End Region

#Region "中文  扩展开关"
        ' Alarm labels carry no number prefix, so the index is their only key. The same text
        ' recurs at several indices; maintenance 1 due sits at 10, 177, 241 and 316. A label
        ' therefore cannot be turned back into an index. Going by the labels, the table runs in
        ' severity groups: 0 to 175 shutdown, 176 to 239 trip and stop, 240 to 303 trip without
        ' stop, and 304 to 479 warnings.
        _PLCAlarmStr_C(0) = "紧急停机报警" 'FAIL TO STOP
        _PLCAlarmStr_C(1) = "超速报警停机" 'EMERGENCY STOP
        _PLCAlarmStr_C(2) = "欠速报警停机" 'FAIL TO STOP move to common shutdown at back
        _PLCAlarmStr_C(3) = "速度信号丢失报警" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_C(4) = "发电过频报警停机" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_C(5) = "发电欠频停机" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_C(6) = "发电过压停机" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_C(7) = "发电欠压停机" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_C(8) = "起动失败报警" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_C(9) = "发电过流停机" 'OVERCURRENT SHUTDOWN
        ' Maintenance 1 due sits inside the first shutdown stretch at 10. Maintenance 2 and 3 come
        ' later, at 144 and 145.
        _PLCAlarmStr_C(10) = "维护1时间到" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_C(11) = "ECU报警停机" 'ECU WARIARY
        _PLCAlarmStr_C(12) = "逆功率报警停机" 'REVERSE POWER
        _PLCAlarmStr_C(13) = "过功率报警停机" 'OVER POWER
        _PLCAlarmStr_C(14) = "温度高输入报警停机" 'HIGH COOLANT TEMP
        _PLCAlarmStr_C(15) = "油压低输入报警停机" 'LOW OIL PRESSURE
        _PLCAlarmStr_C(16) = "ECU通信失败报警停机" 'ECU COMMS FAILURE
        _PLCAlarmStr_C(17) = "保留" 'RESERVED
        _PLCAlarmStr_C(18) = "保留" 'RESERVED
        _PLCAlarmStr_C(19) = "发电相序错误报警停机" 'PHASE SENCE
        _PLCAlarmStr_C(20) = "保留"
        _PLCAlarmStr_C(21) = "电流不平衡报警停机" 'CURRENT UNBALANCE
        _PLCAlarmStr_C(22) = "接地故障报警停机" 'EARTH FAULT
        _PLCAlarmStr_C(23) = "失磁故障报警停机" 'LOSS OF EXCITATION
        ' Sensor alarms from 24 to 32 come as open/high or open/low pairs: temperature 24/25,
        ' pressure 28/30, level 32. Slots 26, 27, 29 and 31 are reserved.
        _PLCAlarmStr_C(24) = "温度传感器开路" ' Temp Sensor Open
        _PLCAlarmStr_C(25) = "温度高报警停机" 'HIGH TEMPERATURE
        _PLCAlarmStr_C(26) = "保留" ' Aux Temp Sensor Open
        _PLCAlarmStr_C(27) = "保留" 'HIGH AUX TEMPERATURE
        _PLCAlarmStr_C(28) = "油压传感器开路" 'LOW OIL PRESSURE
        _PLCAlarmStr_C(29) = "保留" ' Aux Pressure Sensor Open
        _PLCAlarmStr_C(30) = "油压低报警停机" 'LOW AUX PRESSURE
        _PLCAlarmStr_C(31) = "保留" 'Aux Level Sensor Open
        _PLCAlarmStr_C(32) = "液位传感器开路" 'LOW AUX LEVEL
        _PLCAlarmStr_C(33) = "保留" 'FLEX SENSE C INDICATOR Flexible Sensor C Warn
        _PLCAlarmStr_C(34) = "保留" 'FLEX SENSE C HIGH ALARM Flexible Sensor C High
        _PLCAlarmStr_C(35) = "保留" 'FLEX SENSE C LOW ALARM Flexible Sensor C Low
        ' Programmable sensor 1 is open 36, high 37 and low 38. Sensor 2 is open 40, high 41 and
        ' low 42, with 39 reserved between them.
        _PLCAlarmStr_C(36) = "可编程传感器1开路" 'FLEX SENSE D INDICATOR Flexible Sensor D Warn
        _PLCAlarmStr_C(37) = "可编程1高报警停机" 'FLEX SENSE D HIGH ALARM Flexible Sensor D High
        _PLCAlarmStr_C(38) = "可编程1低报警停机" 'FLEX SENSE D LOW ALARM Flexible Sensor D Low
        _PLCAlarmStr_C(39) = "保留" 'FLEX SENSE E INDICATOR Flexible Sensor E Warn
        _PLCAlarmStr_C(40) = "可编程传感器2开路" 'FLEX SENSE E HIGH ALARM Flexible Sensor E High
        _PLCAlarmStr_C(41) = "可编程2高报警停机" 'FLEX SENSE E LOW ALARM Flexible Sensor E Low
        _PLCAlarmStr_C(42) = "可编程2低报警停机"
        ' Slots 43 to 47 are reserved and fill out the first 48 entries, so expansion module 1
        ' starts at 48.
        _PLCAlarmStr_C(43) = "保留" 'RPM Sensor
        _PLCAlarmStr_C(44) = "保留" 'chang
        _PLCAlarmStr_C(45) = "保留" 'high temperature water
        _PLCAlarmStr_C(46) = "保留" 'flywheel gear
        _PLCAlarmStr_C(47) = "保留" 'water temperature senold
        ' Expansion input module 1 uses 32 slots, 48 to 79: communication failure, exhaust
        ' temperature high, then sensors 15 to 24 with three slots each (2 + 10 × 3 = 32). Sensor
        ' n open is at 50 + 3 × (n − 15); sensor 20 gives 65, 66 and 67.
        _PLCAlarmStr_C(48) = "输入模块1通信失败" 'EXP1 DI COMMS FAIL
        _PLCAlarmStr_C(49) = "输入模块1排气温度高" 'EXP1 DI EXHAUST TEMP HIGH
        _PLCAlarmStr_C(50) = "输入模块1传感器15开路" 'EXP1 DI Input15 OPEN
        _PLCAlarmStr_C(51) = "输入模块1传感器15高" 'EXP1 DI Input15 High
        _PLCAlarmStr_C(52) = "输入模块1传感器15低" 'EXP1 DI Input15 Low
        _PLCAlarmStr_C(53) = "输入模块1传感器16开路" 'EXP1 DI Input16 OPEN
        _PLCAlarmStr_C(54) = "输入模块1传感器16高" 'EXP1 DI Input16 High
        _PLCAlarmStr_C(55) = "输入模块1传感器16低" 'EXP1 DI Input16 Low
        _PLCAlarmStr_C(56) = "输入模块1传感器17开路" 'EXP1 DI Input17 OPEN
        _PLCAlarmStr_C(57) = "输入模块1传感器17高" 'EXP1 DI Input17 High
        _PLCAlarmStr_C(58) = "输入模块1传感器17低" 'EXP1 DI Input17 Low
        _PLCAlarmStr_C(59) = "输入模块1传感器18开路" 'EXP1 DI Input18 OPEN
        _PLCAlarmStr_C(60) = "输入模块1传感器18高" 'EXP1 DI Input18 High
        _PLCAlarmStr_C(61) = "输入模块1传感器18低" 'EXP1 DI Input18 Low
        _PLCAlarmStr_C(62) = "输入模块1传感器19开路" 'EXP1 DI Input19 OPEN
        _PLCAlarmStr_C(63) = "输入模块1传感器19高" 'EXP1 DI Input19 High
        _PLCAlarmStr_C(64) = "输入模块1传感器19低" 'EXP1 DI Input19 Low
        _PLCAlarmStr_C(65) = "输入模块1传感器20开路" 'EXP1 DI Input20 OPEN
        _PLCAlarmStr_C(66) = "输入模块1传感器20高" 'EXP1 DI Input20 High
        _PLCAlarmStr_C(67) = "输入模块1传感器20低" 'EXP1 DI Input20 Low
        _PLCAlarmStr_C(68) = "输入模块1传感器21开路" 'EXP1 DI Input21 OPEN
        _PLCAlarmStr_C(69) = "输入模块1传感器21高" 'EXP1 DI Input21 High
        _PLCAlarmStr_C(70) = "输入模块1传感器21低" 'EXP1 DI Input21 Low
        _PLCAlarmStr_C(71) = "输入模块1传感器22开路" 'EXP1 DI Input22 OPEN
        _PLCAlarmStr_C(72) = "输入模块1传感器22高" 'EXP1 DI Input22 High
        _PLCAlarmStr_C(73) = "输入模块1传感器22低" 'EXP1 DI Input22 Low
        _PLCAlarmStr_C(74) = "输入模块1传感器23开路" 'EXP1 DI Input23 OPEN
        _PLCAlarmStr_C(75) = "输入模块1传感器23高" 'EXP1 DI Input23 High
        _PLCAlarmStr_C(76) = "输入模块1传感器23低" 'EXP1 DI Input23 Low
        _PLCAlarmStr_C(77) = "输入模块1传感器24开路" 'EXP1 DI Input24 OPEN
        _PLCAlarmStr_C(78) = "输入模块1传感器24高" 'EXP1 DI Input24 High
        _PLCAlarmStr_C(79) = "输入模块1传感器24低" 'EXP1 DI Input24 Low

        ' Module 2 repeats the same 32-slot layout at 80 to 111. Sensor n open is at 82 + 3 × (n −
        ' 15), so sensor 24 gives 109 to 111, the last slots before the input-port shutdowns.
        _PLCAlarmStr_C(80) = "输入模块2通信失败" 'EXP1 DI COMMS FAIL
        _PLCAlarmStr_C(81) = "输入模块2排气温度高" 'EXP1 DI EXHAUST TEMP HIGH
        _PLCAlarmStr_C(82) = "输入模块2传感器15开路" 'EXP2 DI Input15 OPEN
        _PLCAlarmStr_C(83) = "输入模块2传感器15高" 'EXP2 DI Input15 High
        _PLCAlarmStr_C(84) = "输入模块2传感器15低" 'EXP2 DI Input15 Low
        _PLCAlarmStr_C(85) = "输入模块2传感器16开路" 'EXP2 DI Input16 OPEN
        _PLCAlarmStr_C(86) = "输入模块2传感器16高" 'EXP2 DI Input16 High
        _PLCAlarmStr_C(87) = "输入模块2传感器16低" 'EXP2 DI Input16 Low
        _PLCAlarmStr_C(88) = "输入模块2传感器17开路" 'EXP2 DI Input17 OPEN
        _PLCAlarmStr_C(89) = "输入模块2传感器17高" 'EXP2 DI Input17 High
        _PLCAlarmStr_C(90) = "输入模块2传感器17低" 'EXP2 DI Input17 Low
        _PLCAlarmStr_C(91) = "输入模块2传感器18开路" 'EXP2 DI Input18 OPEN
        _PLCAlarmStr_C(92) = "输入模块2传感器18高" 'EXP2 DI Input18 High
        _PLCAlarmStr_C(93) = "输入模块2传感器18低" 'EXP2 DI Input18 Low
        _PLCAlarmStr_C(94) = "输入模块2传感器19开路" 'EXP2 DI Input19 OPEN
        _PLCAlarmStr_C(95) = "输入模块2传感器19高" 'EXP2 DI Input19 High
        _PLCAlarmStr_C(96) = "输入模块2传感器19低" 'EXP2 DI Input19 Low
        _PLCAlarmStr_C(97) = "输入模块2传感器20开路" 'EXP2 DI Input20 OPEN
        _PLCAlarmStr_C(98) = "输入模块2传感器20高" 'EXP2 DI Input20 High
        _PLCAlarmStr_C(99) = "输入模块2传感器20低" 'EXP2 DI Input20 Low
        _PLCAlarmStr_C(100) = "输入模块2传感器21开路" 'EXP2 DI Input21 OPEN
        _PLCAlarmStr_C(101) = "输入模块2传感器21高" 'EXP2 DI Input21 High
        _PLCAlarmStr_C(102) = "输入模块2传感器21低" 'EXP2 DI Input21 Low
        _PLCAlarmStr_C(103) = "输入模块2传感器22开路" 'EXP2 DI Input22 OPEN
        _PLCAlarmStr_C(104) = "输入模块2传感器22高" 'EXP2 DI Input22 High
        _PLCAlarmStr_C(105) = "输入模块2传感器22低" 'EXP2 DI Input22 Low
        _PLCAlarmStr_C(106) = "输入模块2传感器23开路" 'EXP2 DI Input23 OPEN
        _PLCAlarmStr_C(107) = "输入模块2传感器23高" 'EXP2 DI Input23 High
        _PLCAlarmStr_C(108) = "输入模块2传感器23低" 'EXP2 DI Input23 Low
        _PLCAlarmStr_C(109) = "输入模块2传感器24开路" 'EXP2 DI Input24 OPEN
        _PLCAlarmStr_C(110) = "输入模块2传感器24高" 'EXP2 DI Input24 High
        _PLCAlarmStr_C(111) = "输入模块2传感器24低" 'EXP2 DI Input24 Low

        ' Input port n shutdown is at 111 + n. Its trip-and-stop, trip-without-stop and warning
        ' copies are at 179 + n, 243 + n and 447 + n, so input 8 lands at 119, 187, 251 and 455.
        _PLCAlarmStr_C(112) = "输入口1停机" 'INPUTPORT1 SHUTDOWN
        _PLCAlarmStr_C(113) = "输入口2停机" 'INPUTPORT2 SHUTDOWN
        _PLCAlarmStr_C(114) = "输入口3停机" 'INPUTPORT3 SHUTDOWN
        _PLCAlarmStr_C(115) = "输入口4停机" 'INPUTPORT4 SHUTDOWN
        _PLCAlarmStr_C(116) = "输入口5停机" 'INPUTPORT5 SHUTDOWN
        _PLCAlarmStr_C(117) = "输入口6停机" 'INPUTPORT6 SHUTDOWN
        _PLCAlarmStr_C(118) = "输入口7停机" 'INPUTPORT7 SHUTDOWN
        _PLCAlarmStr_C(119) = "输入口8停机" 'INPUTPORT8 SHUTDOWN
        _PLCAlarmStr_C(120) = "保留" 'RESERVED
        _PLCAlarmStr_C(121) = "保留" 'RESERVED
        _PLCAlarmStr_C(122) = "保留" 'RESERVED
        _PLCAlarmStr_C(123) = "保留" 'RESERVED

        ' PLC function n is at 123 + n here. The same twenty labels repeat at 191 + n, 255 + n and
        ' 459 + n, one run per severity group, so PLC function 20 is at 143, 211, 275 and 479.
        _PLCAlarmStr_C(124) = "PLC功能1"
        _PLCAlarmStr_C(125) = "PLC功能2"
        _PLCAlarmStr_C(126) = "PLC功能3"
        _PLCAlarmStr_C(127) = "PLC功能4"
        _PLCAlarmStr_C(128) = "PLC功能5"
        _PLCAlarmStr_C(129) = "PLC功能6"
        _PLCAlarmStr_C(130) = "PLC功能7"
        _PLCAlarmStr_C(131) = "PLC功能8"
        _PLCAlarmStr_C(132) = "PLC功能9"
        _PLCAlarmStr_C(133) = "PLC功能10"
        _PLCAlarmStr_C(134) = "PLC功能11"
        _PLCAlarmStr_C(135) = "PLC功能12"
        _PLCAlarmStr_C(136) = "PLC功能13"
        _PLCAlarmStr_C(137) = "PLC功能14"
        _PLCAlarmStr_C(138) = "PLC功能15"
        _PLCAlarmStr_C(139) = "PLC功能16"
        _PLCAlarmStr_C(140) = "PLC功能17"
        _PLCAlarmStr_C(141) = "PLC功能18"
        _PLCAlarmStr_C(142) = "PLC功能19"
        _PLCAlarmStr_C(143) = "PLC功能20"

        ' Maintenance 2 and 3 due follow the PLC run. Their copies in the later groups are at
        ' 212/213, 276/277 and 445/446.
        _PLCAlarmStr_C(144) = "维护2时间到" 'MAINTENANCE ALARM 2
        _PLCAlarmStr_C(145) = "维护3时间到" 'MAINTENANCE ALARM 3

        ' This pair of expansion communication failures (input, output) recurs at 190/191, 254/255
        ' and 417/418. In the warning group a GSM failure at 416 comes first.
        _PLCAlarmStr_C(146) = "扩展开关输入通信失败" 'CAM ECU COMMS FAIL
        _PLCAlarmStr_C(147) = "扩展开关输出通信失败" 'Exp DO Com Alarm

        ' Expansion switch input n is at 147 + n here, with copies at 213 + n, 277 + n and 418 +
        ' n. Input 16 therefore lands at 163, 229, 293 and 434.
        _PLCAlarmStr_C(148) = "扩展开关输入1"
        _PLCAlarmStr_C(149) = "扩展开关输入2"
        _PLCAlarmStr_C(150) = "扩展开关输入3"
        _PLCAlarmStr_C(151) = "扩展开关输入4"
        _PLCAlarmStr_C(152) = "扩展开关输入5"
        _PLCAlarmStr_C(153) = "扩展开关输入6"
        _PLCAlarmStr_C(154) = "扩展开关输入7"
        _PLCAlarmStr_C(155) = "扩展开关输入8"
        _PLCAlarmStr_C(156) = "扩展开关输入9"
        _PLCAlarmStr_C(157) = "扩展开关输入10"
        _PLCAlarmStr_C(158) = "扩展开关输入11"
        _PLCAlarmStr_C(159) = "扩展开关输入12"
        _PLCAlarmStr_C(160) = "扩展开关输入13"
        _PLCAlarmStr_C(161) = "扩展开关输入14"
        _PLCAlarmStr_C(162) = "扩展开关输入15"
        _PLCAlarmStr_C(163) = "扩展开关输入16"

        ' Slots 164 to 175 are reserved. These twelve slots end the shutdown group so that
        ' trip-and-stop starts at 176.
        _PLCAlarmStr_C(164) = "保留"
        _PLCAlarmStr_C(165) = "保留"
        _PLCAlarmStr_C(166) = "保留"
        _PLCAlarmStr_C(167) = "保留"
        _PLCAlarmStr_C(168) = "保留"
        _PLCAlarmStr_C(169) = "保留"
        _PLCAlarmStr_C(170) = "保留"
        _PLCAlarmStr_C(171) = "保留"
        _PLCAlarmStr_C(172) = "保留"
        _PLCAlarmStr_C(173) = "保留"
        _PLCAlarmStr_C(174) = "保留"
        _PLCAlarmStr_C(175) = "保留"

        ' The trip-and-stop group starts at 176 with over current, maintenance 1, reverse power
        ' and over power. Inputs 1 to 8 follow at 179 + n.
        _PLCAlarmStr_C(176) = "过流跳闸停机" 'FAIL TO STOP
        _PLCAlarmStr_C(177) = "维护1时间到" 'EMERGENCY STOP
        _PLCAlarmStr_C(178) = "逆功率跳闸停机" 'OVERSPEED SHUTDOWN
        _PLCAlarmStr_C(179) = "过功率跳闸停机" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_C(180) = "输入口1跳闸停机" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_C(181) = "输入口2跳闸停机" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_C(182) = "输入口3跳闸停机" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_C(183) = "输入口4跳闸停机" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_C(184) = "输入口5跳闸停机" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_C(185) = "输入口6跳闸停机" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_C(186) = "输入口7跳闸停机" 'OVERCURRENT SHUTDOWN
        _PLCAlarmStr_C(187) = "输入口8跳闸停机" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_C(188) = "保留" 'ECU WARIARY
        _PLCAlarmStr_C(189) = "保留" 'REVERSE POWER

        _PLCAlarmStr_C(190) = "扩展开关输入通信失败" 'OVER POWER
        _PLCAlarmStr_C(191) = "扩展开关输出通信失败" 'HIGH COOLANT TEMP

        _PLCAlarmStr_C(192) = "PLC功能1"
        _PLCAlarmStr_C(193) = "PLC功能2"
        _PLCAlarmStr_C(194) = "PLC功能3"
        _PLCAlarmStr_C(195) = "PLC功能4"
        _PLCAlarmStr_C(196) = "PLC功能5"
        _PLCAlarmStr_C(197) = "PLC功能6"
        _PLCAlarmStr_C(198) = "PLC功能7"
        _PLCAlarmStr_C(199) = "PLC功能8"
        _PLCAlarmStr_C(200) = "PLC功能9"
        _PLCAlarmStr_C(201) = "PLC功能10"
        _PLCAlarmStr_C(202) = "PLC功能11"
        _PLCAlarmStr_C(203) = "PLC功能12"
        _PLCAlarmStr_C(204) = "PLC功能13"
        _PLCAlarmStr_C(205) = "PLC功能14"
        _PLCAlarmStr_C(206) = "PLC功能15"
        _PLCAlarmStr_C(207) = "PLC功能16"
        _PLCAlarmStr_C(208) = "PLC功能17"
        _PLCAlarmStr_C(209) = "PLC功能18"
        _PLCAlarmStr_C(210) = "PLC功能19"
        _PLCAlarmStr_C(211) = "PLC功能20"

        _PLCAlarmStr_C(212) = "维护2时间到" 'ENGINE WATER TEMP SENOLD
        _PLCAlarmStr_C(213) = "维护3时间到" 'ECU WARNING DELAY

        _PLCAlarmStr_C(214) = "扩展开关输入1"
        _PLCAlarmStr_C(215) = "扩展开关输入2"
        _PLCAlarmStr_C(216) = "扩展开关输入3"
        _PLCAlarmStr_C(217) = "扩展开关输入4"
        _PLCAlarmStr_C(218) = "扩展开关输入5"
        _PLCAlarmStr_C(219) = "扩展开关输入6"
        _PLCAlarmStr_C(220) = "扩展开关输入7"
        _PLCAlarmStr_C(221) = "扩展开关输入8"
        _PLCAlarmStr_C(222) = "扩展开关输入9"
        _PLCAlarmStr_C(223) = "扩展开关输入10"
        _PLCAlarmStr_C(224) = "扩展开关输入11"
        _PLCAlarmStr_C(225) = "扩展开关输入12"
        _PLCAlarmStr_C(226) = "扩展开关输入13"
        _PLCAlarmStr_C(227) = "扩展开关输入14"
        _PLCAlarmStr_C(228) = "扩展开关输入15"
        _PLCAlarmStr_C(229) = "扩展开关输入16"

        ' Slots 230 to 236 are reserved and sit between the expansion inputs and the last three
        ' trip-and-stop entries.
        _PLCAlarmStr_C(230) = "保留"
        _PLCAlarmStr_C(231) = "保留"
        _PLCAlarmStr_C(232) = "保留"
        _PLCAlarmStr_C(233) = "保留"
        _PLCAlarmStr_C(234) = "保留"
        _PLCAlarmStr_C(235) = "保留"
        _PLCAlarmStr_C(236) = "保留"

        ' These three are still trip-and-stop alarms, placed after the reserved run 230 to 236.
        ' Their no-stop copies sit 63 higher, at 300 to 302, not 64 like the rest.
        _PLCAlarmStr_C(237) = "失磁故障跳闸停机" 'FAIL TO STOP
        _PLCAlarmStr_C(238) = "接地故障跳闸停机" 'EMERGENCY STOP
        _PLCAlarmStr_C(239) = "电流不平衡跳闸停机" 'OVERSPEED SHUTDOWN
        ' The trip-without-stop entries 240 to 293 sit 64 above the trip-and-stop entries with the
        ' same meaning. Over current goes from 176 to 240, input 1 from 180 to 244, PLC function 1
        ' from 192 to 256 and expansion input 16 from 229 to 293.
        _PLCAlarmStr_C(240) = "过流跳闸不停机" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_C(241) = "维护1时间到" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_C(242) = "逆功率跳闸不停机" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_C(243) = "过功率跳闸不停机" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_C(244) = "输入口1跳闸不停机" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_C(245) = "输入口2跳闸不停机" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_C(246) = "输入口3跳闸不停机" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_C(247) = "输入口4跳闸不停机" 'OVERCURRENT SHUTDOWN
        _PLCAlarmStr_C(248) = "输入口5跳闸不停机" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_C(249) = "输入口6跳闸不停机" 'ECU WARIARY
        _PLCAlarmStr_C(250) = "输入口7跳闸不停机" 'REVERSE POWER
        _PLCAlarmStr_C(251) = "输入口8跳闸不停机" 'OVER POWER

        ' Slots 252 and 253 are reserved. They keep the communication-failure pair at 254/255, 64
        ' above 190/191.
        _PLCAlarmStr_C(252) = "保留"
        _PLCAlarmStr_C(253) = "保留"

        _PLCAlarmStr_C(254) = "扩展开关输入通信失败" 'AUX INPUT 23 ELE TRIP
        _PLCAlarmStr_C(255) = "扩展开关输出通信失败" 'AUX INPUT 24 ELE TRIP

        _PLCAlarmStr_C(256) = "PLC功能1"
        _PLCAlarmStr_C(257) = "PLC功能2"
        _PLCAlarmStr_C(258) = "PLC功能3"
        _PLCAlarmStr_C(259) = "PLC功能4"
        _PLCAlarmStr_C(260) = "PLC功能5"
        _PLCAlarmStr_C(261) = "PLC功能6"
        _PLCAlarmStr_C(262) = "PLC功能7"
        _PLCAlarmStr_C(263) = "PLC功能8"
        _PLCAlarmStr_C(264) = "PLC功能9"
        _PLCAlarmStr_C(265) = "PLC功能10"
        _PLCAlarmStr_C(266) = "PLC功能11"
        _PLCAlarmStr_C(267) = "PLC功能12"
        _PLCAlarmStr_C(268) = "PLC功能13"
        _PLCAlarmStr_C(269) = "PLC功能14"
        _PLCAlarmStr_C(270) = "PLC功能15"
        _PLCAlarmStr_C(271) = "PLC功能16"
        _PLCAlarmStr_C(272) = "PLC功能17"
        _PLCAlarmStr_C(273) = "PLC功能18"
        _PLCAlarmStr_C(274) = "PLC功能19"
        _PLCAlarmStr_C(275) = "PLC功能20"

        _PLCAlarmStr_C(276) = "维护2时间到" 'EXP1 Exhaust Temp Warning
        _PLCAlarmStr_C(277) = "维护3时间到"

        _PLCAlarmStr_C(278) = "扩展开关输入1"
        _PLCAlarmStr_C(279) = "扩展开关输入2"
        _PLCAlarmStr_C(280) = "扩展开关输入3"
        _PLCAlarmStr_C(281) = "扩展开关输入4"
        _PLCAlarmStr_C(282) = "扩展开关输入5"
        _PLCAlarmStr_C(283) = "扩展开关输入6"
        _PLCAlarmStr_C(284) = "扩展开关输入7"
        _PLCAlarmStr_C(285) = "扩展开关输入8"
        _PLCAlarmStr_C(286) = "扩展开关输入9"
        _PLCAlarmStr_C(287) = "扩展开关输入10"
        _PLCAlarmStr_C(288) = "扩展开关输入11"
        _PLCAlarmStr_C(289) = "扩展开关输入12"
        _PLCAlarmStr_C(290) = "扩展开关输入13"
        _PLCAlarmStr_C(291) = "扩展开关输入14"
        _PLCAlarmStr_C(292) = "扩展开关输入15"
        _PLCAlarmStr_C(293) = "扩展开关输入16"

        ' Slots 294 to 299 are reserved. They keep loss of excitation, earth fault and current
        ' unbalance at 300 to 302.
        _PLCAlarmStr_C(294) = "保留"
        _PLCAlarmStr_C(295) = "保留"
        _PLCAlarmStr_C(296) = "保留"
        _PLCAlarmStr_C(297) = "保留"
        _PLCAlarmStr_C(298) = "保留"
        _PLCAlarmStr_C(299) = "保留"

        _PLCAlarmStr_C(300) = "失磁故障跳闸不停机" 'INPUT PORT 8 SHUTDOWN
        _PLCAlarmStr_C(301) = "接地故障跳闸不停机" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_C(302) = "电流不平衡跳闸不停机"
        _PLCAlarmStr_C(303) = "保留"

        ' Warnings 304 to 310 mirror shutdown entries 1 to 7 at an offset of 303. Over speed moves
        ' from 1 to 304, and under voltage from 7 to 310. The pattern stops at 311: over current
        ' is warning 311 but shutdown 9, and fail to start (8) has no warning copy.
        _PLCAlarmStr_C(304) = "超速警告"
        _PLCAlarmStr_C(305) = "欠速警告"
        _PLCAlarmStr_C(306) = "速度信号丢失警告"
        _PLCAlarmStr_C(307) = "发电过频警告"
        _PLCAlarmStr_C(308) = "发电欠频警告"
        _PLCAlarmStr_C(309) = "发电过压警告"
        _PLCAlarmStr_C(310) = "发电欠压警告"
        _PLCAlarmStr_C(311) = "发电过流警告"
        _PLCAlarmStr_C(312) = "停机失败警告"
        _PLCAlarmStr_C(313) = "充电失败警告"
        _PLCAlarmStr_C(314) = "电池过压警告"
        _PLCAlarmStr_C(315) = "电池欠压警告"
        _PLCAlarmStr_C(316) = "维护1时间到"
        _PLCAlarmStr_C(317) = "逆功率警告"
        _PLCAlarmStr_C(318) = "过功率警告"
        _PLCAlarmStr_C(319) = "ECU警告"
        ' This label ends in a space. Its length and any exact text comparison include that space.
        _PLCAlarmStr_C(320) = "发电缺相警告 "
        _PLCAlarmStr_C(321) = "发电逆相序警告" 'Aux Phase Sense Failure
        _PLCAlarmStr_C(322) = "保留"

        ' Slots 323 to 327 are warnings with no shutdown-group copy at a fixed offset. The two
        ' breaker-failure warnings appear only here.
        _PLCAlarmStr_C(323) = "电流不平衡警告"
        _PLCAlarmStr_C(324) = "接地故障警告"
        _PLCAlarmStr_C(325) = "失磁故障警告"
        _PLCAlarmStr_C(326) = "市电开关失败警告"
        _PLCAlarmStr_C(327) = "发电开关失败警告"
        _PLCAlarmStr_C(328) = "温度传感器开路"
        _PLCAlarmStr_C(329) = "温度高警告"
        _PLCAlarmStr_C(330) = "保留"
        _PLCAlarmStr_C(331) = "保留"
        _PLCAlarmStr_C(332) = "油压传感器开路"
        _PLCAlarmStr_C(333) = "保留"
        _PLCAlarmStr_C(334) = "油压低警告"
        _PLCAlarmStr_C(335) = "保留"
        _PLCAlarmStr_C(336) = "液位传感器开路"
        _PLCAlarmStr_C(337) = "保留"
        _PLCAlarmStr_C(338) = "液位低警告"
        _PLCAlarmStr_C(339) = "保留"

        ' Programmable sensor warnings run from 340 to 346, each 304 above the matching shutdown
        ' entry from 36 to 42.
        _PLCAlarmStr_C(340) = "可编程传感器1开路"
        _PLCAlarmStr_C(341) = "可编程传感器1高"
        _PLCAlarmStr_C(342) = "可编程传感器1低"
        _PLCAlarmStr_C(343) = "保留"
        _PLCAlarmStr_C(344) = "可编程传感器2开路"
        _PLCAlarmStr_C(345) = "可编程传感器2高"
        _PLCAlarmStr_C(346) = "可编程传感器2低"
        _PLCAlarmStr_C(347) = "保留"
        _PLCAlarmStr_C(348) = "保留"
        _PLCAlarmStr_C(349) = "保留"
        _PLCAlarmStr_C(350) = "保留"
        _PLCAlarmStr_C(351) = "保留"

        ' This warning block sits exactly 304 slots above its shutdown twin: 50 + 304 = 354, and
        ' both are sensor 15 open. The offset holds over the whole module range 48 to 111 and for
        ' the sensor entries 24, 25, 28, 30, 32, 36 to 38 and 40 to 42 (24 gives 328, 42 gives
        ' 346). An edit on one side needs the matching edit 304 slots away.
        _PLCAlarmStr_C(352) = "输入模块1通信失败" 'EXP1 DI COMMS FAIL
        _PLCAlarmStr_C(353) = "输入模块1排气温度高" 'EXP1 DI EXHAUST TEMP HIGH
        _PLCAlarmStr_C(354) = "输入模块1传感器15开路" 'EXP1 DI Input1 OPEN
        _PLCAlarmStr_C(355) = "输入模块1传感器15高" 'EXP1 DI Input15 High
        _PLCAlarmStr_C(356) = "输入模块1传感器15低" 'EXP1 DI Input15 Low
        _PLCAlarmStr_C(357) = "输入模块1传感器16开路" 'EXP1 DI Input16 OPEN
        _PLCAlarmStr_C(358) = "输入模块1传感器16高" 'EXP1 DI Input15 High
        _PLCAlarmStr_C(359) = "输入模块1传感器16低" 'EXP1 DI Input15 Low
        _PLCAlarmStr_C(360) = "输入模块1传感器17开路" 'EXP1 DI Input17 OPEN
        _PLCAlarmStr_C(361) = "输入模块1传感器17高" 'EXP1 DI Input17 High
        _PLCAlarmStr_C(362) = "输入模块1传感器17低" 'EXP1 DI Input17 Low
        _PLCAlarmStr_C(363) = "输入模块1传感器18开路" 'EXP1 DI Input18 OPEN
        _PLCAlarmStr_C(364) = "输入模块1传感器18高" 'EXP1 DI Input18 High
        _PLCAlarmStr_C(365) = "输入模块1传感器18低" 'EXP1 DI Input18 Low
        _PLCAlarmStr_C(366) = "输入模块1传感器19开路" 'EXP1 DI Input19 OPEN
        _PLCAlarmStr_C(367) = "输入模块1传感器19高" 'EXP1 DI Input19 High
        _PLCAlarmStr_C(368) = "输入模块1传感器19低" 'EXP1 DI Input19 Low
        _PLCAlarmStr_C(369) = "输入模块1传感器20开路" 'EXP1 DI Input20 OPEN
        _PLCAlarmStr_C(370) = "输入模块1传感器20高" 'EXP1 DI Input20 High
        _PLCAlarmStr_C(371) = "输入模块1传感器20低" 'EXP1 DI Input20 Low
        _PLCAlarmStr_C(372) = "输入模块1传感器21开路" 'EXP1 DI Input21 OPEN
        _PLCAlarmStr_C(373) = "输入模块1传感器21高" 'EXP1 DI Input21 High
        _PLCAlarmStr_C(374) = "输入模块1传感器21低" 'EXP1 DI Input21 Low
        _PLCAlarmStr_C(375) = "输入模块1传感器22开路" 'EXP1 DI Input22 OPEN
        _PLCAlarmStr_C(376) = "输入模块1传感器22高" 'EXP1 DI Input22 High
        _PLCAlarmStr_C(377) = "输入模块1传感器22低" 'EXP1 DI Input22 Low
        _PLCAlarmStr_C(378) = "输入模块1传感器23开路" 'EXP1 DI Input23 OPEN
        _PLCAlarmStr_C(379) = "输入模块1传感器23高" 'EXP1 DI Input23 High
        _PLCAlarmStr_C(380) = "输入模块1传感器23低" 'EXP1 DI Input23 Low
        _PLCAlarmStr_C(381) = "输入模块1传感器24开路" 'EXP1 DI Input24 OPEN
        _PLCAlarmStr_C(382) = "输入模块1传感器24高" 'EXP1 DI Input24 High
        _PLCAlarmStr_C(383) = "输入模块1传感器24低" 'EXP1 DI Input24 Low

        _PLCAlarmStr_C(384) = "输入模块2通信失败" 'EXP1 DI COMMS FAIL
        _PLCAlarmStr_C(385) = "输入模块2排气温度高" 'EXP1 DI EXHAUST TEMP HIGH
        _PLCAlarmStr_C(386) = "输入模块2传感器15开路" 'EXP2 DI Input15 OPEN
        _PLCAlarmStr_C(387) = "输入模块2传感器15高" 'EXP2 DI Input15 High
        _PLCAlarmStr_C(388) = "输入模块2传感器15低" 'EXP2 DI Input15 Low
        _PLCAlarmStr_C(389) = "输入模块2传感器16开路" 'EXP2 DI Input16 OPEN
        _PLCAlarmStr_C(390) = "输入模块2传感器16高" 'EXP2 DI Input16 High
        _PLCAlarmStr_C(391) = "输入模块2传感器16低" 'EXP2 DI Input16 Low
        _PLCAlarmStr_C(392) = "输入模块2传感器17开路" 'EXP2 DI Input17 OPEN
        _PLCAlarmStr_C(393) = "输入模块2传感器17高" 'EXP2 DI Input17 High
        _PLCAlarmStr_C(394) = "输入模块2传感器17低" 'EXP2 DI Input17 Low
        _PLCAlarmStr_C(395) = "输入模块2传感器18开路" 'EXP2 DI Input18 OPEN
        _PLCAlarmStr_C(396) = "输入模块2传感器18高" 'EXP2 DI Input18 High
        _PLCAlarmStr_C(397) = "输入模块2传感器18低" 'EXP2 DI Input18 Low
        _PLCAlarmStr_C(398) = "输入模块2传感器19开路" 'EXP2 DI Input19 OPEN
        _PLCAlarmStr_C(399) = "输入模块2传感器19高" 'EXP2 DI Input19 High
        _PLCAlarmStr_C(400) = "输入模块2传感器19低" 'EXP2 DI Input19 Low
        _PLCAlarmStr_C(401) = "输入模块2传感器20开路" 'EXP2 DI Input20 OPEN
        _PLCAlarmStr_C(402) = "输入模块2传感器20高" 'EXP2 DI Input20 High
        _PLCAlarmStr_C(403) = "输入模块2传感器20低" 'EXP2 DI Input20 Low
        _PLCAlarmStr_C(404) = "输入模块2传感器21开路" 'EXP2 DI Input21 OPEN
        _PLCAlarmStr_C(405) = "输入模块2传感器21高" 'EXP2 DI Input21 High
        _PLCAlarmStr_C(406) = "输入模块2传感器21低" 'EXP2 DI Input21 Low
        _PLCAlarmStr_C(407) = "输入模块2传感器22开路" 'EXP2 DI Input22 OPEN
        _PLCAlarmStr_C(408) = "输入模块2传感器22高" 'EXP2 DI Input22 High
        _PLCAlarmStr_C(409) = "输入模块2传感器22低" 'EXP2 DI Input22 Low
        _PLCAlarmStr_C(410) = "输入模块2传感器23开路" 'EXP2 DI Input23 OPEN
        _PLCAlarmStr_C(411) = "输入模块2传感器23高" 'EXP2 DI Input23 High
        _PLCAlarmStr_C(412) = "输入模块2传感器23低" 'EXP2 DI Input23 Low
        _PLCAlarmStr_C(413) = "输入模块2传感器24开路" 'EXP2 DI Input24 OPEN
        _PLCAlarmStr_C(414) = "输入模块2传感器24高" 'EXP2 DI Input24 High
        _PLCAlarmStr_C(415) = "输入模块2传感器24低" 'EXP2 DI Input24 Low

        ' GSM communication failure appears only in the warning group, at 416.
        _PLCAlarmStr_C(416) = "GSM通信失败警告" 'GSM COMMUNICATION FAILURE
        _PLCAlarmStr_C(417) = "扩展开关输入通信失败" 'REMOTE MONI COMMS FAIL
        _PLCAlarmStr_C(418) = "扩展开关输出通信失败" 'EXPANSION COMMS FAIL

        _PLCAlarmStr_C(419) = "扩展开关输入1"
        _PLCAlarmStr_C(420) = "扩展开关输入2"
        _PLCAlarmStr_C(421) = "扩展开关输入3"
        _PLCAlarmStr_C(422) = "扩展开关输入4"
        _PLCAlarmStr_C(423) = "扩展开关输入5"
        _PLCAlarmStr_C(424) = "扩展开关输入6"
        _PLCAlarmStr_C(425) = "扩展开关输入7"
        _PLCAlarmStr_C(426) = "扩展开关输入8"
        _PLCAlarmStr_C(427) = "扩展开关输入9"
        _PLCAlarmStr_C(428) = "扩展开关输入10"
        _PLCAlarmStr_C(429) = "扩展开关输入11"
        _PLCAlarmStr_C(430) = "扩展开关输入12"
        _PLCAlarmStr_C(431) = "扩展开关输入13"
        _PLCAlarmStr_C(432) = "扩展开关输入14"
        _PLCAlarmStr_C(433) = "扩展开关输入15"
        _PLCAlarmStr_C(434) = "扩展开关输入16"

        _PLCAlarmStr_C(435) = "保留"
        _PLCAlarmStr_C(436) = "保留"
        _PLCAlarmStr_C(437) = "保留"
        _PLCAlarmStr_C(438) = "保留"
        _PLCAlarmStr_C(439) = "保留"
        _PLCAlarmStr_C(440) = "保留"
        _PLCAlarmStr_C(441) = "保留"
        _PLCAlarmStr_C(442) = "保留"
        _PLCAlarmStr_C(443) = "保留"
        _PLCAlarmStr_C(444) = "保留"

        ' Maintenance 2 and 3 due sit at 445/446, followed by reserved 447 and then input n
        ' warning at 447 + n.
        _PLCAlarmStr_C(445) = "维护2时间到"
        _PLCAlarmStr_C(446) = "维护3时间到"
        _PLCAlarmStr_C(447) = "保留"
        _PLCAlarmStr_C(448) = "输入口1警告"
        _PLCAlarmStr_C(449) = "输入口2警告"
        _PLCAlarmStr_C(450) = "输入口3警告"
        _PLCAlarmStr_C(451) = "输入口4警告"
        _PLCAlarmStr_C(452) = "输入口5警告"
        _PLCAlarmStr_C(453) = "输入口6警告"
        _PLCAlarmStr_C(454) = "输入口7警告"
        _PLCAlarmStr_C(455) = "输入口8警告"
        _PLCAlarmStr_C(456) = "保留"
        _PLCAlarmStr_C(457) = "保留"
        _PLCAlarmStr_C(458) = "保留"
        _PLCAlarmStr_C(459) = "保留"

        ' PLC function n warning is at 459 + n. Index 479 is the last slot and equals the array
        ' bound.
        _PLCAlarmStr_C(460) = "PLC功能1"
        _PLCAlarmStr_C(461) = "PLC功能2"
        _PLCAlarmStr_C(462) = "PLC功能3"
        _PLCAlarmStr_C(463) = "PLC功能4"
        _PLCAlarmStr_C(464) = "PLC功能5"
        _PLCAlarmStr_C(465) = "PLC功能6"
        _PLCAlarmStr_C(466) = "PLC功能7"
        _PLCAlarmStr_C(467) = "PLC功能8"
        _PLCAlarmStr_C(468) = "PLC功能9"
        _PLCAlarmStr_C(469) = "PLC功能10"
        _PLCAlarmStr_C(470) = "PLC功能11"
        _PLCAlarmStr_C(471) = "PLC功能12"
        _PLCAlarmStr_C(472) = "PLC功能13"
        _PLCAlarmStr_C(473) = "PLC功能14"
        _PLCAlarmStr_C(474) = "PLC功能15"
        _PLCAlarmStr_C(475) = "PLC功能16"
        _PLCAlarmStr_C(476) = "PLC功能17"
        _PLCAlarmStr_C(477) = "PLC功能18"
        _PLCAlarmStr_C(478) = "PLC功能19"
        _PLCAlarmStr_C(479) = "PLC功能20"
#End Region

#Region "台湾  扩展开关"
        ' The Traditional Chinese alarms repeat the 480-slot layout exactly. Index n here must
        ' translate index n of the Simplified table, including every duplicated label.
        _PLCAlarmStr_TW(0) = "緊急停機報警" 'FAIL TO STOP
        _PLCAlarmStr_TW(1) = "超速報警停機" 'EMERGENCY STOP
        _PLCAlarmStr_TW(2) = "欠速報警停機" 'FAIL TO STOP move to common shutdown at back
        _PLCAlarmStr_TW(3) = "速度信號丟失報警" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_TW(4) = "發電過頻報警停機" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_TW(5) = "發電欠頻停機" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_TW(6) = "發電過壓停機" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_TW(7) = "發電欠壓停機" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_TW(8) = "起動失敗報警" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_TW(9) = "發電過流停機" 'OVERCURRENT SHUTDOWN
        _PLCAlarmStr_TW(10) = "維護1時間到" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_TW(11) = "ECU報警停機" 'ECU WARIARY
        _PLCAlarmStr_TW(12) = "逆功率報警停機" 'REVERSE POWER
        _PLCAlarmStr_TW(13) = "過功率報警停機" 'OVER POWER
        _PLCAlarmStr_TW(14) = "溫度高輸入報警停機" 'HIGH COOLANT TEMP
        _PLCAlarmStr_TW(15) = "油壓低輸入報警停機" 'LOW OIL PRESSURE
        _PLCAlarmStr_TW(16) = "ECU通信失敗報警停機" 'ECU COMMS FAILURE
        _PLCAlarmStr_TW(17) = "保留" 'RESERVED
        _PLCAlarmStr_TW(18) = "保留" 'RESERVED
        _PLCAlarmStr_TW(19) = "發電相序錯誤報警停機" 'PHASE SENCE
        _PLCAlarmStr_TW(20) = "保留"
        _PLCAlarmStr_TW(21) = "電流不平衡報警停機" 'CURRENT UNBALANCE
        _PLCAlarmStr_TW(22) = "接地故障報警停機" 'EARTH FAULT
        _PLCAlarmStr_TW(23) = "失磁故障報警停機" 'LOSS OF EXCITATION
        _PLCAlarmStr_TW(24) = "溫度傳感器開路" ' Temp Sensor Open
        _PLCAlarmStr_TW(25) = "溫度高報警停機" 'HIGH TEMPERATURE
        _PLCAlarmStr_TW(26) = "保留" ' Aux Temp Sensor Open
        _PLCAlarmStr_TW(27) = "保留" 'HIGH AUX TEMPERATURE
        _PLCAlarmStr_TW(28) = "油壓傳感器開路" 'LOW OIL PRESSURE
        _PLCAlarmStr_TW(29) = "保留" ' Aux Pressure Sensor Open
        _PLCAlarmStr_TW(30) = "油壓低報警停機" 'LOW AUX PRESSURE
        _PLCAlarmStr_TW(31) = "保留" 'Aux Level Sensor Open
        _PLCAlarmStr_TW(32) = "液位傳感器開路" 'LOW AUX LEVEL
        _PLCAlarmStr_TW(33) = "保留" 'FLEX SENSE C INDICATOR Flexible Sensor C Warn
        _PLCAlarmStr_TW(34) = "保留" 'FLEX SENSE C HIGH ALARM Flexible Sensor C High
        _PLCAlarmStr_TW(35) = "保留" 'FLEX SENSE C LOW ALARM Flexible Sensor C Low
        _PLCAlarmStr_TW(36) = "可編程傳感器1開路" 'FLEX SENSE D INDICATOR Flexible Sensor D Warn
        _PLCAlarmStr_TW(37) = "可編程1高報警停機" 'FLEX SENSE D HIGH ALARM Flexible Sensor D High
        _PLCAlarmStr_TW(38) = "可編程1低報警停機" 'FLEX SENSE D LOW ALARM Flexible Sensor D Low
        _PLCAlarmStr_TW(39) = "保留" 'FLEX SENSE E INDICATOR Flexible Sensor E Warn
        _PLCAlarmStr_TW(40) = "可編程傳感器2開路" 'FLEX SENSE E HIGH ALARM Flexible Sensor E High
        _PLCAlarmStr_TW(41) = "可編程2高報警停機" 'FLEX SENSE E LOW ALARM Flexible Sensor E Low
        _PLCAlarmStr_TW(42) = "可編程2低報警停機"
        _PLCAlarmStr_TW(43) = "保留" 'RPM Sensor
        _PLCAlarmStr_TW(44) = "保留" 'chang
        _PLCAlarmStr_TW(45) = "保留" 'high temperature water
        _PLCAlarmStr_TW(46) = "保留" 'flywheel gear
        _PLCAlarmStr_TW(47) = "保留" 'water temperature senold
        _PLCAlarmStr_TW(48) = "輸入模塊1通信失敗" 'EXP1 DI COMMS FAIL
        _PLCAlarmStr_TW(49) = "輸入模塊1排氣溫度高" 'EXP1 DI EXHAUST TEMP HIGH
        _PLCAlarmStr_TW(50) = "輸入模塊1傳感器15開路" 'EXP1 DI Input15 OPEN
        _PLCAlarmStr_TW(51) = "輸入模塊1傳感器15高" 'EXP1 DI Input15 High
        _PLCAlarmStr_TW(52) = "輸入模塊1傳感器15低" 'EXP1 DI Input15 Low
        _PLCAlarmStr_TW(53) = "輸入模塊1傳感器16開路" 'EXP1 DI Input16 OPEN
        _PLCAlarmStr_TW(54) = "輸入模塊1傳感器16高" 'EXP1 DI Input16 High
        _PLCAlarmStr_TW(55) = "輸入模塊1傳感器16低" 'EXP1 DI Input16 Low
        _PLCAlarmStr_TW(56) = "輸入模塊1傳感器17開路" 'EXP1 DI Input17 OPEN
        _PLCAlarmStr_TW(57) = "輸入模塊1傳感器17高" 'EXP1 DI Input17 High
        _PLCAlarmStr_TW(58) = "輸入模塊1傳感器17低" 'EXP1 DI Input17 Low
        _PLCAlarmStr_TW(59) = "輸入模塊1傳感器18開路" 'EXP1 DI Input18 OPEN
        _PLCAlarmStr_TW(60) = "輸入模塊1傳感器18高" 'EXP1 DI Input18 High
        _PLCAlarmStr_TW(61) = "輸入模塊1傳感器18低" 'EXP1 DI Input18 Low
        _PLCAlarmStr_TW(62) = "輸入模塊1傳感器19開路" 'EXP1 DI Input19 OPEN
        _PLCAlarmStr_TW(63) = "輸入模塊1傳感器19高" 'EXP1 DI Input19 High
        _PLCAlarmStr_TW(64) = "輸入模塊1傳感器19低" 'EXP1 DI Input19 Low
        _PLCAlarmStr_TW(65) = "輸入模塊1傳感器20開路" 'EXP1 DI Input20 OPEN
        _PLCAlarmStr_TW(66) = "輸入模塊1傳感器20高" 'EXP1 DI Input20 High
        _PLCAlarmStr_TW(67) = "輸入模塊1傳感器20低" 'EXP1 DI Input20 Low
        _PLCAlarmStr_TW(68) = "輸入模塊1傳感器21開路" 'EXP1 DI Input21 OPEN
        _PLCAlarmStr_TW(69) = "輸入模塊1傳感器21高" 'EXP1 DI Input21 High
        _PLCAlarmStr_TW(70) = "輸入模塊1傳感器21低" 'EXP1 DI Input21 Low
        _PLCAlarmStr_TW(71) = "輸入模塊1傳感器22開路" 'EXP1 DI Input22 OPEN
        _PLCAlarmStr_TW(72) = "輸入模塊1傳感器22高" 'EXP1 DI Input22 High
        _PLCAlarmStr_TW(73) = "輸入模塊1傳感器22低" 'EXP1 DI Input22 Low
        _PLCAlarmStr_TW(74) = "輸入模塊1傳感器23開路" 'EXP1 DI Input23 OPEN
        _PLCAlarmStr_TW(75) = "輸入模塊1傳感器23高" 'EXP1 DI Input23 High
        _PLCAlarmStr_TW(76) = "輸入模塊1傳感器23低" 'EXP1 DI Input23 Low
        _PLCAlarmStr_TW(77) = "輸入模塊1傳感器24開路" 'EXP1 DI Input24 OPEN
        _PLCAlarmStr_TW(78) = "輸入模塊1傳感器24高" 'EXP1 DI Input24 High
        _PLCAlarmStr_TW(79) = "輸入模塊1傳感器24低" 'EXP1 DI Input24 Low

        ' Module 2 again occupies 80 to 111, with sensor n open at 82 + 3 × (n − 15).
        _PLCAlarmStr_TW(80) = "輸入模塊2通信失敗" 'EXP2 DI COMMS FAIL
        _PLCAlarmStr_TW(81) = "輸入模塊2排氣溫度高" 'EXP2 DI EXHAUST TEMP HIGH
        _PLCAlarmStr_TW(82) = "輸入模塊2傳感器15開路" 'EXP2 DI Input15 OPEN
        _PLCAlarmStr_TW(83) = "輸入模塊2傳感器15高" 'EXP2 DI Input15 High
        _PLCAlarmStr_TW(84) = "輸入模塊2傳感器15低" 'EXP2 DI Input15 Low
        _PLCAlarmStr_TW(85) = "輸入模塊2傳感器16開路" 'EXP2 DI Input16 OPEN
        _PLCAlarmStr_TW(86) = "輸入模塊2傳感器16高" 'EXP2 DI Input16 High
        _PLCAlarmStr_TW(87) = "輸入模塊2傳感器16低" 'EXP2 DI Input16 Low
        _PLCAlarmStr_TW(88) = "輸入模塊2傳感器17開路" 'EXP2 DI Input17 OPEN
        _PLCAlarmStr_TW(89) = "輸入模塊2傳感器17高" 'EXP2 DI Input17 High
        _PLCAlarmStr_TW(90) = "輸入模塊2傳感器17低" 'EXP2 DI Input17 Low
        _PLCAlarmStr_TW(91) = "輸入模塊2傳感器18開路" 'EXP2 DI Input18 OPEN
        _PLCAlarmStr_TW(92) = "輸入模塊2傳感器18高" 'EXP2 DI Input18 High
        _PLCAlarmStr_TW(93) = "輸入模塊2傳感器18低" 'EXP2 DI Input18 Low
        _PLCAlarmStr_TW(94) = "輸入模塊2傳感器19開路" 'EXP2 DI Input19 OPEN
        _PLCAlarmStr_TW(95) = "輸入模塊2傳感器19高" 'EXP2 DI Input19 High
        _PLCAlarmStr_TW(96) = "輸入模塊2傳感器19低" 'EXP2 DI Input19 Low
        _PLCAlarmStr_TW(97) = "輸入模塊2傳感器20開路" 'EXP2 DI Input20 OPEN
        _PLCAlarmStr_TW(98) = "輸入模塊2傳感器20高" 'EXP2 DI Input20 High
        _PLCAlarmStr_TW(99) = "輸入模塊2傳感器20低" 'EXP2 DI Input20 Low
        _PLCAlarmStr_TW(100) = "輸入模塊2傳感器21開路" 'EXP2 DI Input21 OPEN
        _PLCAlarmStr_TW(101) = "輸入模塊2傳感器21高" 'EXP2 DI Input21 High
        _PLCAlarmStr_TW(102) = "輸入模塊2傳感器21低" 'EXP2 DI Input21 Low
        _PLCAlarmStr_TW(103) = "輸入模塊2傳感器22開路" 'EXP2 DI Input22 OPEN
        _PLCAlarmStr_TW(104) = "輸入模塊2傳感器22高" 'EXP2 DI Input22 High
        _PLCAlarmStr_TW(105) = "輸入模塊2傳感器22低" 'EXP2 DI Input22 Low
        _PLCAlarmStr_TW(106) = "輸入模塊2傳感器23開路" 'EXP2 DI Input23 OPEN
        _PLCAlarmStr_TW(107) = "輸入模塊2傳感器23高" 'EXP2 DI Input23 High
        _PLCAlarmStr_TW(108) = "輸入模塊2傳感器23低" 'EXP2 DI Input23 Low
        _PLCAlarmStr_TW(109) = "輸入模塊2傳感器24開路" 'EXP2 DI Input24 OPEN
        _PLCAlarmStr_TW(110) = "輸入模塊2傳感器24高" 'EXP2 DI Input24 High
        _PLCAlarmStr_TW(111) = "輸入模塊2傳感器24低" 'EXP2 DI Input24 Low

        _PLCAlarmStr_TW(112) = "輸入口1停機" 'INPUTPORT1 SHUTDOWN
        _PLCAlarmStr_TW(113) = "輸入口2停機" 'INPUTPORT2 SHUTDOWN
        _PLCAlarmStr_TW(114) = "輸入口3停機" 'INPUTPORT3 SHUTDOWN
        _PLCAlarmStr_TW(115) = "輸入口4停機" 'INPUTPORT4 SHUTDOWN
        _PLCAlarmStr_TW(116) = "輸入口5停機" 'INPUTPORT5 SHUTDOWN
        _PLCAlarmStr_TW(117) = "輸入口6停機" 'INPUTPORT6 SHUTDOWN
        _PLCAlarmStr_TW(118) = "輸入口7停機" 'INPUTPORT7 SHUTDOWN
        _PLCAlarmStr_TW(119) = "輸入口8停機" 'INPUTPORT8 SHUTDOWN
        _PLCAlarmStr_TW(120) = "保留" 'RESERVED
        _PLCAlarmStr_TW(121) = "保留" 'RESERVED
        _PLCAlarmStr_TW(122) = "保留" 'RESERVED
        _PLCAlarmStr_TW(123) = "保留" 'RESERVED

        _PLCAlarmStr_TW(124) = "PLC功能1"
        _PLCAlarmStr_TW(125) = "PLC功能2"
        _PLCAlarmStr_TW(126) = "PLC功能3"
        _PLCAlarmStr_TW(127) = "PLC功能4"
        _PLCAlarmStr_TW(128) = "PLC功能5"
        _PLCAlarmStr_TW(129) = "PLC功能6"
        _PLCAlarmStr_TW(130) = "PLC功能7"
        _PLCAlarmStr_TW(131) = "PLC功能8"
        _PLCAlarmStr_TW(132) = "PLC功能9"
        _PLCAlarmStr_TW(133) = "PLC功能10"
        _PLCAlarmStr_TW(134) = "PLC功能11"
        _PLCAlarmStr_TW(135) = "PLC功能12"
        _PLCAlarmStr_TW(136) = "PLC功能13"
        _PLCAlarmStr_TW(137) = "PLC功能14"
        _PLCAlarmStr_TW(138) = "PLC功能15"
        _PLCAlarmStr_TW(139) = "PLC功能16"
        _PLCAlarmStr_TW(140) = "PLC功能17"
        _PLCAlarmStr_TW(141) = "PLC功能18"
        _PLCAlarmStr_TW(142) = "PLC功能19"
        _PLCAlarmStr_TW(143) = "PLC功能20"

        _PLCAlarmStr_TW(144) = "維護2時間到" 'ENGINE WATER TEMP SENOLD
        _PLCAlarmStr_TW(145) = "維護3時間到" 'ECU WARNING DELAY

        _PLCAlarmStr_TW(146) = "擴展開關輸入通信失敗" 'CAM ECU COMMS FAIL
        _PLCAlarmStr_TW(147) = "擴展開關輸出通信失敗" 'Exp DO Com Alarm

        _PLCAlarmStr_TW(148) = "擴展開關輸入1"
        _PLCAlarmStr_TW(149) = "擴展開關輸入2"
        _PLCAlarmStr_TW(150) = "擴展開關輸入3"
        _PLCAlarmStr_TW(151) = "擴展開關輸入4"
        _PLCAlarmStr_TW(152) = "擴展開關輸入5"
        _PLCAlarmStr_TW(153) = "擴展開關輸入6"
        _PLCAlarmStr_TW(154) = "擴展開關輸入7"
        _PLCAlarmStr_TW(155) = "擴展開關輸入8"
        _PLCAlarmStr_TW(156) = "擴展開關輸入9"
        _PLCAlarmStr_TW(157) = "擴展開關輸入10"
        _PLCAlarmStr_TW(158) = "擴展開關輸入11"
        _PLCAlarmStr_TW(159) = "擴展開關輸入12"
        _PLCAlarmStr_TW(160) = "擴展開關輸入13"
        _PLCAlarmStr_TW(161) = "擴展開關輸入14"
        _PLCAlarmStr_TW(162) = "擴展開關輸入15"
        _PLCAlarmStr_TW(163) = "擴展開關輸入16"

        _PLCAlarmStr_TW(164) = "保留"
        _PLCAlarmStr_TW(165) = "保留"
        _PLCAlarmStr_TW(166) = "保留"
        _PLCAlarmStr_TW(167) = "保留"
        _PLCAlarmStr_TW(168) = "保留"
        _PLCAlarmStr_TW(169) = "保留"
        _PLCAlarmStr_TW(170) = "保留"
        _PLCAlarmStr_TW(171) = "保留"
        _PLCAlarmStr_TW(172) = "保留"
        _PLCAlarmStr_TW(173) = "保留"
        _PLCAlarmStr_TW(174) = "保留"
        _PLCAlarmStr_TW(175) = "保留"

        ' The Traditional Chinese trip-and-stop group again starts at 176.
        _PLCAlarmStr_TW(176) = "過流跳閘停機" 'FAIL TO STOP
        _PLCAlarmStr_TW(177) = "維護1時間到" 'EMERGENCY STOP
        _PLCAlarmStr_TW(178) = "逆功率跳閘停機" 'OVERSPEED SHUTDOWN
        _PLCAlarmStr_TW(179) = "過功率跳閘停機" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_TW(180) = "輸入口1跳閘停機" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_TW(181) = "輸入口2跳閘停機" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_TW(182) = "輸入口3跳閘停機" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_TW(183) = "輸入口4跳閘停機" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_TW(184) = "輸入口5跳閘停機" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_TW(185) = "輸入口6跳閘停機" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_TW(186) = "輸入口7跳閘停機" 'OVERCURRENT SHUTDOWN
        _PLCAlarmStr_TW(187) = "輸入口8跳閘停機" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_TW(188) = "保留" 'ECU WARIARY
        _PLCAlarmStr_TW(189) = "保留" 'REVERSE POWER

        _PLCAlarmStr_TW(190) = "擴展開關輸入通信失敗" 'OVER POWER
        _PLCAlarmStr_TW(191) = "擴展開關輸出通信失敗" 'HIGH COOLANT TEMP

        _PLCAlarmStr_TW(192) = "PLC功能1"
        _PLCAlarmStr_TW(193) = "PLC功能2"
        _PLCAlarmStr_TW(194) = "PLC功能3"
        _PLCAlarmStr_TW(195) = "PLC功能4"
        _PLCAlarmStr_TW(196) = "PLC功能5"
        _PLCAlarmStr_TW(197) = "PLC功能6"
        _PLCAlarmStr_TW(198) = "PLC功能7"
        _PLCAlarmStr_TW(199) = "PLC功能8"
        _PLCAlarmStr_TW(200) = "PLC功能9"
        _PLCAlarmStr_TW(201) = "PLC功能10"
        _PLCAlarmStr_TW(202) = "PLC功能11"
        _PLCAlarmStr_TW(203) = "PLC功能12"
        _PLCAlarmStr_TW(204) = "PLC功能13"
        _PLCAlarmStr_TW(205) = "PLC功能14"
        _PLCAlarmStr_TW(206) = "PLC功能15"
        _PLCAlarmStr_TW(207) = "PLC功能16"
        _PLCAlarmStr_TW(208) = "PLC功能17"
        _PLCAlarmStr_TW(209) = "PLC功能18"
        _PLCAlarmStr_TW(210) = "PLC功能19"
        _PLCAlarmStr_TW(211) = "PLC功能20"

        _PLCAlarmStr_TW(212) = "維護2時間到" 'EXP1 Exhaust Temp Warning
        _PLCAlarmStr_TW(213) = "維護3時間到"

        _PLCAlarmStr_TW(214) = "擴展開關輸入1"
        _PLCAlarmStr_TW(215) = "擴展開關輸入2"
        _PLCAlarmStr_TW(216) = "擴展開關輸入3"
        _PLCAlarmStr_TW(217) = "擴展開關輸入4"
        _PLCAlarmStr_TW(218) = "擴展開關輸入5"
        _PLCAlarmStr_TW(219) = "擴展開關輸入6"
        _PLCAlarmStr_TW(220) = "擴展開關輸入7"
        _PLCAlarmStr_TW(221) = "擴展開關輸入8"
        _PLCAlarmStr_TW(222) = "擴展開關輸入9"
        _PLCAlarmStr_TW(223) = "擴展開關輸入10"
        _PLCAlarmStr_TW(224) = "擴展開關輸入11"
        _PLCAlarmStr_TW(225) = "擴展開關輸入12"
        _PLCAlarmStr_TW(226) = "擴展開關輸入13"
        _PLCAlarmStr_TW(227) = "擴展開關輸入14"
        _PLCAlarmStr_TW(228) = "擴展開關輸入15"
        _PLCAlarmStr_TW(229) = "擴展開關輸入16"

        _PLCAlarmStr_TW(230) = "保留"
        _PLCAlarmStr_TW(231) = "保留"
        _PLCAlarmStr_TW(232) = "保留"
        _PLCAlarmStr_TW(233) = "保留"
        _PLCAlarmStr_TW(234) = "保留"
        _PLCAlarmStr_TW(235) = "保留"
        _PLCAlarmStr_TW(236) = "保留"

        ' These three are again trip-and-stop entries, with their no-stop copies 63 higher at 300
        ' to 302.
        _PLCAlarmStr_TW(237) = "失磁故障跳閘停機" 'FAIL TO STOP
        _PLCAlarmStr_TW(238) = "接地故障跳閘停機" 'EMERGENCY STOP
        _PLCAlarmStr_TW(239) = "電流不平衡跳閘停機" 'OVERSPEED SHUTDOWN
        _PLCAlarmStr_TW(240) = "過流跳閘不停機" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_TW(241) = "維護1時間到" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_TW(242) = "逆功率跳閘不停機" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_TW(243) = "過功率跳閘不停機" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_TW(244) = "輸入口1跳閘不停機" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_TW(245) = "輸入口2跳閘不停機" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_TW(246) = "輸入口3跳閘不停機" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_TW(247) = "輸入口4跳閘不停機" 'OVERCURRENT SHUTDOWN
        _PLCAlarmStr_TW(248) = "輸入口5跳閘不停機" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_TW(249) = "輸入口6跳閘不停機" 'ECU WARIARY
        _PLCAlarmStr_TW(250) = "輸入口7跳閘不停機" 'REVERSE POWER
        _PLCAlarmStr_TW(251) = "輸入口8跳閘不停機" 'OVER POWER

        _PLCAlarmStr_TW(252) = "保留"
        _PLCAlarmStr_TW(253) = "保留"

        _PLCAlarmStr_TW(254) = "擴展開關輸入通信失敗" 'AUX INPUT 23 ELE TRIP
        _PLCAlarmStr_TW(255) = "擴展開關輸出通信失敗" 'AUX INPUT 24 ELE TRIP

        _PLCAlarmStr_TW(256) = "PLC功能1"
        _PLCAlarmStr_TW(257) = "PLC功能2"
        _PLCAlarmStr_TW(258) = "PLC功能3"
        _PLCAlarmStr_TW(259) = "PLC功能4"
        _PLCAlarmStr_TW(260) = "PLC功能5"
        _PLCAlarmStr_TW(261) = "PLC功能6"
        _PLCAlarmStr_TW(262) = "PLC功能7"
        _PLCAlarmStr_TW(263) = "PLC功能8"
        _PLCAlarmStr_TW(264) = "PLC功能9"
        _PLCAlarmStr_TW(265) = "PLC功能10"
        _PLCAlarmStr_TW(266) = "PLC功能11"
        _PLCAlarmStr_TW(267) = "PLC功能12"
        _PLCAlarmStr_TW(268) = "PLC功能13"
        _PLCAlarmStr_TW(269) = "PLC功能14"
        _PLCAlarmStr_TW(270) = "PLC功能15"
        _PLCAlarmStr_TW(271) = "PLC功能16"
        _PLCAlarmStr_TW(272) = "PLC功能17"
        _PLCAlarmStr_TW(273) = "PLC功能18"
        _PLCAlarmStr_TW(274) = "PLC功能19"
        _PLCAlarmStr_TW(275) = "PLC功能20"

        _PLCAlarmStr_TW(276) = "維護2時間到" 'EXP1 Exhaust Temp Warning
        _PLCAlarmStr_TW(277) = "維護3時間到"

        _PLCAlarmStr_TW(278) = "擴展開關輸入1"
        _PLCAlarmStr_TW(279) = "擴展開關輸入2"
        _PLCAlarmStr_TW(280) = "擴展開關輸入3"
        _PLCAlarmStr_TW(281) = "擴展開關輸入4"
        _PLCAlarmStr_TW(282) = "擴展開關輸入5"
        _PLCAlarmStr_TW(283) = "擴展開關輸入6"
        _PLCAlarmStr_TW(284) = "擴展開關輸入7"
        _PLCAlarmStr_TW(285) = "擴展開關輸入8"
        _PLCAlarmStr_TW(286) = "擴展開關輸入9"
        _PLCAlarmStr_TW(287) = "擴展開關輸入10"
        _PLCAlarmStr_TW(288) = "擴展開關輸入11"
        _PLCAlarmStr_TW(289) = "擴展開關輸入12"
        _PLCAlarmStr_TW(290) = "擴展開關輸入13"
        _PLCAlarmStr_TW(291) = "擴展開關輸入14"
        _PLCAlarmStr_TW(292) = "擴展開關輸入15"
        _PLCAlarmStr_TW(293) = "擴展開關輸入16"

        _PLCAlarmStr_TW(294) = "保留"
        _PLCAlarmStr_TW(295) = "保留"
        _PLCAlarmStr_TW(296) = "保留"
        _PLCAlarmStr_TW(297) = "保留"
        _PLCAlarmStr_TW(298) = "保留"
        _PLCAlarmStr_TW(299) = "保留"

        _PLCAlarmStr_TW(300) = "失磁故障跳閘不停機" 'INPUT PORT 8 SHUTDOWN
        _PLCAlarmStr_TW(301) = "接地故障跳閘不停機" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_TW(302) = "電流不平衡跳閘不停機"
        _PLCAlarmStr_TW(303) = "保留"

        _PLCAlarmStr_TW(304) = "超速警告"
        _PLCAlarmStr_TW(305) = "欠速警告"
        _PLCAlarmStr_TW(306) = "速度信號丟失警告"
        _PLCAlarmStr_TW(307) = "發電過頻警告"
        _PLCAlarmStr_TW(308) = "發電欠頻警告"
        _PLCAlarmStr_TW(309) = "發電過壓警告"
        _PLCAlarmStr_TW(310) = "發電欠壓警告"
        _PLCAlarmStr_TW(311) = "發電過流警告"
        _PLCAlarmStr_TW(312) = "停機失敗警告"
        _PLCAlarmStr_TW(313) = "充電失敗警告"
        _PLCAlarmStr_TW(314) = "電池過壓警告"
        _PLCAlarmStr_TW(315) = "電池欠壓警告"
        _PLCAlarmStr_TW(316) = "維護1時間到"
        _PLCAlarmStr_TW(317) = "逆功率警告"
        _PLCAlarmStr_TW(318) = "過功率警告"
        _PLCAlarmStr_TW(319) = "ECU警告"
        ' This label also ends in a space, matching the Simplified entry at the same index.
        _PLCAlarmStr_TW(320) = "發電缺相警告 "
        _PLCAlarmStr_TW(321) = "發電逆相序警告" 'Aux Phase Sense Failure
        _PLCAlarmStr_TW(322) = "保留"

        _PLCAlarmStr_TW(323) = "電流不平衡警告"
        _PLCAlarmStr_TW(324) = "接地故障警告"
        _PLCAlarmStr_TW(325) = "失磁故障警告"
        _PLCAlarmStr_TW(326) = "市電開關失敗警告"
        _PLCAlarmStr_TW(327) = "發電開關失敗警告"
        _PLCAlarmStr_TW(328) = "溫度傳感器開路"
        _PLCAlarmStr_TW(329) = "溫度高警告"
        _PLCAlarmStr_TW(330) = "保留"
        _PLCAlarmStr_TW(331) = "保留"
        _PLCAlarmStr_TW(332) = "油壓傳感器開路"
        _PLCAlarmStr_TW(333) = "保留"
        _PLCAlarmStr_TW(334) = "油壓低警告"
        _PLCAlarmStr_TW(335) = "保留"
        _PLCAlarmStr_TW(336) = "液位傳感器開路"
        _PLCAlarmStr_TW(337) = "保留"
        _PLCAlarmStr_TW(338) = "液位低警告"
        _PLCAlarmStr_TW(339) = "保留"

        _PLCAlarmStr_TW(340) = "可編程傳感器1開路"
        _PLCAlarmStr_TW(341) = "可編程傳感器1高"
        _PLCAlarmStr_TW(342) = "可編程傳感器1低"
        _PLCAlarmStr_TW(343) = "保留"
        _PLCAlarmStr_TW(344) = "可編程傳感器2開路"
        _PLCAlarmStr_TW(345) = "可編程傳感器2高"
        _PLCAlarmStr_TW(346) = "可編程傳感器2低"
        _PLCAlarmStr_TW(347) = "保留"
        _PLCAlarmStr_TW(348) = "保留"
        _PLCAlarmStr_TW(349) = "保留"
        _PLCAlarmStr_TW(350) = "保留"
        _PLCAlarmStr_TW(351) = "保留"

        ' The Traditional Chinese warning copy of module 1 starts at 352, 304 above its shutdown
        ' copy at 48.
        _PLCAlarmStr_TW(352) = "輸入模塊1通信失敗" 'EXP1 DI COMMS FAIL
        _PLCAlarmStr_TW(353) = "輸入模塊1排氣溫度高" 'EXP1 DI EXHAUST TEMP HIGH
        _PLCAlarmStr_TW(354) = "輸入模塊1傳感器15開路" 'EXP1 DI Input1 OPEN
        _PLCAlarmStr_TW(355) = "輸入模塊1傳感器15高" 'EXP1 DI Input15 High
        _PLCAlarmStr_TW(356) = "輸入模塊1傳感器15低" 'EXP1 DI Input15 Low
        _PLCAlarmStr_TW(357) = "輸入模塊1傳感器16開路" 'EXP1 DI Input16 OPEN
        _PLCAlarmStr_TW(358) = "輸入模塊1傳感器16高" 'EXP1 DI Input15 High
        _PLCAlarmStr_TW(359) = "輸入模塊1傳感器16低" 'EXP1 DI Input15 Low
        _PLCAlarmStr_TW(360) = "輸入模塊1傳感器17開路" 'EXP1 DI Input17 OPEN
        _PLCAlarmStr_TW(361) = "輸入模塊1傳感器17高" 'EXP1 DI Input17 High
        _PLCAlarmStr_TW(362) = "輸入模塊1傳感器17低" 'EXP1 DI Input17 Low
        _PLCAlarmStr_TW(363) = "輸入模塊1傳感器18開路" 'EXP1 DI Input18 OPEN
        _PLCAlarmStr_TW(364) = "輸入模塊1傳感器18高" 'EXP1 DI Input18 High
        _PLCAlarmStr_TW(365) = "輸入模塊1傳感器18低" 'EXP1 DI Input18 Low
        _PLCAlarmStr_TW(366) = "輸入模塊1傳感器19開路" 'EXP1 DI Input19 OPEN
        _PLCAlarmStr_TW(367) = "輸入模塊1傳感器19高" 'EXP1 DI Input19 High
        _PLCAlarmStr_TW(368) = "輸入模塊1傳感器19低" 'EXP1 DI Input19 Low
        _PLCAlarmStr_TW(369) = "輸入模塊1傳感器20開路" 'EXP1 DI Input20 OPEN
        _PLCAlarmStr_TW(370) = "輸入模塊1傳感器20高" 'EXP1 DI Input20 High
        _PLCAlarmStr_TW(371) = "輸入模塊1傳感器20低" 'EXP1 DI Input20 Low
        _PLCAlarmStr_TW(372) = "輸入模塊1傳感器21開路" 'EXP1 DI Input21 OPEN
        _PLCAlarmStr_TW(373) = "輸入模塊1傳感器21高" 'EXP1 DI Input21 High
        _PLCAlarmStr_TW(374) = "輸入模塊1傳感器21低" 'EXP1 DI Input21 Low
        _PLCAlarmStr_TW(375) = "輸入模塊1傳感器22開路" 'EXP1 DI Input22 OPEN
        _PLCAlarmStr_TW(376) = "輸入模塊1傳感器22高" 'EXP1 DI Input22 High
        _PLCAlarmStr_TW(377) = "輸入模塊1傳感器22低" 'EXP1 DI Input22 Low
        _PLCAlarmStr_TW(378) = "輸入模塊1傳感器23開路" 'EXP1 DI Input23 OPEN
        _PLCAlarmStr_TW(379) = "輸入模塊1傳感器23高" 'EXP1 DI Input23 High
        _PLCAlarmStr_TW(380) = "輸入模塊1傳感器23低" 'EXP1 DI Input23 Low
        _PLCAlarmStr_TW(381) = "輸入模塊1傳感器24開路" 'EXP1 DI Input24 OPEN
        _PLCAlarmStr_TW(382) = "輸入模塊1傳感器24高" 'EXP1 DI Input24 High
        _PLCAlarmStr_TW(383) = "輸入模塊1傳感器24低" 'EXP1 DI Input24 Low

        _PLCAlarmStr_TW(384) = "輸入模塊2通信失敗" 'EXP1 DI COMMS FAIL
        _PLCAlarmStr_TW(385) = "輸入模塊2排氣溫度高" 'EXP1 DI EXHAUST TEMP HIGH
        _PLCAlarmStr_TW(386) = "輸入模塊2傳感器15開路" 'EXP2 DI Input15 OPEN
        _PLCAlarmStr_TW(387) = "輸入模塊2傳感器15高" 'EXP2 DI Input15 High
        _PLCAlarmStr_TW(388) = "輸入模塊2傳感器15低" 'EXP2 DI Input15 Low
        _PLCAlarmStr_TW(389) = "輸入模塊2傳感器16開路" 'EXP2 DI Input16 OPEN
        _PLCAlarmStr_TW(390) = "輸入模塊2傳感器16高" 'EXP2 DI Input16 High
        _PLCAlarmStr_TW(391) = "輸入模塊2傳感器16低" 'EXP2 DI Input16 Low
        _PLCAlarmStr_TW(392) = "輸入模塊2傳感器17開路" 'EXP2 DI Input17 OPEN
        _PLCAlarmStr_TW(393) = "輸入模塊2傳感器17高" 'EXP2 DI Input17 High
        _PLCAlarmStr_TW(394) = "輸入模塊2傳感器17低" 'EXP2 DI Input17 Low
        _PLCAlarmStr_TW(395) = "輸入模塊2傳感器18開路" 'EXP2 DI Input18 OPEN
        _PLCAlarmStr_TW(396) = "輸入模塊2傳感器18高" 'EXP2 DI Input18 High
        _PLCAlarmStr_TW(397) = "輸入模塊2傳感器18低" 'EXP2 DI Input18 Low
        _PLCAlarmStr_TW(398) = "輸入模塊2傳感器19開路" 'EXP2 DI Input19 OPEN
        _PLCAlarmStr_TW(399) = "輸入模塊2傳感器19高" 'EXP2 DI Input19 High
        _PLCAlarmStr_TW(400) = "輸入模塊2傳感器19低" 'EXP2 DI Input19 Low
        _PLCAlarmStr_TW(401) = "輸入模塊2傳感器20開路" 'EXP2 DI Input20 OPEN
        _PLCAlarmStr_TW(402) = "輸入模塊2傳感器20高" 'EXP2 DI Input20 High
        _PLCAlarmStr_TW(403) = "輸入模塊2傳感器20低" 'EXP2 DI Input20 Low
        _PLCAlarmStr_TW(404) = "輸入模塊2傳感器21開路" 'EXP2 DI Input21 OPEN
        _PLCAlarmStr_TW(405) = "輸入模塊2傳感器21高" 'EXP2 DI Input21 High
        _PLCAlarmStr_TW(406) = "輸入模塊2傳感器21低" 'EXP2 DI Input21 Low
        _PLCAlarmStr_TW(407) = "輸入模塊2傳感器22開路" 'EXP2 DI Input22 OPEN
        _PLCAlarmStr_TW(408) = "輸入模塊2傳感器22高" 'EXP2 DI Input22 High
        _PLCAlarmStr_TW(409) = "輸入模塊2傳感器22低" 'EXP2 DI Input22 Low
        _PLCAlarmStr_TW(410) = "輸入模塊2傳感器23開路" 'EXP2 DI Input23 OPEN
        _PLCAlarmStr_TW(411) = "輸入模塊2傳感器23高" 'EXP2 DI Input23 High
        _PLCAlarmStr_TW(412) = "輸入模塊2傳感器23低" 'EXP2 DI Input23 Low
        _PLCAlarmStr_TW(413) = "輸入模塊2傳感器24開路" 'EXP2 DI Input24 OPEN
        _PLCAlarmStr_TW(414) = "輸入模塊2傳感器24高" 'EXP2 DI Input24 High
        _PLCAlarmStr_TW(415) = "輸入模塊2傳感器24低" 'EXP2 DI Input24 Low

        _PLCAlarmStr_TW(416) = "GSM通信失敗警告" 'GSM COMMUNICATION FAILURE
        _PLCAlarmStr_TW(417) = "擴展開關輸入通信失敗" 'REMOTE MONI COMMS FAIL
        _PLCAlarmStr_TW(418) = "擴展開關輸出通信失敗" 'EXPANSION COMMS FAIL

        _PLCAlarmStr_TW(419) = "擴展開關輸入1"
        _PLCAlarmStr_TW(420) = "擴展開關輸入2"
        _PLCAlarmStr_TW(421) = "擴展開關輸入3"
        _PLCAlarmStr_TW(422) = "擴展開關輸入4"
        _PLCAlarmStr_TW(423) = "擴展開關輸入5"
        _PLCAlarmStr_TW(424) = "擴展開關輸入6"
        _PLCAlarmStr_TW(425) = "擴展開關輸入7"
        _PLCAlarmStr_TW(426) = "擴展開關輸入8"
        _PLCAlarmStr_TW(427) = "擴展開關輸入9"
        _PLCAlarmStr_TW(428) = "擴展開關輸入10"
        _PLCAlarmStr_TW(429) = "擴展開關輸入11"
        _PLCAlarmStr_TW(430) = "擴展開關輸入12"
        _PLCAlarmStr_TW(431) = "擴展開關輸入13"
        _PLCAlarmStr_TW(432) = "擴展開關輸入14"
        _PLCAlarmStr_TW(433) = "擴展開關輸入15"
        _PLCAlarmStr_TW(434) = "擴展開關輸入16"

        _PLCAlarmStr_TW(435) = "保留"
        _PLCAlarmStr_TW(436) = "保留"
        _PLCAlarmStr_TW(437) = "保留"
        _PLCAlarmStr_TW(438) = "保留"
        _PLCAlarmStr_TW(439) = "保留"
        _PLCAlarmStr_TW(440) = "保留"
        _PLCAlarmStr_TW(441) = "保留"
        _PLCAlarmStr_TW(442) = "保留"
        _PLCAlarmStr_TW(443) = "保留"
        _PLCAlarmStr_TW(444) = "保留"

        _PLCAlarmStr_TW(445) = "維護2時間到"
        _PLCAlarmStr_TW(446) = "維護3時間到"
        _PLCAlarmStr_TW(447) = "保留"
        _PLCAlarmStr_TW(448) = "輸入口1警告"
        _PLCAlarmStr_TW(449) = "輸入口2警告"
        _PLCAlarmStr_TW(450) = "輸入口3警告"
        _PLCAlarmStr_TW(451) = "輸入口4警告"
        _PLCAlarmStr_TW(452) = "輸入口5警告"
        _PLCAlarmStr_TW(453) = "輸入口6警告"
        _PLCAlarmStr_TW(454) = "輸入口7警告"
        _PLCAlarmStr_TW(455) = "輸入口8警告"
        _PLCAlarmStr_TW(456) = "保留"
        _PLCAlarmStr_TW(457) = "保留"
        _PLCAlarmStr_TW(458) = "保留"
        _PLCAlarmStr_TW(459) = "保留"

        _PLCAlarmStr_TW(460) = "PLC功能1"
        _PLCAlarmStr_TW(461) = "PLC功能2"
        _PLCAlarmStr_TW(462) = "PLC功能3"
        _PLCAlarmStr_TW(463) = "PLC功能4"
        _PLCAlarmStr_TW(464) = "PLC功能5"
        _PLCAlarmStr_TW(465) = "PLC功能6"
        _PLCAlarmStr_TW(466) = "PLC功能7"
        _PLCAlarmStr_TW(467) = "PLC功能8"
        _PLCAlarmStr_TW(468) = "PLC功能9"
        _PLCAlarmStr_TW(469) = "PLC功能10"
        _PLCAlarmStr_TW(470) = "PLC功能11"
        _PLCAlarmStr_TW(471) = "PLC功能12"
        _PLCAlarmStr_TW(472) = "PLC功能13"
        _PLCAlarmStr_TW(473) = "PLC功能14"
        _PLCAlarmStr_TW(474) = "PLC功能15"
        _PLCAlarmStr_TW(475) = "PLC功能16"
        _PLCAlarmStr_TW(476) = "PLC功能17"
        _PLCAlarmStr_TW(477) = "PLC功能18"
        _PLCAlarmStr_TW(478) = "PLC功能19"
        _PLCAlarmStr_TW(479) = "PLC功能20"
#End Region

#Region "英文  扩展开关"

        ' The English alarms repeat the 480-slot layout of both Chinese tables. English often
        ' drops the severity words, so the index is the only severity key.
        _PLCAlarmStr_E(0) = "Emergency Stop" 'FAIL TO STOP
        _PLCAlarmStr_E(1) = "Over Speed" 'EMERGENCY STOP
        _PLCAlarmStr_E(2) = "Under Speed" 'FAIL TO STOP move to common shutdown at back
        _PLCAlarmStr_E(3) = "Loss of Speed Signal" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_E(4) = "Over Frequency" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_E(5) = "Under Frequency" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_E(6) = "Over Voltage" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_E(7) = "Under Voltage" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_E(8) = "Fail to Start" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_E(9) = "Over Current" 'OVERCURRENT SHUTDOWN
        _PLCAlarmStr_E(10) = "Maintenance 1 Due" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_E(11) = "ECU Shutdown" 'ECU WARIARY
        _PLCAlarmStr_E(12) = "Reverse Power Shutdown" 'REVERSE POWER
        _PLCAlarmStr_E(13) = "Over Power Shutdown" 'OVER POWER
        _PLCAlarmStr_E(14) = "Aux High Temp Shutdown" 'HIGH COOLANT TEMP
        _PLCAlarmStr_E(15) = "Aux Low OP Shutdown" 'LOW OIL PRESSURE
        _PLCAlarmStr_E(16) = "ECU Com Fail Shutdown" 'ECU COMMS FAILURE
        _PLCAlarmStr_E(17) = "Reserved" 'RESERVED
        _PLCAlarmStr_E(18) = "Reserved" 'RESERVED
        _PLCAlarmStr_E(19) = "Gen Phase Seq Wrong" 'PHASE SENCE
        _PLCAlarmStr_E(20) = "Reserved"
        _PLCAlarmStr_E(21) = "Negative Seq Current" 'CURRENT UNBALANCE
        _PLCAlarmStr_E(22) = "Earth Fault" 'EARTH FAULT
        _PLCAlarmStr_E(23) = "Loss of Excitation" 'LOSS OF EXCITATION
        _PLCAlarmStr_E(24) = "Temp Sensor Open" ' Temp Sensor Open
        _PLCAlarmStr_E(25) = "High Temp Shutdown" 'HIGH TEMPERATURE
        _PLCAlarmStr_E(26) = "Reserved" ' Aux Temp Sensor Open
        _PLCAlarmStr_E(27) = "Reserved" 'HIGH AUX TEMPERATURE
        _PLCAlarmStr_E(28) = "Pressure Sensor Open" 'LOW OIL PRESSURE
        _PLCAlarmStr_E(29) = "Reserved" ' Aux Pressure Sensor Open
        _PLCAlarmStr_E(30) = "Low OP Shutdown" 'LOW AUX PRESSURE
        _PLCAlarmStr_E(31) = "Reserved" 'Aux Level Sensor Open
        _PLCAlarmStr_E(32) = "Level Sensor Open" 'LOW AUX LEVEL
        _PLCAlarmStr_E(33) = "Reserved" 'FLEX SENSE C INDICATOR Flexible Sensor C Warn
        _PLCAlarmStr_E(34) = "Reserved" 'FLEX SENSE C HIGH ALARM Flexible Sensor C High
        _PLCAlarmStr_E(35) = "Reserved" 'FLEX SENSE C LOW ALARM Flexible Sensor C Low
        _PLCAlarmStr_E(36) = "Flexible Sensor 1 Open" 'FLEX SENSE D INDICATOR Flexible Sensor D Warn
        _PLCAlarmStr_E(37) = "Flexible Sensor 1 High" 'FLEX SENSE D HIGH ALARM Flexible Sensor D High
        _PLCAlarmStr_E(38) = "Flexible Sensor 1 Low" 'FLEX SENSE D LOW ALARM Flexible Sensor D Low
        _PLCAlarmStr_E(39) = "Reserved" 'FLEX SENSE E INDICATOR Flexible Sensor E Warn
        _PLCAlarmStr_E(40) = "Flexible Sensor 2 Open" 'FLEX SENSE E HIGH ALARM Flexible Sensor E High
        _PLCAlarmStr_E(41) = "Flexible Sensor 2 High" 'FLEX SENSE E LOW ALARM Flexible Sensor E Low
        _PLCAlarmStr_E(42) = "Flexible Sensor 2 Low"
        _PLCAlarmStr_E(43) = "Reserved" 'RPM Sensor
        _PLCAlarmStr_E(44) = "Reserved" 'chang
        _PLCAlarmStr_E(45) = "Reserved" 'high temperature water
        _PLCAlarmStr_E(46) = "Reserved" 'flywheel gear
        _PLCAlarmStr_E(47) = "Reserved" 'water temperature senold
        ' "EXP 1" and "EXP 2" correspond to input module 1 and 2 in the Chinese tables. Their slot
        ' layouts are the same.
        _PLCAlarmStr_E(48) = "EXP 1 Com Fail" 'EXP1 COMMS FAIL
        _PLCAlarmStr_E(49) = "EXP 1 ExhaustTempHigh" 'EXP1 EXHAUST TEMP HIGH
        _PLCAlarmStr_E(50) = "EXP 1 Sensor 15 Open" 'EXP1 Input15 OPEN
        _PLCAlarmStr_E(51) = "EXP 1 Sensor 15 High" 'EXP1 Input15 High
        _PLCAlarmStr_E(52) = "EXP 1 Sensor 15 Low" 'EXP1 Input15 Low
        _PLCAlarmStr_E(53) = "EXP 1 Sensor 16 Open" 'EXP1 Input16 OPEN
        _PLCAlarmStr_E(54) = "EXP 1 Sensor 16 High" 'EXP1 Input15 High
        _PLCAlarmStr_E(55) = "EXP 1 Sensor 16 Low" 'EXP1 Input15 Low
        _PLCAlarmStr_E(56) = "EXP 1 Sensor 17 Open" 'EXP1 Input17 OPEN
        _PLCAlarmStr_E(57) = "EXP 1 Sensor 17 High" 'EXP1 Input17 High
        _PLCAlarmStr_E(58) = "EXP 1 Sensor 17 Low" 'EXP1 Input17 Low
        _PLCAlarmStr_E(59) = "EXP 1 Sensor 18 Open" 'EXP1 Input18 OPEN
        _PLCAlarmStr_E(60) = "EXP 1 Sensor 18 High" 'EXP1 Input18 High
        _PLCAlarmStr_E(61) = "EXP 1 Sensor 18 Low" 'EXP1 Input18 Low
        _PLCAlarmStr_E(62) = "EXP 1 Sensor 19 Open" 'EXP1 Input19 OPEN
        _PLCAlarmStr_E(63) = "EXP 1 Sensor 19 High" 'EXP1 Input19 High
        _PLCAlarmStr_E(64) = "EXP 1 Sensor 19 Low" 'EXP1 Input19 Low
        _PLCAlarmStr_E(65) = "EXP 1 Sensor 20 Open" 'EXP1 Input20 OPEN
        _PLCAlarmStr_E(66) = "EXP 1 Sensor 20 High" 'EXP1 Input20 High
        _PLCAlarmStr_E(67) = "EXP 1 Sensor 20 Low" 'EXP1 Input20 Low
        _PLCAlarmStr_E(68) = "EXP 1 Sensor 21 Open" 'EXP1 Input21 OPEN
        _PLCAlarmStr_E(69) = "EXP 1 Sensor 21 High" 'EXP1 Input21 High
        _PLCAlarmStr_E(70) = "EXP 1 Sensor 21 Low" 'EXP1 Input21 Low
        _PLCAlarmStr_E(71) = "EXP 1 Sensor 22 Open" 'EXP1 Input22 OPEN
        _PLCAlarmStr_E(72) = "EXP 1 Sensor 22 High" 'EXP1 Input22 High
        _PLCAlarmStr_E(73) = "EXP 1 Sensor 22 Low" 'EXP1 Input22 Low
        _PLCAlarmStr_E(74) = "EXP 1 Sensor 23 Open" 'EXP1 Input23 OPEN
        _PLCAlarmStr_E(75) = "EXP 1 Sensor 23 High" 'EXP1 Input23 High
        _PLCAlarmStr_E(76) = "EXP 1 Sensor 23 Low" 'EXP1 Input23 Low
        _PLCAlarmStr_E(77) = "EXP 1 Sensor 24 Open" 'EXP1 Input24 OPEN
        _PLCAlarmStr_E(78) = "EXP 1 Sensor 24 High" 'EXP1 Input24 High
        _PLCAlarmStr_E(79) = "EXP 1 Sensor 24 Low" 'EXP1 Input24 Low

        _PLCAlarmStr_E(80) = "EXP 2 Com Fail" 'EXP1 COMMS FAIL
        _PLCAlarmStr_E(81) = "EXP 2 ExhaustTempHigh" 'EXP1 EXHAUST TEMP HIGH
        _PLCAlarmStr_E(82) = "EXP 2 Sensor 15 Open" 'EXP2 Input15 OPEN
        _PLCAlarmStr_E(83) = "EXP 2 Sensor 15 High" 'EXP2 Input15 High
        _PLCAlarmStr_E(84) = "EXP 2 Sensor 15 Low" 'EXP2 Input15 Low
        _PLCAlarmStr_E(85) = "EXP 2 Sensor 16 Open" 'EXP2 Input16 OPEN
        _PLCAlarmStr_E(86) = "EXP 2 Sensor 16 High" 'EXP2 Input16 High
        _PLCAlarmStr_E(87) = "EXP 2 Sensor 16 Low" 'EXP2 Input16 Low
        _PLCAlarmStr_E(88) = "EXP 2 Sensor 17 Open" 'EXP2 Input17 OPEN
        _PLCAlarmStr_E(89) = "EXP 2 Sensor 17 High" 'EXP2 Input17 High
        _PLCAlarmStr_E(90) = "EXP 2 Sensor 17 Low" 'EXP2 Input17 Low
        _PLCAlarmStr_E(91) = "EXP 2 Sensor 18 Open" 'EXP2 Input18 OPEN
        _PLCAlarmStr_E(92) = "EXP 2 Sensor 18 High" 'EXP2 Input18 High
        _PLCAlarmStr_E(93) = "EXP 2 Sensor 18 Low" 'EXP2 Input18 Low
        _PLCAlarmStr_E(94) = "EXP 2 Sensor 19 Open" 'EXP2 Input19 OPEN
        _PLCAlarmStr_E(95) = "EXP 2 Sensor 19 High" 'EXP2 Input19 High
        _PLCAlarmStr_E(96) = "EXP 2 Sensor 19 Low" 'EXP2 Input19 Low
        _PLCAlarmStr_E(97) = "EXP 2 Sensor 20 Open" 'EXP2 Input20 OPEN
        _PLCAlarmStr_E(98) = "EXP 2 Sensor 20 High" 'EXP2 Input20 High
        _PLCAlarmStr_E(99) = "EXP 2 Sensor 20 Low" 'EXP2 Input20 Low
        _PLCAlarmStr_E(100) = "EXP 2 Sensor 21 Open" 'EXP2 Input21 OPEN
        _PLCAlarmStr_E(101) = "EXP 2 Sensor 21 High" 'EXP2 Input21 High
        _PLCAlarmStr_E(102) = "EXP 2 Sensor 21 Low" 'EXP2 Input21 Low
        _PLCAlarmStr_E(103) = "EXP 2 Sensor 22 Open" 'EXP2 Input22 OPEN
        _PLCAlarmStr_E(104) = "EXP 2 Sensor 22 High" 'EXP2 Input22 High
        _PLCAlarmStr_E(105) = "EXP 2 Sensor 22 Low" 'EXP2 Input22 Low
        _PLCAlarmStr_E(106) = "EXP 2 Sensor 23 Open" 'EXP2 Input23 OPEN
        _PLCAlarmStr_E(107) = "EXP 2 Sensor 23 High" 'EXP2 Input23 High
        _PLCAlarmStr_E(108) = "EXP 2 Sensor 23 Low" 'EXP2 Input23 Low
        _PLCAlarmStr_E(109) = "EXP 2 Sensor 24 Open" 'EXP2 Input24 OPEN
        _PLCAlarmStr_E(110) = "EXP 2 Sensor 24 High" 'EXP2 Input24 High
        _PLCAlarmStr_E(111) = "EXP 2 Sensor 24 Low" 'EXP2 Input24 Low

        _PLCAlarmStr_E(112) = "Aux Input 1 Shutdown" 'INPUTPORT1 SHUTDOWN
        _PLCAlarmStr_E(113) = "Aux Input 2 Shutdown" 'INPUTPORT2 SHUTDOWN
        _PLCAlarmStr_E(114) = "Aux Input 3 Shutdown" 'INPUTPORT3 SHUTDOWN
        _PLCAlarmStr_E(115) = "Aux Input 4 Shutdown" 'INPUTPORT4 SHUTDOWN
        _PLCAlarmStr_E(116) = "Aux Input 5 Shutdown" 'INPUTPORT5 SHUTDOWN
        _PLCAlarmStr_E(117) = "Aux Input 6 Shutdown" 'INPUTPORT6 SHUTDOWN
        _PLCAlarmStr_E(118) = "Aux Input 7 Shutdown" 'INPUTPORT7 SHUTDOWN
        _PLCAlarmStr_E(119) = "Aux Input 8 Shutdown" 'INPUTPORT8 SHUTDOWN
        _PLCAlarmStr_E(120) = "Reserved" 'RESERVED
        _PLCAlarmStr_E(121) = "Reserved" 'RESERVED
        _PLCAlarmStr_E(122) = "Reserved" 'RESERVED
        _PLCAlarmStr_E(123) = "Reserved" 'RESERVED

        _PLCAlarmStr_E(124) = "PLC Function 1"
        _PLCAlarmStr_E(125) = "PLC Function 2"
        _PLCAlarmStr_E(126) = "PLC Function 3"
        _PLCAlarmStr_E(127) = "PLC Function 4"
        _PLCAlarmStr_E(128) = "PLC Function 5"
        _PLCAlarmStr_E(129) = "PLC Function 6"
        _PLCAlarmStr_E(130) = "PLC Function 7"
        _PLCAlarmStr_E(131) = "PLC Function 8"
        _PLCAlarmStr_E(132) = "PLC Function 9"
        _PLCAlarmStr_E(133) = "PLC Function 10"
        _PLCAlarmStr_E(134) = "PLC Function 11"
        _PLCAlarmStr_E(135) = "PLC Function 12"
        _PLCAlarmStr_E(136) = "PLC Function 13"
        _PLCAlarmStr_E(137) = "PLC Function 14"
        _PLCAlarmStr_E(138) = "PLC Function 15"
        _PLCAlarmStr_E(139) = "PLC Function 16"
        _PLCAlarmStr_E(140) = "PLC Function 17"
        _PLCAlarmStr_E(141) = "PLC Function 18"
        _PLCAlarmStr_E(142) = "PLC Function 19"
        _PLCAlarmStr_E(143) = "PLC Function 20"

        _PLCAlarmStr_E(144) = "Maintenance 2 Due" 'ENGINE WATER TEMP SENOLD
        _PLCAlarmStr_E(145) = "Maintenance 3 Due" 'ECU WARNING DELAY

        _PLCAlarmStr_E(146) = "Exp DI Com Fail" 'CAM ECU COMMS FAIL
        _PLCAlarmStr_E(147) = "Exp DOUT Com Fail" 'Exp DO Com Alarm

        _PLCAlarmStr_E(148) = "Exp DI Input 1" 'PLC Function 1
        _PLCAlarmStr_E(149) = "Exp DI Input 2" 'PLC Function 2
        _PLCAlarmStr_E(150) = "Exp DI Input 3" 'PLC Function 3
        _PLCAlarmStr_E(151) = "Exp DI Input 4" 'PLC Function 4
        _PLCAlarmStr_E(152) = "Exp DI Input 5" 'PLC Function 5
        _PLCAlarmStr_E(153) = "Exp DI Input 6" 'PLC Function 6
        _PLCAlarmStr_E(154) = "Exp DI Input 7" 'PLC Function 7
        _PLCAlarmStr_E(155) = "Exp DI Input 8" 'PLC Function 8
        _PLCAlarmStr_E(156) = "Exp DI Input 9" 'PLC Function 9
        _PLCAlarmStr_E(157) = "Exp DI Input 10" 'PLC Function 10
        _PLCAlarmStr_E(158) = "Exp DI Input 11" 'PLC Function 11
        _PLCAlarmStr_E(159) = "Exp DI Input 12" 'PLC Function 12
        _PLCAlarmStr_E(160) = "Exp DI Input 13" 'PLC Function 13
        _PLCAlarmStr_E(161) = "Exp DI Input 14" 'PLC Function 14
        _PLCAlarmStr_E(162) = "Exp DI Input 15" 'PLC Function 15
        _PLCAlarmStr_E(163) = "Exp DI Input 16" 'PLC Function 16

        _PLCAlarmStr_E(164) = "Reserved"
        _PLCAlarmStr_E(165) = "Reserved"
        _PLCAlarmStr_E(166) = "Reserved"
        _PLCAlarmStr_E(167) = "Reserved"
        _PLCAlarmStr_E(168) = "Reserved"
        _PLCAlarmStr_E(169) = "Reserved"
        _PLCAlarmStr_E(170) = "Reserved"
        _PLCAlarmStr_E(171) = "Reserved"
        _PLCAlarmStr_E(172) = "Reserved"
        _PLCAlarmStr_E(173) = "Reserved"
        _PLCAlarmStr_E(174) = "Reserved"
        _PLCAlarmStr_E(175) = "Reserved"

        ' In English the trip-and-stop and trip-without-stop labels often read the same. "Over
        ' Current" is the text at 9, 176, 240 and 311. Only the index tells which severity an
        ' English alarm belongs to.
        _PLCAlarmStr_E(176) = "Over Current"  'FAIL TO STOP
        _PLCAlarmStr_E(177) = "Maintenance 1 Due" 'EMERGENCY STOP
        _PLCAlarmStr_E(178) = "Reverse Power" 'OVERSPEED SHUTDOWN
        _PLCAlarmStr_E(179) = "Over Power" 'OVERSPEED SHUTDOWN move to common shutdown at back
        ' "ELE Trip" at 180 to 187 marks trip and stop. The plain "Trip" labels at 244 to 251 are
        ' the no-stop copies, 64 higher.
        _PLCAlarmStr_E(180) = "Input 1 ELE Trip" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_E(181) = "Input 2 ELE Trip" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_E(182) = "Input 3 ELE Trip" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_E(183) = "Input 4 ELE Trip" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_E(184) = "Input 5 ELE Trip" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_E(185) = "Input 6 ELE Trip" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_E(186) = "Input 7 ELE Trip" 'OVERCURRENT SHUTDOWN
        _PLCAlarmStr_E(187) = "Input 8 ELE Trip" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_E(188) = "Reserved" 'ECU WARIARY
        _PLCAlarmStr_E(189) = "Reserved" 'REVERSE POWER

        _PLCAlarmStr_E(190) = "Exp DI Com Fail" 'OVER POWER
        _PLCAlarmStr_E(191) = "Exp DOUT Com Fail" 'HIGH COOLANT TEMP

        _PLCAlarmStr_E(192) = "PLC Function 1"
        _PLCAlarmStr_E(193) = "PLC Function 2"
        _PLCAlarmStr_E(194) = "PLC Function 3"
        _PLCAlarmStr_E(195) = "PLC Function 4"
        _PLCAlarmStr_E(196) = "PLC Function 5"
        _PLCAlarmStr_E(197) = "PLC Function 6"
        _PLCAlarmStr_E(198) = "PLC Function 7"
        _PLCAlarmStr_E(199) = "PLC Function 8"
        _PLCAlarmStr_E(200) = "PLC Function 9"
        _PLCAlarmStr_E(201) = "PLC Function 10"
        _PLCAlarmStr_E(202) = "PLC Function 11"
        _PLCAlarmStr_E(203) = "PLC Function 12"
        _PLCAlarmStr_E(204) = "PLC Function 13"
        _PLCAlarmStr_E(205) = "PLC Function 14"
        _PLCAlarmStr_E(206) = "PLC Function 15"
        _PLCAlarmStr_E(207) = "PLC Function 16"
        _PLCAlarmStr_E(208) = "PLC Function 17"
        _PLCAlarmStr_E(209) = "PLC Function 18"
        _PLCAlarmStr_E(210) = "PLC Function 19"
        _PLCAlarmStr_E(211) = "PLC Function 20"

        _PLCAlarmStr_E(212) = "Maintenance 2 Due" 'EXP1 Exhaust Temp Warning
        _PLCAlarmStr_E(213) = "Maintenance 3 Due"

        _PLCAlarmStr_E(214) = "Exp DI Input 1" 'Aux Input 1 Trip
        _PLCAlarmStr_E(215) = "Exp DI Input 2" 'Aux Input 2 Trip
        _PLCAlarmStr_E(216) = "Exp DI Input 3" 'Aux Input 3 Trip
        _PLCAlarmStr_E(217) = "Exp DI Input 4" 'Aux Input 4 Trip
        _PLCAlarmStr_E(218) = "Exp DI Input 5" 'Aux Input 5 Trip
        _PLCAlarmStr_E(219) = "Exp DI Input 6" 'Aux Input 6 Trip
        _PLCAlarmStr_E(220) = "Exp DI Input 7" 'Aux Input 7 Trip
        _PLCAlarmStr_E(221) = "Exp DI Input 8" 'Aux Input 8 Trip
        _PLCAlarmStr_E(222) = "Exp DI Input 9" 'Aux Input 9 Trip
        _PLCAlarmStr_E(223) = "Exp DI Input 10" 'Aux Input 10 Trip
        _PLCAlarmStr_E(224) = "Exp DI Input 11" 'Aux Input 11 Trip
        _PLCAlarmStr_E(225) = "Exp DI Input 12" 'Aux Input 12 Trip
        _PLCAlarmStr_E(226) = "Exp DI Input 13" 'Aux Input 13 Trip
        _PLCAlarmStr_E(227) = "Exp DI Input 14" 'Aux Input 14 Trip
        _PLCAlarmStr_E(228) = "Exp DI Input 15" 'Aux Input 15 Trip
        _PLCAlarmStr_E(229) = "Exp DI Input 16" 'Aux Input 16 Trip

        _PLCAlarmStr_E(230) = "Reserved"
        _PLCAlarmStr_E(231) = "Reserved"
        _PLCAlarmStr_E(232) = "Reserved" ' 'Emergency Stop
        _PLCAlarmStr_E(233) = "Reserved"
        _PLCAlarmStr_E(234) = "Reserved"
        _PLCAlarmStr_E(235) = "Reserved"
        _PLCAlarmStr_E(236) = "Reserved"

        ' The English text here is identical at 23, 237, 300 and 325; only the index separates
        ' shutdown, the two trip kinds and the warning.
        _PLCAlarmStr_E(237) = "Loss of Excitation" 'FAIL TO STOP
        _PLCAlarmStr_E(238) = "Earth Fault" 'EMERGENCY STOP
        _PLCAlarmStr_E(239) = "Negative Seq Current" 'OVERSPEED SHUTDOWN
        _PLCAlarmStr_E(240) = "Over Current" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_E(241) = "Maintenance 1 Due" 'UNDERSPEED SHUTDOWN
        _PLCAlarmStr_E(242) = "Reverse Power" 'OVERSPEED SHUTDOWN move to common shutdown at back
        _PLCAlarmStr_E(243) = "Over Power" 'GEN OVERFREQUENCY SHUTDOWN
        _PLCAlarmStr_E(244) = "Input 1 Trip" 'GEN UNDERFREQUENCY SHUTDOWN
        _PLCAlarmStr_E(245) = "Input 2 Trip" 'GEN OVERVOLT SHUTDOWN
        _PLCAlarmStr_E(246) = "Input 3 Trip" 'GEN UNDERVOLT SHUTDOWN
        _PLCAlarmStr_E(247) = "Input 4 Trip" 'OVERCURRENT SHUTDOWN
        _PLCAlarmStr_E(248) = "Input 5 Trip" 'MAINTENANCE ALARM 1
        _PLCAlarmStr_E(249) = "Input 6 Trip" 'ECU WARIARY
        _PLCAlarmStr_E(250) = "Input 7 Trip" 'REVERSE POWER
        _PLCAlarmStr_E(251) = "Input 8 Trip" 'OVER POWER

        _PLCAlarmStr_E(252) = "Reserved"
        _PLCAlarmStr_E(253) = "Reserved"

        _PLCAlarmStr_E(254) = "Exp DI Com Fail" 'AUX INPUT 23 ELE TRIP
        _PLCAlarmStr_E(255) = "Exp DOUT Com Fail" 'AUX INPUT 24 ELE TRIP

        _PLCAlarmStr_E(256) = "PLC Function 1"
        _PLCAlarmStr_E(257) = "PLC Function 2"
        _PLCAlarmStr_E(258) = "PLC Function 3"
        _PLCAlarmStr_E(259) = "PLC Function 4"
        _PLCAlarmStr_E(260) = "PLC Function 5"
        _PLCAlarmStr_E(261) = "PLC Function 6"
        _PLCAlarmStr_E(262) = "PLC Function 7"
        _PLCAlarmStr_E(263) = "PLC Function 8"
        _PLCAlarmStr_E(264) = "PLC Function 9"
        _PLCAlarmStr_E(265) = "PLC Function 10"
        _PLCAlarmStr_E(266) = "PLC Function 11"
        _PLCAlarmStr_E(267) = "PLC Function 12"
        _PLCAlarmStr_E(268) = "PLC Function 13"
        _PLCAlarmStr_E(269) = "PLC Function 14"
        _PLCAlarmStr_E(270) = "PLC Function 15"
        _PLCAlarmStr_E(271) = "PLC Function 16"
        _PLCAlarmStr_E(272) = "PLC Function 17"
        _PLCAlarmStr_E(273) = "PLC Function 18"
        _PLCAlarmStr_E(274) = "PLC Function 19"
        _PLCAlarmStr_E(275) = "PLC Function 20"

        _PLCAlarmStr_E(276) = "Maintenance 2 Due" 'EXP1 Exhaust Temp Warning
        _PLCAlarmStr_E(277) = "Maintenance 3 Due"

        _PLCAlarmStr_E(278) = "Exp DI Input 1" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(279) = "Exp DI Input 2" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(280) = "Exp DI Input 3" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(281) = "Exp DI Input 4" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(282) = "Exp DI Input 5" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(283) = "Exp DI Input 6" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(284) = "Exp DI Input 7" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(285) = "Exp DI Input 8" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(286) = "Exp DI Input 9" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(287) = "Exp DI Input 10" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(288) = "Exp DI Input 11" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(289) = "Exp DI Input 12" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(290) = "Exp DI Input 13" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(291) = "Exp DI Input 14" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(292) = "Exp DI Input 15" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(293) = "Exp DI Input 16" 'INPUT PORT 9 SHUTDOWN 16

        _PLCAlarmStr_E(294) = "Reserved"
        _PLCAlarmStr_E(295) = "Reserved"
        _PLCAlarmStr_E(296) = "Reserved"
        _PLCAlarmStr_E(297) = "Reserved"
        _PLCAlarmStr_E(298) = "Reserved"
        _PLCAlarmStr_E(299) = "Reserved"

        _PLCAlarmStr_E(300) = "Loss of Excitation" 'INPUT PORT 8 SHUTDOWN
        _PLCAlarmStr_E(301) = "Earth Fault" 'INPUT PORT 9 SHUTDOWN
        _PLCAlarmStr_E(302) = "Negative Seq Current"
        _PLCAlarmStr_E(303) = "Reserved"

        _PLCAlarmStr_E(304) = "Over Speed"
        _PLCAlarmStr_E(305) = "Under Speed"
        _PLCAlarmStr_E(306) = "Loss Of Speed"
        _PLCAlarmStr_E(307) = "Over Frequency"
        _PLCAlarmStr_E(308) = "Under Frequency"
        _PLCAlarmStr_E(309) = "Over Voltage"
        _PLCAlarmStr_E(310) = "Under Voltage"
        _PLCAlarmStr_E(311) = "Over Current"
        _PLCAlarmStr_E(312) = "Fail to Stop"
        _PLCAlarmStr_E(313) = "Charge Alt Fail"
        ' This label ends in a space. Its length and any exact text comparison include that space.
        _PLCAlarmStr_E(314) = "Battery High Voltage "
        _PLCAlarmStr_E(315) = "Battery Low Voltage"
        _PLCAlarmStr_E(316) = "Maintenance 1 Due"
        _PLCAlarmStr_E(317) = "Reverse Power"
        _PLCAlarmStr_E(318) = "Over Power"
        _PLCAlarmStr_E(319) = "ECU Warn"
        _PLCAlarmStr_E(320) = "Gen Loss Of Phase"
        _PLCAlarmStr_E(321) = "Gen Phase Seq Wrong" 'Aux Phase Sense Failure
        _PLCAlarmStr_E(322) = "Reserved"

        _PLCAlarmStr_E(323) = "Negative Seq Current"
        _PLCAlarmStr_E(324) = "Earth Fault"
        _PLCAlarmStr_E(325) = "Loss of Excitation"
        _PLCAlarmStr_E(326) = "Mains Breaker Warn"
        _PLCAlarmStr_E(327) = "Gen Breaker Warn"
        _PLCAlarmStr_E(328) = "Temp Sensor Open"
        _PLCAlarmStr_E(329) = "High Temp Warn"
        _PLCAlarmStr_E(330) = "Reserved"
        _PLCAlarmStr_E(331) = "Reserved"
        _PLCAlarmStr_E(332) = "Pressure Sensor Open"
        _PLCAlarmStr_E(333) = "Reserved"
        _PLCAlarmStr_E(334) = "Low OP Warn"
        _PLCAlarmStr_E(335) = "Reserved"
        _PLCAlarmStr_E(336) = "Level Sensor Open"
        _PLCAlarmStr_E(337) = "Reserved"
        _PLCAlarmStr_E(338) = "Low Level Warn"
        _PLCAlarmStr_E(339) = "Reserved"

        _PLCAlarmStr_E(340) = "Flexible Sensor 1 Open"
        _PLCAlarmStr_E(341) = "Flexible Sensor 1 High"
        _PLCAlarmStr_E(342) = "Flexible Sensor 1 Low"
        _PLCAlarmStr_E(343) = "Reserved"
        _PLCAlarmStr_E(344) = "Flexible Sensor 2 Open"
        _PLCAlarmStr_E(345) = "Flexible Sensor 2 High"
        _PLCAlarmStr_E(346) = "Flexible Sensor 2 Low"
        _PLCAlarmStr_E(347) = "Reserved"
        _PLCAlarmStr_E(348) = "Reserved"
        _PLCAlarmStr_E(349) = "Reserved"
        _PLCAlarmStr_E(350) = "Reserved"
        _PLCAlarmStr_E(351) = "Reserved"

        ' The English warning copy of module 1 starts at 352, 304 above 48. Sensor n open is at
        ' 354 + 3 × (n − 15).
        _PLCAlarmStr_E(352) = "EXP 1 Com Fail" 'EXP1 COMMS FAIL
        _PLCAlarmStr_E(353) = "EXP 1 ExhaustTempHigh" 'EXP1 EXHAUST TEMP HIGH
        _PLCAlarmStr_E(354) = "EXP 1 Sensor 15 Open" 'EXP1 Input1 OPEN
        _PLCAlarmStr_E(355) = "EXP 1 Sensor 15 High" 'EXP1 Input15 High
        _PLCAlarmStr_E(356) = "EXP 1 Sensor 15 Low" 'EXP1 Input15 Low
        _PLCAlarmStr_E(357) = "EXP 1 Sensor 16 Open" 'EXP1 Input16 OPEN
        _PLCAlarmStr_E(358) = "EXP 1 Sensor 16 High" 'EXP1 Input15 High
        _PLCAlarmStr_E(359) = "EXP 1 Sensor 16 Low" 'EXP1 Input15 Low
        _PLCAlarmStr_E(360) = "EXP 1 Sensor 17 Open" 'EXP1 Input17 OPEN
        _PLCAlarmStr_E(361) = "EXP 1 Sensor 17 High" 'EXP1 Input17 High
        _PLCAlarmStr_E(362) = "EXP 1 Sensor 17 Low" 'EXP1 Input17 Low
        _PLCAlarmStr_E(363) = "EXP 1 Sensor 18 Open" 'EXP1 Input18 OPEN
        _PLCAlarmStr_E(364) = "EXP 1 Sensor 18 High" 'EXP1 Input18 High
        _PLCAlarmStr_E(365) = "EXP 1 Sensor 18 Low" 'EXP1 Input18 Low
        _PLCAlarmStr_E(366) = "EXP 1 Sensor 19 Open" 'EXP1 Input19 OPEN
        _PLCAlarmStr_E(367) = "EXP 1 Sensor 19 High" 'EXP1 Input19 High
        _PLCAlarmStr_E(368) = "EXP 1 Sensor 19 Low" 'EXP1 Input19 Low
        _PLCAlarmStr_E(369) = "EXP 1 Sensor 20 Open" 'EXP1 Input20 OPEN
        _PLCAlarmStr_E(370) = "EXP 1 Sensor 20 High" 'EXP1 Input20 High
        _PLCAlarmStr_E(371) = "EXP 1 Sensor 20 Low" 'EXP1 Input20 Low
        _PLCAlarmStr_E(372) = "EXP 1 Sensor 21 Open" 'EXP1 Input21 OPEN
        _PLCAlarmStr_E(373) = "EXP 1 Sensor 21 High" 'EXP1 Input21 High
        _PLCAlarmStr_E(374) = "EXP 1 Sensor 21 Low" 'EXP1 Input21 Low
        _PLCAlarmStr_E(375) = "EXP 1 Sensor 22 Open" 'EXP1 Input22 OPEN
        _PLCAlarmStr_E(376) = "EXP 1 Sensor 22 High" 'EXP1 Input22 High
        _PLCAlarmStr_E(377) = "EXP 1 Sensor 22 Low" 'EXP1 Input22 Low
        _PLCAlarmStr_E(378) = "EXP 1 Sensor 23 Open" 'EXP1 Input23 OPEN
        _PLCAlarmStr_E(379) = "EXP 1 Sensor 23 High" 'EXP1 Input23 High
        _PLCAlarmStr_E(380) = "EXP 1 Sensor 23 Low" 'EXP1 Input23 Low
        _PLCAlarmStr_E(381) = "EXP 1 Sensor 24 Open" 'EXP1 Input24 OPEN
        _PLCAlarmStr_E(382) = "EXP 1 Sensor 24 High" 'EXP1 Input24 High
        _PLCAlarmStr_E(383) = "EXP 1 Sensor 24 Low" 'EXP1 Input24 Low

        _PLCAlarmStr_E(384) = "EXP 2 Com Fail" 'EXP1 COMMS FAIL
        _PLCAlarmStr_E(385) = "EXP 2 ExhaustTempHigh" 'EXP1 EXHAUST TEMP HIGH
        _PLCAlarmStr_E(386) = "EXP 2 Sensor 15 Open" 'EXP2 Input15 OPEN
        _PLCAlarmStr_E(387) = "EXP 2 Sensor 15 High" 'EXP2 Input15 High
        _PLCAlarmStr_E(388) = "EXP 2 Sensor 15 Low" 'EXP2 Input15 Low
        _PLCAlarmStr_E(389) = "EXP 2 Sensor 16 Open" 'EXP2 Input16 OPEN
        _PLCAlarmStr_E(390) = "EXP 2 Sensor 16 High" 'EXP2 Input16 High
        _PLCAlarmStr_E(391) = "EXP 2 Sensor 16 Low" 'EXP2 Input16 Low
        _PLCAlarmStr_E(392) = "EXP 2 Sensor 17 Open" 'EXP2 Input17 OPEN
        _PLCAlarmStr_E(393) = "EXP 2 Sensor 17 High" 'EXP2 Input17 High
        _PLCAlarmStr_E(394) = "EXP 2 Sensor 17 Low" 'EXP2 Input17 Low
        _PLCAlarmStr_E(395) = "EXP 2 Sensor 18 Open" 'EXP2 Input18 OPEN
        _PLCAlarmStr_E(396) = "EXP 2 Sensor 18 High" 'EXP2 Input18 High
        _PLCAlarmStr_E(397) = "EXP 2 Sensor 18 Low" 'EXP2 Input18 Low
        _PLCAlarmStr_E(398) = "EXP 2 Sensor 19 Open" 'EXP2 Input19 OPEN
        _PLCAlarmStr_E(399) = "EXP 2 Sensor 19 High" 'EXP2 Input19 High
        _PLCAlarmStr_E(400) = "EXP 2 Sensor 19 Low" 'EXP2 Input19 Low
        _PLCAlarmStr_E(401) = "EXP 2 Sensor 20 Open" 'EXP2 Input20 OPEN
        _PLCAlarmStr_E(402) = "EXP 2 Sensor 20 High" 'EXP2 Input20 High
        _PLCAlarmStr_E(403) = "EXP 2 Sensor 20 Low" 'EXP2 Input20 Low
        _PLCAlarmStr_E(404) = "EXP 2 Sensor 21 Open" 'EXP2 Input21 OPEN
        _PLCAlarmStr_E(405) = "EXP 2 Sensor 21 High" 'EXP2 Input21 High
        _PLCAlarmStr_E(406) = "EXP 2 Sensor 21 Low" 'EXP2 Input21 Low
        _PLCAlarmStr_E(407) = "EXP 2 Sensor 22 Open" 'EXP2 Input22 OPEN
        _PLCAlarmStr_E(408) = "EXP 2 Sensor 22 High" 'EXP2 Input22 High
        _PLCAlarmStr_E(409) = "EXP 2 Sensor 22 Low" 'EXP2 Input22 Low
        _PLCAlarmStr_E(410) = "EXP 2 Sensor 23 Open" 'EXP2 Input23 OPEN
        _PLCAlarmStr_E(411) = "EXP 2 Sensor 23 High" 'EXP2 Input23 High
        _PLCAlarmStr_E(412) = "EXP 2 Sensor 23 Low" 'EXP2 Input23 Low
        _PLCAlarmStr_E(413) = "EXP 2 Sensor 24 Open" 'EXP2 Input24 OPEN
        _PLCAlarmStr_E(414) = "EXP 2 Sensor 24 High" 'EXP2 Input24 High
        _PLCAlarmStr_E(415) = "EXP 2 Sensor 24 Low" 'EXP2 Input24 Low

        _PLCAlarmStr_E(416) = "GSM Com Fail Warn" 'GSM COMMUNICATION FAILURE
        _PLCAlarmStr_E(417) = "Exp DI Com Fail" 'REMOTE MONI COMMS FAIL
        _PLCAlarmStr_E(418) = "Exp DOUT Com Fail" 'EXPANSION COMMS FAIL

        _PLCAlarmStr_E(419) = "Exp DI Input 1"
        _PLCAlarmStr_E(420) = "Exp DI Input 2"
        _PLCAlarmStr_E(421) = "Exp DI Input 3"
        _PLCAlarmStr_E(422) = "Exp DI Input 4"
        _PLCAlarmStr_E(423) = "Exp DI Input 5"
        _PLCAlarmStr_E(424) = "Exp DI Input 6"
        _PLCAlarmStr_E(425) = "Exp DI Input 7"
        _PLCAlarmStr_E(426) = "Exp DI Input 8"
        _PLCAlarmStr_E(427) = "Exp DI Input 9"
        _PLCAlarmStr_E(428) = "Exp DI Input 10"
        _PLCAlarmStr_E(429) = "Exp DI Input 11"
        _PLCAlarmStr_E(430) = "Exp DI Input 12"
        _PLCAlarmStr_E(431) = "Exp DI Input 13"
        _PLCAlarmStr_E(432) = "Exp DI Input 14"
        _PLCAlarmStr_E(433) = "Exp DI Input 15"
        _PLCAlarmStr_E(434) = "Exp DI Input 16"

        _PLCAlarmStr_E(435) = "Reserved"
        _PLCAlarmStr_E(436) = "Reserved"
        _PLCAlarmStr_E(437) = "Reserved"
        _PLCAlarmStr_E(438) = "Reserved"
        _PLCAlarmStr_E(439) = "Reserved"
        _PLCAlarmStr_E(440) = "Reserved"
        _PLCAlarmStr_E(441) = "Reserved"
        _PLCAlarmStr_E(442) = "Reserved"
        _PLCAlarmStr_E(443) = "Reserved"
        _PLCAlarmStr_E(444) = "Reserved"

        _PLCAlarmStr_E(445) = "Maintenance 2 Due"
        _PLCAlarmStr_E(446) = "Maintenance 3 Due"
        _PLCAlarmStr_E(447) = "Reserved"
        _PLCAlarmStr_E(448) = "Aux Input 1 Warn"
        _PLCAlarmStr_E(449) = "Aux Input 2 Warn"
        _PLCAlarmStr_E(450) = "Aux Input 3 Warn"
        _PLCAlarmStr_E(451) = "Aux Input 4 Warn"
        _PLCAlarmStr_E(452) = "Aux Input 5 Warn"
        _PLCAlarmStr_E(453) = "Aux Input 6 Warn"
        _PLCAlarmStr_E(454) = "Aux Input 7 Warn"
        _PLCAlarmStr_E(455) = "Aux Input 8 Warn"
        _PLCAlarmStr_E(456) = "Reserved"
        _PLCAlarmStr_E(457) = "Reserved"
        _PLCAlarmStr_E(458) = "Reserved"
        _PLCAlarmStr_E(459) = "Reserved"

        ' PLC function n warning is at 459 + n, ending at 479, the array bound.
        _PLCAlarmStr_E(460) = "PLC Function 1"
        _PLCAlarmStr_E(461) = "PLC Function 2"
        _PLCAlarmStr_E(462) = "PLC Function 3"
        _PLCAlarmStr_E(463) = "PLC Function 4"
        _PLCAlarmStr_E(464) = "PLC Function 5"
        _PLCAlarmStr_E(465) = "PLC Function 6"
        _PLCAlarmStr_E(466) = "PLC Function 7"
        _PLCAlarmStr_E(467) = "PLC Function 8"
        _PLCAlarmStr_E(468) = "PLC Function 9"
        _PLCAlarmStr_E(469) = "PLC Function 10"
        _PLCAlarmStr_E(470) = "PLC Function 11"
        _PLCAlarmStr_E(471) = "PLC Function 12"
        _PLCAlarmStr_E(472) = "PLC Function 13"
        _PLCAlarmStr_E(473) = "PLC Function 14"
        _PLCAlarmStr_E(474) = "PLC Function 15"
        _PLCAlarmStr_E(475) = "PLC Function 16"
        _PLCAlarmStr_E(476) = "PLC Function 17"
        _PLCAlarmStr_E(477) = "PLC Function 18"
        _PLCAlarmStr_E(478) = "PLC Function 19"
        _PLCAlarmStr_E(479) = "PLC Function 20"
#End Region
    End Sub

End Class
