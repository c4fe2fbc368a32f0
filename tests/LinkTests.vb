Imports HMC9510

''' <summary>
''' Connect on FrmMain over each link, then the cycle reads the stand-in's model code and monitor
''' block (a word of the block is changed first, so the value must come over that link).
''' </summary>
Public Class LinkTests
    Private Shared Sub ReadsTheMonitorBlock(port As String, style As NorleNix.Common._ComType, mark As UShort)
        Ui.Run(Sub()
                   Standin.Start()
                   Standin.Dev.Holding(JianKongAddr + 100) = mark
                   Assert.True(Standin.Connect(port))
                   Assert.Equal(CByte(style), NorleNix.Common.ComStyle)
                   Assert.True(Ui.WaitFor(Function() RealTimeData(100) = mark))
                   Assert.Equal(88, RealTimeData(171))
               End Sub)
    End Sub

    <Fact>
    Public Sub OverTcp()
        ReadsTheMonitorBlock("TCP/IP", NorleNix.Common._ComType.Com_IP, 1)
    End Sub

    <Fact>
    Public Sub OverSerial()
        ReadsTheMonitorBlock(Standin.SerialPath, NorleNix.Common._ComType.Com_COM, 2)
    End Sub

    <Fact>
    Public Sub OverUsb()
        ReadsTheMonitorBlock("USB", NorleNix.Common._ComType.Com_USB, 3)
    End Sub

    ''' <summary>
    ''' Nothing listens at 127.0.0.2: ReadWriteData fails (ComData_Err) and the cycle goes back to
    ''' case 1 and reopens. A serial path that cannot be opened gives OpenCom's message and Com_Err.
    ''' </summary>
    <Fact>
    Public Sub RefusedLinks()
        Ui.Run(Sub()
                   Dim f = HMC9510.My.MyProject.Forms.FrmMain
                   If Not f.Visible Then f.Show()
                   ComCmd.RModeConfig = False
                   NorleNix.Common.ComData_Err = False
                   f.CmbPort.Text = "TCP/IP"
                   f.IpAddr1.IpAddress = "127.0.0.2"
                   f.BtnConnect.PerformClick()
                   Assert.True(NorleNix.Common.ComData_Err)
                   Assert.True(Ui.WaitFor(Function() ComCmd.RModeConfig, 10))
                   Ui.Messages.Clear()
                   f.CmbPort.Text = "/tmp/hmc9510-no-such-port"
                   f.BtnConnect.PerformClick()
                   Assert.True(NorleNix.Common.Com_Err)
                   Assert.NotEmpty(Ui.Messages)
               End Sub)
    End Sub
End Class
