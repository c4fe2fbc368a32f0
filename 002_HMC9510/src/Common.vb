' Talks to a controller over USB HID, a serial port, Modbus TCP or a cloud link, and formats what
' it reads for a Windows Forms tool. OpenCom picks the link from InitValue(2) and sets
' NorleNix.Common.ComStyle. ReadWriteData then frames each request with Calc_CRC, splits long
' reads into chunks, waits on the Tmr_Rxd timeout while pumping messages, and stores words in
' InData at the offset CalcPYAdr gives each block. ReadModConfig chains those reads, choosing
' blocks by the model code and version in RealTimeData(170) and RealTimeData(171), so both must
' already be read. ReadWriteZiKu, WriteZiKu, NewZK_Write and CheckZK move and verify glyph data
' over USB.
Imports System.Threading

Module Common

    ''' <summary>
    ''' Tmr_Rxd is a Windows Forms timer, so its Tick runs only on the UI thread while a wait loop
    ''' calls Application.DoEvents. Every receive loop here therefore pumps messages, and the tick
    ''' handler sets Tmr_Rxd_Flag to end the wait.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Filled by ReadWriteZiKu with the data bytes of each checked read-back reply, and cleared at
    ''' the start of CheckZK, which compares it byte by byte with bzzkList.
    ''' </summary>
    Public readzkList As List(Of Byte) = New List(Of Byte)() '读出的8E的数组
    Public zkFlag As Boolean       '是否发了8D命令标志
    ''' <summary>
    ''' Built by CheckZK from the glyph hex strings of WriteWordAndStr.GetZiku, two hex digits per
    ''' byte, as the expected side of the comparison.
    ''' </summary>
    Public bzzkList As List(Of Byte) = New List(Of Byte)() '本地8E的数组

    '打开通讯口
    Public Function OpenCom() As Boolean
        ' Brings the link named by InitValue(2) into the state ReadWriteData expects. "USB",
        ' "TCP/IP", "TCP/IP/ID" and "Cloud" each set ComStyle and close the serial port, and any
        ' other name is taken as a serial port. Returns True when the link is open or, for TCP,
        ' when a connect has been started. Any exception sets Com_Err, shows the message and
        ' returns False.
        Try
            ' The USB branch closes the serial port and drops any TCP client, so ReadWriteData
            ' goes through USB_HID only. The local and shared USB_Com flags are kept in step with
            ' ComStyle in every branch that sets it.
            If InitValue(2) = "USB" Then
                '当前是USB连接
                If COM.IsOpen Then
                    '关闭串口
                    COM.Close()
                End If
                NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_USB
                USB_Com = True
                NorleNix.Common.USB_Com = True
                If NorleNix.Common.TCPClient IsNot Nothing Then
                    If NorleNix.Common.TCPClient.Connected Then
                        NorleNix.Common.TCPClient.DisConnect()
                    End If
                    NorleNix.Common.TCPClient = Nothing
                End If
            ElseIf InitValue(2) = "TCP/IP" Or InitValue(2) = "TCP/IP/ID" Then
                'TCP/IP 访问
                If COM.IsOpen Then
                    '关闭串口
                    COM.Close()
                End If
                NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_IP
                USB_Com = False
                NorleNix.Common.USB_Com = False
                If NorleNix.Common.TCPClient IsNot Nothing Then
                    If NorleNix.Common.TCPClient.Connected Then
                        NorleNix.Common.Com_Err = False
                        Return True
                    ElseIf NorleNix.Common.TCPClient.AsynConnecting Then
                        Return False
                    Else
                        NorleNix.Common.TCPClient.DisConnect()
                        NorleNix.Common.TCPClient = Nothing
                    End If
                End If

                Dim IPAddress As String
                ' "TCP/IP/ID" takes the address from NorleNix.Common.MainIP, and plain "TCP/IP"
                ' takes it from the IP box on the main form.
                If InitValue(2) = "TCP/IP/ID" Then
                    IPAddress = NorleNix.Common.MainIP
                Else
                    IPAddress = FrmMain.IpAddr1.IpAddress '直连IP
                End If

                ' Port 502 is the standard Modbus TCP port. Connect is not waited on here; the
                ' function returns True next, and ReadWriteData fails at once while
                ' TCPClient.Connected is False.
                NorleNix.Common.TCPClient = New NorleNix.ModbusTCP(IPAddress, 502)
                NorleNix.Common.TCPClient.Connect()
            ElseIf InitValue(2) = "Cloud" Then
                '云模式
                If COM.IsOpen Then
                    COM.Close()
                End If
                ' Cloud mode only closes the serial port and sets the flags. Requests later go
                ' through NorleNix.Mod_HTTP inside ReadWriteData, which fails at once while
                ' YunMaoID is empty.
                NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_CLOUD
                USB_Com = False
                NorleNix.Common.USB_Com = False
            ElseIf NorleNix.Common.ComStyle = NorleNix.Common._ComType.NoCom Then
                '未连接状态
                If COM.IsOpen Then
                    '关闭串口
                    COM.Close()
                End If
                ' This branch tests the current ComStyle rather than InitValue(2). When nothing is
                ' connected and the setting is none of the named link types, both links are closed
                ' and the function still ends with Com_Err cleared and True. The serial branch
                ' below runs only from another ComStyle.
                If NorleNix.Common.TCPClient IsNot Nothing Then
                    If NorleNix.Common.TCPClient.Connected Then
                        NorleNix.Common.TCPClient.DisConnect()
                    End If
                    NorleNix.Common.TCPClient = Nothing
                End If
            Else
                '串口访问
                '------------------------------------
                '关闭TCP
                'InitValue(2)如果是USB则从ComStyle为USB访问，如果是COM1之类的则为COM访问
                If NorleNix.Common.TCPClient IsNot Nothing Then
                    If NorleNix.Common.TCPClient.Connected Then
                        NorleNix.Common.TCPClient.DisConnect()
                    End If
                    NorleNix.Common.TCPClient = Nothing
                End If
                ' Serial branch: InitValue(2) holds the port name. An open port with that same
                ' name is reused, and a different open port is closed and reopened under the new
                ' name.
                NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_COM
                USB_Com = False
                NorleNix.Common.USB_Com = False
                If COM.IsOpen Then
                    If COM.PortName <> InitValue(2) Then
                        COM.Close()
                    Else
                        NorleNix.Common.Com_Err = False
                        Return True
                    End If
                Else
                    ' A closed port that already failed under this name is not retried while
                    ' Com_Err stays set. A repeated call therefore returns False without another
                    ' Open attempt and without another message box.
                    If NorleNix.Common.Com_Err And COM.PortName = InitValue(2) Then
                        Return False
                    End If
                End If
                ' SerialPort.PortName can only be changed while the port is closed, which the
                ' steps above ensure before this assignment.
                COM.PortName = InitValue(2)
                COM.Open()
            End If
            NorleNix.Common.Com_Err = False
            Return True
        Catch ex As Exception
            ' Any failure in the branches, such as Open on a missing port, lands here and sets
            ' Com_Err. Com_Err makes the serial branch above and ReadWriteData refuse further
            ' traffic until a later successful call clears it.
            NorleNix.Common.Com_Err = True
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads a 16-bit register as two's complement: 65535 gives -1 and 32768 gives -32768, while 0
    ''' to 32767 pass through unchanged.
    ''' </summary>
    Public Function Cint16(ByVal Data As UInt16) As Int16        '是否是带符号数
        If Data >= 32768 Then
            Return Data - 65536
        Else
            Return Data
        End If
    End Function

    ''' <summary>
    ''' Inverse of Cint16: -1 gives 65535 and -32768 gives 32768, so a signed value can be written
    ''' back as a raw register.
    ''' </summary>
    Public Function Cuint16(ByVal Data As Int16) As UInt16        '是否是带符号数
        If Data < 0 Then
            Return 65536 + Data
        Else
            Return Data
        End If
    End Function

    ''' <summary>
    ''' Same two's-complement reading for 32 bits. The subtraction is done in Long because
    ''' 4294967296 does not fit in Int32. Example: 4294967295 gives -1.
    ''' </summary>
    Public Function Cint32(ByVal Data As UInt32) As Int32        '是否是带符号数
        If Data >= 2147483648 Then
            Return CInt(CLng(Data) - 4294967296)
        Else
            Return Data
        End If
    End Function

    ''' <summary>
    ''' Joins a high and a low register into one signed 32-bit value. Example: H16 = &amp;HFFFF and
    ''' L16 = &amp;HFFFE give 4294967294, which Cint32 turns into -2. The UInt32 factor keeps the
    ''' product in UInt32, so high words of 32768 and above do not overflow.
    ''' </summary>
    Public Function CU16toInt32(ByVal H16 As UInt16, ByVal L16 As UInt16) As Int32        '是否是带符号数
        Return Cint32(H16 * Convert.ToUInt32(65536) + L16)
    End Function

    ''' <summary>
    ''' Reads the whole configuration block by block into InData. Each ReadWriteData call names a
    ''' start register and a word count, and CalcPYAdr places that block in InData. The first
    ''' failing read exits with False and leaves later blocks unread. The progress bar runs from 10
    ''' to 98 when ComCmd.WConfig is False, and in small steps from 1 to 15 when it is True.
    ''' </summary>
    Public Function ReadModConfig() As Boolean
        ReadModConfig = False
        ' OpenCom runs first so a changed port or address setting takes effect before the first
        ' frame. If it fails, no read is tried.
        If OpenCom() = False Then Exit Function
        ' Register 1000, 26 words. CalcPYAdr maps 1000 to offset 0, and the index also stays 0
        ' when no read flag is set, so this block lands at the start of InData either way.
        If ReadWriteData(ModAddr, RW_MultiReg, 1000, 26, 0) = False Then Exit Function '共用配置寄存器
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 10
        Else
            FrmMain.ToolStripProgressBar1.Value = 1
        End If

        If ReadWriteData(ModAddr, RW_MultiReg, 1100, 13, 0) = False Then Exit Function '扩展1
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 15
        End If

        '-----------------------
        If RealTimeData(171) >= 88 Then '版本号大于等于9510K V3.3.8
            If ReadWriteData(ModAddr, RW_MultiReg, 1200, 47, 0) = False Then Exit Function '扩展2
        ElseIf RealTimeData(171) >= 87 Then '9510K V3.3.7
            If ReadWriteData(ModAddr, RW_MultiReg, 1200, 45, 0) = False Then Exit Function '扩展2
        Else
            If ReadWriteData(ModAddr, RW_MultiReg, 1200, 40, 0) = False Then Exit Function '扩展2
        End If

        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 20
        End If
        '-----------------------
        If ReadWriteData(ModAddr, RW_MultiReg, 1300, 39, 0) = False Then Exit Function '扩展2
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 25
        Else
            FrmMain.ToolStripProgressBar1.Value = 2
        End If
        If ReadWriteData(ModAddr, RW_MultiReg, 1400, 19, 0) = False Then Exit Function
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 30
        End If
        ' Block 1500 gains one word from version 88: 8 words instead of 7.
        If RealTimeData(171) >= 88 Then '9510K V3.3.8
            If ReadWriteData(ModAddr, RW_MultiReg, 1500, 8, 0) = False Then Exit Function
        Else
            If ReadWriteData(ModAddr, RW_MultiReg, 1500, 7, 0) = False Then Exit Function
        End If

        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 35
        Else
            FrmMain.ToolStripProgressBar1.Value = 3
        End If
        If ReadWriteData(ModAddr, RW_MultiReg, 1600, 10, 0) = False Then Exit Function '发电机状态
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 40
        End If
        If ReadWriteData(ModAddr, RW_MultiReg, 1700, 107, 0) = False Then Exit Function '模拟量
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 50
        Else
            FrmMain.ToolStripProgressBar1.Value = 4
        End If
        If ReadWriteData(ModAddr, RW_MultiReg, 1900, 18, 0) = False Then Exit Function '参数5
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 55
        End If

        ' 227 words is more than one frame holds (93 words on USB or cloud, 120 otherwise). With
        ' function 3, ReadWriteData splits this block into 93, 93 and 41 words over USB, or 120
        ' and 107 over serial or TCP.
        If ReadWriteData(ModAddr, RW_MultiReg, 2000, 227, 0) = False Then Exit Function '参数8
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 65
        Else
            FrmMain.ToolStripProgressBar1.Value = 5
        End If

        ' skipWords shortens the block at 2500. Example: model code 9610 reads 120 words. Code 9510 with
        ' RealTimeData(171) from 1 to 63 reads 105. Code 9510 with 0 or above 63 reads 195, the
        ' full slot.
        Dim skipWords As Int16 = 0
        If RealTimeData(170) = 9610 Or RealTimeData(170) = 9620 Or RealTimeData(170) = 9560 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 _
            Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
            skipWords = 75
        ElseIf RealTimeData(170) = 9510 Then
            If RealTimeData(171) > 63 Or RealTimeData(171) = 0 Then
                skipWords = 0
            Else
                skipWords = 90
            End If
        ElseIf RealTimeData(170) = 9520 Then
            If RealTimeData(171) > 63 Or RealTimeData(171) = 0 Then
                skipWords = 0
            Else
                skipWords = 75
            End If
        Else
            skipWords = 90
        End If
        ' The block keeps the same CalcPYAdr offset whatever its length. Only the number of words
        ' filled there changes.
        If ReadWriteData(ModAddr, RW_MultiReg, 2500, 195 - skipWords, 0) = False Then Exit Function '控制输出配置  
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 70
        Else
            FrmMain.ToolStripProgressBar1.Value = 6
        End If
        If ReadWriteData(ModAddr, RW_MultiReg, 3000, 186, 0) = False Then Exit Function '控制输入配置 
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 75
        Else
            FrmMain.ToolStripProgressBar1.Value = 7
        End If

        ' The three 10-word blocks at 4000, 4100 and 4200 are read separately because CalcPYAdr
        ' gives each its own offset.
        If ReadWriteData(ModAddr, RW_MultiReg, 4000, 10, 0) = False Then Exit Function '时段1
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 76
        End If
        If ReadWriteData(ModAddr, RW_MultiReg, 4100, 10, 0) = False Then Exit Function '时段2
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 77
        End If
        If ReadWriteData(ModAddr, RW_MultiReg, 4200, 10, 0) = False Then Exit Function '时段3
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 78
        Else
            FrmMain.ToolStripProgressBar1.Value = 8
        End If

        ' These four blocks are read only for the model codes listed. Codes 9120, 9311/9321, 9560
        ' and 9510 to 9540 then add their own blocks below.
        If RealTimeData(170) = "9510" Or RealTimeData(170) = "9520" Or RealTimeData(170) = "9610" Or RealTimeData(170) = "9620" _
            Or RealTimeData(170) = "9560" Or RealTimeData(170) = "9580" Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 _
            Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then


            ' For code 9560 from version 30, the block at 1026 is 27 words; otherwise it is 19.
            ' Both land at the offset CalcPYAdr gives 1026, so the longer read fills eight more
            ' words there.
            If RealTimeData(170) = "9560" And RealTimeData(171) >= 30 Then
                If ReadWriteData(ModAddr, RW_MultiReg, 1026, 27, 0) = False Then Exit Function
            Else
                If ReadWriteData(ModAddr, RW_MultiReg, 1026, 19, 0) = False Then Exit Function
            End If
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 80
            End If

            ' Register 1419 is also read by code 9120 below with 6 words, and CalcPYAdr gives that
            ' case a different offset.
            If ReadWriteData(ModAddr, RW_MultiReg, 1419, 15, 0) = False Then Exit Function '能源显示
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 81
            Else
                FrmMain.ToolStripProgressBar1.Value = 9
            End If

            If ReadWriteData(ModAddr, RW_MultiReg, 1610, 24, 0) = False Then Exit Function
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 82
            End If


            If ReadWriteData(ModAddr, RW_MultiReg, 4300, 104, 0) = False Then Exit Function '智能扩展模块
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 84
            Else
                FrmMain.ToolStripProgressBar1.Value = 10
            End If

        End If

        ' Code 9120 is not in the group above and reads only these two extra blocks here.
        If RealTimeData(170) = 9120 Then
            If ReadWriteData(ModAddr, RW_MultiReg, 1419, 6, 0) = False Then Exit Function
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 96
            End If

            If ReadWriteData(ModAddr, RW_MultiReg, 2227, 90, 0) = False Then Exit Function
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 99
            End If

        End If
        ' Codes 9311 and 9321 add several version-dependent blocks; the block at 4600 grows from
        ' 60 to 81 words at version 75.
        If RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
            If ReadWriteData(ModAddr, RW_MultiReg, 1634, 25, 0) = False Then Exit Function
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 85
            Else
                FrmMain.ToolStripProgressBar1.Value = 12
            End If

            If ReadWriteData(ModAddr, RW_MultiReg, 1918, 64, 0) = False Then Exit Function
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 86
            End If

            If RealTimeData(171) >= 75 Then
                If ReadWriteData(ModAddr, RW_MultiReg, 4600, 81, 0) = False Then Exit Function
            Else
                If ReadWriteData(ModAddr, RW_MultiReg, 4600, 60, 0) = False Then Exit Function
            End If

            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 87
            End If

            ' From version 13 these codes also read 5000 (242 words) and 6000 (34 words), the same
            ' blocks that codes 9510 to 9540 read further down.
            If RealTimeData(171) >= 13 Then
                If ReadWriteData(ModAddr, RW_MultiReg, 5000, 242, 0) = False Then Exit Function
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 88
                End If

                If ReadWriteData(ModAddr, RW_MultiReg, 6000, 34, 0) = False Then Exit Function
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 89
                End If

            End If

            If RealTimeData(171) >= 13 Then
                ' 7000 and 7438 cover consecutive registers, 438 words each, and CalcPYAdr gives
                ' each half its own offset. Read with function 3 over USB, each half takes five
                ' frames, the last one 66 words.
                If ReadWriteData(ModAddr, RW_MultiReg, 7000, 438, 0) = False Then Exit Function '左
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 90
                End If
                If ReadWriteData(ModAddr, RW_MultiReg, 7438, 438, 0) = False Then Exit Function '右
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 91
                Else
                    FrmMain.ToolStripProgressBar1.Value = 14
                End If

            End If

        End If
        ' Code 9560 from version 25 reads the same 64-word block at 1918 that 9311 and 9321 read.
        If RealTimeData(170) = 9560 And RealTimeData(171) >= 25 Then '9560C18以上版本
            If ReadWriteData(ModAddr, RW_MultiReg, 1918, 64, 0) = False Then Exit Function
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 86
            End If
        End If

        ' Codes 9510, 9520, 9530 and 9540 read 5000 and 6000 on every version, unlike 9311/9321,
        ' which need version 13.
        If RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
            If ReadWriteData(ModAddr, RW_MultiReg, 5000, 242, 0) = False Then Exit Function
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 93
            End If
        End If
        If RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
            If ReadWriteData(ModAddr, RW_MultiReg, 6000, 34, 0) = False Then Exit Function
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 95
            End If
        End If

        ' Only 9530 and 9540 read both halves of the range 7000 to 7875.
        If RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
            If ReadWriteData(ModAddr, RW_MultiReg, 7000, 438, 0) = False Then Exit Function '左
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 96
            End If
            If ReadWriteData(ModAddr, RW_MultiReg, 7438, 438, 0) = False Then Exit Function '右
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 98
            Else
                FrmMain.ToolStripProgressBar1.Value = 14
            End If
        End If

        ' This test uses the stored model name in InitValue(0), not the code read from the unit.
        ' Versions from 75 read 5 words at 1113, versions 34 to 74 read 4, and below 34 the block
        ' is skipped.
        If InitValue(0) = "HMC9510" Or InitValue(0) = "HGM9520" Or InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Then
            If RealTimeData(171) >= 75 Then
                If ReadWriteData(ModAddr, RW_MultiReg, 1113, 5, 0) = False Then Exit Function
            ElseIf RealTimeData(171) >= 34 Then
                '3301
                If ReadWriteData(ModAddr, RW_MultiReg, 1113, 4, 0) = False Then Exit Function
            End If
        End If
        '20180817、
        If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
            ' For these two model names, the same 1113 block switches at versions 73 and 25
            ' instead of 75 and 34.
            If RealTimeData(171) >= 73 Then
                If ReadWriteData(ModAddr, RW_MultiReg, 1113, 5, 0) = False Then Exit Function
            ElseIf RealTimeData(171) >= 25 Then
                '3301
                If ReadWriteData(ModAddr, RW_MultiReg, 1113, 4, 0) = False Then Exit Function
            End If
        End If

        ' The 100 words at 6800 are read for 9311/9321 from version 41 and for codes 9510 to 9540
        ' from version 44. Both cases use one CalcPYAdr offset.
        If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) >= 41 Then
            If ReadWriteData(ModAddr, RW_MultiReg, 6800, 100, 0) = False Then Exit Function '读密码
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 91
            End If
        End If

        If (RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540) AndAlso RealTimeData(171) >= 44 Then
            If ReadWriteData(ModAddr, RW_MultiReg, 6800, 100, 0) = False Then Exit Function '读密码
        End If

        If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) >= 47 Then
            ' Register 32768 still fits the UInt16 StartAddr of ReadWriteData and goes out as high
            ' byte &H80 and low byte 0. This case reads 360 words; 9530/9540 read 346, and
            ' CalcPYAdr picks a separate offset for each.
            If ReadWriteData(ModAddr, RW_MultiReg, 32768, 360, 0) = False Then Exit Function '虚拟上传
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 97
            Else
                FrmMain.ToolStripProgressBar1.Value = 15
            End If
        End If

        If (RealTimeData(170) = 9530 Or RealTimeData(170) = 9540) AndAlso RealTimeData(171) >= 52 Then
            If ReadWriteData(ModAddr, RW_MultiReg, 32768, 346, 0) = False Then Exit Function '虚拟上传
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 97
            Else
                FrmMain.ToolStripProgressBar1.Value = 15
            End If
        End If
        ' The 12-word block at 3800 is read for every model and is the last register block before
        ' the ReadPLCData step.
        If ReadWriteData(ModAddr, RW_MultiReg, 3800, 12, 0) = False Then Exit Function '快捷栏
        If ComCmd.WConfig = False Then
            FrmMain.ToolStripProgressBar1.Value = 98
        Else
            FrmMain.ToolStripProgressBar1.Value = 15
        End If
        '-------------------------控制P2
        If ComCmd.RConfig Then
            '读取数据库的项目
            '9311和9321设备读取610-615 
            If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) >= 12 Then
                ' ReadPLCData runs only when ComCmd.RConfig is set, and only for the codes and
                ' minimum versions tested here. Its failure also fails the whole read.
                If Mod_PLCReadWrite.ReadPLCData() = False Then Exit Function
            End If
            '9510有电这2035-2114   5.8.84版本之前的需要读取。其他的不需要了 。所以读取2000-2226
            If (RealTimeData(170) = 9510 Or RealTimeData(170) = 9520) AndAlso RealTimeData(171) >= 26 Then
                If Mod_PLCReadWrite.ReadPLCData() = False Then Exit Function
            End If
            '9530和9540设备读取PLC   2000-2226
            If (RealTimeData(170) = 9530 Or RealTimeData(170) = 9540) AndAlso RealTimeData(171) >= 26 Then
                If Mod_PLCReadWrite.ReadPLCData() = False Then Exit Function
            End If
        End If
        '-------------------------
        ReadModConfig = True
    End Function

    ''' <summary>
    ''' Sends one request per chunk over the link in ComStyle and copies the reply words into
    ''' InData. Addr is the unit address (replaced by a rolling code on USB), FunNum the function
    ''' code, StartAddr and DataLeng the register range, and ByteNum the expected reply length,
    ''' where 0 lets the function derive it. A failure in any chunk ends at L1 with False.
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, _
                               ByVal DataLeng As UInt16, Optional ByVal ByteNum As UInt16 = 0) As Boolean
        ' buf first holds the 8-byte request frame: address, function, start high and low, count
        ' high and low, then CRC low and high. It is then resized for the reply.
        Dim buf(7) As Byte
        Dim len As UInt16 = 0, ReadDataLeng As UInt16
        Dim i As UInt16 = 0, index As UInt16
        ReadWriteData = False
        Dim MaxReadNum As UInt16
        ' ReadCouter is set once per call, not per chunk, so its three attempts are a budget
        ' shared by every chunk and by every retry path below.
        Dim ReadCouter As Byte = 3
        Dim BufIndex As Byte = 3
        ' BufStart counts the words already read. It is added both to the register address sent
        ' and to the InData index where the reply is written.
        Dim BufStart As UInt16 = 0
        ' Any runtime error, such as a port vanishing mid-transfer, jumps to L1. L1 reports
        ' whatever ReadWriteData holds at that moment, which is False unless the current chunk had
        ' already succeeded.
        On Error GoTo L1
        ' Com_Hold stays True for the transfer and is cleared at L1.
        NorleNix.Common.Com_Hold = True
        Do
            If NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_USB Then
                MaxReadNum = 93
                ' On USB the address byte carries a rolling code from 1 to 255 instead of Addr:
                ' 255 wraps to 0 and the increment makes it 1, so 0 is never sent. The code
                ' changes once per chunk, not on retries.
                If NorleNix.Common.YzCode = 255 Then NorleNix.Common.YzCode = 0
                NorleNix.Common.YzCode += 1
                Addr = NorleNix.Common.YzCode
            ElseIf NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_CLOUD Then
                '20210903
                If NorleNix.Mod_HTTP.YunMaoID = "" Then
                    ' Cloud requests need NorleNix.Mod_HTTP.YunMaoID; when it is empty the call
                    ' fails at once.
                    GoTo L1
                End If
                ' The cloud request code runs from 1 to 250 in the same way, wrapping after 250.
                If NorleNix.Common.TCPYzCode = 250 Then NorleNix.Common.TCPYzCode = 0
                NorleNix.Common.TCPYzCode += 1 'tcp模式下的验证码
                MaxReadNum = 93
            Else
                '20210903
                MaxReadNum = 120
            End If
            ' Only function 3 is cut to the chunk size. With a limit of 93, DataLeng 227 gives a
            ' first ReadDataLeng of 93. Other functions send DataLeng unchanged.
            If DataLeng > MaxReadNum And FunNum = 3 Then
                ReadDataLeng = MaxReadNum
            Else
                ReadDataLeng = DataLeng
            End If
            Do
                ReadWriteData = False
                ' A Com_Err set by OpenCom stops the transfer before anything is sent.
                If NorleNix.Common.Com_Err Then GoTo L1
                If NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_IP Then
                    ' On TCP the call fails while a client exists but reports Connected = False.
                    If NorleNix.Common.TCPClient IsNot Nothing AndAlso NorleNix.Common.TCPClient.Connected = False Then
                        GoTo L1
                    End If
                ElseIf NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_CLOUD Then
                End If
                ' ByteNum = 0 means a plain request whose reply length follows from the function.
                ' For functions 3 and 4 the reply is address, function, byte count, two bytes per
                ' word and two CRC bytes: 93 words give ByteNum 191 and len 186, with data from
                ' index 3. Functions 5 and 6 expect 8 bytes with two data bytes, from index 4 and
                ' index 3 respectively.
                If ByteNum = 0 Then
                    If FunNum = 3 Or FunNum = 4 Then
                        ByteNum = ReadDataLeng * 2 + 5
                        len = ByteNum - 5
                        BufIndex = 3
                    ElseIf FunNum = 5 Then
                        ByteNum = 8
                        len = ByteNum - 6
                        BufIndex = 4
                    ElseIf FunNum = 6 Then
                        ByteNum = 8
                        len = ByteNum - 6
                        BufIndex = 3
                    End If
                Else '多字节写
                    ' A ByteNum given by the caller is the full reply length. Function 12 has 4
                    ' bytes of overhead with data from index 2; all other functions have 5 bytes
                    ' with data from index 3.
                    If FunNum = 12 Then
                        '下载软件
                        len = ByteNum - 4
                        BufIndex = 2
                    Else
                        len = ByteNum - 5
                        BufIndex = 3
                    End If
                End If
                ' Every link except TCP gets this RTU frame. The TCP client builds its own request
                ' from the start address, count and function passed to WriteAsyncData.
                If NorleNix.Common.ComStyle <> NorleNix.Common._ComType.Com_IP Then
                    ReDim buf(7)
                    buf(0) = Addr
                    buf(1) = FunNum
                    ' The chunk's register address is StartAddr + BufStart, high byte first.
                    ' Example: with function 3 over USB, the second chunk of the block at 2000
                    ' starts at 2093 = &H082D, sent as 8 and &H2D.
                    buf(2) = ((StartAddr + BufStart) >> 8)
                    buf(3) = ((StartAddr + BufStart) And 255)
                    buf(4) = ReadDataLeng >> 8
                    buf(5) = ReadDataLeng And 255
                    ' The CRC state lives in the shared CRCH and CRCL, so both are reset to &HFF
                    ' before each frame. The low byte goes out first, as Modbus RTU requires.
                    CRCH = &HFF : CRCL = &HFF
                    Calc_CRC(buf(0))
                    Calc_CRC(buf(1))
                    Calc_CRC(buf(2))
                    Calc_CRC(buf(3))
                    Calc_CRC(buf(4))
                    Calc_CRC(buf(5))
                    buf(6) = CRCL : buf(7) = CRCH
                End If
                Select Case NorleNix.Common.ComStyle
                    Case NorleNix.Common._ComType.Com_USB
                        If MaxReadNum > 93 Then GoTo L1
                        ' A HID write that reports 0 is tried once more after 5 ms; a second
                        ' failure ends the call.
                        If USB_HID.WriteReport(buf) = 0 Then
                            'USB读发送不成功
                            Thread.Sleep(5)
                            If USB_HID.WriteReport(buf) = 0 Then
                                GoTo L1
                            End If
                        End If
                    Case NorleNix.Common._ComType.Com_COM
                        ' Both buffers are emptied before writing, so a late reply to an earlier
                        ' request cannot be read as the answer to this one.
                        COM.WriteTimeout = 1000
                        COM.ReadTimeout = 1000
                        COM.DiscardOutBuffer()
                        COM.DiscardInBuffer()
                        COM.Write(buf, 0, 8)
                End Select
                ' A function with no derivable reply length and no ByteNum given, such as function
                ' 1, is sent and the function returns False without waiting for a reply.
                If ByteNum = 0 Then Exit Function '不需要接收
                '等待一定字节的数据 超过规定时间放弃操作
                '读到数据则进行数据处理
                Dim request() As Byte '记录第一次的数据
                ' The request frame is kept in request because the cloud path sends it after buf has
                ' been resized for the reply.
                request = buf
                ' The USB and serial paths fill this ByteNum-byte buffer in place, the cloud path
                ' pads its reply to at least this size, and the TCP path replaces the buffer.
                ReDim buf(ByteNum - 1)
                ' Tmr_Rxd_Flag is the timeout signal: it is cleared here and set by Tmr_Rxd_Tick
                ' when the interval passes.
                NorleNix.Common.Tmr_Rxd_Flag = False
                '----------------------------
                If NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_CLOUD Then
                    '20210903
                    '20211102
                    Tmr_Rxd.Interval = NorleNix.Mod_HTTP.CloudRequstTimeOut
                Else
                    ' USB and serial wait 2000 ms. The cloud interval comes from
                    ' NorleNix.Mod_HTTP.CloudRequstTimeOut, and TCP raises its own to 5000 ms
                    ' below.
                    Tmr_Rxd.Interval = 2000
                End If
                Tmr_Rxd.Enabled = True
                Select Case NorleNix.Common.ComStyle
                    Case NorleNix.Common._ComType.Com_USB
                        ' Polls for the HID reply every 5 ms, pumping messages so the timer can
                        ' tick. On timeout the loop just ends, and the checks below decide the
                        ' outcome.
                        While NorleNix.Common.Tmr_Rxd_Flag = False
                            Application.DoEvents()
                            If USB_HID.ReadReport(buf) Then Exit While
                            Thread.Sleep(5)
                            Application.DoEvents()
                        End While
                        Tmr_Rxd.Enabled = False
                    Case NorleNix.Common._ComType.Com_IP
                        If NorleNix.Common.TCPClient IsNot Nothing Then
                            Tmr_Rxd.Interval = 5000 '20211015 超时等待时间改成5S 
                            ' The TCP request goes out here, after the timer is running. The reply
                            ' is taken from TCPClient.ReadData once ReadSuccess is set.
                            NorleNix.Common.TCPClient.WriteAsyncData(StartAddr + BufStart, ReadDataLeng, FunNum, Nothing)
                            While NorleNix.Common.Tmr_Rxd_Flag = False
                                If NorleNix.Common.TCPClient IsNot Nothing Then
                                    If NorleNix.Common.TCPClient.ReadSuccess Then
                                        buf = NorleNix.Common.TCPClient.ReadData
                                        Exit While
                                    End If
                                End If
                                Application.DoEvents()
                            End While
                            ' A TCP timeout costs one attempt from ReadCouter and repeats the
                            ' request through Continue Do, which restarts the inner loop and
                            ' re-arms the timer. When the budget is spent, the call fails.
                            If NorleNix.Common.Tmr_Rxd_Flag Then '超时的话，延长超时时间重读3次
                                ReadCouter -= 1
                                If ReadCouter <= 0 Then GoTo L1
                                Continue Do
                            Else
                                Tmr_Rxd.Enabled = False
                            End If
                        Else
                            GoTo L1
                        End If
                    Case NorleNix.Common._ComType.Com_COM
                        While NorleNix.Common.Tmr_Rxd_Flag = False
                            ' The loop ends only when exactly ByteNum bytes are waiting; any other
                            ' count runs on to the timeout. After that, whatever arrived is read
                            ' and judged by the CRC.
                            If COM.BytesToRead = ByteNum Then
                                Exit While
                            End If
                            Application.DoEvents()
                        End While
                        Tmr_Rxd.Enabled = False
                        If COM.BytesToRead Then
                            ' COM.Read takes up to ByteNum bytes, and the input buffer is then
                            ' discarded so leftovers cannot reach the next request.
                            COM.Read(buf, 0, ByteNum)
                        End If
                        COM.DiscardInBuffer()
                    Case NorleNix.Common._ComType.Com_CLOUD
                        ' The saved request frame is sent with the current cloud code. The loop
                        ' then waits until the cloud layer reports a return, successful or not, or
                        ' until the timer expires.
                        NorleNix.Mod_HTTP.Request_CloudData(request, NorleNix.Common.TCPYzCode)
                        NorleNix.Mod_HTTP.Cloud_RetrunData.ReadData_SuccessFlag = False
                        NorleNix.Mod_HTTP.Cloud_RetrunData.Retrun_SuccessFlag = False
                        While Not NorleNix.Common.Tmr_Rxd_Flag
                            If NorleNix.Mod_HTTP.Cloud_RetrunData.Retrun_SuccessFlag Then
                                If NorleNix.Mod_HTTP.Cloud_RetrunData.ReadData_SuccessFlag Then
                                    ' A short cloud reply is padded with zero bytes up to ByteNum,
                                    ' so the CRC indexes below stay in range.
                                    buf = NorleNix.Mod_HTTP.Cloud_RetrunData.ReadDataBuf
                                    If buf.Length < ByteNum Then
                                        '20210903 字节数小于需要读的字节数的话
                                        ReDim Preserve buf(ByteNum - 1)
                                    End If
                                Else
                                    '20210903 异常数据需要超时退出，不然发数据有点频繁 USB连接时，一般是异常发生后，复位或者USB断开了，此时数据就为空，需要退出
                                End If
                                Exit While
                            End If
                            Application.DoEvents()
                        End While
                        Tmr_Rxd.Enabled = False
                End Select
                ' Function 4 doubles as a test of whether the unit supports it. &H84 is the Modbus
                ' exception reply to function 4, and a zero function byte means nothing arrived.
                ' Both set ErrorFunNumFlag and return True, so callers must test that flag as well
                ' as the result.
                If FunNum = 4 Then '读取实时数据时判定是否支持此命令
                    ErrorFunNumFlag = False
                    If buf(1) = &H84 Then
                        ErrorFunNumFlag = True
                        NorleNix.Common.Com_Hold = False
                        Return True
                    ElseIf buf(1) = 0 Then
                        ' With OtherContr set, a silent reply is retried from the shared budget
                        ' before giving up. Either way these returns skip L1, so ComData_Err keeps
                        ' its earlier value.
                        If OtherContr Then
                            ReadCouter -= 1
                            If ReadCouter > 0 Then
                                Continue Do
                            Else
                                ErrorFunNumFlag = True
                                NorleNix.Common.Com_Hold = False
                                Return True
                            End If
                        Else
                            ErrorFunNumFlag = True
                            NorleNix.Common.Com_Hold = False
                            Return True
                        End If
                    End If
                End If
                ' The CRC is recomputed over every reply byte except the last two and compared
                ' with those two below. TCP replies are not checked here.
                If NorleNix.Common.ComStyle <> NorleNix.Common._ComType.Com_IP Then
                    CRCH = &HFF : CRCL = &HFF
                    For i = 0 To ByteNum - 3
                        Calc_CRC(buf(i))
                    Next
                End If

                index = 0
                ' InData is resized to 3336 words (indices 0 to 3335) on every call; Preserve
                ' keeps what earlier blocks stored.
                ReDim Preserve InData(3335)
                ' CalcPYAdr turns the block's start register into its InData offset, and each
                ' chunk follows at +BufStart. Each pair of reply bytes becomes one word, high byte
                ' first. Example: bytes &H01 and &H2C give 300.
                If NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_IP Then
                    CalcPYAdr(StartAddr, index)
                    ' TCP data starts at buf(0), so no header is skipped.
                    For i = 0 To len - 1 Step 2
                        InData(index + (i \ 2) + BufStart) = buf(i)
                        InData(index + (i \ 2) + BufStart) = (InData(index + (i \ 2) + BufStart) << 8) + buf(i + 1)
                    Next
                    ReadWriteData = True
                Else
                    ' A reply whose CRC does not match stores nothing and counts as a failed
                    ' attempt.
                    If buf(ByteNum - 2) = CRCL And buf(ByteNum - 1) = CRCH Then
                        CalcPYAdr(StartAddr, index)
                        For i = 0 To len - 1 Step 2
                            InData(index + (i \ 2) + BufStart) = buf(i + BufIndex)
                            InData(index + (i \ 2) + BufStart) = (InData(index + (i \ 2) + BufStart) << 8) + buf(i + BufIndex + 1)
                        Next
                        ReadWriteData = True
                    End If
                End If
                ' Success ends the retry loop. A failure spends one of the shared attempts and
                ' retries the same chunk after 5 ms.
                If ReadWriteData Then Exit Do
                ReadCouter -= 1
                If ReadCouter <= 0 Then GoTo L1
                Thread.Sleep(5)
            Loop
            ' If words are left, move to the next chunk. ByteNum is reset so the next reply length
            ' is derived from that chunk's own ReadDataLeng. Example: 227 words read with function
            ' 3 over USB leave 134 and then 41, sent at 2000, 2093 and 2186.
            If DataLeng > MaxReadNum And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then
                BufStart += MaxReadNum
                DataLeng -= MaxReadNum
                ByteNum = 0
                Thread.Sleep(5)
            Else
                Exit Do
            End If
        Loop
