Imports ControllerStandIn
Imports HMC9510

''' <summary>
''' One controller stand-in for the whole run, on the links the program uses (Modbus TCP on 502, the
''' USB socket, the cloud relay and its permission channel, RTU on a socat pty pair), and the
''' program's main form started as its start does.
''' </summary>
Public Module Standin
    Public Dev As Device
    Public Grants As New List(Of Integer) From {0, 1, 2}
    Public ReadOnly SerialPath As String = "/tmp/hmc9510-test-pc-" & Process.GetCurrentProcess().Id
    Private Socat As Process

    Public Sub Start()
        If Dev IsNot Nothing Then Return
        Dev = New Device()
        Dev.Load("hmc9510.img")
        StartTcp(Dev, 502)
        StartUsb(Dev, 15020)
        StartCloud(Dev, 18080, "10001")
        StartPerm(18081, "10001", Grants)
        ' The shell ends socat when its input, held open by Socat, closes: when this run ends.
        Dim devPath = SerialPath.Replace("-pc-", "-dev-")
        Socat = Process.Start(New ProcessStartInfo("sh", "-c ""socat pty,raw,echo=0,link=" & SerialPath & " pty,raw,echo=0,link=" & devPath & " & read x; kill $!""") With
                              {.UseShellExecute = False, .RedirectStandardInput = True})
        Threading.Thread.Sleep(500)
        StartSerial(Dev, devPath)
    End Sub

    ''' <summary>The image again, as the stand-in starts with it.</summary>
    Public Sub Reset()
        Start()
        Array.Clear(Dev.Holding, 0, Dev.Holding.Length)
        Array.Clear(Dev.Coils, 0, Dev.Coils.Length)
        Dev.Flash.Clear()
        Dev.Load("hmc9510.img")
    End Sub

    ''' <summary>
    ''' The program started and connected to the stand-in on the given port choice, as a user
    ''' selects it and presses Connect; True once the cycle has read the model code.
    ''' </summary>
    Public Function Connect(port As String) As Boolean
        Start()
        Dim f = HMC9510.My.MyProject.Forms.FrmMain
        If Not f.Visible Then f.Show()
        f.CmbPort.Text = port
        f.IpAddr1.IpAddress = "127.0.0.1"
        ReDim RealTimeData(265)
        f.BtnConnect.PerformClick()
        Return Ui.WaitFor(Function() RealTimeData IsNot Nothing AndAlso RealTimeData(170) = 9510 AndAlso Not ComCmd.ReadUcode)
    End Function
End Module
