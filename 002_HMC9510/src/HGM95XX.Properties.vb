' Supplies the controller's selectable option lists in simplified Chinese, traditional Chinese and
' English, each as a string array whose index matches the three-digit code at the start of its
' entry. Each time an input or output getter is read, it rewrites a fixed set of slots in its
' backing array and then returns that array. It picks one text set when the controller name ends
' in "10" and another otherwise. Input slot 0 also depends on Define.InitValue and
' Define.InputFlag. ConName must therefore be set before any of these lists is read, while the
' ATS, pressure, temperature and alarm lists are returned as they are.
Partial Public Class HGM95XX
    Inherits Controller

#Region "定义变量"

    '压力选择

    '温度选择

    '故障字符串
#End Region

#Region "设备属性"

#Region "设备型号"

#Region "设备型号"

    ''' <summary>
    ''' Reads and writes _ConName directly. Every input and output getter below tests this field, so
    ''' after a change, the arrays only show the new model's texts once a getter is read again.
    ''' </summary>
    Public Overrides Property ConName() As String
        Get
            Return _ConName
        End Get
        Set(ByVal value As String)
            _ConName = value
        End Set
    End Property

#End Region

#End Region


#Region "输入口选择"

    ''' <summary>
    ''' Each read overwrites slots 15, 16, 20, 25, 31, 32, 43, 44, 45, 46 and 50 of _Input_C and
    ''' leaves every other slot as it was, so the array needs at least 51 entries. Callers receive
    ''' the backing array itself, because arrays are reference types. Edits they make to other slots
    ''' persist, and those slots are shared with every later reader.
    ''' </summary>
    Public Overrides ReadOnly Property Input_C() As String()
        Get
            '定义可选项
            If _ConName.EndsWith("10") Then
                ' A name ending in "10", e.g. "HGM9510", reserves the mains-related inputs 15, 16,
                ' 32, 45 and 46 and offers black start at 20 and the parallel options at 43 and
                ' 44.
                _Input_C(15) = "015 保留"
                _Input_C(16) = "016 保留"
                _Input_C(20) = "020 黑启动输入"
                _Input_C(25) = "025 功率管理(不控起停)"
                _Input_C(31) = "031 远程开机(按需求)"
                _Input_C(32) = "032 保留"
                _Input_C(43) = "043 市电并联模式"
                _Input_C(44) = "044 主用选择"
                _Input_C(45) = "045 保留"
                _Input_C(46) = "046 保留"
                _Input_C(50) = "050 均衡运行测试"

            Else
                ' Any other name, e.g. "HGM9520", takes the opposite set: it offers mains status,
                ' load inhibit, island start and simulated mains at 15, 16, 32, 45 and 46, and
                ' reserves 20, 43 and 44. Slots 25, 31 and 50 get the same text in both branches.
                _Input_C(15) = "015 市电合闸状态输入"
                _Input_C(16) = "016 市电带载禁止"
                _Input_C(20) = "020 保留"
                _Input_C(25) = "025 功率管理(不控起停)"
                _Input_C(31) = "031 远程开机(按需求)"
                _Input_C(32) = "032 远程开机(孤岛)"
                _Input_C(43) = "043 保留"
                _Input_C(44) = "044 保留"
                _Input_C(45) = "045 模拟市电正常"
                _Input_C(46) = "046 模拟市电异常"
                _Input_C(50) = "050 均衡运行测试"

            End If
            ' Slot 0 is rewritten only when the first Define.InitValue entry equals "HMC9510"; for
            ' any other value it keeps its previous text. In that case, InputFlag False gives the
            ' reserved label and True gives the user-defined label.
            If Define.InitValue(0) = "HMC9510" Or Define.InitValue(0) = "HMC9510" Then
                If Define.InputFlag = False Then
                    _Input_C(0) = "000 保留"
                Else
                    _Input_C(0) = "000 用户自定义"
                End If
            End If
            Return _Input_C
        End Get
    End Property

    ''' <summary>
    ''' Traditional Chinese twin of Input_C: same slots, same branch on ConName and same slot-0
    ''' rule. A change to the slot set has to be made in all three language getters to keep the
    ''' indices aligned.
    ''' </summary>
    Public Overrides ReadOnly Property Input_TW() As String()
        Get
            '定义可选项
            If _ConName.EndsWith("10") Then
                _Input_TW(15) = "015 保留"
                _Input_TW(16) = "016 保留"
                _Input_TW(20) = "020 黑啟動輸入"
                _Input_TW(25) = "025 功率管理(不控起停)"
                _Input_TW(31) = "031 遠程開機(按需求)"
                _Input_TW(32) = "032 保留"
                _Input_TW(43) = "043 市電幷聯模式"
                _Input_TW(44) = "044 主用選擇"
                _Input_TW(45) = "045 保留"
                _Input_TW(46) = "046 保留"
                _Input_TW(50) = "050 均衡運行測試"
            Else
                _Input_TW(15) = "015 市電合閘狀態輸入"
                _Input_TW(16) = "016 市電帶載禁止"
                _Input_TW(20) = "020 保留"
                _Input_TW(25) = "025 功率管理(不控起停)"
                _Input_TW(31) = "031 遠程開機(按需求)"
                _Input_TW(32) = "032 遠程開機(孤島)"
                _Input_TW(43) = "043 保留"
                _Input_TW(44) = "044 保留"
                _Input_TW(45) = "045 模擬市電正常"
                _Input_TW(46) = "046 模擬市电异常"
                _Input_TW(50) = "050 均衡運行測試"
            End If
            If Define.InitValue(0) = "HMC9510" Or Define.InitValue(0) = "HMC9510" Then
                If Define.InputFlag = False Then
                    _Input_TW(0) = "000 保留"
                Else
                    _Input_TW(0) = "000 用戶自定義"
                End If
            End If
            Return _Input_TW
        End Get
    End Property

    ''' <summary>
    ''' English twin of Input_C, writing the same indices under the same conditions into _Input_E.
    ''' </summary>
    Public Overrides ReadOnly Property Input_E() As String()
        Get
            '定义可选项

            If _ConName.EndsWith("10") Then
                _Input_E(15) = "015 Reserved"
                _Input_E(16) = "016 Reserved"
                _Input_E(20) = "020 Black Start Input"
                _Input_E(25) = "025 PowerMode(No on-off)"
                _Input_E(31) = "031 Remote Start On Load Demand"
                _Input_E(32) = "032 Reserved"
                _Input_E(43) = "043 Mains Parallel Mode"
                _Input_E(44) = "044 First Priority"
                _Input_E(45) = "045 Reserved"
                _Input_E(46) = "046 Reserved"
                _Input_E(50) = "050 Balance Test"
            Else
                _Input_E(15) = "015 Mains Closed Auxiliary"
                _Input_E(16) = "016 Mains Load Inhibit"
                _Input_E(20) = "020 Reserved"
                _Input_E(25) = "025 PowerMode(No on-off)"
                _Input_E(31) = "031 Remote Start On Load Demand"
                _Input_E(32) = "032 Remote Start in Island Mode"
                _Input_E(43) = "043 Reserved"
                _Input_E(44) = "044 Reserved"
                _Input_E(45) = "045 Auxiliary Mains OK"
                _Input_E(46) = "046 Auxiliary Mains Fail"

                _Input_E(50) = "050 Balance Test"
            End If
            If Define.InitValue(0) = "HMC9510" Or Define.InitValue(0) = "HMC9510" Then
                If Define.InputFlag = False Then
                    _Input_E(0) = "000 Reserved"
                Else
                    _Input_E(0) = "000 User Configured"
                End If
            End If
            Return _Input_E
        End Get
    End Property