' Single exit for failures and normal completion: ComData_Err mirrors the result and Com_Hold is
' released.
L1:     If ReadWriteData = False Then
            NorleNix.Common.ComData_Err = True
        Else
            NorleNix.Common.ComData_Err = False
        End If
        NorleNix.Common.Com_Hold = False
    End Function

    ''' <summary>
    ''' Maps a block's start register to its offset in InData through the HGM7200_PY values. Offsets
    ''' are looked up only while one of the read flags is set. Otherwise, or for a start register
    ''' not listed, HGM7200_PY keeps the value the caller passed, which ReadWriteData sets to 0.
    ''' StartAddr is only read.
    ''' </summary>
    Public Sub CalcPYAdr(ByRef StartAddr As UInt16, ByRef HGM7200_PY As UInt16)
        If ComCmd.RConfig Or ComCmd.RModeConfig Or ReadSyncFlag Or ReadAIN24Flag _
            Or ReadAIN24Flag Or ReadAIN8Flag Then
            Select Case StartAddr
                ' Register 0, Mod_ComProtocol.JianKongAddr and 1000 all map to offset 0.
                Case 0, Mod_ComProtocol.JianKongAddr, 1000
                    HGM7200_PY = 0
                Case 1100
                    HGM7200_PY = HGM7200_PY1
                Case 1200
                    HGM7200_PY = HGM7200_PY2
                Case 1300
                    HGM7200_PY = HGM7200_PY3
                Case 1400
                    HGM7200_PY = HGM7200_PY4
                Case 1500
                    HGM7200_PY = HGM7200_PY5
                Case 1600
                    HGM7200_PY = HGM7200_PY6
                Case 1700
                    HGM7200_PY = HGM7200_PY7
                Case 1900
                    HGM7200_PY = HGM7200_PY8
                Case 2000
                    HGM7200_PY = HGM7200_PY9
                Case 2500
                    HGM7200_PY = HGM7200_PY10
                Case 3000
                    HGM7200_PY = HGM7200_PY11
                Case 4000
                    HGM7200_PY = HGM7200_PY12
                Case 4100
                    HGM7200_PY = HGM7200_PY13
                Case 4200
                    HGM7200_PY = HGM7200_PY14
                Case 1026
                    HGM7200_PY = HGM7200_PY15
                ' Register 1419 has two layouts: code 9120 reads 6 words there and uses
                ' HGM7200_PY19, while the others read 15 words and use HGM7200_PY16.
                Case 1419, 1419
                    If RealTimeData(170) = 9120 Then
                        HGM7200_PY = HGM7200_PY19
                    Else
                        HGM7200_PY = HGM7200_PY16
                    End If
                Case 1610
                    HGM7200_PY = HGM7200_PY17
                Case 4300
                    HGM7200_PY = HGM7200_PY18
                Case 2227
                    HGM7200_PY = HGM7200_PY20
                Case 1634
                    HGM7200_PY = HGM7200_PY21
                Case 1918
                    HGM7200_PY = HGM7200_PY22
                Case 4600
                    HGM7200_PY = HGM7200_PY23
                Case 5000
                    HGM7200_PY = HGM7200_PY24
                Case 6000
                    HGM7200_PY = HGM7200_PY25
                Case 7000
                    HGM7200_PY = HGM7200_PY26
                Case 7438
                    HGM7200_PY = HGM7200_PY27
                Case 1113
                    HGM7200_PY = HGM7200_PY28
                Case 6800
                    HGM7200_PY = HGM7200_PY29
                ' The block at 32768 is 346 words for 9530/9540 and 360 for the codes that
                ' ReadModConfig reads otherwise, each with its own offset.
                Case 32768
                    If RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
                        HGM7200_PY = HGM7200_PY31   '虚拟上传
                    Else
                        HGM7200_PY = HGM7200_PY30   '虚拟上传
                    End If
                Case 3800
                    HGM7200_PY = HGM7200_PY32
            End Select
        End If
    End Sub

    '读写数据
    '返回：true表示正确，false表示失败或超时
    Public Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, _
                                    ByVal DataLeng As Int32, Optional ByVal ByteNum As String = "0") As Boolean
        ' Transfers glyph data over USB in frames of function 9, 10 or 11. For functions 10 and
        ' 11, DataLeng and the hex string ByteNum count hex digits, two per byte, while StartAddr
        ' counts bytes, which is why the address moves by pos / 2. Returns False without touching
        ' the link when USB_Com is False.
        Dim buf(0) As Byte
        Dim ReadDataLeng As UInt16 = 0
        Dim pos As UInt32 = 0
        Dim i As UInt16 = 0
        Dim readCmd(9) As Byte '用于保存读数据时的命令
        ' ReadCouter1 is reset for each chunk, allowing a first try and up to three repeats of a
        ' failed checked read.
        Dim ReadCouter1 As Byte = 3
        Dim DataLength As UInt16
        ' This exit returns False and leaves Com_Hold and ComData_Err as they were.
        If USB_Com = False Then Exit Function 'usb未连接时不允许写字库
        On Error GoTo L3
        NorleNix.Common.Com_Hold = True
        '20201130 数据都在缓存区，需要比较的话，USB发送的命令和读回来的命令是不一致的，所以发送的值和读回来的值比较的话，需要清空缓存的数据。
        '目前清空中文和英文缓存的数值
        Do
            ReadCouter1 = 3
            ' During a picture write the progress bar creeps by 1 per chunk and wraps from 97 back
            ' to 2.
            If ComCmd.WritePicture Then
                If FrmMain.ToolStripProgressBar1.Value < 97 Then
                    FrmMain.ToolStripProgressBar1.Value += 1
                Else
                    FrmMain.ToolStripProgressBar1.Value = 2
                End If
            End If
            ' Same rolling address code from 1 to 255 as in ReadWriteData, changed once per chunk.
            If NorleNix.Common.YzCode = 255 Then NorleNix.Common.YzCode = 0
            NorleNix.Common.YzCode += 1
            Addr = NorleNix.Common.YzCode
            '选择发送的字节数
            If WorkMain.PD_ZK_NewMethod() Then
                DataLength = 320
            Else
                DataLength = 104
            End If
            If DataLeng > DataLength Then
                ReadDataLeng = DataLength
            Else
                ReadDataLeng = DataLeng
            End If

            Do
                ReadWriteZiKu = False
                If NorleNix.Common.Com_Err Then GoTo L3
                ' Function 9 frame, 10 bytes in all: address, function, a 32-bit start address
                ' high byte first, a 16-bit length and the CRC.
                If FunNum = 9 Then
                    ReDim buf(9)
                    buf(0) = Addr
                    buf(1) = FunNum
                    buf(2) = StartAddr >> 24
                    buf(3) = (StartAddr >> 16) And 255
                    buf(4) = (StartAddr >> 8) And 255
                    buf(5) = StartAddr And 255
                    buf(6) = ReadDataLeng >> 8
                    buf(7) = ReadDataLeng And 255
                    CRCH = &HFF : CRCL = &HFF
                    For i = 0 To 7
                        Calc_CRC(buf(i))
                    Next
                    buf(8) = CRCL : buf(9) = CRCH
                ElseIf FunNum = 10 Then
                    ' Function 10 writes ReadDataLeng / 2 data bytes after a 7-byte header and
                    ' before 2 CRC bytes. Example: 104 hex digits give 52 bytes and a 61-byte
                    ' frame, buf(0) to buf(60).
                    ReDim buf((CInt(7 + ReadDataLeng / 2 + 1)))
                    buf(0) = Addr
                    buf(1) = FunNum
                    ' The address is StartAddr plus the bytes already sent. The count byte holds
                    ' the number of data bytes, so at most 255 fit; 160 is the largest chunk used
                    ' here.
                    buf(2) = (StartAddr + (pos / 2)) >> 24
                    buf(3) = ((StartAddr + (pos / 2)) >> 16) And 255
                    buf(4) = ((StartAddr + (pos / 2)) >> 8) And 255
                    buf(5) = (StartAddr + (pos / 2)) And 255
                    buf(6) = ReadDataLeng / 2
                    If ReadDataLeng = 0 Then '2012
                        buf(7) = ("&h" & ByteNum.Substring(2 * pos, 2))
                    ElseIf ReadDataLeng / 2 >= 1 Then
                        ' Data byte i comes from the two hex digits at character pos + 2i of
                        ' ByteNum, so each chunk takes its own slice of the string.
                        For i = 0 To (ReadDataLeng / 2 - 1)
                            buf(7 + i) = ("&h" & ByteNum.Substring(2 * i + pos, 2))
                        Next
                    End If

                    CRCH = &HFF : CRCL = &HFF
                    For i = 0 To 6 + ReadDataLeng / 2
                        Calc_CRC(buf(i))
                    Next
                    buf(7 + ReadDataLeng / 2) = CRCL : buf(8 + ReadDataLeng / 2) = CRCH
                ElseIf FunNum = 11 Then
                    ' Function 11 asks for ReadDataLeng / 2 bytes from the address in a 9-byte
                    ' frame.
                    ReDim buf(8)
                    buf(0) = Addr
                    buf(1) = FunNum
                    buf(2) = (StartAddr + (pos / 2)) >> 24
                    buf(3) = ((StartAddr + (pos / 2)) >> 16) And 255
                    buf(4) = ((StartAddr + (pos / 2)) >> 8) And 255
                    buf(5) = (StartAddr + (pos / 2)) And 255
                    buf(6) = ReadDataLeng / 2

                    CRCH = &HFF : CRCL = &HFF
                    For i = 0 To 6
                        Calc_CRC(buf(i))
                    Next
                    buf(7) = CRCL : buf(8) = CRCH

                End If
                ' A HID write that reports 0 ends the call.
                If USB_Com AndAlso USB_HID.WriteReport(buf) = 0 Then
                    GoTo L3
                End If

                ' For functions 10 and 11 the reply buffer holds 7 header bytes, the ReadDataLeng
                ' / 2 data bytes and 2 CRC bytes; other functions get 10 bytes.
                If FunNum = 10 Or FunNum = 11 Then
                    ReDim readCmd(CInt(7 + ReadDataLeng / 2 + 1))
                Else
                    ReDim readCmd(9)
                End If
                NorleNix.Common.Tmr_Rxd_Flag = False
                Tmr_Rxd.Interval = 2000
                Tmr_Rxd.Enabled = True
                ' Polls for the HID reply until it arrives or the 2000 ms timer sets Tmr_Rxd_Flag.
                While NorleNix.Common.Tmr_Rxd_Flag = False
                    Application.DoEvents()
                    '读取USB 返回值
                    If USB_HID.ReadReport(readCmd) Then
                        Exit While
                    End If
                    If NorleNix.Common.Tmr_Rxd_Flag Then Exit While
                    Application.DoEvents()
                End While
                Tmr_Rxd.Enabled = False

                If WorkMain.PD_ZK_NewMethod() Then
                    ' New method, function 11: the CRC over all but the last two bytes must match.
                    ' The data bytes, from index 7 to the byte before the CRC, are then appended
                    ' to readzkList, so chunks accumulate in address order.
                    If FunNum = 11 Then
                        CRCH = &HFF : CRCL = &HFF
                        For i = 0 To readCmd.Length - 3
                            Calc_CRC(readCmd(i))
                        Next
                        If readCmd(readCmd.Length - 2) = CRCL And readCmd(readCmd.Length - 1) = CRCH Then
                            For i = 7 To readCmd.Length - 3
                                '   部分命令需要读但不需要操作的，必须将缓存区清除，否则写命令操作的时候还会读缓存区的
                                readzkList.Add(readCmd(i))
                            Next
                            GoTo l_Read
                        Else
                            ' A bad CRC repeats the same chunk through Continue Do, which restarts
                            ' the inner loop with the same address code. After three repeats the
                            ' call fails.
                            If ReadCouter1 > 0 Then
                                ReadCouter1 -= 1
                                Continue Do
                            Else
                                GoTo L3
                            End If
                        End If
                    Else
                        ' For the other functions under the new method, a reply counts as accepted
                        ' only when bytes 6, 7 and 8 are 2, 85 and 170; anything else fails the
                        ' call.
                        If readCmd(6) = 2 And readCmd(7) = 85 And readCmd(8) = 170 Then
                            GoTo l_Read
                        End If
                    End If
                    GoTo L3
                End If

                ' Under the old method, only a second byte of &H8A, that is &H80 + 10, is treated
                ' as a failure.
                If readCmd(1) = &H8A Then
                    GoTo L3
                Else
