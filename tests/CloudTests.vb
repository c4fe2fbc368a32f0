Imports HMC9510

Public Class CloudTests
    ''' <summary>The start's link argument with a device ID: Cloud, and the cycle reads the monitor block through Mod_HTTP and the relay.</summary>
    <Fact>
    Public Sub CloudArgumentRunsTheCycleThroughTheRelay()
        Ui.Run(Sub()
                   Dim f = ToCloud()
                   Assert.Equal(NorleNix.Common._ComType.Com_CLOUD, NorleNix.Common.ComStyle)
                   Assert.Equal("10001", NorleNix.Mod_HTTP.YunMaoID)
               End Sub)
    End Sub

    ''' <summary>PDQX: refused reads, writes and controls nothing; granted, the configuration is read.</summary>
    <Fact>
    Public Sub PermissionGatesReadWriteAndControl()
        Ui.Run(Sub()
                   Dim f = ToCloud()
                   Dim client = NorleNix.Common.TCPCloudClient
                   Try
                       ' Cloud chosen while no permission client exists yet: refused, without an error.
                       NorleNix.Common.TCPCloudClient = Nothing
                       f.MnuRead.PerformClick()
                       NorleNix.Common.TCPCloudClient = client
                       Assert.False(ComCmd.RConfig)
                       Standin.Grants.Clear()
                       Ui.Messages.Clear()
                       f.MnuRead.PerformClick()
                       f.MnuWrite.PerformClick()
                       f.NumCoil.Value = 3
                       f.BtnRemote.PerformClick()
                       Assert.False(ComCmd.RConfig Or ComCmd.WConfig)
                       Assert.Equal(0, ComCmd.RemoteControl)
                       Standin.Grants.Add(0)
                       f.MnuRead.PerformClick()
                       Assert.True(ComCmd.RConfig)
                       Assert.True(Ui.WaitFor(Function() Ui.Messages.Contains(Info(ParaSet.info_Text.读取配置完成)), 60))
                   Finally
                       NorleNix.Common.TCPCloudClient = client
                       Standin.Grants.Clear() : Standin.Grants.AddRange({0, 1, 2})
                   End Try
               End Sub)
    End Sub

    ''' <summary>The relay answers an unknown device ID without data: the read fails; the known ID reads.</summary>
    <Fact>
    Public Sub UnknownDeviceIdGetsNoData()
        Ui.Run(Sub()
                   Dim f = ToCloud()
                   f.TmrMain.Enabled = False
                   Try
                       NorleNix.Mod_HTTP.YunMaoID = "99999"
                       Assert.False(ReadWriteData(1, 3, JianKongAddr, 10, 0))
                       NorleNix.Mod_HTTP.YunMaoID = "10001"
                       Assert.True(ReadWriteData(1, 3, JianKongAddr, 10, 0))
                   Finally
                       NorleNix.Mod_HTTP.YunMaoID = "10001"
                       f.TmrMain.Enabled = True
                   End Try
               End Sub)
    End Sub

    ''' <summary>The start's link argument with an address: TCP/IP/ID connects to that MainIP, not to IpAddr1.</summary>
    <Fact>
    Public Sub AddressArgumentConnectsToMainIP()
        Ui.Run(Sub()
                   Assert.True(Standin.Connect("TCP/IP"))
                   Dim f = HMC9510.My.MyProject.Forms.FrmMain
                   NorleNix.Common.TCPClient.DisConnect()
                   NorleNix.Common.TCPClient = Nothing
                   f.IpAddr1.IpAddress = "127.0.0.2"
                   ReDim RealTimeData(265)
                   f.OpenLink("CloudStartiGMP6://127.0.0.1/")
                   Assert.Equal("TCP/IP/ID", InitValue(2))
                   Assert.True(Ui.WaitFor(Function() RealTimeData(170) = 9510))
                   f.IpAddr1.IpAddress = "127.0.0.1"
               End Sub)
    End Sub

    ''' <summary>The program as `./start cloud` starts it: the link argument, then the cycle's model code.</summary>
    Private Function ToCloud() As FrmMain
        Standin.Start()
        Dim f = HMC9510.My.MyProject.Forms.FrmMain
        If Not f.Visible Then f.Show()
        ReDim RealTimeData(265)
        f.OpenLink("CloudStartiGMP6:10001")
        Assert.True(Ui.WaitFor(Function() RealTimeData(170) = 9510 AndAlso Not ComCmd.ReadUcode))
        Return f
    End Function
End Class