#End Region

#Region "输出口选择"

    ''' <summary>
    ''' Each read rewrites slots 31, 32, 46, 76, 125 to 131 and 235 of _Output_C, so the array needs
    ''' at least 236 entries. Unlike the input getters, these getters leave slot 0 alone and do not
    ''' consult Define.
    ''' </summary>
    Public Overrides ReadOnly Property Output_C() As String()
        Get
            ' With a name ending in "10", all twelve slots become reserved. Otherwise they name
            ' the mains close and open outputs, mains OK, input 8 active, the mains fault
            ' conditions and mains on load.
            If _ConName.EndsWith("10") Then
                _Output_C(31) = "031 保留"
                _Output_C(32) = "032 保留"
                _Output_C(46) = "046 保留"
                _Output_C(76) = "076 保留"
                _Output_C(125) = "125 保留"
                _Output_C(126) = "126 保留"
                _Output_C(127) = "127 保留"
                _Output_C(128) = "128 保留"
                _Output_C(129) = "129 保留"
                _Output_C(130) = "130 保留"
                _Output_C(131) = "131 保留"
                _Output_C(235) = "235 保留"
            Else
                _Output_C(31) = "031 市电合闸输出"
                _Output_C(32) = "032 市电分闸输出"
                _Output_C(46) = "046 市电正常输出"
                _Output_C(76) = "076 输入口8有效"
                _Output_C(125) = "125 无市电"
                _Output_C(126) = "126 市电过频"
                _Output_C(127) = "127 市电过压"
                _Output_C(128) = "128 市电欠频"
                _Output_C(129) = "129 市电欠压"
                _Output_C(130) = "130 市电相序错误"
                _Output_C(131) = "131 市电缺相"
                _Output_C(235) = "235 市电带载"
            End If
            Return _Output_C
        End Get
    End Property

    ''' <summary>
    ''' Traditional Chinese twin of Output_C with the same twelve indices and the same ConName test.
    ''' </summary>
    Public Overrides ReadOnly Property Output_TW() As String()
        Get
            If _ConName.EndsWith("10") Then
                _Output_TW(31) = "031 保留"
                _Output_TW(32) = "032 保留"
                _Output_TW(46) = "046 保留"
                _Output_TW(76) = "076 保留"
                _Output_TW(125) = "125 保留"
                _Output_TW(126) = "126 保留"
                _Output_TW(127) = "127 保留"
                _Output_TW(128) = "128 保留"
                _Output_TW(129) = "129 保留"
                _Output_TW(130) = "130 保留"
                _Output_TW(131) = "131 保留"
                _Output_TW(235) = "235 保留"
            Else
                _Output_TW(31) = "031 市電合閘輸出"
                _Output_TW(32) = "032 市電分閘輸出"
                _Output_TW(46) = "046 市電正常輸出"
                _Output_TW(76) = "076 輸入口8有效"
                _Output_TW(125) = "125 無市電"
                _Output_TW(126) = "126 市電過頻"
                _Output_TW(127) = "127 市電過壓"
                _Output_TW(128) = "128 市電欠頻"
                _Output_TW(129) = "129 市電欠壓"
                _Output_TW(130) = "130 市電相序錯誤"
                _Output_TW(131) = "131 市電缺相"
                _Output_TW(235) = "235 市電帶載"
            End If
            Return _Output_TW
        End Get
    End Property

    ''' <summary>
    ''' English twin of Output_C. Index 130 here names the phase sequence fault and 131 the loss of
    ''' phase, matching the Chinese arrays.
    ''' </summary>
    Public Overrides ReadOnly Property Output_E() As String()
        Get
            If _ConName.EndsWith("10") Then
                _Output_E(31) = "031 Reserved"
                _Output_E(32) = "032 Reserved"
                _Output_E(46) = "046 Reserved"
                _Output_E(76) = "076 Reserved"
                _Output_E(125) = "125 Reserved"
                _Output_E(126) = "126 Reserved"
                _Output_E(127) = "127 Reserved"
                _Output_E(128) = "128 Reserved"
                _Output_E(129) = "129 Reserved"
                _Output_E(130) = "130 Reserved"
                _Output_E(131) = "131 Reserved"
                _Output_E(235) = "235 Reserved"
            Else
                _Output_E(31) = "031 Close Mains Output"
                _Output_E(32) = "032 Open Mains Output"
                _Output_E(46) = "046 Mains Ok"
                _Output_E(76) = "076 Digital Input 8 Active"
                _Output_E(125) = "125 Mains Inactive"
                _Output_E(126) = "126 Mains Over Freq"
                _Output_E(127) = "127 Mains Over Volt"
                _Output_E(128) = "128 Mains Under Freq"
                _Output_E(129) = "129 Mains Under Volt"
                _Output_E(130) = "130 Phase Sequence Wrong"
                _Output_E(131) = "131 Mains Loss of Phase"
                _Output_E(235) = "235 Mains Load"
            End If
            Return _Output_E
        End Get
    End Property