' l_Read is also reached from the new-method success paths. While NowWriteZK is set, each accepted
' chunk adds 5 to the progress bar, wrapping at 97.
l_Read:             If NowWriteZK Then
                        If FrmMain.ToolStripProgressBar1.Value < 97 Then
                            FrmMain.ToolStripProgressBar1.Value += 5
                        Else
                            FrmMain.ToolStripProgressBar1.Value = 2
                        End If
                    End If

                End If
                Exit Do
            Loop
            ' pos advances in hex digits, and the next frame's address advances by half that.
            ' Example: with 320-digit chunks, 720 digits go out as 320, 320 and 80, at byte
            ' offsets 0, 160 and 320.
            If DataLeng > DataLength Then
                pos += DataLength
                DataLeng -= DataLength
                '写完中文部分马上校验英文部分 
                Thread.Sleep(2)
            Else
                Exit Do
            End If
        Loop

        ReadWriteZiKu = True
' NowWriteZK is cleared on every exit through L3, so progress steps only count for the call that
' set it.
L3:     If ReadWriteZiKu = False Then
            NorleNix.Common.ComData_Err = True
            '20201130 如果重试失败或者任何中间的失败，直接退出写数据的函数
            NorleNix.Common.ComData_Err = True
        Else
            NorleNix.Common.ComData_Err = False
            NorleNix.Common.ComData_Err = False
        End If
        NorleNix.Common.Com_Hold = False
        NowWriteZK = False
    End Function

    ''' <summary>
    ''' Fires once per arming: it raises the timeout flag that the wait loops poll and disables
    ''' itself, and the next request re-enables it.
    ''' </summary>
    Public Sub Tmr_Rxd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_Rxd.Tick
        NorleNix.Common.Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub

    ''' <summary>
    ''' Processes one byte of the Modbus CRC-16, held as two bytes in CRCH and CRCL. The byte is
    ''' XORed into the low half. Then, eight times, the 16-bit value shifts right and, when the bit
    ''' shifted out was 1, is XORed with &amp;HA001 (&amp;HA0 into the high byte, &amp;H01 into the
    ''' low). Callers reset both halves to &amp;HFF first and send CRCL before CRCH.
    ''' </summary>
    Public Sub Calc_CRC(ByVal Va As Byte)
        Dim T As Integer
        CRCL = CRCL Xor Va
        For T = 0 To 7
            If CRCL And &H1 Then
                ShiftR(CRCH, CRCL)

                CRCH = CRCH Xor &HA0 : CRCL = CRCL Xor &H1
            Else
                ShiftR(CRCH, CRCL)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shifts the 16-bit value VH:VL right by one: VL halves, bit 0 of VH moves into bit 7 of VL,
    ''' then VH halves. Example: VH = &amp;H01 and VL = &amp;H00 give VH = 0 and VL = &amp;H80.
    ''' </summary>
    Public Sub ShiftR(ByRef VH As Byte, ByRef VL As Byte)
        VL \= 2
        If VH And 1 Then VL = VL Or &H80
        VH \= 2
    End Sub

    ''' <summary>
    ''' Picks a message text by InitValue(1): 0 uses info_Text_C, 2 uses info_Text_TW, and any other
    ''' value uses info_Text_E.
    ''' </summary>
    Public Function Info(ByVal inftxt As ParaSet.info_Text) As String
        Select Case InitValue(1)
            Case 0
                Info = ParaSet.info_Text_C(inftxt)
            Case 2
                Info = ParaSet.info_Text_TW(inftxt)
            Case Else
                Info = ParaSet.info_Text_E(inftxt)
        End Select
    End Function

    ''' <summary>
    ''' Replaces the 4-bit field at bit c of a with b and keeps the other bits. Example: a =
    ''' &amp;H1234, b = 5, c = 4. (a &gt;&gt; 4) And &amp;HFFF0 = &amp;H120, plus 5 is &amp;H125,
    ''' shifted back gives &amp;H1250, and adding a Mod 16 = 4 gives &amp;H1254.
    ''' </summary>
    Public Function ValueSet(ByVal a As UInt16, ByVal b As UInt16, ByVal c As UInt16) As UInt16
        Dim d As UInt16 = 15
        ' Not 15 is &HFFF0, the mask that clears the field once it is shifted down to bits 0–3.
        d = Not d
        Return ((((a >> c) And d) + b) << c) + (a Mod 2 ^ c)
    End Function
    '将checked的值和a的第b位置位，返回置位后的值
    Public Function BitSet(ByVal Checked As Boolean, ByVal a As UInt16, ByVal b As UInt16) As UInt16
        ' Only the low four bits of b are used, so b = 19 acts as bit 3. Example: Checked with a =
        ' 1 and b = 3 gives 9; not Checked with a = 9 and b = 0 gives 8.
        Return IIf(Checked, (CUInt(a) Or CUInt(1 << (b And 15))), (CUInt(a) And Not CUInt(1 << (b And 15))))
    End Function

    '根据数据的bit1位来显示按钮状态
    Public Sub DigitalDisplayN(ByRef Pbox As PictureBox, ByVal wordIndex As UInt16, ByVal bit As UInt16)
        ' Shows the closed or the open switch picture from bit bit of word wordIndex in BitData.
        If BitDataN(wordIndex, bit) = True Then
            Pbox.Image = My.Resources.开关_合
        Else
            Pbox.Image = My.Resources.开关_断
        End If
    End Sub

    '按照16位数据中的某一位（D1）的值来显示指示灯
    Public Sub LedDisplay(ByRef Pbox As PictureBox, ByVal Bit As UInt16)
        ' Uses BitState, so Bit is a running bit number with the byte swap described there.
        If BitState(Bit) = True Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.ULight
        End If
    End Sub
    ''' <summary>
    ''' D is a running bit number: word D \ 16, bit D Mod 16, but with the two bytes of the word
    ''' swapped, so bits 0–7 are read from bits 8–15 and the reverse. Example: D = 19 reads bit 11
    ''' of word 1, and D = 28 reads bit 4 of word 1.
    ''' </summary>
    Public Function BitState(ByVal D As UInt16) As Boolean
        If (D Mod 16) < 8 Then
            Return IIf(((BitData(D \ 16) >> ((D Mod 16) + 8) And 1)) = 1, True, False)
        Else
            Return IIf(((BitData(D \ 16) >> ((D Mod 16) - 8) And 1)) = 1, True, False)
        End If
    End Function

    ''' <summary>
    ''' Green variant: the clear state shows Green_Ulight.
    ''' </summary>
    Public Sub LedDisplayN(ByRef Pbox As PictureBox, ByVal wordIndex As UInt16, ByVal bit As UInt16)
        '显示绿色指示灯
        If BitDataN(wordIndex, bit) = True Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.Green_Ulight
        End If
    End Sub
    '20210901 黑灯
    Public Sub LedDisplayN2(ByRef Pbox As PictureBox, ByVal wordIndex As UInt16, ByVal bit As UInt16)
        ' Black variant: BlackL when the bit is set, ULightBlack when it is clear.
        If BitDataN(wordIndex, bit) = True Then
            Pbox.Image = My.Resources.BlackL
        Else
            Pbox.Image = My.Resources.ULightBlack
        End If
    End Sub

    ''' <summary>
    ''' Same pictures as LedDisplay, but addressed by word and plain bit as in BitDataN.
    ''' </summary>
    Public Sub LedDisplayN1(ByRef Pbox As PictureBox, ByVal wordIndex As UInt16, ByVal bit As UInt16)
        '显示灯
        If BitDataN(wordIndex, bit) = True Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.ULight
        End If
    End Sub

    '按照16位数据中的某一位（bit）的值来返回真或假
    Public Function BitDataN(ByVal wordIndex As UInt16, ByVal bit As UInt16) As Boolean
        ' Unlike BitState, bit is the plain bit 0–15 of word wordIndex, with no byte swap.
        Return IIf(((BitData(wordIndex) >> (bit And 15)) And 1) = 1, True, False)
    End Function


    ''' <summary>
    ''' For group 0 only language values 0, 1 and 2 give text. Any other language, or a code without a
    ''' case, returns "".
    ''' </summary>
    Public Function EventLogName(ByVal group As Byte, ByVal code As Byte) As String
        EventLogName = ""
        Select Case group
            Case 0
                If InitValue(1) = 0 Then
                    Select Case code
                        Case 0 : EventLogName = "手动开机"
                        Case 1 : EventLogName = "手动停机"
                        Case 2 : EventLogName = "自动停机"
                        Case 3 : EventLogName = "远端不带载开机"
                        Case 4 : EventLogName = "远端带载开机"
                        Case 5 : EventLogName = "输入口市电异常开机"
                        Case 6 : EventLogName = "市电异常开机"
                        Case 7 : EventLogName = "调度不带载开机"
                        Case 8 : EventLogName = "调度带载开机"
                        Case 9 : EventLogName = "需求开机"
                        Case 10 : EventLogName = "孤岛开机"
                        Case 11 : EventLogName = "外部开机"
                        Case 12 : EventLogName = "外部停机"
                        Case 20 : EventLogName = "母排合闸"
                        Case 21 : EventLogName = "母排分闸"
                        Case 22 : EventLogName = "模块上电"
                    End Select
                ElseIf InitValue(1) = 2 Then
                    Select Case code
                        Case 0 : EventLogName = "手動開機"
                        Case 1 : EventLogName = "手動停機"
                        Case 2 : EventLogName = "自動停機"
                        Case 3 : EventLogName = "遠端不帶載開機"
                        Case 4 : EventLogName = "遠端帶載開機"
                        Case 5 : EventLogName = "輸入口市電异常開機"
                        Case 6 : EventLogName = "市電异常開機"
                        Case 7 : EventLogName = "調度不帶載開機"
                        Case 8 : EventLogName = "調度帶載開機"
                        Case 9 : EventLogName = "需求開機"
                        Case 10 : EventLogName = "孤島開機"
                        Case 11 : EventLogName = "外部開機"
                        Case 12 : EventLogName = "外部停機"
                        Case 20 : EventLogName = "母排合閘"
                        Case 21 : EventLogName = "母排分閘"
                        Case 22 : EventLogName = "模塊上電"
                    End Select
                ElseIf InitValue(1) = 1 Then
                    Select Case code
                        Case 0 : EventLogName = "Manual Start"
                        Case 1 : EventLogName = "Manual Stop"
                        Case 2 : EventLogName = "Auto Stop"
                        Case 3 : EventLogName = "Remote Start(Off Load)"
                        Case 4 : EventLogName = "Remote Start(On Load)"
                        Case 5 : EventLogName = "Aux Mains Fail Start"
                        Case 6 : EventLogName = "Mains Fail Start"
                        Case 7 : EventLogName = "Scheduled Run Off Load"
                        Case 8 : EventLogName = "Scheduled Run On Load"
                        Case 9 : EventLogName = "Demand Start"
                        Case 10 : EventLogName = "Island Start"
                        Case 11 : EventLogName = "Extern Start"
                        Case 12 : EventLogName = "Extern Stop"
                        Case 20 : EventLogName = "Bus on Load"
                        Case 21 : EventLogName = "Bus off Load"
                        Case 22 : EventLogName = "Module Power Up"
                    End Select
                End If
            Case 1, 3
                '422报警信息
                If code >= 200 Then
                    ' Codes from 200 up map to actions from 800. Example: code = 205 gives
                    ' GetActionName(805), and code = 5 gives &H15.
                    EventLogName = GetActionName(800 + (code - 200))
                Else
                    EventLogName = GetActionName(&H10 + code)
                End If
            ' Group 2 codes map from &HC0: code 3 gives GetActionName(&HC3), which is 195.
            Case 2
                EventLogName = GetActionName(&HC0 + code)
            ' An unknown group gives a single space rather than the empty string that group 0
            ' gives for unknown codes.
            Case Else
                EventLogName = " "
        End Select
    End Function

    ''' <summary>
    ''' Returns mains event texts for codes 0 to 11 in the language of InitValue(1) (0, 1 or 2). Any
    ''' other code or language gives "".
    ''' </summary>
    Public Function EventMainName(ByVal code As Byte) As String
        EventMainName = ""

        If InitValue(1) = 0 Then
            Select Case code
                Case 0 : EventMainName = "市电正常"
                Case 1 : EventMainName = "市电异常"
                Case 2 : EventMainName = "市电过频"
                Case 3 : EventMainName = "市电过压"
                Case 4 : EventMainName = "市电过流"
                Case 5 : EventMainName = "市电欠频"
                Case 6 : EventMainName = "市电欠压"
                Case 7 : EventMainName = "市电相序错误"
                Case 8 : EventMainName = "市电缺相"
                Case 9 : EventMainName = "市电过功率"
                Case 10 : EventMainName = "市电频率变化"
                Case 11 : EventMainName = "市电矢量漂移"
            End Select
        ElseIf InitValue(1) = 2 Then
            Select Case code
                Case 0 : EventMainName = "市電正常"
                Case 1 : EventMainName = "市電异常"
                Case 2 : EventMainName = "市電過頻"
                Case 3 : EventMainName = "市電過壓"
                Case 4 : EventMainName = "市電過流"
                Case 5 : EventMainName = "市電欠頻"
                Case 6 : EventMainName = "市電欠壓"
                Case 7 : EventMainName = "市電相序錯誤"
                Case 8 : EventMainName = "市電缺相"
                Case 9 : EventMainName = "市電過功率"
                Case 10 : EventMainName = "市電頻率變化"
                Case 11 : EventMainName = "市電矢量漂移"
            End Select
        ElseIf InitValue(1) = 1 Then
            Select Case code
                Case 0 : EventMainName = "Mains OK"
                Case 1 : EventMainName = "Mains Abnormal"
                Case 2 : EventMainName = "Mains Over Freq"
                Case 3 : EventMainName = "Mains Over Voltage"
                Case 4 : EventMainName = "Mains Over Current"
                Case 5 : EventMainName = "Mains Under Freq"
                Case 6 : EventMainName = "Mains Under Voltage"
                Case 7 : EventMainName = "Mains Phase Seq Wrong"
                Case 8 : EventMainName = "Mains Loss of Phase"
                Case 9 : EventMainName = "Mains Over Power "
                Case 10 : EventMainName = "Mains ROCOF"
                Case 11 : EventMainName = "Mains Vector Shift"
            End Select
        End If
    End Function

    Public Sub ReadWords()
        Dim Path As String
        Dim FileNumber As Short
        Dim TxtData As String = ""
        Dim C As Short = 0
        Dim MyFlag As Boolean = False
        Dim Z As Byte
        Dim InitFlag As Boolean
        Dim aBuf() As Int32
        Try
            Path = Application.StartupPath & "\fonts.h"
            '**************************************读配置文件
            FileNumber = FreeFile()
            FileOpen(FileNumber, Path, OpenMode.Input)

            StrWord = ""
            '****************************读取字库配置文件内容
            While Not EOF(FileNumber)
                My.Application.DoEvents()
                Input(FileNumber, TxtData)
                If InitFlag = False Then
                    If InStr(TxtData, "/*") > 0 Then '繁体的字库少一个空格
                        MyFlag = True '找到初始化字库标志
                    ElseIf MyFlag Then
                        If InStr(TxtData, "*/") > 0 Then
                            MyFlag = False 'MyFlag为一般字库起始标志
                            InitFlag = True
                            ' Each character of StrWord adds Hex(AscW) to StrWordUcode without
                            ' zero padding, so a character below &H1000 adds fewer than four
                            ' digits.
                            For C = 1 To Len(StrWord)
                                StrWordUcode = StrWordUcode & Hex(AscW(Mid(StrWord, C, 1)))
                            Next
                        Else
                            StrWord = StrWord & Trim(TxtData)
                        End If
                    End If
                Else '初始化用的字库处理

                    ' Hzk header: a field containing "//" followed by the current Wi, for example
                    ' //5 when Wi is 5. Wi, Si and Oi are not reset here, so their values on entry
                    ' decide which headers are recognised first.
                    If InStr(TxtData, "//" & LTrim(Str(Wi))) > 0 Then
                        Z = 0
                        MyFlag = True
                        Wi = Wi + 1
                        C = 0
                    ElseIf MyFlag And Z = 0 Then
                        TxtData = LTrim(TxtData)
                        If TxtData.Length > 3 Then
                            ' Characters 3 and 4 of the trimmed field become the byte, stored as
                            ' an "&h" string; a field 0x3C gives &h3C. Fields of 3 characters or
                            ' fewer are skipped, and 24 bytes end an Hzk glyph.
                            Hzk(Wi - 1, C) = "&h" & Mid(TxtData, 3, 2)
                            C += 1
                        End If
                        If C >= 24 Then
                            MyFlag = False
                        End If
                    ElseIf (InStr(TxtData, "--" & Hex(Si \ 16) & Hex(Si Mod 16) & "H") > 0) Then
                        Z = 1
                        MyFlag = True : Si = Si + 1 : C = 0
                    ElseIf MyFlag And Z = 1 Then
                        TxtData = LTrim(TxtData)
                        If TxtData.Length > 3 Then
                            Ezk(Si - 1, C) = "&h" & Mid(TxtData, 3, 2) : C += 1
                        End If
                        If C >= 12 Then MyFlag = False
                    ElseIf InStr(TxtData, "Tzk") > 0 Then
                        Z = 2
                    ElseIf (Z = 2 And InStr(TxtData, "//") > 0) Then
                        MyFlag = True : Oi = Oi + 1 : C = 0
                    ElseIf MyFlag And Z = 2 Then
                        TxtData = LTrim(TxtData)
                        If TxtData.Length > 3 Then
                            Tzk(Oi - 1, C) = "&h" & Mid(TxtData, 3, 2) : C += 1
                        End If
                        If C >= 24 Then MyFlag = False
                    End If
                End If
            End While
            ReDim aBuf(0)
            aBuf(0) = FileNumber
            ' FileClose takes an array of file numbers, hence the one-element aBuf.
            FileClose(aBuf) '要关闭文件
        Catch ex As Exception
            ' On any failure the user gets the localized glyph-table error and the file is closed.
            ' Glyphs read so far stay in the tables.
            C = Err.LastDllError()
            MsgBox(Info(ParaSet.info_Text.字库不正确_请与厂家联系), MsgBoxStyle.Critical)
            ReDim aBuf(0)
            aBuf(0) = FileNumber
            FileClose(aBuf) '要关闭文件
        End Try
    End Sub

    ''' <summary>
    ''' An even index takes the high byte of word InDataStart + index \ 2, an odd index the low byte.
    ''' Example: index = 3 gives the low byte of word +1.
    ''' </summary>
    Public Function ByteData(ByVal InDataStart As Mod_ComProtocol.HGM7200_Config_GSM, ByVal index As Byte) As Byte
        If index Mod 2 = 0 Then
            Return IndataConfig(InDataStart + index \ 2) >> 8
        Else
            Return IndataConfig(InDataStart + index \ 2) And 255
        End If
    End Function

    ''' <summary>
    ''' Opposite byte order to ByteData: an even index takes the low byte.
    ''' </summary>
    Public Function ByteDataG(ByVal InDataStart As Mod_ComProtocol.HGM7200_Config_GSM, ByVal index As Byte) As Byte
        If index Mod 2 = 0 Then
            Return IndataConfig(InDataStart + index \ 2) And 255
        Else
            Return IndataConfig(InDataStart + index \ 2) >> 8
        End If
    End Function

    ''' <summary>
    ''' Same byte order as ByteData (an even index takes the high byte), with offsets typed by
    ''' HGM7200_Config_Sensor.
    ''' </summary>
    Public Function ByteDataN(ByVal InDataStart As Mod_ComProtocol.HGM7200_Config_Sensor, ByVal index As Byte) As Byte
        If index Mod 2 = 0 Then
            Return IndataConfig(InDataStart + index \ 2) >> 8
        Else
            Return IndataConfig(InDataStart + index \ 2) And 255 '右8位
        End If
    End Function
    ''' <summary>
    ''' The localized output name has its first four characters removed by Substring(4).
    ''' </summary>
    Public Function OutItemStr(ByVal data As UInt16) As String
        Select Case InitValue(1)
            Case 0
                OutItemStr = MonitoringControl.Output_C(data).Substring(4)
            Case 2
                OutItemStr = MonitoringControl.Output_TW(data).Substring(4)
            Case Else
                OutItemStr = MonitoringControl.Output_E(data).Substring(4)
        End Select
    End Function
    ''' <summary>
    ''' An index outside the input name tables, or a name shorter than four characters, raises an
    ''' exception and falls back to entry 0.
    ''' </summary>
    Public Function DInItemStr(ByVal data As UInt16) As String
        Try
            Select Case InitValue(1)
                Case 0
                    Return MonitoringControl.Input_C(data).Substring(4)
                Case 2
                    Return MonitoringControl.Input_TW(data).Substring(4)
                Case Else
                    Return MonitoringControl.Input_E(data).Substring(4)
            End Select
        Catch ex As Exception
            Select Case InitValue(1)
                Case 0
                    Return MonitoringControl.Input_C(0).Substring(4)
                Case 2
                    Return MonitoringControl.Input_TW(0).Substring(4)
                Case Else
                    Return MonitoringControl.Input_E(0).Substring(4)
            End Select
        End Try

    End Function

    ''' <summary>
    ''' Formats Sec × multiple as a duration, dropping zero parts below a day. Examples: 45 gives
    ''' 45s, 125 gives 2min 5s, 3600 gives 1h, 3605 gives 1h 5s, and 3725 gives 1h 2min 5s. A
    ''' fractional total keeps its fraction in the seconds, so multiple 0.1 with 125 gives 12.5s.
    ''' </summary>
    Public Function DisTime(ByVal Sec As UInt32, Optional ByVal multiple As Decimal = 1) As String
        Dim total As Decimal = multiple * Sec
        If total < 60 Then
            Return total & "s"
        ElseIf total < 3600 Then
            If total Mod 60 = 0 Then
                Return Convert.ToInt64(Int(total)) \ 60 & "min "
            Else
                Return Convert.ToInt64(Int(total)) \ 60 & "min " & total Mod 60 & "s"
            End If
        ElseIf total < 86400 Then
            If (Convert.ToInt64(Int(total Mod 3600))) \ 60 = 0 Then
                If (total Mod 3600) Mod 60 = 0 Then
                    Return Convert.ToInt64(Int(total)) \ 3600 & "h "
                Else
                    Return Convert.ToInt64(Int(total)) \ 3600 & "h " & (total Mod 3600) Mod 60 & "s"
                End If
            Else
                If (total Mod 3600) Mod 60 = 0 Then
                    Return Convert.ToInt64(Int(total)) \ 3600 & "h " & (Convert.ToInt64(Int(total Mod 3600))) \ 60 & "min "
                Else
                    Return Convert.ToInt64(Int(total)) \ 3600 & "h " & (Convert.ToInt64(Int(total Mod 3600))) \ 60 & "min " & (total Mod 3600) Mod 60 & "s"
                End If
            End If
        Else
            ' From one day on, every part is printed: 86400 gives 1d 0h 0min 0s, and 90061 gives
            ' 1d 1h 1min 1s.
            Return Convert.ToInt64(Int(total)) \ 86400 & "d " & ((Convert.ToInt64(Int((total Mod 86400)))) \ 3600) & "h " & (Convert.ToInt64(Int(((total Mod 86400) Mod 3600)))) \ 60 & "min " & ((total Mod 86400) Mod 3600) Mod 60 & "s"
        End If
    End Function

    ''' <summary>
    ''' Applies the language to the form and then to each of its MDI children. Any failure is
    ''' rethrown to the caller.
    ''' </summary>
    Public Sub changeLanguage(ByVal languageName As String, ByVal frm As Form)
        Dim f As Form
        Try
            LanguageHelper.SetLanguage(languageName, frm)
            '处理子窗体
            For Each f In frm.MdiChildren
                LanguageHelper.SetLanguage(languageName, f)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Copies the saved settings into InitValue and fills empty model, language, link and update
    ''' values with defaults (language "0", link "USB", update "0"). It also loads the three
    ''' operator passwords into OperatePW.
    ''' </summary>
    Public Sub ReadInitValue() '共用读取
        InitValue(0) = My.Settings.ModName '型号
        InitValue(1) = My.Settings.Languange '语言
        '----------------------------------
        InitValue(2) = My.Settings.COM '通讯口
        InitValue(3) = My.Settings.Technician1
        InitValue(4) = My.Settings.Technician2
        InitValue(5) = My.Settings.Engineer
        InitValue(6) = My.Settings.Update

        InitValue(0) = IIf(InitValue(0) = "", "HGM9210", InitValue(0))
        InitValue(1) = IIf(InitValue(1) = "", "0", InitValue(1))
        InitValue(2) = IIf(InitValue(2) = "", "USB", InitValue(2))
        InitValue(6) = IIf(InitValue(6) = "", "0", InitValue(6))

        OperatePW(0, 0) = InitValue(3)
        OperatePW(0, 1) = InitValue(4)
        OperatePW(1, 0) = InitValue(5)
        FrmMain.IpAddr1.IpAddress = IIf(My.Settings.IpAddress = "", "192.168.0.144", My.Settings.IpAddress)
        ' The model name is then fixed regardless of the saved setting. That name is in the list
        ' below, so SetCurrentControl runs on every call.
        InitValue(0) = "HMC9510"
        Select Case InitValue(0)
            Case "HGM9120", "HGM9210", "HGM9220", "HGM9310", "HGM9320", "HGM9310MPU(CAN)", "HGM9320MPU(CAN)", "HGM9410", "HGM9420", "HMC9510", "HGM9520", "HGM9560", "HGM9580", "HGM9610", "HGM9620", "HGM9530", "HGM9540"
                SetCurrentControl()
        End Select
    End Sub

    '存储语言、密码、型号设置
    Public Sub SaveConfig()
        ' Writes InitValue and the passwords back to My.Settings. The model name saved is a fixed
        ' string, not InitValue(0).
        InitValue(3) = OperatePW(0, 0)
        InitValue(4) = OperatePW(0, 1)
        InitValue(5) = OperatePW(1, 0)
        ' An empty update value is stored as 0.
        If InitValue(6) = "" Then
            InitValue(6) = 0
        End If
        My.Settings.ModName = "HMC9510"
        My.Settings.Languange = InitValue(1)
        My.Settings.COM = InitValue(2)

        My.Settings.Technician1 = InitValue(3)
        My.Settings.Technician2 = InitValue(4)
        My.Settings.Engineer = InitValue(5)
        My.Settings.Update = InitValue(6)

        My.Settings.IpAddress = FrmMain.IpAddr1.IpAddress

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Members take the values 0, 1 and 2 in declaration order.
    ''' </summary>
    Enum _QXLX
        读配置
        写配置
        控制
    End Enum

    ''' <summary>
    ''' Builds the 22-byte menu text for one string. Each character is appended to MenuString as
    ''' hex, either its single-byte code or a 16-bit glyph index, and characters with no glyph yet
    ''' are added to the download list. The new method registers them in ZK_Info; the old one uses
    ''' OtherStrWord, or LabelStrWord when LabelStr is True. MenuString grows only when LabelStr is
    ''' False.
    ''' </summary>
    Public Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        Dim Char1 As String
        Dim charIndex As Integer = 1
        Dim usedBytes As Integer = 0  '计算个数  新旧芯片总共22字节   旧得22字节  新得13个汉字
        Dim pos As Integer
        If WorkMain.PD_ZK_NewMethod() Then
            ' pos and usedBytes both count bytes: a wide character advances pos one extra step and
            ' usedBytes by two. Past the end of the string, the text is padded with spaces until
            ' 22 bytes are used.
            pos = 1
            Do
                If Len(DataGridstr) < charIndex Then
                    Char1 = " "
                Else
                    Char1 = Mid(DataGridstr, charIndex, 1)
                    charIndex = charIndex + 1
                End If
                If usedBytes >= 22 Then
                    Exit Do
                End If
                If Asc(Char1) < 0 Or AscW(Char1) >= 128 Then
                    ' Non-ASCII characters below &HF0, and those whose ANSI code is &H80, count as
                    ' one byte like ASCII. Only code points from &HF0 up take the two-byte glyph
                    ' path.
                    If Asc(Char1) = &H80 Or AscW(Char1) < &HF0 Then '繁体含有半个汉字&H80  
                        usedBytes = usedBytes + 1
                    Else
                        pos += 1
                        '添加控制不换行的符号  20130713
                        If usedBytes = 21 Then '最后字节为空时 直接给汉字
                            Char1 = " "
                            usedBytes += 1
                        Else
                            usedBytes = usedBytes + 2 '每个汉字2字节
                            If InStr(ZK_Info.FixZk_Str, Char1) = 0 And InStr(ZK_Info.NewZK_Str, Char1) = 0 Then
                                ZK_Info.NewZK_Str &= Char1 ' 先存储新汉字的个数
                                ' The code point is written as exactly four hex digits: adding
                                ' 65536 forces five digits and Mid drops the leading 1. So &H4E2D
                                ' gives 4E2D and &H00F5 gives 00F5.
                                ZK_Info.NewZK_Unicode &= Mid(Hex(AscW(Char1) + 65536), 2, 4)
                                ByteNum &= Char1
                                ZK_Num_OHZ += 1
                                Wi += 1
                            End If
                            WriteChinese = True  '有字符或者英文字符
                        End If
                    End If
                Else
                    usedBytes = usedBytes + 1
                End If
                '移位的功能在if的前面
                If LabelStr = False Then
                    If InStr(ZK_Info.FixZk_Str, Char1) > 0 Then
                        ' Glyph indexes start at 64000 (&HFA00) for the fixed set and at &HF000
                        ' for new glyphs. Example: the third fixed character gives Hex(64002) =
                        ' FA02, the first new one gives F000, and A gives 41.
                        MenuString &= Hex(InStr(ZK_Info.FixZk_Str, Char1) + 64000 - 1)
                    ElseIf InStr(ZK_Info.NewZK_Str, Char1) > 0 Then
                        MenuString &= Hex(InStr(ZK_Info.NewZK_Str, Char1) + &HF000 - 1)
                    Else
                        MenuString &= Hex(Asc(Char1))
                    End If
                End If
                pos += 1
            Loop Until pos > 22
        Else
            Dim oldPos As Integer = 1
            Do
                If Len(DataGridstr) < charIndex Then
                    Char1 = " "
                Else
                    Char1 = Mid(DataGridstr, charIndex, 1)
                    charIndex = charIndex + 1
                End If
                If usedBytes >= 22 Then
                    Exit Do
                End If
                If Asc(Char1) < 0 Or AscW(Char1) >= 128 Then
                    ' The old method uses &HF7 instead of &HF0 as the start of two-byte
                    ' characters.
                    If Asc(Char1) = &H80 Or AscW(Char1) < &HF7 Then '繁体含有半个汉字&H80  
                        usedBytes = usedBytes + 1
                    Else
                        oldPos += 1
                        '添加控制不换行的符号  20130713
                        If usedBytes = 21 Then '最后字节为空时 直接给汉字
                            Char1 = " "
                            usedBytes += 1
                        Else
                            usedBytes = usedBytes + 2 '每个汉字2字节
                            If InStr(StrWord, Char1) = 0 And InStr(OtherStrWord, Char1) = 0 Then
                                If LabelStr = False Then
                                    OtherStrWord &= Char1 ' 先存储新汉字的个数
                                    OtherStrWordUcode &= Mid(Hex(AscW(Char1) + 65536), 2, 4)
                                    ByteNum &= Char1
                                    ZK_Num_OHZ += 1
                                    Wi += 1
                                Else
                                    ' A label character not yet in LabelStrWord is added to the
                                    ' label list once and counted in ZK_Num_Label.
                                    If InStr(LabelStrWord, Char1) = 0 Then
                                        LabelStrWord &= Char1
                                        LabelStrWordUcode = LabelStrWordUcode & Mid(Hex(AscW(Char1) + 65536), 2, 4)
                                        ByteNum &= Char1
                                        ZK_Num_Label += 1
                                        Wi += 1
                                    End If
                                End If
                            End If
                            WriteChinese = True  '有字符或者英文字符
                        End If
                    End If
                Else
                    usedBytes = usedBytes + 1
                End If
                '移位的功能在if的前面
                If LabelStr = False Then
                    If InStr(StrWord, Char1) > 0 Then
                        MenuString &= Hex(InStr(StrWord, Char1) + 64000 - 1)
                    ElseIf InStr(OtherStrWord, Char1) > 0 Then
                        ' Old-method new glyphs are numbered after the whole StrWord set. With
                        ' Len(StrWord) = 100, the second character of OtherStrWord gives 64101 =
                        ' &HFA65.
                        MenuString &= Hex(InStr(OtherStrWord, Char1) + 64000 + Len(StrWord) - 1)
                    Else
                        MenuString &= Hex(Asc(Char1))
                    End If
                End If
                oldPos += 1
            Loop Until oldPos > 22
        End If

    End Sub

    ''' <summary>
    ''' Cuts the Text of sender so it fits MaxByte bytes in the system default encoding, trying
    ''' prefix lengths from MaxByte / 2 up to MaxByte characters. Example with MaxByte 20: 30
    ''' characters of two bytes each are cut to 10, and 25 one-byte characters are cut to 20.
    ''' </summary>
    Public Sub ChkTxtMaxByte(ByVal sender As Object, Optional ByVal MaxByte As Integer = 20)
        Dim i, strByte As Integer
        With Text.Encoding.Default.GetBytes(sender.Text)
            If .Length > MaxByte Then     '如果字节数大于限制
                '将光标移到前一半字符;
                For i = Int(MaxByte / 2) To MaxByte
                    '利用GetBytes分割，并取长度;这个长度即字节数
                    strByte = System.Text.Encoding.Default.GetBytes(Left(sender.Text, i)).Length
                    If strByte = MaxByte Then   '如果刚好有限制的字节数
                        sender.Text = Left(sender.Text, i)
                        Exit Sub
                    ElseIf strByte > MaxByte Then '如果大于，则将最后一个文字去掉
                        ' A prefix that overshoots means its last character crosses the limit, so
                        ' one character fewer is kept. After a cut, Exit Sub skips the caret move
                        ' below.
                        sender.Text = Left(sender.Text, i - 1)
                        Exit Sub
                    End If
                Next
            End If
        End With
        ' When nothing is cut, the caret is put at the end of the text.
        sender.SelectionStart = sender.Text.Length
    End Sub
    Public Sub Mains_display_on()
        ' Adds the mains node and its five children at the top of the first tree branch, unless
        ' the first child already shows that node's text in one of the three languages. Each
        ' node's key is the simplified Chinese name whatever text is shown, so Mains_display_off
        ' can remove it by key.
        If FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Text = "市电设置" Or _
           FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Text = "市電設置" Or _
           FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Text = "Mains" Then

        Else
            If InitValue(1) = 0 Then
                FrmMain.TreeView1.Nodes.Item(0).Nodes.Insert(0, "市电设置", "市电设置")
                FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Nodes.Insert(0, "市电选项", "市电选项")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(1, "市电电压", "市电电压")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(2, "市电频率", "市电频率")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(3, "电流/功率", "电流/功率")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(4, "市电解列", "市电解列")
            ElseIf InitValue(1) = 2 Then
                FrmMain.TreeView1.Nodes.Item(0).Nodes.Insert(0, "市电设置", "市電設置")
                FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Nodes.Insert(0, "市电选项", "市電選項")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(1, "市电电压", "市電電壓")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(2, "市电频率", "市電頻率")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(3, "电流/功率", "電流/功率")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(4, "市电解列", "市電解列")
            Else
                FrmMain.TreeView1.Nodes.Item(0).Nodes.Insert(0, "市电设置", "Mains")
                FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Nodes.Insert(0, "市电选项", "Mains Options")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(1, "市电电压", "Mains Voltage")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(2, "市电频率", "Mains Frequency")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(3, "电流/功率", "Current/Power")
                FrmMain.TreeView1.Nodes.Item(0).Nodes(0).Nodes.Insert(4, "市电解列", "Mains Decoupling")
            End If

        End If
    End Sub
    Public Sub Mains_display_off()
        If FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Text = "市电设置" Or _
           FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Text = "市電設置" Or _
           FrmMain.TreeView1.Nodes.Item(0).Nodes.Item(0).Text = "Mains" Then
            ' Removal goes by key, which Mains_display_on sets to the same simplified Chinese text
            ' in every language.
            FrmMain.TreeView1.Nodes.Item(0).Nodes("市电设置").Remove()
        End If
    End Sub
    Public Sub Mains_display_on1()
        If InitValue(0) = "HMC9510" Or InitValue(0) = "HGM9530" Then
            ' For these two model names, the node is shown when any of seven configuration words,
            ' 15 apart from 514 to 604, equals 43 (1 + 2 + 8 + 32, bits 0, 1, 3 and 5). Otherwise
            ' it is hidden.
            If (IndataConfig(514) = 1 + 2 + 8 + 32) Or _
               (IndataConfig(529) = 1 + 2 + 8 + 32) Or _
               (IndataConfig(544) = 1 + 2 + 8 + 32) Or _
               (IndataConfig(559) = 1 + 2 + 8 + 32) Or _
               (IndataConfig(574) = 1 + 2 + 8 + 32) Or _
               (IndataConfig(589) = 1 + 2 + 8 + 32) Or _
               (IndataConfig(604) = 1 + 2 + 8 + 32) Then
                Mains_display_on()
            Else
                Mains_display_off()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the configuration controller for the model name in InitValue(0), or shows an error
    ''' for an unknown name, then calls PLC_Define.InitPLCAlarmStr.
    ''' </summary>
    Public Sub SetCurrentControl()
        Select Case InitValue(0)
            Case "HGM9210", "HGM9220", "HGM9310", "HGM9320", "HGM9410", "HGM9420"
                ConfigControl = New HGM94XX(InitValue(0))
            Case "HMC9510", "HGM9520"
                ConfigControl = New HGM95XX(InitValue(0))
            Case "HGM9610", "HGM9620"
                ConfigControl = New HGM96XX(InitValue(0))
            Case "HMC9560"
                ConfigControl = New HGM9560(InitValue(0))
            Case "HMC9580"
                ConfigControl = New HGM9580(InitValue(0))
            Case "HGM9310MPU(CAN)", "HGM9320MPU(CAN)"
                ConfigControl = New HGM93XXMPU(InitValue(0)) '20180818、添加
            Case "HGM9120"
                ConfigControl = New HGM91XX(InitValue(0))
            Case "HGM9530", "HGM9540"
                ConfigControl = New HGM9530_40(InitValue(0))
            Case Else
                MsgBox("InitValue(0) Error")
        End Select
        PLC_Define.InitPLCAlarmStr()
    End Sub

    Public Sub SetMonitoringControl()
        ' The monitoring controller is always built with the same fixed model name.
        MonitoringControl = New HGM95XX("HMC9510")
    End Sub

    ''' <summary>
    ''' Widens the drop-down list to its widest item, adding a scroll bar width when there are more
    ''' items than MaxDropDownItems. It never narrows the current width. An item that is not a
    ''' String, or a width too large for Int16, raises an exception, and the width found so far is
    ''' kept.
    ''' </summary>
    Public Sub SetCombobox_DroplistWidth(ByVal Com As ComboBox)
        Dim c, iWidth As Int16
        Dim scrollWidth As Int32
        iWidth = Com.DropDownWidth
        c = 0
        Dim itemFont As Font = Com.Font
        Dim g As Graphics = Com.CreateGraphics()
        scrollWidth = IIf(Com.Items.Count > Com.MaxDropDownItems, SystemInformation.VerticalScrollBarWidth, 0)
        Try
            For Each s As String In Com.Items

                If Not s Is Nothing Then
                    c = CInt(g.MeasureString(s.ToString.Trim(), itemFont).Width + scrollWidth)
                    If iWidth < c Then iWidth = c
                End If
            Next
            Com.DropDownWidth = iWidth
        Catch ex As Exception
            Com.DropDownWidth = iWidth
        End Try
        ' Releases the Graphics object from CreateGraphics.
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Rebuilds MonitoringControl when it is missing or when its ConName does not fit the model
    ''' code in RealTimeData(170). Codes 9311 and 9321 have their own expected names; other codes
    ''' are expected as HMC followed by the code.
    ''' </summary>
    Public Sub Check_MonitoringControl()
        If MonitoringControl Is Nothing Then
            MonitoringControl = New Controller()
            SetMonitoringControl()
        ElseIf RealTimeData(170) = 9311 Then
            If MonitoringControl.ConName <> "HGM9310" Then
                SetMonitoringControl()
            End If
        ElseIf RealTimeData(170) = 9321 Then
            If MonitoringControl.ConName <> "HGM9320MPU(CAN)" Then
                SetMonitoringControl()
            End If
        Else
            If MonitoringControl.ConName <> "HMC" & CStr(RealTimeData(170)) Then
                SetMonitoringControl()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Waits ms milliseconds (10,000 ticks each) while pumping messages, so UI events run during
    ''' the wait.
    ''' </summary>
    Public Sub DelayTime(ByVal ms As Long)
        Dim startTime As DateTime
        Dim current As DateTime
        startTime = System.DateTime.Now
        Do
            My.Application.DoEvents()
            current = System.DateTime.Now
        Loop While (current.Ticks - startTime.Ticks < ms * 10000)
    End Sub

    '读取模块型号之类的信息
    Public Function ReadMoudleInfo() As Boolean
        ' Reads 16 input registers from address 0 with function 4 and decodes them: words 0–9 hold
        ' the model name, words 10–14 the version text, and word 15 a variant number. Returns
        ' False with no link, on a failed read, or when ErrorFunNumFlag reports that function 4
        ' got no usable answer.
        NorleNix.Common.MainConnContrType = ""
        If NorleNix.Common.ComStyle = NorleNix.Common._ComType.NoCom Then
            NorleNix.Common.ComData_Err = True
            Return False
        End If
        If Not ReadWriteData(ModAddr, 4, 0, 16) Then
            Return False
        Else
            If ErrorFunNumFlag Then
                Return False
            End If
            Dim m As String = ""
            Dim i As Integer
            For i = 0 To 9
                ' Each word holds two characters, low byte first: &H4241 gives AB. Twenty
                ' characters are built and then trimmed.
                m = m & Chr(InData(i) And 255)
                m = m & Chr(InData(i) >> 8)   '高8位
            Next
            ' For several name families, the variant number picks between two display names, with
            ' 20 or 10 choosing the alternative.
            Dim variantValue As UInt16 = InData(15)

            m = Trim(m)
            NorleNix.Common.CurrentDiffName = m
            Select Case Trim(m)
                Case "HGM9500N"
                    If variantValue = 20 Then
                        CurrentMonitorModuleName = "HGM9520N"
                    Else
                        CurrentMonitorModuleName = "HGM9510N"
                    End If
                Case "HGM9400N"
                    If variantValue = 0 Then
                        CurrentMonitorModuleName = "HGM9420N/LT"
                    Else
                        CurrentMonitorModuleName = "HGM9410N/LT"
                    End If
                Case "HGM9530N/HMB9700", "HGM9530N"
                    CurrentMonitorModuleName = "HGM9530N/HMB9700"
                Case "HGM1791/HGM1791CAN", "HGM1791"
                    CurrentMonitorModuleName = "HGM1791/HGM1791CAN"
                Case "HPC9800"
                    CurrentMonitorModuleName = "HPC9800"
                Case "HGM7110N"
                    CurrentMonitorModuleName = "HGM7110N"
                Case "HGM7120N"
                    CurrentMonitorModuleName = "HGM7120N"
                Case "HGM6100N"
                    If variantValue = 10 Then
                        CurrentMonitorModuleName = "HGM6120N/NC"
                    Else
                        CurrentMonitorModuleName = "HGM6110N/NC"
                    End If
                Case "HGM6100CAN"
                    If variantValue = 10 Then
                        CurrentMonitorModuleName = "HGM6120CAN"
                    Else
                        CurrentMonitorModuleName = "HGM6110CAN"
                    End If
                Case "HGM6100N-4G"
                    If variantValue = 10 Then
                        CurrentMonitorModuleName = "HGM6120N/CAN-4G"
                    Else
                        CurrentMonitorModuleName = "HGM6110N/CAN-4G"
                    End If
                Case "HGM6100LT"
                    If variantValue = 10 Then
                        CurrentMonitorModuleName = "HGM6120LT"
                    Else
                        CurrentMonitorModuleName = "HGM6110LT"
                    End If
                Case "HGM6100Z"
                    If variantValue = 10 Then
                        CurrentMonitorModuleName = "HGM6120Z"
                    Else
                        CurrentMonitorModuleName = "HGM6110Z"
                    End If
                Case "HGM400N"
                    If variantValue = 20 Then
                        CurrentMonitorModuleName = "HGM420N"
                    Else
                        CurrentMonitorModuleName = "HGM410N"
                    End If
                Case "HGM1790N"
                    CurrentMonitorModuleName = "HGM1790N"
                Case "HGM1790CAN"
                    CurrentMonitorModuleName = "HGM1790CAN"
                Case "HGM4000N"
                    If variantValue = 20 Then
                        CurrentMonitorModuleName = "HGM4020N/NC/CAN"
                    Else
                        CurrentMonitorModuleName = "HGM4010N/NC/CAN"
                    End If
                Case "HGM4010N-DC"
                    CurrentMonitorModuleName = "HGM4010N-DC"
                Case "HGM4100LT"
                    CurrentMonitorModuleName = "HGM4100LT"
                Case "HGM4100Z"
                    CurrentMonitorModuleName = "HGM4100Z"
                Case "HGM7220S"
                    CurrentMonitorModuleName = "HGM7220S"
                Case "HGM7220N"
                    CurrentMonitorModuleName = "HGM7220N"
                    '20170107 锅炉板
                Case "HGM9500N-CHP"
                    If variantValue = 20 Then
                        CurrentMonitorModuleName = "HGM9520N-CHP"
                    Else
                        CurrentMonitorModuleName = "HGM9510N-CHP"
                    End If
                    '合闸模块
                Case "HGMS61"
                    CurrentMonitorModuleName = "HGMS61"
                    '20171109
                Case "HGMS61"
                    CurrentMonitorModuleName = "HGMS61"
                Case "HGMS62"
                    CurrentMonitorModuleName = "HGMS62"
                    '20171109
                Case "HGMS62"
                    CurrentMonitorModuleName = "HGMS62"
                    '20180111 EP4300
                Case "EP4300"
                    CurrentMonitorModuleName = "EP4300"
                Case "HES9570"
                    CurrentMonitorModuleName = "HES9570"
                Case "HMU8-9570"
                    CurrentMonitorModuleName = "HMU8-9570"
                Case "HGM8510-M", "HGM8510-D"
                    CurrentMonitorModuleName = Trim(m)
                    ' Only this name sets MainConnContrType; every other name leaves it as cleared
                    ' at the start.
                    If Trim(m) = "HGM8510-M" Then
                        NorleNix.Common.MainConnContrType = "HGM8510-M"
                    Else
                        NorleNix.Common.MainConnContrType = ""
                    End If
                Case "PCC95"
                    CurrentMonitorModuleName = "PCC95"
                Case Else
                    CurrentMonitorModuleName = m
            End Select

            ' Words 10 to 14 give the ten-character version text in the same byte order.
            m = ""
            For i = 10 To 14
                m = m & Chr(InData(i) And 255)
                m = m & Chr(InData(i) >> 8)   '高8位
            Next
            CurrentMonitorModuleVer = Trim(m)
            Return True
        End If
    End Function

    '读取模块型号之类的信息
    Public Function ReadMoudleInfoShow() As Boolean
        ' Performs the same identification read over the Show connection (ComStyleShow,
        ' ModAddrShow) using ReadWriteDataShow and InDataShow. It sets ShowConnContrType and
        ' CurrentDiffName but reads no version.
        If NorleNix.Common.ComStyleShow = NorleNix.Common._ComType.NoCom Then '未连接
            NorleNix.Common.ShowConnContrType = ""
            NorleNix.Common.ComDataShow_Err = True
            Return False
        End If
        If Not NorleNix.Mod_ReadWriteData.ReadWriteDataShow(NorleNix.Common.ModAddrShow, 4, 0, 16, Nothing, -1, -1) Then
            NorleNix.Common.ShowConnContrType = ""
            Return False
        Else
            Dim m As String = ""
            Dim i As Integer
            For i = 0 To 9
                m = m & Chr(NorleNix.Common.InDataShow(i) And 255)
                m = m & Chr(NorleNix.Common.InDataShow(i) >> 8)   '高8位
            Next
            Dim variantValue As UInt16 = NorleNix.Common.InDataShow(15)

            m = Trim(m)
            NorleNix.Common.CurrentDiffName = m
            Select Case Trim(m)
                Case "HGM8510-D"
                    NorleNix.Common.ShowConnContrType = "HGM8510-D"
                Case Else
                    NorleNix.Common.ShowConnContrType = m
            End Select
            Return True
        End If
    End Function

    '20201022 符合权限
    Public Function PDQX(ByVal QXLX As Byte) As Boolean
        ' Asks the cloud TCP client for the permission type QXLX by sending 254 and QXLX, then
        ' waits up to 5 s (50,000,000 ticks of 100 ns) for a reply starting with 254. Returns True
        ' only when the reply's second byte is 1; no client, no reply buffer or a timeout give
        ' False.
        PDQX = False
        '用于判断在云模式下是否具有权限写参数，读取实时状态不需要。读取参数，发状态命令之前判断权限，如果没有权限则不读取,授权分为读参数权限和写参数权限
        Dim WriteData(1) As Byte
        '只要验证账号密码的时候，就可以查询到
        WriteData(0) = 254
        WriteData(1) = QXLX
        If NorleNix.Common.TCPCloudClient Is Nothing Then Return False
        NorleNix.Common.TCPCloudClient.WriteAsyncData(WriteData)
        Dim TempTime As Long = Now.Ticks
        ' The reply buffer is checked for Nothing once, before the wait. The loop then reads
        ' ReadData(0) on each pass while pumping messages.
        If NorleNix.Common.TCPCloudClient.ReadData Is Nothing Then Return False
        While True
            '超时退出
            If NorleNix.Common.TCPCloudClient.ReadSuccess And NorleNix.Common.TCPCloudClient.ReadData(0) = 254 Then PDQX = True : Exit While
            If Now.Ticks - TempTime > 50000000 Then Exit While
            Application.DoEvents()
        End While
        If PDQX = False Then Return False
        If NorleNix.Common.TCPCloudClient.ReadData(1) = 1 Then Return True Else Return False

    End Function

    ''' <summary>
    ''' Registers the program as handler of a custom URL protocol under HKEY_CLASSES_ROOT. The
    ''' DefaultIcon and shell\open\command defaults point to this executable, and the command passes
    ''' the URL as "%1". Existing entries are corrected in place; if the root key or either subkey
    ''' is missing, the whole tree is written again. My.Settings.CloudSet is set only after that
    ''' succeeds.
    ''' </summary>
    Public Sub QueryRegistry(Optional ByVal TipError As Boolean = True)
        Try
            '得到本执行文件的路径
            Dim exePath As String = Diagnostics.Process.GetCurrentProcess.MainModule.FileName
            Dim subkey As Microsoft.Win32.RegistryKey
            subkey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6", True)
            '判断子项是否存在
            If Not subkey Is Nothing Then
                subkey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6\DefaultIcon", True)
                If subkey Is Nothing Then GoTo L1
                If subkey.GetValue("") <> exePath Then
                    subkey.SetValue("", exePath)
                End If
                subkey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6\shell\open\command", True)
                If subkey Is Nothing Then GoTo L1
                ' The command value is compared with, and written as, the quoted path followed by
                ' the quoted "%1" argument.
                If subkey.GetValue("") <> """" & exePath & """ ""%1""" Then
                    subkey.SetValue("", """" & exePath & """ ""%1""")
                End If
            Else
L1:             Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("CloudStartiGMP6\DefaultIcon")
                Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("CloudStartiGMP6\shell\open\command")
                Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6", True).SetValue("", "CloudStartiGMP6 Protocol")
                Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6", True).SetValue("URL Protocol", "")

                Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6\DefaultIcon", True).SetValue("", exePath)
                Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6\shell", True).SetValue("", "")
                Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6\shell\open", True).SetValue("", "")
                Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CloudStartiGMP6\shell\open\command", True).SetValue("", """" & exePath & """ ""%1""")
            End If

            '赋值
            My.Settings.CloudSet = True
            My.Settings.Save()
        Catch ex As Security.SecurityException
            ' Permission errors show the localized run-as-administrator hint. TipError False keeps
            ' all three handlers silent.
            If TipError Then MsgBox(Info(ParaSet.info_Text.没有权限_请以管理员身份运行), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
        Catch ex1 As Security.HostProtectionException
            If TipError Then MsgBox(Info(ParaSet.info_Text.没有权限_请以管理员身份运行), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
        Catch ex As Exception
            If TipError Then MsgBox(ex.Message)
        End Try
    End Sub

    '添加项到组合框
    Public Sub AddComboItem(ByRef Combo As ComboBox, ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String)
        ' The list is cleared first, then filled from the table chosen by
        ' NorleNix.Common.Language, which is separate from InitValue(1).
        Combo.Items.Clear() '20200616 统一清空
        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then
            Combo.Items.AddRange(Str_C)
        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.繁体中文 Then
            Combo.Items.AddRange(Str_TW)
        Else
            Combo.Items.AddRange(Str_E)
        End If
    End Sub

    '20211030 字库写入方法修改
    Public Function NewZK_Write() As Boolean
        ' Writes the new glyphs and their code map to the unit. It makes up to three tries at
        ' clearing and writing the flash glyphs, then, only if one succeeded, up to three tries at
        ' writing the code map. An empty ZK_Info.NewZK_Str returns True at once.
        ' WorkMain.ReadUnicode runs in Finally, so it follows every exit, including that early
        ' return and any exception.
        Try
            Dim WriteZkFlag As Boolean = False '20210831 写字库是间定时器写不成功的，必须重新开串口，因此定时器中会检测串口关闭情况，但由于定时器中字库指针已经到位，无法继续写完字库，所以需要分别发编写指令与写字库指令
            '不写新字库
            If Len(ZK_Info.NewZK_Str) = 0 Then Return True
            Dim i As Integer
            For i = 0 To 2
                ' A failed clear or write repeats the whole clear-and-write pair on the next pass.
                If HGM7200MainF.ClrFlashZK_New() = False Then Continue For
                If HGM7200MainF.WriteFlashZK_New() = False Then Continue For
                WriteZkFlag = True
                Exit For
            Next
            If WriteZkFlag Then
                WriteZkFlag = False
                For i = 0 To 2
                    If HGM7200MainF.WriteUcode_New() = False Then Continue For
                    WriteZkFlag = True
                    Exit For
                Next
                Return WriteZkFlag
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            '写map映射
            WorkMain.ReadUnicode()
        End Try
    End Function

    '返回1表示成功 0表示超时或者发送失败  2表示字库错误
    Public Function CheckZK() As Integer '检测字库与配置文件是否一致
        ' Verifies downloaded glyphs by reading them back with function &HB into readzkList and
        ' comparing the result with bzzkList, built from WriteWordAndStr.GetZiku. Returns 1 on a
        ' match, 0 when the read fails, and 2 when the lengths or any byte differ.
        readzkList.Clear() '每次进行校验时，清除上一次残存的值
        bzzkList.Clear()
        Dim i As Integer
        Dim glyphHex, lastFive As String
        Dim allHex As String = ""
        ' Fewer than five new glyphs are checked in full; otherwise only the last five are
        ' checked. The read length is in hex digits, 144 per glyph (72 bytes).
        If ZK_Info.NewZK_Num < 5 Then
            '小于5个字的时候直接操作
            For i = 1 To ZK_Info.NewZK_Num
                glyphHex = WriteWordAndStr.GetZiku(AscW(Mid(ZK_Info.NewZK_Str, i, 1)))
                allHex = allHex & glyphHex
            Next
            For i = 1 To Len(allHex) / 2
                ' Each pair of hex digits becomes one expected byte.
                bzzkList.Add(CByte("&H" & Mid(allHex, (i - 1) * 2 + 1, 2)))
            Next
            If Not ReadWriteZiKu(0, &HB, Mod_ComProtocol.HGM9500_Chinese_Addr, ZK_Info.NewZK_Num * 72 * 2) Then Return 0 '0410 20121010写得点阵一直不对
        Else
            lastFive = Right(ZK_Info.NewZK_Str, 5)
            For i = 1 To 5
                glyphHex = WriteWordAndStr.GetZiku(AscW(Mid(lastFive, i, 1)))
                allHex = allHex & glyphHex
            Next
            For i = 1 To Len(allHex) / 2
                bzzkList.Add(CByte("&H" & Mid(allHex, (i - 1) * 2 + 1, 2)))
            Next
            ' The last five glyphs start 72 bytes per earlier glyph after HGM9500_Chinese_Addr.
            ' Example: with 8 new glyphs the read starts at the base plus 216 and asks for 720
            ' digits, which is 360 bytes.
            If Not ReadWriteZiKu(0, &HB, (Mod_ComProtocol.HGM9500_Chinese_Addr + (ZK_Info.NewZK_Num - 5) * 72), 720) Then Return 0
        End If

        ' A read-back of a different length counts as a mismatch before any byte is compared.
        If readzkList.Count <> bzzkList.Count Then
            Return 2
        End If

        For i = 0 To bzzkList.Count - 1
            If bzzkList(i) <> readzkList(i) Then
                Return 2
            End If
        Next
        Return 1
    End Function

End Module
