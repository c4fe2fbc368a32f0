Imports HMC9510

''' <summary>
''' Read configuration, the Generator current page, Write with the password, Cancel.
''' </summary>
Public Class ConfigTests
    ''' <summary>
    ''' Registers 1400 and 1401 land in IndataConfig(125) and (126). Register 2500 decides the mains
    ''' node: with 0 it is absent, and with 43 it becomes the first child of the tree root.
    ''' </summary>
    <Fact>
    Public Sub ReadFillsTheTableShowsTheModuleAndTheMainsGroup()
        Ui.Run(Sub()
                   Dim f = Prog.Start("TCP/IP")
                   Standin.Dev.Holding(1400) = 300 : Standin.Dev.Holding(1401) = 250 : Standin.Dev.Holding(2500) = 0
                   Prog.Read()
                   Assert.Equal(New UShort() {300, 250}, {IndataConfig(125), IndataConfig(126)})
                   Assert.True(f.ToolStripLabel4.Visible)
                   Assert.Equal("当前模块：", f.ToolStripLabel4.Text)
                   Assert.Equal("HMC9510", f.ToolStripTextBox4.Text)
                   ' Nodes(key) returns Nothing when no child has that name.
                   Assert.Null(f.TreeView1.Nodes(0).Nodes("市电设置"))
                   Standin.Dev.Holding(2500) = 43
                   Prog.Read()
                   Assert.Equal("市电设置", f.TreeView1.Nodes(0).Nodes(0).Name)
               End Sub)
    End Sub

    <Fact>
    Public Sub PageEditWrittenWithThePasswordReachesTheDeviceAndSurvivesARead()
        Ui.Run(Sub()
                   Prog.Start("TCP/IP")
                   ' The page is opened before the Read so the read fills its controls.
                   Prog.Page("发电电流")
                   Dim p = HMC9510.My.MyProject.Forms.Frm_GensCurrent
                   Prog.Read()
                   Assert.Equal("500/5", p.Label17.Text)
                   Assert.Equal(500D, p.NumericUpDown2.Value)
                   p.NumericUpDown2.Value = 600
                   OperatePower = 0 : Ui.Password = "1111"
                   ' Of the configuration, only 1401 differs from the device, so it is the single
                   ' word written.
                   Assert.Equal({"1401=600"}, Prog.Writes(Sub() Prog.Write(Info(info_Text.模块配置写入完成))))
                   ' 700 is never written. The Read replacing it with 600 shows the device kept
                   ' the written value.
                   p.NumericUpDown2.Value = 700
                   Prog.Read()
                   Assert.Equal(600D, p.NumericUpDown2.Value)
               End Sub)
    End Sub

    ' Technician2's password is for the calibration only.
    <Fact>
    Public Sub WrongPasswordWritesNothing()
        Ui.Run(Sub()
                   Prog.Start("TCP/IP")
                   ' IndataConfig(126) is register 1401, as the first test shows. A refused
                   ' password sends no write, and the device keeps 500.
                   IndataConfig(126) = 700
                   OperatePower = 0 : Ui.Password = "2222"
                   Assert.Empty(Prog.Writes(Sub() Prog.Write(Info(info_Text.密码错误或无权操作))))
                   Assert.Equal(500US, Standin.Dev.Holding(1401))
               End Sub)
    End Sub

    ' A firmware date that is no real date drops the request without a message.
    <Fact>
    Public Sub ReadWithoutAFirmwareDateReadsNothing()
        Ui.Run(Sub()
                   Prog.Start("TCP/IP")
                   ' Waits for the start-up cycle to settle. Register 8173 feeds
                   ' RealTimeData(173), so clearing 8173 to 8175 empties the date the next cycle
                   ' reads.
                   Assert.True(Ui.WaitFor(Function() RealTimeData(173) = 2021 AndAlso Not ComCmd.RModeConfig))
                   Array.Clear(Standin.Dev.Holding, 8173, 3)
                   Assert.True(Ui.WaitFor(Function() RealTimeData(173) = 0))
                   Ui.Messages.Clear()
                   Dim log = Prog.Log(Sub()
                                          HMC9510.My.MyProject.Forms.FrmMain.MnuRead.PerformClick()
                                          Assert.True(Ui.WaitFor(Function() Not ComCmd.RConfig))
                                      End Sub)
                   ' With no fn3 read from register 1000 in the log, the configuration read never
                   ' went out.
                   Assert.DoesNotContain(log, Function(l) l.Contains(" fn3 1000/"))
                   Assert.Empty(Ui.Messages)
                   ' Reset brings the date back, and the wait keeps later tests from starting
                   ' without it.
                   Standin.Reset()
                   Assert.True(Ui.WaitFor(Function() RealTimeData(173) = 2021))
               End Sub)
    End Sub

    ' The first register's write fails; Retry, once the link is back, writes it again.
    <Fact>
    Public Sub RetryAfterAFailedFirstWriteWritesItAgain()
        Ui.Run(Sub()
                   Dim f = Prog.Start("TCP/IP")
                   ' With the main timer off, only WriteConfig uses the link; Finally turns the
                   ' timer back on.
                   f.TmrMain.Enabled = False
                   Try
                       ' ModConfig becomes a copy of the configuration so that word 0 is the one
                       ' difference. +1US throws OverflowException if ModConfig(0) is 65535.
                       IndataConfig.CopyTo(ModConfig, 0)
                       IndataConfig(0) = ModConfig(0) + 1US
                       CancelFlag = 1
                       ' Com_Err set makes the first attempt fail, and Retry clears it. The single
                       ' 1000= entry shows the failed attempt logged no write.
                       NorleNix.Common.Com_Err = True
                       Ui.Retry = Sub() NorleNix.Common.Com_Err = False
                       Assert.Equal({"1000=" & IndataConfig(0)}, Prog.Writes(Sub() Assert.True(WriteConfig())))
                   Finally
                       NorleNix.Common.Com_Err = False
                       f.TmrMain.Enabled = True
                   End Try
               End Sub)
    End Sub

    ' Cancel is clicked as soon as the device holds the first word; the write in flight then may
    ' still go, the last one not.
    <Fact>
    Public Sub CancelStopsARunningWrite()
        Ui.Run(Sub()
                   ' After a Read over USB, three words differ: 126, 129 and 960. The 1 ms timer
                   ' watches for 600 in 1401, the first of them, and clicks Cancel then.
                   Dim f = Prog.Start("USB")
                   Prog.Read()
                   IndataConfig(126) = 600 : IndataConfig(129) += 1 : IndataConfig(960) += 1
                   Dim t As New Timer With {.Interval = 1}
                   AddHandler t.Tick, Sub()
                                          If Standin.Dev.Holding(1401) <> 600 Then Exit Sub
                                          t.Stop()
                                          f.TLSBtnCancel.PerformClick()
                                      End Sub
                   t.Start()
                   OperatePower = 0 : Ui.Password = "1111"
                   ' A cancelled write ends with the write-failed message.
                   Prog.Write(Info(info_Text.写入数据失败))
                   ' Disposed so it can't fire in later tests.
                   t.Dispose()
                   Assert.Equal(600US, Standin.Dev.Holding(1401))
                   ' Register 1427, the last word, stays unwritten.
                   Assert.Equal(0US, Standin.Dev.Holding(1427))
                   Assert.False(f.TLSBtnCancel.Visible)
               End Sub)
    End Sub
End Class

''' <summary>
''' Steps the tests take as a user does: connect, open a page from the tree, Read, Write.
''' </summary>
Public Module Prog
    ''' <summary>Connected on the port, in Simplified Chinese, no page open, the device as its image.</summary>
    Public Function Start(port As String) As FrmMain
        Dim f = HMC9510.My.MyProject.Forms.FrmMain
        Assert.True(Standin.Connect(port))
        ' Page looks nodes up by their Chinese names, so the menu switches to Simplified Chinese
        ' unless InitValue(1) is already 0.
        If InitValue(1) <> "0" Then f.MnuLangC.PerformClick()
        If fr IsNot f Then fr.Close()
        ' Reset after connecting so each test starts with the device as its image.
        Standin.Reset()
        Return f
    End Function

    Public Sub Page(name As String)
        Dim t = HMC9510.My.MyProject.Forms.FrmMain.TreeView1
        ' Clearing first makes selecting the same node again a change, so the page opens even if
        ' it was the last one selected. An unknown name selects nothing.
        t.SelectedNode = Nothing
        t.SelectedNode = t.Nodes(0).Nodes(name)
    End Sub

    Public Sub Read()
        ' Cleared first so a completion message left from an earlier Read can't end the wait.
        Ui.Messages.Clear()
        HMC9510.My.MyProject.Forms.FrmMain.MnuRead.PerformClick()
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Contains(Info(info_Text.读取配置完成)) And Not ComCmd.RConfig, 120))
    End Sub

    Public Sub Write(message As String)
        Ui.Messages.Clear()
        HMC9510.My.MyProject.Forms.FrmMain.MnuWrite.PerformClick()
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Contains(message) And Not ComCmd.WConfig, 120))
    End Sub

    ''' <summary>The single-register writes ("register=value") the stand-in logs while body runs.</summary>
    Public Function Writes(body As System.Action) As String()
        ' A line ending " fn6 1401=600" gives "1401=600": 5 is the length of " fn6 ", and Trim
        ' drops the CR a CRLF line keeps after the split on LF.
        Return Log(body).Where(Function(l) l.Contains(" fn6 ")).Select(Function(l) l.Substring(l.IndexOf(" fn6 ") + 5).Trim()).ToArray()
    End Function

    ''' <summary>The lines the stand-in logs while body runs.</summary>
    Public Function Log(body As System.Action) As String()
        Dim old = Console.Out, lines As New IO.StringWriter()
        ' Synchronized so writes from more than one thread don't interleave; Finally restores the
        ' console even when body throws.
        Console.SetOut(IO.TextWriter.Synchronized(lines))
        Try
            body()
        Finally
            Console.SetOut(old)
        End Try
        ' The split leaves an empty last entry after the final newline.
        Return lines.ToString().Split(ChrW(10))
    End Function
End Module
