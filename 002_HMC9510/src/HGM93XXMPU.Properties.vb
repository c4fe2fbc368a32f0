' Supplies model-dependent text tables for one controller family: input-function and
' output-function label arrays in three parallel languages (Simplified Chinese `_C`, Traditional
' Chinese `_TW`, English `_E`), plus status, pressure, temperature and alarm arrays passed through
' unchanged. The model name held in `ConName` drives the input and output getters. Each getter
' rewrites a fixed set of slots in its backing array on every read, then returns that same array.
' Setting `ConName` therefore changes nothing until the next read of a label property.
Partial Public Class HGM93XXMPU
    Inherits Controller
#Region "属性"



#End Region

    ''' <summary>
    ''' Stores the model name that every input and output getter compares against. Assigning a new
    ''' name leaves already-returned arrays untouched until one of those getters is read again.
    ''' </summary>
    Public Overrides Property ConName() As String
        Get
            Return _ConName
        End Get
        Set(ByVal value As String)
            ' No validation happens here: any string is accepted. A name matching neither model
            ' literal gets the mains labels for inputs and the reserved labels for outputs.
            _ConName = value
        End Set
    End Property

    ''' <summary>
    ''' Patches `_Input_C` in place and returns the same array, so a caller holding an earlier
    ''' reference sees the new labels after this runs. The array needs at least 47 slots, or writing
    ''' index 46 throws.
    ''' </summary>
    Public Overrides ReadOnly Property Input_C() As String()
        Get

            ' Only the exact name "HGM9310MPU(CAN)" turns the five mains-related input slots (15,
            ' 16, 39, 45, 46) into reserved entries. For example, `_Input_E(15)` becomes "15
            ' Reserved" for that model and "15 Mains Closed Auxiliary" for any other name.
            If _ConName = "HGM9310MPU(CAN)" Then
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

            ' These five slots are written after the branch for every model name. They overwrite
            ' whatever the array held there before, regardless of `ConName`.
            _Input_C(21) = "21 战斗模式"
            _Input_C(32) = "32 后处理禁止再生"
            _Input_C(35) = "35 后处理手动再生"
            _Input_C(42) = "42 中间转速输入"
            _Input_C(43) = "43 额定转速输入"

            ' Returns the field itself rather than a copy. Edits a caller makes to the result
            ' persist until the next read overwrites the patched slots.
            Return _Input_C
        End Get
    End Property

    ''' <summary>
    ''' Traditional Chinese twin of `Input_C`, with the same slot indexes and the same `ConName`
    ''' test.
    ''' </summary>
    Public Overrides ReadOnly Property Input_TW() As String()
        Get

            If _ConName = "HGM9310MPU(CAN)" Then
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

            _Input_TW(21) = "21 戰鬥模式"
            _Input_TW(32) = "32 後處理禁止再生"
            _Input_TW(35) = "35 後處理手動再生"
            _Input_TW(42) = "42 中間轉速輸入"
            _Input_TW(43) = "43 額定轉速輸入"

            Return _Input_TW

        End Get
    End Property

    ''' <summary>
    ''' English twin of `Input_C`. Its slot indexes match the Chinese arrays, so the three can be
    ''' looked up by the same number.
    ''' </summary>
    Public Overrides ReadOnly Property Input_E() As String()
        Get

            If _ConName = "HGM9310MPU(CAN)" Then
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

            _Input_E(21) = "21 Inhibit Alarm Stop"
            _Input_E(32) = "32 After Regen Inhibit"
            _Input_E(35) = "35 After Regen Force"
            _Input_E(42) = "42 Middle Speed"
            _Input_E(43) = "43 Rated Speed"

            Return _Input_E

        End Get
    End Property

    ''' <summary>
    ''' Output labels use a different test from inputs: only "HGM9320MPU(CAN)" gets the mains output
    ''' labels. Every other name, including "HGM9310MPU(CAN)", gets reserved text at slots 31, 46,
    ''' 125–131 and 235. The array needs at least 236 slots.
    ''' </summary>
    Public Overrides ReadOnly Property Output_C() As String()
        Get
            ' Worked case: with `ConName` "HGM9320MPU(CAN)", `_Output_E(31)` becomes "031 Close
            ' Mains Output". With "HGM9310MPU(CAN)" it becomes "031 Reserved". The prefix is three
            ' digits, unlike the input labels.
            If _ConName = "HGM9320MPU(CAN)" Then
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
            Else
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

            Return _Output_C
        End Get
    End Property

    ''' <summary>
    ''' Traditional Chinese twin of `Output_C`, with identical indexes and the same model test.
    ''' </summary>
    Public Overrides ReadOnly Property Output_TW() As String()
        Get

            If _ConName = "HGM9320MPU(CAN)" Then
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
            Else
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

    ''' <summary>
    ''' English twin of `Output_C`. Slots outside the ten listed indexes keep whatever the array
    ''' already held.
    ''' </summary>
    Public Overrides ReadOnly Property Output_E() As String()
        Get
            If _ConName = "HGM9320MPU(CAN)" Then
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
            Else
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

            Return _Output_E
        End Get
    End Property


    ''' <summary>
    ''' The status, pressure, temperature and alarm getters apply no model-specific patching. They
    ''' return their stored arrays exactly as held, for every `ConName`.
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

    ''' <summary>
    ''' Pressure labels come back unchanged in each language, with no dependence on `ConName`.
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

    ''' <summary>
    ''' Temperature labels likewise come back as stored, with no dependence on `ConName`.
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

    ''' <summary>
    ''' Alarm text arrays come back as stored. Like the other pass-through getters, they return the
    ''' field reference, not a copy.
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

End Class
