' Talks to a controller module through a state machine that does one step per call. Each call to
' HGM7200_Main advances WorkNum by one and runs the matching case. Monitoring, configuration reads
' and writes, calibration, event logs, remote control and the module's character font therefore
' run over successive calls. Requests arrive as ComCmd flags and values, and the cases act on them
' and clear them. A communication failure sets WorkNum to 0, so the next call runs case 1, which
' resets the command flags. ReadMonitor, ReadConVer and ReadUnicode fill shared arrays.
' RealTimeData entries 170 (type code) and 171 (firmware number) steer PD_ZK_NewMethod and many of
' the cases.
Imports NorleNix.Common
Imports System.Text.UnicodeEncoding

Module WorkMain
    '---------------------------------------------------
    Public ReadUnicodeFlag As Boolean = False

    ''' <summary>
    ''' Runs one step per call, and WorkNum is the state carried between calls. A value of 0
    ''' restarts at case 1, 1 resumes monitoring at case 2, and anything past 15 reaches Case Else,
    ''' which sets it back to 1. Before the Select, two requests override the plain increment. A
    ''' queued calibration write (WriteJZData &gt; 0) always wins and forces case 11. Otherwise a
    ''' pending font read forces case 15.
    ''' </summary>
    Sub HGM7200_Main()
        '===============================================================
        WorkNum = WorkNum + 1 '若未设置命令则切换命令，每个命令只执行一次，除非该命令再重新定为要执行的
        If ComCmd.WriteJZData > 0 Then '校正优先
            WorkNum = 11
        ElseIf ComCmd.ReadUcode And ReadUnicodeFlag Then '当读字库中搜索的时候，没有信息等
            WorkNum = 15
        End If
        Select Case WorkNum '根据命令执行相应动作
            Case 1 '初始化用到的变量，用于读写或刷新命令时确定已有命令没完成
                ' Case 1 runs at start and after every failure. It drops pending write and read
                ' commands but sets RLCDDisPlay, RModeConfig and ReadUcode to True, so LCD data,
                ' module configuration and the font are read again. ReadEventLog, ClrEventLog,
                ' ReadJZData and ReadPLCDebugData keep their values.
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ComCmd.WriteFlag = False
                ComCmd.WriteChars = False
                ComCmd.RData = 0
                ComCmd.RLCDDisPlay = True
                ComCmd.RModeConfig = True
                ComCmd.ReadUcode = True
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0
                ComCmd.WritePLC = False
                ComCmd.WritePicture = False
                ReadUnicodeFlag = False
                ZK_Info.Restore_ZK = False
                ZK_Info.Restore_BZZK = False
                ComCmd.WriteLangString = False
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.TLSBtnCancel.Visible = False
                ' A successful OpenCom leaves WorkNum at 1, so the next call monitors in case 2. A
                ' failed one sets 0 and exits before the ReDim below, so case 1 runs again.
                If Com_Err = False Then
                    If OpenCom() = False Then
                        '打开指定串口
                        WorkNum = 0
                        Exit Sub
                    End If
                Else
                    ' When Com_Err is already set, the port is not tried and the next call returns
                    ' to case 1. In this path and on success, the ReDim that follows gives
                    ' RealTimeData 266 zeroed entries, the size ReadMonitor fills. Until the next
                    ' monitor read, entry 170 is 0, so PD_ZK_NewMethod returns False.
                    WorkNum = 0
                End If
                '---------------------非配置、监视模式下用于更新
                '模块等相关信息，不要放在其它地方
                ReDim RealTimeData(265)
            ' Case 2 is the monitoring loop. It first serves font-restore requests. Calibration
            ' forms that identify a known device get that device's registers and stay in case 2.
            ' Otherwise the case either hands over to the font read or polls monitor, sync and
            ' analog data.
            Case 2 '需要刷新的数据正常情况下应先读写数据
                ' Restore_ZK is cleared before writing, so each request gets a single attempt
                ' whatever NewZK_Write returns.
                If ZK_Info.Restore_ZK Then
                    ZK_Info.Restore_ZK = False
                    FrmMain.ToolStripProgressBar1.Visible = True
                    FrmMain.ToolStripProgressBar1.Value = 10
                    If NewZK_Write() Then
                        FrmMain.ToolStripProgressBar1.Visible = False
                        MsgBox(Info(ParaSet.info_Text.恢复成功), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                    Else
                        FrmMain.ToolStripProgressBar1.Visible = False
                        MsgBox(Info(ParaSet.info_Text.恢复失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                    End If
                End If
                If ZK_Info.Restore_BZZK Then
                    ZK_Info.Restore_BZZK = False
                    ' The count register 20001 is zeroed at device address 0 rather than ModAddr
                    ' before the flash font is cleared. If that write fails, the clear is not
                    ' attempted. ReadUnicode then refreshes ZK_Info in every outcome.
                    If ReadWriteData(0, RW_SingleReg, 20001, 0, 0) = False Then 'Unicode数量置0
                        MsgBox(Info(ParaSet.info_Text.恢复失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                    ElseIf ClrFlashZK_New() = True Then
                        MsgBox(Info(ParaSet.info_Text.恢复成功), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                    Else
                        MsgBox(Info(ParaSet.info_Text.恢复失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                    End If
                    Call ReadUnicode()
                End If

                ' Register 0 is read only when the E01 calibration form is current, because
                ' AndAlso short-circuits. A value of 3585 is stored in RealTimeData(170), where
                ' type-code checks look. The 6 coefficient registers and 9 monitor registers
                ' follow, and WorkNum = 1 keeps the next call in case 2.
                If fr Is Frm_Calibrate_E01 AndAlso ReadWriteData(ModAddr, RW_MultiReg, 0, 1, 0) AndAlso InData(0) = 3585 Then
                    RealTimeData(170) = 3585
                    If ReadWriteData(NorleNix.Common.ModAddr, RW_MultiReg, Addr_JZE01, 6, 0) = False Then
                        WorkNum = 0
                    Else
                        For m_Int As Integer = 0 To 5
                            E01_RXishu(m_Int) = InData(m_Int)
                        Next
                        If ReadWriteData(NorleNix.Common.ModAddr, RW_MultiReg, addr_Monitor_E01, 9, 0) = False Then
                            WorkNum = 0
                        Else
                            For m_Int As Integer = 0 To 8
                                E01_RValue(m_Int) = InData(m_Int)
                            Next
                            WorkNum = 1
                        End If
                    End If
                Else
                    ' The AIN24 calibration forms use register 25 in the same way. Values 2596 and
                    ' 10788 run identical reads: 27 values from 0, 31 coefficients from 10000 and
                    ' 10 registers from AIN24_15_19_Addr. They differ only in the code stored in
                    ' RealTimeData(170). Any other value falls through to normal monitoring.
                    If (fr Is Frm_Calibrate_AIN24 Or fr Is Frm_Calibrate_AIN24_S02) AndAlso ReadWriteData(ModAddr, RW_MultiReg, 25, 1, 0) Then
                        If InData(0) = 2596 Then
                            RealTimeData(170) = 2596
                            If ReadWriteData(ModAddr, RW_MultiReg, 0, 27, 0) = False Then
                                WorkNum = 0
                            Else
                                For i As Integer = 0 To 26
                                    AIN24_RValue(i) = InData(i)
                                Next
                                If ReadWriteData(ModAddr, RW_MultiReg, 10000, 31, 0) = False Then
                                    WorkNum = 0
                                Else
                                    For i As Integer = 0 To 30
                                        AIN24_RXishu(i) = InData(i)
                                    Next
                                    If ReadWriteData(ModAddr, RW_MultiReg, AIN24_15_19_Addr, 10, 0) = False Then
                                        WorkNum = 0
                                    Else
                                        For I As Integer = 0 To 9
                                            AIN24_15_19(I) = InData(I)
                                        Next
                                        WorkNum = 1
                                    End If
                                End If
                            End If
                            ' Exit Sub skips the monitoring below whether or not the reads
                            ' succeeded; WorkNum already says where the next call goes.
                            Exit Sub
                        ElseIf InData(0) = 10788 Then
                            RealTimeData(170) = 10788
                            If ReadWriteData(ModAddr, RW_MultiReg, 0, 27, 0) = False Then
                                WorkNum = 0
                            Else
                                For i As Integer = 0 To 26
                                    AIN24_RValue(i) = InData(i)
                                Next
                                If ReadWriteData(ModAddr, RW_MultiReg, 10000, 31, 0) = False Then
                                    WorkNum = 0
                                Else
                                    For i As Integer = 0 To 30
                                        AIN24_RXishu(i) = InData(i)
                                    Next
                                    If ReadWriteData(ModAddr, RW_MultiReg, AIN24_15_19_Addr, 10, 0) = False Then
                                        WorkNum = 0
                                    Else
                                        For I As Integer = 0 To 9
                                            AIN24_15_19(I) = InData(I)
                                        Next
                                        WorkNum = 1
                                    End If
                                End If
                            End If
                            Exit Sub
                        End If
                    End If
                    '------------------------------待写入字库的时候，及此之后的任何命令中不能出现
                    '对InData的使用（此种情况仅仅起到暂停数采的作用）

                    If ComCmd.ReadUcode And ReadUnicodeFlag Then '不写字库--20120410--用作版本判定，
                        ' Setting 14 makes the next call run case 15, which the pre-Select
                        ' override would also choose. So this call does no monitoring while a font
                        ' read is due.
                        WorkNum = 14
                    Else '没有待写入新字库---------------------
                        If ComCmd.ReadPLCDebugData Then
                            ' The request size is the current length of PLC_Debug_Data, read from
                            ' 50000. A failure restarts and skips the rest of case 2.
                            If Not ReadWriteData(ModAddr, RW_MultiReg, 50000, CType(PLC_Debug_Data.Length, UShort), 0) Then
                                WorkNum = 0
                                Exit Sub
                            Else
                                For i As Integer = 0 To PLC_Debug_Data.Length - 1
                                    PLC_Debug_Data(i) = InData(i)
                                Next
                            End If
                        End If

                        '----------------------fr为PLC窗体，并且不是配置窗体的时候，才进行读PLCdebug条指令^^^^^^^^^^^^^^^^^^
                        If fr Is Frm_PLC And ComCmd.RConfig = False And ComCmd.WConfig = False Then
                            ' With the PLC form open and no configuration read or write pending,
                            ' only the type and firmware pair at JianKongAddr + 170 is refreshed
                            ' instead of the full ReadMonitor. WorkNum is not reset to 1 in this
                            ' branch, so on success the next call goes on to case 3.
                            If ReadWriteData(ModAddr, RW_MultiReg, JianKongAddr + 170, 2, 0) Then
                                RealTimeData(170) = InData(0)
                                RealTimeData(171) = InData(1)
                            Else
                                WorkNum = 0
                            End If
                        ElseIf Not ReadMonitor() Then
                            WorkNum = 0
                        Else
                            '-----------------------
                            ReadUnicodeFlag = True
                            ' ReadUnicodeFlag, the module field, is raised here after a successful
                            ' ReadMonitor, which enables the case 15 override. ReadSyncFlag is
                            ' True only during the 104-register read from 4300 and is lowered on
                            ' both the success and the failure path.
                            ReadSyncFlag = True
                            If ReadWriteData(ModAddr, RW_MultiReg, 4300, 104, 0) = False Then
                                WorkNum = 0
                                ReadSyncFlag = False
                                Exit Sub
                            Else
                                ' The InData entries 991 through 1094, exactly 104 values, go into
                                ' RealTimeSync 0 to 103.
                                For I As Integer = 991 To 1094
                                    RealTimeSync(I - 991) = InData(I)
                                Next
                                ReadSyncFlag = False
                            End If
                            ' For the AIN24 monitor form, two 438-register blocks, at 7000 and
                            ' 7438, are read while ReadAIN24Flag is raised. Each block is copied
                            ' from the same InData indices into ModConfig: 1637 to 2074, then 2075
                            ' to 2512, 438 entries each. The flag is lowered on every exit.
                            If fr Is Frm_AIN24_Monitor Then
                                ReadAIN24Flag = True
                                If ReadWriteData(ModAddr, RW_MultiReg, 7000, 438, 0) = False Then
                                    WorkNum = 0
                                    ReadAIN24Flag = False
                                    Exit Sub
                                Else
                                    For I As Integer = 1637 To 2074
                                        ModConfig(I) = InData(I)
                                    Next
                                End If
                                If ReadWriteData(ModAddr, RW_MultiReg, 7438, 438, 0) = False Then
                                    WorkNum = 0
                                    ReadAIN24Flag = False
                                    Exit Sub
                                Else
                                    For I As Integer = 2075 To 2512
                                        ModConfig(I) = InData(I)
                                    Next
                                End If
                                ReadAIN24Flag = False
                            End If

                            ' The AIN8 reads depend on type and firmware. Types 9311/9321 need
                            ' firmware 47 or later and read 360 registers from 32768 into
                            ' ModConfig 2618 to 2977. Types 9530/9540 need 52 or later and read
                            ' 346 registers into ModConfig 2978 to 3323. Both then read 8
                            ' registers from 31744 into a freshly sized RealTimeData_AIN8.
                            ' Example: type 9321 with firmware 46 reads nothing here.
                            If fr Is Frm_AIN8_Minitor Then
                                If RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then ' 20130207 加入9300
                                    If RealTimeData(171) >= 47 Then '如果固件版本号大于
                                        ReadAIN8Flag = True
                                        If ReadWriteData(ModAddr, RW_MultiReg, 32768, 360, 0) = False Then
                                            WorkNum = 0
                                            ReadAIN8Flag = False
                                            Exit Sub
                                        Else
                                            For I As Integer = 2618 To 2977
                                                ModConfig(I) = InData(I)
                                            Next
                                        End If
                                        ReadAIN8Flag = False

                                        '-----03.~~%--
                                        If ReadWriteData(ModAddr, RW_MultiReg, 31744, 8, 0) = False Then ' 20130124
                                            WorkNum = 0
                                            Exit Sub
                                        Else
                                            ReDim RealTimeData_AIN8(7)
                                            For I As Integer = 0 To 7
                                                RealTimeData_AIN8(I) = InData(I)
                                            Next
                                        End If
                                        '----------------------------
                                    End If

                                End If
                                If RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
                                    If RealTimeData(171) >= 52 Then '如果固件版本号大于52
                                        ReadAIN8Flag = True
                                        If ReadWriteData(ModAddr, RW_MultiReg, 32768, 346, 0) = False Then
                                            WorkNum = 0
                                            ReadAIN8Flag = False
                                            Exit Sub
                                        Else
                                            For I As Integer = 2978 To 3323
                                                ModConfig(I) = InData(I)
                                            Next
                                        End If
                                        ReadAIN8Flag = False

                                        '---------------------
                                        If ReadWriteData(ModAddr, RW_MultiReg, 31744, 8, 0) = False Then ' 20130124
                                            WorkNum = 0
                                            Exit Sub
                                        Else
                                            ReDim RealTimeData_AIN8(7)
                                            For I As Integer = 0 To 7
                                                RealTimeData_AIN8(I) = InData(I)
                                            Next
                                        End If
                                    End If
                                End If

                            End If

                            ' Any type code other than 9510 sets WorkNum back to 1, so the next
                            ' call repeats case 2. For 9510, WorkNum stays 2 and the next call
                            ' runs case 3.
                            If RealTimeData(170) <> 9510 Then
                                WorkNum = 1
                            End If
                        End If
                    End If

                End If

            ' Case 3 reads the module configuration once per RModeConfig request. The flag is also
            ' cleared on failure, so the read is not retried until case 1 sets it again after the
            ' restart.
            Case 3 '读取模块配置信息，一般监控界面都需要（保证模块配置无偏差）
                If ComCmd.RModeConfig = False Then
                    Exit Sub
                End If
                If Not ReadModConfig() Then
                    WorkNum = 0
                    ComCmd.RModeConfig = False
                    Exit Sub
                Else
                    ' CopyTo needs ModConfig to be at least as long as InData, counting from index
                    ' 0.
                    InData.CopyTo(ModConfig, 0)
                    ComCmd.RModeConfig = False
                End If
            ' Case 4 sends one remote-control command. RemoteControl holds the coil number plus
            ' one, so 0 means nothing is pending; for example, 3 writes coil 2. Function code 5
            ' with value 0 or &HFF00 is the Modbus single-coil off/on pair, and RemoteContorlFlag
            ' chooses which one.
            Case 4 '远程控制 是在读取实时要求下发出的命令
                If ComCmd.RemoteControl = 0 Then Exit Sub
                If RemoteContorlFlag = 0 Then
                    If Not ReadWriteData(
                            ModAddr,
                            5,
                            ComCmd.RemoteControl - 1,
                            0, 0) Then
                        WorkNum = 0
                        Exit Sub
                    End If
                Else
                    If Not ReadWriteData(
                           ModAddr,
                           5,
                           ComCmd.RemoteControl - 1,
                           &HFF00, 0) Then
                        WorkNum = 0
                        Exit Sub
                    End If
                End If

                ' RemoteContorlFlag becomes 1 after the first successful send, so every later
                ' command uses &HFF00. The command is cleared here only on success; a failure goes
                ' through case 1, which clears it too.
                RemoteContorlFlag = 1
                ComCmd.RemoteControl = 0
                '----------------------------------------------------------------------
            Case 5 '读取LCD显示的模块数据 远程查看监视界面使用
                ' Case 5 reads 44 LCD registers whenever RLCDDisPlay is set and no font read is
                ' pending. The flag is not cleared, so the read repeats on each pass.
                If Not ComCmd.RLCDDisPlay Then Exit Sub
                If Not ComCmd.ReadUcode Then
                    If Not ReadWriteData(ModAddr, RW_MultiReg, 500, 44, 0) Then
                        WorkNum = 0
                    Else
                        For I As Integer = 0 To 43
                            ' Each 16-bit register becomes two bytes, high byte first. For
                            ' example, 16706 (&H4142) gives 65 and 66. Together the registers fill
                            ' LCD_Buffer 0 to 87.
                            LCD_Buffer(2 * I) = InData(I) \ 256
                            LCD_Buffer(2 * I + 1) = InData(I) Mod 256
                        Next
                    End If
                End If

            ' Case 6 reads the full configuration when RConfig is set. PDVer_Date checks the
            ' module name against RealTimeData 171 and 173 to 175. If it rejects, the request is
            ' dropped without a read.
            Case 6 '模块配置信息读取
                If ComCmd.ReadUcode Then Exit Sub
                If ComCmd.RConfig Then
                    If Not NorleNix.SharedFun.PDVer_Date(CurrentMonitorModuleName, RealTimeData(171), RealTimeData(173), RealTimeData(174), RealTimeData(175)) Then
                        ComCmd.RConfig = False
                        Exit Sub
                    End If
                    FrmMain.ToolStripProgressBar1.Value = 0
                    FrmMain.ToolStripProgressBar1.Visible = True
                    '-----------------20120330_20120417--InitConfig与IndataConfig的长度可能不等，当点击读取模块配置再关闭窗体---------------
                    Try
                        If Not InData Is Nothing Then
                            ' InData is pre-filled with InitConfig only when both arrays have the
                            ' same length. The Try catches exceptions from the read and the
                            ' copies, and Finally clears RConfig on every path.
                            If InData.Length = InitConfig.Length Then
                                InitConfig.CopyTo(InData, 0)
                            End If
                        End If
                        If ReadConfig() Then
                            FrmMain.ToolStripProgressBar1.Value = 100
                            FrmMain.ToolStripProgressBar1.Visible = False
                            FrmMain.ToolStripProgressBar1.Value = 0
                            InData.CopyTo(IndataConfig, 0)
                            Config_string.GSM站点信息 = ReadValueDes(40)
                            ReadWriteFlag = True
                            ' The Enabled and Visible changes on fr happen while ReadWriteFlag and
                            ' ReadWriteOneOnly are both True. ReadWriteOneOnly is lowered only
                            ' afterwards, so any handler of those changes sees both flags raised.
                            fr.Enabled = False
                            ReadWriteOneOnly = True
                            fr.Visible = False
                            fr.Visible = True
                            fr.Enabled = True
                            ReadWriteOneOnly = False

                            ' InitValue(1) = 1 selects the English label, and any other value the
                            ' Chinese one. InitValue(0) is shown as the current module.
                            FrmMain.ToolStripLabel4.Text = IIf(InitValue(1) = 1, "Current Module:", "当前模块：")
                            FrmMain.ToolStripLabel4.Visible = True
                            FrmMain.ToolStripTextBox4.Text = InitValue(0)
                            FrmMain.ToolStripTextBox4.Visible = True
                            ComCmd.RConfig = False
                            MsgBox(Info(info_Text.读取配置完成), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                        Else
                            ComCmd.RConfig = False
                            MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                        End If
                    Catch ex As Exception
                        ComCmd.RConfig = False
                        MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                    Finally
                        ComCmd.RConfig = False
                    End Try
                    '-------------------------------------------------------------------------------------
                End If
            ' Case 7 writes the configuration when WConfig is set. Power levels 0 and 3 must pass
            ' the password dialog first, and only levels 1, 2, 4 and 5 may write.
            Case 7 ' 配置信息写入
                If ComCmd.ReadUcode Then Exit Sub
                If ComCmd.WConfig Then
                    '弹密码窗--
                    If OperatePower = 0 Or OperatePower = 3 Then
                        InPW.ShowDialog()
                    End If
                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then
                        FrmMain.ToolStripProgressBar1.Value = 0
                        FrmMain.ToolStripProgressBar1.Visible = True
                        FrmMain.TLSBtnCancel.Text = IIf(InitValue(1) = 1, "Cancel", "取消")
                        FrmMain.TLSBtnCancel.Visible = True
                        ' If a configuration read (RModeConfig) is still pending, the Else path
                        ' exits with WConfig still set, so the write is tried on a later pass.
                        If Not ComCmd.RModeConfig Then
                            ReadWriteFlag = False
                            fr.Enabled = False
                            fr.Enabled = True
                            ' If Config_string_Conversion_A fails, the write stops with the
                            ' message about new characters in user labels. CancelFlag = 1 and
                            ' clearing WConfig end the request.
                            If Not Config_string_Conversion_A() Then
                                FrmMain.ToolStripProgressBar1.Visible = False
                                FrmMain.TLSBtnCancel.Visible = False
                                MsgBox(Info(info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), MsgBoxStyle.Critical)
                                CancelFlag = 1
                                ComCmd.WConfig = False
                                Exit Sub
                            End If
                            ' On new-method modules, a font flagged for rewrite (ReWriteZK) stops
                            ' the write when USB_Com is False. If the new-font string is longer
                            ' than NewZk_MaxNum, ClearZK asks to clear it. When ClearZK returns
                            ' True, the case exits with WConfig still set, so the write comes
                            ' round again. When it returns False, the request is dropped and the
                            ' machine restarts.
                            If PD_ZK_NewMethod() Then
                                '20120909 配置完成之后参与比较
                                NorleNix.Common.ComCmd.WriteZiKuFlag = False
                                If Not USB_Com And ZK_Info.ReWriteZK Then
                                    MsgBox(Info(info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), MsgBoxStyle.Critical)
                                    CancelFlag = 1
                                    ComCmd.WConfig = False
                                    Exit Sub
                                End If
                                If Len(ZK_Info.NewZK_Str) > ZK_Info.NewZk_MaxNum Then
                                    If ClearZK() Then
                                        Exit Sub
                                    Else
                                        WorkNum = 0
                                        CancelFlag = 1
                                        ComCmd.WConfig = False
                                        Exit Sub
                                    End If
                                End If
                            Else
                                ' On older modules, a non-empty ByteNum with WriteZiKuFlag True
                                ' sets WriteFlag and WriteChars so that cases 12 and 13 clear and
                                ' rewrite the font. WConfig stays set, so the configuration is
                                ' written on a later pass once case 13 has cleared WriteChars.
                                If Not Len(ByteNum) = 0 Then
                                    If NorleNix.Common.ComCmd.WriteZiKuFlag = False Then
                                    Else
                                        If Not Len(ByteNum) = 0 And NorleNix.Common.ComCmd.WriteZiKuFlag = True Then
                                            ComCmd.WriteFlag = True
                                            ComCmd.WriteChars = True
                                        End If

                                    End If
                                End If
                                If ComCmd.WriteChars = True Then
                                    '写字库的时候不能写模块配置
                                    Exit Sub
                                End If
                            End If
                            ' The current module configuration is read into ModConfig before
                            ' WriteConfig runs. RModeConfig is True during that read and False
                            ' afterwards in both outcomes.
                            ComCmd.RModeConfig = True
                            If Not ReadModConfig() Then
                                ComCmd.RModeConfig = False
                                WorkNum = 0
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                Exit Sub
                            Else
                                ComCmd.RModeConfig = False
                                InData.CopyTo(ModConfig, 0)
                                ' WriteValueDes stores Config_string.GSM站点信息 at 40, the same
                                ' position case 6 reads with ReadValueDes.
                                WriteValueDes(Config_string.GSM站点信息, 40)
                                If WriteConfig() Then
                                    If PD_ZK_NewMethod() Then
                                        ' After a successful write on new-method modules, the font
                                        ' is written only when ByteNum is non-empty or a rewrite
                                        ' is flagged. A failed font write sets ReWriteZK so that
                                        ' later checks know the font still needs writing.
                                        If Len(ByteNum) = 0 And ZK_Info.ReWriteZK = False Then '20120903  这一行和上一行
                                            MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示)) '用于配置完成之后
                                        Else
                                            FrmMain.ToolStripProgressBar1.Visible = True
                                            FrmMain.ToolStripProgressBar1.Value = 10
                                            If NewZK_Write() Then
                                                FrmMain.ToolStripProgressBar1.Visible = False
                                                MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                            Else
                                                FrmMain.ToolStripProgressBar1.Visible = False
                                                ZK_Info.ReWriteZK = True
                                                MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                            End If
                                        End If
                                    Else
                                        MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                    End If
                                Else
                                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                End If
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        MsgBox(Info(info_Text.密码错误或无权操作), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                        FrmMain.ToolStripProgressBar1.Visible = False
                        FrmMain.TLSBtnCancel.Visible = False
                        FrmMain.ToolStripProgressBar1.Value = 0
                    End If
                    ' After a write attempt or a refused password, the request ends here. The
                    ' early exits above bypass this and set the flags themselves.
                    CancelFlag = 1
                    ComCmd.WConfig = False
                End If
            ' Case 8 reads the event log: types 9311 and 9321 use ReadEventlog_More and the others
            ' use ReadEventlog. The flag is cleared after either result, so a failed read is not
            ' retried.
            Case 8
                If ComCmd.ReadUcode Then Exit Sub
                If ComCmd.ReadEventLog Then
                    If RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then '20130201  9300 --07号固件 与其它的分开
                        If ReadEventlog_More() Then
                            MsgBox(Info(info_Text.读历史记录成功), MsgBoxStyle.OkOnly)
                        Else
                            MsgBox(Info(info_Text.读历史记录失败), MsgBoxStyle.OkOnly)
                        End If
                    Else
                        If ReadEventlog() Then
                            MsgBox(Info(info_Text.读历史记录成功), MsgBoxStyle.OkOnly)
                        Else
                            MsgBox(Info(info_Text.读历史记录失败), MsgBoxStyle.OkOnly)
                        End If
                    End If
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.ToolStripProgressBar1.Value = 0
                    ComCmd.ReadEventLog = False
                End If
            ' Case 9 clears the event log. Power 0 must pass the password dialog, and levels 1 to
            ' 5 may clear. Registers 10000 and 10001 are written with 0 at device address 0, in
            ' that order, and the second is skipped if the first fails. Both grids are emptied
            ' only when both writes succeed, and the request is dropped either way.
            Case 9
                If ComCmd.ClrEventLog Then
                    If OperatePower = 0 Then
                        InPW.ShowDialog()
                    End If
                    If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                        If ReadWriteData(0, RW_SingleReg, 10000, 0, 0) = False Then
                            MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.OkOnly)
                        Else
                            If ReadWriteData(0, RW_SingleReg, 10001, 0, 0) = False Then
                                MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.OkOnly)
                            Else
                                Frm_Event.DataGridView1.Rows.Clear()
                                Frm_Event.DataGridView1.Refresh()
                                Frm_Event_More.DataGridView1.Rows.Clear()
                                Frm_Event_More.DataGridView1.Refresh()
                                MsgBox(Info(info_Text.清除历史记录成功), MsgBoxStyle.OkOnly)
                            End If

                        End If
                    End If
                    ComCmd.ClrEventLog = False
                End If
            ' Case 10 reads 57 calibration registers from CompanyJZAddr while ReadJZData is set.
            ' The flag is not cleared, so the read repeats on each pass. JZSJData(0) drives the
            ' radio buttons: 0 checks RadioButton2, 1 checks RadioButton1, and other values leave
            ' them unchanged.
            Case 10
                If ComCmd.ReadJZData Then
                    If ReadWriteData(
                        ModAddr,
                        RW_MultiReg,
                        CompanyJZAddr,
                        57, 0) = False Then
                        WorkNum = 0
                    Else
                        ReDim JZSJData(56)
                        For I As Integer = 0 To 56
                            JZSJData(I) = InData(I)
                        Next
                        '20120220 增加该功能
                        If Not Frm_Calibrate_VoltCurrent.RadioButton1.Checked And Not Frm_Calibrate_VoltCurrent.RadioButton2.Checked Then
                            If JZSJData(0) = 0 Then
                                Frm_Calibrate_VoltCurrent.RadioButton2.Checked = True '内部修改选择
                            ElseIf JZSJData(0) = 1 Then
                                Frm_Calibrate_VoltCurrent.RadioButton1.Checked = True '用户修改选择
                            End If
                        ElseIf Frm_Calibrate_VoltCurrent.RadioButton1.Checked Or Frm_Calibrate_VoltCurrent.RadioButton2.Checked Then
                            ' Once a button is checked, it is changed only while no calibration
                            ' write is queued and ControlTypeFlag is False. A selection not yet
                            ' written is therefore not replaced by the module's value.
                            If JZSJData(0) = 0 And ComCmd.WriteJZData = 0 And ControlTypeFlag = False Then
                                Frm_Calibrate_VoltCurrent.RadioButton2.Checked = True '内部修改选择
                            ElseIf JZSJData(0) = 1 And ComCmd.WriteJZData = 0 And ControlTypeFlag = False Then
                                Frm_Calibrate_VoltCurrent.RadioButton1.Checked = True '用户修改选择
                            End If
                        End If
                        '-------------------------------------------------
                    End If

                End If
            ' Case 11 runs whenever WriteJZData > 0. The high 16 bits give the device address and
            ' the low 16 bits the first register: &H10064 writes device 1 from register 100, with
            ' JZDataBuf(I) going to 100 + I. Power levels 0 and 2 must pass the password dialog,
            ' and levels 1, 3, 4 and 5 may write.
            Case 11
                If ComCmd.WriteJZData > 0 Then
                    '弹密码窗--
                    If OperatePower = 0 Or OperatePower = 2 Then
                        InPW.ShowDialog()
                    End If
                    If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                        For I As Integer = 0 To JZDataBuf.Length - 1
                            ' Entries equal to 65535 are not written. Each other entry gets its
                            ' own single-register write, and the first failure stops the loop and
                            ' restarts at case 1.
                            If JZDataBuf(I) <> 65535 Then
                                If Not ReadWriteData(ComCmd.WriteJZData >> 16, RW_SingleReg, (ComCmd.WriteJZData And 65535) + I, JZDataBuf(I), 0) Then
                                    WorkNum = 0
                                    ComCmd.WriteJZData = 0
                                    ControlTypeFlag = False
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                    ' The request is cleared even when the password check failed, so the override
                    ' to case 11 stops.
                    ComCmd.WriteJZData = 0
                    ControlTypeFlag = False
                End If
                '-----------------
            Case 12 '写字库
                ' Case 12 clears the flash font with ClrFlashZK once per WriteFlag request. Case
                ' 13, on the next call, writes the font and waits while WriteFlag is still set.
                If ComCmd.ReadUcode Then Exit Sub
                If ComCmd.WriteFlag Then
                    ClrFlashZK()
                    ComCmd.WriteFlag = False
                End If
            Case 13 '写字库
                If ComCmd.ReadUcode Then Exit Sub
                If ComCmd.WriteChars Then
                    If ComCmd.WriteFlag Then Exit Sub

                    If ComCmd.WConfig Then
                        ' Progress starts at 20 when a configuration write is waiting on this font
                        ' write, and at 40 otherwise.
                        FrmMain.ToolStripProgressBar1.Value = 20
                    Else
                        FrmMain.ToolStripProgressBar1.Value = 40
                    End If

                    ' WriteFlashZK reports its result through WriteFlashZK_OK, so the flag is
                    ' reset first. On failure, WriteChars stays set until case 1 clears it.
                    WriteFlashZK_OK = False
                    WriteFlashZK()
                    If WriteFlashZK_OK = False Then
                        WorkNum = 0
                    Else
                        WriteUcode()

                        ComCmd.WriteChars = False
                        NorleNix.Common.ComCmd.WriteZiKuFlag = False
                    End If
                End If
            ' Case 14 writes the language strings. Types above 9500 or equal to 9311 or 9321 use
            ' the HGM9500 writers, and the rest use WriteFlashString. On new-method modules, a
            ' font update follows when LangString_WriteZk is set. It handles an oversized font the
            ' same way as case 7: a successful ClearZK exits with WriteLangString still set. Every
            ' new-method path that ends the request re-enables Button2 on Frm_Translate.
            Case 14 '需更新工程语言
                If ComCmd.ReadUcode Then Exit Sub
                If ComCmd.WriteLangString Then
                    '3.5.0--新程序界面按行输出参照03上位机程序
                    If PD_ZK_NewMethod() Then
                        If RealTimeData(170) > 9500 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
                            If Not HGM9500_WriteFlashString_New() Then
                                ComCmd.WriteLangString = False
                                Frm_Translate.Button2.Enabled = True
                                WorkNum = 0
                                FrmMain.ToolStripProgressBar1.Visible = False
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                Exit Sub
                            End If
                        Else
                            WriteFlashString()
                        End If
                        If ZK_Info.LangString_WriteZk Then
                            If Len(ZK_Info.NewZK_Str) > ZK_Info.NewZk_MaxNum Then
                                If ClearZK() Then
                                    Exit Sub
                                Else
                                    WorkNum = 0
                                    ComCmd.WriteLangString = False
                                    FrmMain.ToolStripProgressBar1.Visible = False
                                    Frm_Translate.Button2.Enabled = True
                                    Exit Sub
                                End If
                            Else

                                If Not NewZK_Write() Then
                                    WorkNum = 0
                                    ComCmd.WriteLangString = False
                                    FrmMain.ToolStripProgressBar1.Visible = False
                                    Frm_Translate.Button2.Enabled = True
                                    MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                    Exit Sub
                                End If

                            End If
                        End If
                        Frm_Translate.Button2.Enabled = True
                        FrmMain.ToolStripProgressBar1.Visible = False
                        MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                    Else
                        If RealTimeData(170) > 9500 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then '--20130131
                            HGM9500_WriteFlashString()
                        Else
                            WriteFlashString()
                        End If
                    End If
                    ComCmd.WriteLangString = False
                End If
            ' Case 15 reads the font. ReadConVer first refreshes RealTimeData 170 and 171, which
            ' PD_ZK_NewMethod needs in order to choose the read method.
            Case 15 '读字库
                If ComCmd.ReadUcode Then
                    Dim str As String
                    If ReadConVer() = False Then '20120704 读不到命令，切换到其他用方式
                        WorkNum = 0
                        Exit Sub
                    End If
                    If PD_ZK_NewMethod() Then
                        '11为9500版本 12为9520版本
                        If Not ReadUnicode() Then
                            WorkNum = 0
                            Exit Sub
                        Else
                            ' Over USB with a non-empty new font, CheckZK decides the next step. A
                            ' result of 1 means the font is correct, 0 restarts at case 1, and any
                            ' other value offers to rewrite it. Cancelling sets ReWriteZK to True,
                            ' which blocks configuration writes in case 7 while USB_Com is False.
                            If USB_Com Then '需要USB下载线
                                If ZK_Info.NewZK_Num > 0 Then '字库不为空

                                    Dim checkResult As Integer = CheckZK()
                                    If checkResult = 1 Then
                                        ZK_Info.ReWriteZK = False
                                    ElseIf checkResult = 0 Then '20120903
                                        WorkNum = 0
                                        Exit Sub
                                    Else
                                        Dim MsgResult As MsgBoxResult = MsgBox(Info(ParaSet.info_Text.字库不正确是否重写字库), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                                        If MsgResult = MsgBoxResult.Ok Then
                                            FrmMain.ToolStripProgressBar1.Visible = True
                                            FrmMain.ToolStripProgressBar1.Value = 10
                                            If NewZK_Write() Then
                                                FrmMain.ToolStripProgressBar1.Visible = False
                                                ZK_Info.ReWriteZK = False
                                                MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                            Else
                                                FrmMain.ToolStripProgressBar1.Visible = False
                                                ZK_Info.ReWriteZK = True
                                                MsgBox(Info(info_Text.写字库失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
                                            End If
                                        ElseIf MsgResult = MsgBoxResult.Cancel Then
                                            ZK_Info.ReWriteZK = True
                                        End If
                                    End If

                                End If
                            End If
                        End If

                    Else
                        ' Older modules keep four counts at 20000, stored in ZK_Num_HZ,
                        ' ZK_Num_OHZ, ZK_Num_OASC and ZK_Num_Label, with the characters from
                        ' 20004. A first count above 1000 sets WStrWordUcodeFlag and leaves
                        ' ReadUcode set, so the override brings the next call back to case 15.
                        If Not ReadWriteData(ModAddr, RW_MultiReg, 20000, 4, 0) Then
                            WorkNum = 0
                            Exit Sub
                        Else
                            If InData(0) > 1000 Then
                                WStrWordUcodeFlag = True
                                Exit Sub
                            End If
                            ZK_Num_HZ = InData(0)
                            ZK_Num_OHZ = InData(1)
                            ZK_Num_OASC = InData(2)
                            ZK_Num_Label = InData(3)
                            ' The four groups sit back to back. With counts 3, 2, 1 and 4, the
                            ' read is 10 registers and the groups start at InData 0, 3, 5 and 6.
                            If Not ReadWriteData(ModAddr, RW_MultiReg, 20004, ZK_Num_HZ + ZK_Num_OHZ + ZK_Num_OASC + ZK_Num_Label, 0) Then
                                WorkNum = 0
                                Exit Sub
                            Else
                                StrWordUcode = ""
                                StrWord = ""
                                OtherStrWordUcode = ""
                                OtherStrWord = ""
                                OtherStrAscUcode = ""
                                OtherStrAsc = ""
                                LabelStrWordUcode = ""
                                LabelStrWord = ""
                                For I As Integer = 0 To ZK_Num_HZ - 1
                                    ' Adding 65536 makes Hex return five digits, and Mid keeps the
                                    ' last four, so each code is zero-padded. For example, 65
                                    ' becomes &H10041, which gives "0041" and the character A.
                                    str = Mid(Hex(InData(I) + 65536), 2, 4)
                                    StrWordUcode = StrWordUcode & str
                                    StrWord = StrWord & ChrW(CInt("&h" & str))
                                Next
                                For I As Integer = 0 To ZK_Num_OHZ - 1
                                    str = Mid(Hex(InData(I + ZK_Num_HZ) + 65536), 2, 4)
                                    OtherStrWordUcode = OtherStrWordUcode & str
                                    OtherStrWord = OtherStrWord & ChrW(CInt("&h" & str))
                                Next
                                For I As Integer = 0 To ZK_Num_OASC - 1
                                    str = Mid(Hex(InData(I + ZK_Num_HZ + ZK_Num_OHZ) + 65536), 2, 4)
                                    OtherStrAscUcode = OtherStrAscUcode & str
                                    OtherStrAsc = OtherStrAsc & ChrW(CInt("&h" & str))
                                Next

                                For I As Integer = 0 To ZK_Num_Label - 1
                                    str = Mid(Hex(InData(I + ZK_Num_HZ + ZK_Num_OHZ + ZK_Num_OASC) + 65536), 2, 4)
                                    LabelStrWordUcode = LabelStrWordUcode & str
                                    LabelStrWord = LabelStrWord & ChrW(CInt("&h" & str))
                                Next
                            End If
                        End If
                    End If
                    ' ReadUcode is cleared only after a successful read. ReadMonitor then
                    ' refreshes the monitor data, and a pending RConfig sets WorkNum to 5 so that
                    ' the next call runs case 6 directly.
                    ComCmd.ReadUcode = False
                    If Not ReadMonitor() Then
                        WorkNum = 0
                        Exit Sub
                    Else
                        If ComCmd.RConfig Then
                            WorkNum = 5
                        End If
                    End If
                    '-------
                End If
            ' Reached by the call after case 15. Setting 1 makes the following call monitor in
            ' case 2.
            Case Else
                WorkNum = 1
        End Select
    End Sub
    ''' <summary>
    ''' Reads the new-method font state into ZK_Info; for other modules it does nothing and returns
    ''' True. Register 14000 holds the fixed-character count, and the characters follow from 14001.
    ''' Of the four registers at 20000, entry 1 is the new-font count and entry 3 its maximum. The
    ''' new characters start at 20004. Each failed read sets WorkNum to 0 and returns False.
    ''' </summary>
    Public Function ReadUnicode() As Boolean
        If PD_ZK_NewMethod() Then
            Dim str As String
            '-----------
            If (FrmMain.ToolStripProgressBar1.Visible = True) Then
                ' While the progress bar is visible, each stage adds 10 and wraps at 100, so 95
                ' becomes 5.
                FrmMain.ToolStripProgressBar1.Value = (FrmMain.ToolStripProgressBar1.Value + 10) Mod 100
            End If
            If Not ReadWriteData(ModAddr, RW_MultiReg, 14000, 1, 0) Then
                WorkNum = 0
                Return False
            End If
            If (FrmMain.ToolStripProgressBar1.Visible = True) Then
                FrmMain.ToolStripProgressBar1.Value = (FrmMain.ToolStripProgressBar1.Value + 10) Mod 100
            End If
            ' A fixed count of 0 leaves FixZK_Num and FixZk_Str as they were.
            If InData(0) > 0 Then
                ZK_Info.FixZK_Num = InData(0) '固定文字数量
                If Not ReadWriteData(ModAddr, RW_MultiReg, 14001, ZK_Info.FixZK_Num, 0) Then
                    WorkNum = 0
                    Return False
                End If
                ZK_Info.FixZk_Str = "" '固定字库清零
                For I As Integer = 0 To ZK_Info.FixZK_Num - 1
                    ZK_Info.FixZk_Str &= ChrW(InData(I))
                Next
            End If
            '---------------
            If (FrmMain.ToolStripProgressBar1.Visible = True) Then
                FrmMain.ToolStripProgressBar1.Value = (FrmMain.ToolStripProgressBar1.Value + 10) Mod 100
            End If
            ' A count above the maximum is rejected. The new-font fields are emptied,
            ' WStrWordUcodeFlag is raised and False is returned without changing WorkNum.
            If Not ReadWriteData(ModAddr, RW_MultiReg, 20000, 4, 0) Then
                WorkNum = 0
                Return False
            End If
            '-------------------------------------
            If InData(1) > InData(3) Then
                ZK_Info.NewZK_Num = 0
                ZK_Info.NewZK_Str = ""
                ZK_Info.NewZK_Unicode = ""
                WStrWordUcodeFlag = True
                Return False
            End If
            ZK_Info.NewZK_Num = InData(1)
            ZK_Info.NewZk_MaxNum = InData(3)
            '-------------------------------------
            ZK_Info.NewZK_Str = "" '新增字库清零
            ZK_Info.NewZK_Unicode = ""
            If (FrmMain.ToolStripProgressBar1.Visible = True) Then
                FrmMain.ToolStripProgressBar1.Value = (FrmMain.ToolStripProgressBar1.Value + 10) Mod 100
            End If
            If ZK_Info.NewZK_Num > 0 Then
                If Not ReadWriteData(ModAddr, RW_MultiReg, 20004, ZK_Info.NewZK_Num, 0) Then
                    WorkNum = 0
                    Return False
                End If
                ' Each character is kept twice: as a four-digit hex code in NewZK_Unicode and as
                ' text in NewZK_Str.
                Dim anyNonZero As Boolean, anyNot65535 As Boolean
                For I As Integer = 0 To ZK_Info.NewZK_Num - 1
                    If InData(I) <> 0 Then anyNonZero = True
                    If InData(I) <> 65535 Then anyNot65535 = True
                    str = Mid(Hex(InData(I) + 65536), 2, 4)
                    ZK_Info.NewZK_Unicode = ZK_Info.NewZK_Unicode & str
                    ZK_Info.NewZK_Str = ZK_Info.NewZK_Str & ChrW(InData(I))
                Next
                ' If every register is 0, or every one is 65535, the font counts as empty. For
                ' example, three registers all equal to 65535 leave anyNot65535 False, so the
                ' count and both strings are reset.
                If anyNonZero = False Or anyNot65535 = False Then
                    ZK_Info.NewZK_Num = 0
                    ZK_Info.NewZK_Str = ""
                    ZK_Info.NewZK_Unicode = ""
                End If
            End If
        End If
        Return True
    End Function
    '-----------------
    Public Function ClearZK() As Boolean
        ' Asks before clearing the new font. On OK, register 20001 is zeroed at device address 0
        ' and ClrFlashZK_New is tried up to three times. If that register write fails, False is
        ' returned at once. Otherwise, after either answer, ReadUnicode reloads ZK_Info and its
        ' result is returned.
        Dim ans As MsgBoxResult = MsgBox(Info(ParaSet.info_Text.字库超限), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
        If ans = MsgBoxResult.Ok Then
            If Not ReadWriteData(0, RW_SingleReg, 20001, 0, 0) Then
                MsgBox(Info(ParaSet.info_Text.清空字库失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                Return False
            Else
                Dim IsOK As Boolean = False
                For I As Integer = 0 To 2
                    If Not ClrFlashZK_New() Then
                    Else
                        IsOK = True
                        Exit For
                    End If
                Next
                If IsOK = False Then
                    MsgBox(Info(ParaSet.info_Text.清空字库失败), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                Else
                    MsgBox(Info(ParaSet.info_Text.清空字库成功), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                End If
            End If
        End If
        If Not ReadUnicode() Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Refreshes only RealTimeData 170 and 171. These are offsets 170 and 171 of the 266-register
    ''' block that ReadMonitor reads from JianKongAddr, so both paths fill the same entries.
    ''' </summary>
    Public Function ReadConVer() As Boolean
        If Not ReadWriteData(ModAddr, RW_MultiReg, JianKongAddr + 170, 2, 0) Then
            WorkNum = 0
            Return False
        End If
        RealTimeData(170) = InData(0)
        RealTimeData(171) = InData(1)
        Return True
    End Function
    ''' <summary>
    ''' True only for types 9510, 9520, 9530 and 9540 with firmware 83 or later. For example, 9530
    ''' with firmware 82 gives False.
    ''' </summary>
    Public Function PD_ZK_NewMethod() As Boolean
        If (RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540) And RealTimeData(171) >= 83 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' For new-method modules, compares the application's ProductVersion with a minimum version
    ''' packed in RealTimeData 20 and 21. It returns True when the application is at least that
    ''' version. Other modules always get True.
    ''' </summary>
    Public Function PD_iGMP6_Ver() As Boolean
        If PD_ZK_NewMethod() Then
            Dim VerNow As New Version(Application.ProductVersion) '当前上位机版本
            Dim VerConnLast As Version '比较的上位机版本
            Dim IsGreater As Integer
            Dim VerIsStr As String = CStr(CUInt(RealTimeData(20) >> 8)) & "." & CStr(RealTimeData(20) And 255) & "." & CStr(CUInt(RealTimeData(21) >> 8)) & "." & CStr(RealTimeData(21) And 255)
            ' When both registers are 0, the check returns False and shows no message.
            If RealTimeData(20) = 0 And RealTimeData(21) = 0 Then '固件版本的前四位为0 则不读字库
                Return False
            End If

            VerConnLast = New Version(VerIsStr)

            ' CompareTo is zero or positive when the application version is equal or newer.
            ' Otherwise the user is told to use a newer application.
            IsGreater = VerNow.CompareTo(VerConnLast)
            If IsGreater >= 0 Then
                Return True
            End If
            MsgBox(Info(info_Text.上位机版本低请使用最新版本上位机), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Info(info_Text.提示))
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reads the monitor set in a fixed order and stops at the first failure with WorkNum = 0 and
    ''' False. The reads are: 1 register at CompanyJZAddr into ContorlType, 266 at JianKongAddr into
    ''' RealTimeData, 52 at 0 into BitData, and 52 at 436 into BitDataExp. Types 9311/9321 with
    ''' firmware 78 or later also read 4 registers into HGM9300MPU_V78_Data.
    ''' </summary>
    Public Function ReadMonitor() As Boolean
        Dim IsOK As Boolean = False
        If Not ReadWriteData(ModAddr, RW_MultiReg, CompanyJZAddr, 1, 0) Then
            WorkNum = 0
        Else
            ContorlType = InData(0)
            If Not ReadWriteData(ModAddr, RW_MultiReg, JianKongAddr, 266, 0) Then
                WorkNum = 0
            Else
                ' Each array is re-created just before its copy. If a later read fails, the arrays
                ' filled earlier in this call have already been replaced.
                ReDim RealTimeData(265)
                For I As Integer = 0 To 265
                    RealTimeData(I) = InData(I)
                Next
                If Not ReadWriteData(ModAddr, RW_MultiReg, 0, 52, 0) Then
                    WorkNum = 0
                Else
                    ReDim BitData(51)
                    For I As Integer = 0 To 51
                        BitData(I) = InData(I)
                    Next
                    If Not ReadWriteData(ModAddr, RW_MultiReg, 436, 52, 0) Then
                        WorkNum = 0
                    Else
                        ' Only the first AlarmExpCount of the 52 registers read are kept in
                        ' BitDataExp.
                        ReDim BitDataExp(AlarmExpCount - 1)
                        For I As Integer = 0 To AlarmExpCount - 1
                            BitDataExp(I) = InData(I)
                        Next
                        ' The type code and firmware tested here are the values just read into
                        ' RealTimeData.
                        If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) >= 78 Then
                            If Not ReadWriteData(ModAddr, RW_MultiReg, Addr_HGM9300MPU_V78, 4, 0) Then
                                WorkNum = 0
                                Return IsOK
                            End If
                            ReDim HGM9300MPU_V78_Data(3)
                            For I As Integer = 0 To 3
                                HGM9300MPU_V78_Data(I) = InData(I)
                            Next
                        End If
                        IsOK = True
                    End If
                End If
            End If
        End If
        Return IsOK
    End Function
End Module