#End Region

#Region "ATS开关状态"
    ''' <summary>
    ''' ATS switch state choices are returned exactly as stored, with no per-model patching. As with
    ''' the other getters, the caller gets the backing array, so any change to it is seen by every
    ''' later reader.
    ''' </summary>
    Public Overrides ReadOnly Property ATSState_C() As String()
        Get
            Return _ATSState_C
        End Get
    End Property
    Public Overrides ReadOnly Property ATSState_TW() As String()
        Get
            Return _ATSState_TW
        End Get
    End Property
    Public Overrides ReadOnly Property ATSState_E() As String()
        Get
            Return _ATSState_E
        End Get
    End Property
#End Region

#Region "压力选择"
    ''' <summary>
    ''' Pressure choices in three languages, passed straight through from their backing fields
    ''' without regard to ConName.
    ''' </summary>
    Public Overrides ReadOnly Property Pressure_C() As String()
        Get
            Return _Pressure_C
        End Get
    End Property
    Public Overrides ReadOnly Property Pressure_TW() As String()
        Get
            Return _Pressure_TW
        End Get
    End Property
    Public Overrides ReadOnly Property Pressure_E() As String()
        Get
            Return _Pressure_E
        End Get
    End Property
#End Region

#Region "温度选择"
    ''' <summary>
    ''' Temperature choices, likewise returned unchanged in each language.
    ''' </summary>
    Public Overrides ReadOnly Property Temperature_C() As String()
        Get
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
#End Region

#Region "获取故障字符串"
    ''' <summary>
    ''' Alarm text arrays are passed through untouched. Their contents depend only on how
    ''' _PLCAlarmStr_C, _PLCAlarmStr_TW and _PLCAlarmStr_E were filled, not on ConName or Define.
    ''' </summary>
    Public Overrides ReadOnly Property PLCAlarmStr_C() As String()
        Get
            Return _PLCAlarmStr_C
        End Get
    End Property
    Public Overrides ReadOnly Property PLCAlarmStr_TW() As String()
        Get
            Return _PLCAlarmStr_TW
        End Get
    End Property

    Public Overrides ReadOnly Property PLCAlarmStr_E() As String()
        Get
            Return _PLCAlarmStr_E
        End Get
    End Property
#End Region

#End Region
End Class
