''' <summary>
''' Message texts and option lists in three languages: _C Simplified Chinese, _TW Traditional
''' Chinese, _E English. The three lists of a family have the same length and order, because the
''' stored code indexes them directly.
''' </summary>
Module ParaSet
    ''' <summary>
    ''' Index into info_Text_C/_TW/_E. 32 to 47 are unused; 48 is the default GSM site text, which
    ''' GSM.WriteValueDes reads by number.
    ''' </summary>
    Public Enum info_Text
        提示
        读取配置完成
        读取数据失败
        模块配置写入完成
        写入数据失败
        写字库失败
        字库不正确_请与厂家联系
        字库不正确是否重写字库
        字库超限
        清空字库成功
        清空字库失败
        恢复成功
        恢复失败
        密码错误或无权操作
        读历史记录成功
        读历史记录失败
        清除历史记录成功
        清除历史记录失败
        打印完毕
        打印发生错误
        没有权限_请以管理员身份运行
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        上位机版本低请使用最新版本上位机
        开停机事件
        模块状态事件
        停机报警事件
        跳闸停机报警
        安全跳闸停机
        跳闸报警2
        市电状态
        ECU报警停机
        ECU警告
        ''' <summary>
        ''' The explicit 48 skips 32 to 47, so this member equals its text's array index. The
        ''' members before it count up from 0 and end at 31 with ECU警告.
        ''' </summary>
        GSM站点信息 = 48
    End Enum

    ''' <summary>
    ''' Index k holds the text of info_Text member k, 49 entries in all. The sixteen empty strings
    ''' fill slots 32 to 47 so the site text sits at 48; adding or removing one shifts that text
    ''' away from its enum value.
    ''' </summary>
    Public info_Text_C() As String = {"提示", "读取配置完成！", "读取数据失败！", "模块配置写入完成！", "写入数据失败！", "写字库失败！",
        "字库不正确，请与厂家联系！", "字库不正确，是否重写字库？", "字库超限，是否清空字库？", "清空字库成功！", "清空字库失败！",
        "恢复成功！", "恢复失败！", "密码错误或无权操作！", "读历史记录成功！", "读历史记录失败！", "清除历史记录成功！", "清除历史记录失败！",
        "打印完毕！", "打印发生错误！", "没有权限，请以管理员身份运行！",
        "用户自定标签中存在以下新的字符，您可以通过USB连接后写入，或者您选择其它字符代替！", "上位机版本低，请使用最新版本上位机！",
        "开停机事件", "模块状态事件", "停机报警事件", "跳闸停机报警", "安全跳闸停机", "跳闸报警", "市电状态", "ECU报警停机", "ECU警告",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "请输入站点信息"}
    Public info_Text_TW() As String = {"提示", "讀取配置完成！", "讀取數據失敗！", "模塊配置寫入完成！", "寫入數據失敗！", "寫字庫失敗！",
        "字庫不正確，請與廠家聯繫！", "字庫不正確，是否重寫字庫？", "字庫超限，是否清空字庫？", "清空字庫成功！", "清空字庫失敗！",
        "恢復成功！", "恢復失敗！", "密碼錯誤或無權操作！", "讀歷史記錄成功！", "讀歷史記錄失敗！", "清除歷史記錄成功！", "清除歷史記錄失敗！",
        "打印完畢！", "打印發生錯誤！", "沒有權限，請以管理員身份運行！",
        "用戶自定標籤中存在以下新的字符，您可以通過USB連接後寫入，或者您選擇其它字符代替！", "上位機版本低，請使用最新版本上位機！",
        "開停機事件", "模塊狀態事件", "停機報警事件", "跳閘停機報警", "安全跳閘停機", "跳閘報警", "市電狀態", "ECU報警停機", "ECU警告",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "請輸入站點信息"}
    Public info_Text_E() As String = {"Prompt", "Read configuration finished!", "Read data failed!", "Module configuration written!",
        "Write data failed!", "Font write failed!", "Font file not correct, please contact the manufacturer!",
        "The font is not correct. Rewrite the font?", "Font capacity exceeded. Clear the font?", "Font cleared!", "Clear font failed!",
        "Restore succeeded!", "Restore failed!", "Wrong password or no permission!", "Event log read!", "Read event log failed!",
        "Event log cleared!", "Clear event log failed!", "Printing finished!", "Printing error!",
        "No permission, please run as administrator!",
        "The user labels contain new characters. Write them over a USB connection, or use other characters!",
        "This PC software is too old, please use the latest version!",
        "Start/Stop Event", "Module Status Event", "Shutdown Alarm", "Trip and Stop Alarm", "Safety Trip Shutdown", "Trip Alarm",
        "Mains Status", "ECU Shutdown", "ECU Warning",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "Please enter site information"}

    '报警动作 (Frm_GensCurrent takes the first six for over current)
    Public Action_C() As String = {"警告", "报警停机", "跳闸停机", "跳闸不停机", "指示", "无动作"}
    ''' <summary>
    ''' Position is the stored action code: the default over-current action InitConfig(130) = 2
    ''' shows as 跳闸停机 or Trip and Stop.
    ''' </summary>
    Public Action_TW() As String = {"警告", "報警停機", "跳閘停機", "跳閘不停機", "指示", "無動作"}
    Public Action_E() As String = {"Warn", "Shutdown", "Trip and Stop", "Trip", "Indication", "None"}
    '传感器、定时及急停报警动作
    Public Action_9560_C() As String = {"无动作", "警告", "报警停机", "跳闸停机", "跳闸不停机"}
    ''' <summary>
    ''' This list starts with the none entry, so each action has a code one higher than in Action_*:
    ''' Shutdown is 1 there and 2 here. A value must be read with the list its setting uses.
    ''' </summary>
    Public Action_9560_TW() As String = {"無動作", "警告", "報警停機", "跳閘停機", "跳閘不停機"}
    Public Action_9560_E() As String = {"None", "Warn", "Shutdown", "Trip and Stop", "Trip"}
    '维护动作
    Public Action_WH_C() As String = {"警告", "报警停机", "跳闸停机", "跳闸不停机"}
    ''' <summary>
    ''' These are the first four entries of Action_* in the same order, so codes 0 to 3 mean the
    ''' same action in both lists.
    ''' </summary>
    Public Action_WH_TW() As String = {"警告", "報警停機", "跳閘停機", "跳閘不停機"}
    Public Action_WH_E() As String = {"Warn", "Shutdown", "Trip and Stop", "Trip"}
    '输出有效类型
    Public Av_C() As String = {"闭合输出", "断开输出"}
    Public Av_TW() As String = {"閉合輸出", "斷開輸出"}
    Public Av_E() As String = {"Close", "Open"}
    ''' <summary>
    ''' Array assignment copies the reference, so OutputAv_C and Av_C are one array and changing an
    ''' element of either changes both. Av_C must be declared above, since module fields initialize
    ''' in textual order.
    ''' </summary>
    Public OutputAv_C() As String = Av_C
    Public OutputAv_TW() As String = Av_TW
    Public OutputAv_E() As String = Av_E
    '输入有效类型、有效范围
    Public InputAv_C() As String = {"闭合有效", "断开有效"}
    Public InputAv_TW() As String = {"閉合有效", "斷開有效"}
    Public InputAv_E() As String = {"Closed", "Open"}
    Public InputRanage_C() As String = {"从安全运行", "从起动", "一直", "从不"}
    Public InputRanage_TW() As String = {"從安全運行", "從起動", "一直", "從不"}
    Public InputRanage_E() As String = {"From Safety On", "From Starting", "Always", "Never"}
    '母排CT相位
    Public CT_C() As String = {"A相", "B相", "C相"}
    Public CT_TW() As String = {"A相", "B相", "C相"}
    Public CT_E() As String = {"Phase A", "Phase B", "Phase C"}
    '定时开机周期、带载
    Public Cycle_C() As String = {"每月", "每周", "每天"}
    Public Cycle_TW() As String = {"每月", "每週", "每天"}
    Public Cycle_E() As String = {"Monthly", "Weekly", "Daily"}
    ''' <summary>
    ''' Same as Cycle_* with an Interval entry appended at code 3, so codes 0 to 2 agree between the
    ''' two lists.
    ''' </summary>
    Public Cycle_9300MPU_C() As String = {"每月", "每周", "每天", "间隔"}
    Public Cycle_9300MPU_TW() As String = {"每月", "每週", "每天", "間隔"}
    Public Cycle_9300MPU_E() As String = {"Monthly", "Weekly", "Daily", "Interval"}
    Public DaiZai_C() As String = {"不带载", "带载"}
    Public DaiZai_TW() As String = {"不帶載", "帶載"}
    Public DaiZai_E() As String = {"Off Load", "On Load"}
    '过流延时类型: 0 延时值, 1 延时倍率
    Public DelayType_C() As String = {"定时限", "反时限"}
    Public DelayType_TW() As String = {"定時限", "反時限"}
    Public DelayType_E() As String = {"Definite Time", "Inverse Time"}
    '发动机类型 (42 entries, 0-41)
    Private ReadOnly EcuName() As String = {"Cummins ISB", "Cummins ISC", "Cummins ISL", "Cummins QSL9", "Cummins QSM11",
        "Cummins QSX15", "Cummins QSK19", "Cummins QSK23", "Cummins QSK60", "Cummins CM570", "Cummins CM850", "Detroit DDEC",
        "Deutz EMR2", "Deutz EMR3", "John Deere", "Perkins", "Volvo EDC3", "Volvo EDC4", "Volvo EMS2", "Scania S6", "MTU ADEC",
        "MTU MDEC", "Iveco", "Caterpillar", "MAN", "Mitsubishi", "Doosan", "Isuzu", "Kubota", "Yanmar", "Weichai", "Yuchai",
        "SDEC", "FPT", "Liebherr", "Baudouin", "Sisu", "Hatz", "Kohler", "GM", "J1939"}
    ''' <summary>
    ''' EcuName has to be declared above these lines: module fields initialize in textual order, and
    ''' an EcuName still Nothing would make the List constructor in EngineList throw. Code 0 is the
    ''' conventional set, entry k of EcuName is code k + 1, and J1939 is code 41.
    ''' </summary>
    Public EngineType_C() As String = EngineList("普通机组")
    Public EngineType_TW() As String = EngineList("普通機組")
    Public EngineType_E() As String = EngineList("Conventional")
    '控制器显示语言
    Public Language_C() As String = {"简体中文", "英文", "繁体中文"}
    Public Language_TW() As String = {"簡體中文", "英文", "繁體中文"}
    Public Language_E() As String = {"Simplified Chinese", "English", "Traditional Chinese"}
    '交流系统
    Public MainsType_C() As String = {"三相四线", "三相三线", "两相三线", "单相两线"}
    Public MainsType_TW() As String = {"三相四綫", "三相三綫", "兩相三綫", "單相兩綫"}
    Public MainsType_E() As String = {"3P4W", "3P3W", "2P3W", "1P2W"}
    ''' <summary>
    ''' Another reference to MainsType_E, not a copy; only an English list exists under this name.
    ''' </summary>
    Public MainState_E() As String = MainsType_E
    ''' <summary>
    ''' One list serves all languages; the index picks the rate, from 0 for 50kbps to 3 for 500kbps.
    ''' </summary>
    Public MSCBaudRate() As String = {"50kbps", "125kbps", "250kbps", "500kbps"}
    '可编程传感器曲线
    Public Percentage_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 自定义0-5V曲线"}
    Public Percentage_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 自定義0-5V曲綫"}
    Public Percentage_E() As String = {"00 Not Used", "01 User Configured(Resistance)", "02 User Configured(4-20mA)", "03 User Configured(0-5V)"}
    '传感器类型
    Public SensorType_C() As String = {"不使用", "温度传感器", "压力传感器", "液位传感器"}
    Public SensorType_TW() As String = {"不使用", "溫度傳感器", "壓力傳感器", "液位傳感器"}
    Public SensorType_E() As String = {"Not Used", "Temperature Sensor", "Pressure Sensor", "Level Sensor"}
    '上电模式
    Public ShangDianModule_C() As String = {"停机模式", "手动模式", "自动模式"}
    Public ShangDianModule_TW() As String = {"停機模式", "手動模式", "自動模式"}
    Public ShangDianModule_E() As String = {"Stop Mode", "Manual Mode", "Auto Mode"}

    ''' <summary>
    ''' A new List is filled from EcuName, so each EngineType array is its own copy and EcuName
    ''' stays unchanged.
    ''' </summary>
    Private Function EngineList(ByVal first As String) As String()
        Dim l As New List(Of String)(EcuName)
        l.Insert(0, first)
        Return l.ToArray()
    End Function

    ''' <summary>
    ''' Puts the default configuration into InitConfig (3336 words, length kept). Works copies it
    ''' to IndataConfig and ModConfig afterwards. The generator-current words are set inside the
    ''' ranges Frm_GensCurrent needs. GetName gets one slot per configuration word.
    ''' </summary>
    Public Sub IndataConfig_Init()
        ' Words 125 to 133 form the generator-current group; 130 and 131 are indexes into the
        ' six-entry Action_* list and into DelayType_*.
        InitConfig(125) = 500  'CT变比 500/5
        InitConfig(126) = 500  '额定电流 A
        InitConfig(128) = 1    '电流保护使能
        InitConfig(129) = 120  '过载电流 %
        InitConfig(130) = 2    '过流动作 跳闸停机
        ' Code 0 selects DelayType_* entry 0, Definite Time, so by the 0 延时值, 1 延时倍率 note the
        ' delay of word 132 applies rather than the multiplier of word 133.
        InitConfig(131) = 0    '定时限
        InitConfig(132) = 10   '延时 s
        InitConfig(133) = 36   '延时倍率
        InitConfig(953) = 20   '电流不平衡
        InitConfig(954) = 40
        InitConfig(955) = 5
        InitConfig(958) = 10   '接地故障
        InitConfig(959) = 20
        InitConfig(960) = 5
        ' Preserve keeps the existing names up to the new bound, and new slots start as Nothing.
        ' If InitConfig were shorter, the names past its end would be dropped.
        ReDim Preserve GetName(InitConfig.GetUpperBound(0))
    End Sub
End Module
