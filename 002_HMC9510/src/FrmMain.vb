''' <summary>
''' Main window. TreeView1 opens one page at a time as a maximized MDI child; Define.fr is that page,
''' or this form while no page is open. TmrMain runs one step of HGM7200_Main per tick.
''' </summary>
Public Class FrmMain

    ''' <summary>
    ''' Tree pages: the key (node Name) is the Simplified Chinese text; then English, Traditional.
    ''' </summary>
    Private ReadOnly Pages(,) As String = {
        {"发电电流", "Generator Current", "發電電流"},
        {"历史记录", "Event Log", "歷史記錄"},
        {"历史记录(扩展)", "Event Log (Extended)", "歷史記錄(擴展)"},
        {"语言字符", "Language Strings", "語言字符"},
        {"PLC", "PLC", "PLC"},
        {"电压电流校准", "Voltage/Current Calibration", "電壓電流校準"},
        {"E01校准", "E01 Calibration", "E01校準"},
        {"AIN24校准", "AIN24 Calibration", "AIN24校準"},
        {"AIN24-S02校准", "AIN24-S02 Calibration", "AIN24-S02校準"},
        {"AIN24监视", "AIN24 Monitor", "AIN24監視"},
        {"AIN8监视", "AIN8 Monitor", "AIN8監視"}}
    Private ReadOnly Cultures() As String = {"zh-CN", "en", "zh-TW"}
    Private ReadOnly Links() As String = {"USB", "TCP/IP", "TCP/IP/ID", "Cloud"}
    Private Busy, ConnectAsked As Boolean

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ReadInitValue()
        NorleNix.Common.Language = InitValue(1)
        changeLanguage(Cultures(InitValue(1)), Me)
        CmbPort.Items.AddRange(Links)
        CmbPort.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        CmbPort.Text = InitValue(2)
        ShowLanguage()
        Works()
        fr = Me
        ' Under Mono, saving CloudSet alone writes the settings never assigned as empty values.
        If Not My.Settings.CloudSet Then SaveConfig() : QueryRegistry(False)
        For Each arg As String In My.Application.CommandLineArgs
            OpenLink(arg)
        Next
    End Sub

    ''' <summary>
    ''' Link argument: "CloudStartiGMP6:" and a device ID selects Cloud, and an IPv4 address selects
    ''' TCP/IP/ID; then connects. Other arguments are ignored.
    ''' </summary>
    Friend Sub OpenLink(ByVal arg As String)
        If Not arg.StartsWith("CloudStartiGMP6:", StringComparison.OrdinalIgnoreCase) Then Exit Sub
        Dim id As String = arg.Substring(16).Trim("/"c)
        If Net.IPAddress.TryParse(id, Nothing) AndAlso id.Split("."c).Length = 4 Then
            CmbPort.Text = "TCP/IP/ID"
            NorleNix.Common.MainIP = id
        Else
            CmbPort.Text = "Cloud"
            NorleNix.Mod_HTTP.YunMaoID = id
            NorleNix.Common.TCPCloudClient = New NorleNix.TCPClient()
            NorleNix.Common.TCPCloudClient.Connect(id)
        End If
        BtnConnect_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Texts of this form and the tree in the language of InitValue(1).
    ''' </summary>
    Private Sub ShowLanguage()
        MnuConfig.Text = Lang("配置", "配置", "Configuration")
        MnuRead.Text = Lang("读取配置", "讀取配置", "Read Configuration")
        MnuWrite.Text = Lang("写入配置", "寫入配置", "Write Configuration")
        MnuWritePicture.Text = Lang("写入图片", "寫入圖片", "Write Picture")
        MnuLanguage.Text = Lang("语言", "語言", "Language")
        LblPort.Text = Lang("端口", "端口", "Port")
        BtnConnect.Text = Lang("连接", "連接", "Connect")
        LblCoil.Text = Lang("遥控线圈", "遙控線圈", "Coil")
        BtnRemote.Text = Lang("发送", "發送", "Send")
        TreeView1.Nodes.Clear()
        Dim root As TreeNode = TreeView1.Nodes.Add(InitValue(0), InitValue(0))
        For i As Integer = 0 To Pages.GetLength(0) - 1
            root.Nodes.Add(Pages(i, 0), Pages(i, InitValue(1)))
        Next
        root.Expand()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As Object) Handles TreeView1.AfterSelect, TreeView1.NodeMouseClick
        Dim f As Form
        Select Case e.Node.Name
            Case "发电电流" : f = Frm_GensCurrent
            Case "历史记录" : f = Frm_Event
            Case "历史记录(扩展)" : f = Frm_Event_More
            Case "语言字符" : f = Frm_Translate
            Case "PLC" : f = Frm_PLC
            Case "电压电流校准" : f = Frm_Calibrate_VoltCurrent
            Case "E01校准" : f = Frm_Calibrate_E01
            Case "AIN24校准" : f = Frm_Calibrate_AIN24
            Case "AIN24-S02校准" : f = Frm_Calibrate_AIN24_S02
            Case "AIN24监视" : f = Frm_AIN24_Monitor
            Case "AIN8监视" : f = Frm_AIN8_Minitor
            Case Else : Exit Sub
        End Select
        If f Is fr Then Exit Sub
        ' One page at a time: the read and write requests sync only fr with IndataConfig.
        If fr IsNot Me Then fr.Close()
        f.MdiParent = Me
        f.Text = e.Node.Text
        f.WindowState = FormWindowState.Maximized
        AddHandler f.FormClosed, AddressOf Page_FormClosed
        f.Show()
        fr = f
    End Sub

    Private Sub Page_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        If fr Is sender Then fr = Me
    End Sub

    Private Sub TmrMain_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TmrMain.Tick
        ' A step pumps messages and shows dialogs, so ticks during a step are skipped.
        If Busy Then Exit Sub
        Busy = True
        Dim reading As Boolean = ComCmd.RConfig
        Try
            HGM7200_Main()
        Finally
            Busy = False
        End Try
        ' Mono disables the open forms while a dialog shows, and a page reloads on EnabledChanged
        ' while ReadWriteFlag is True; once the read is over, that would undo the user's edits.
        If reading And Not ComCmd.RConfig Then Mains_display_on1() : ReadWriteFlag = False
        If ConnectAsked Then BtnConnect_Click(Nothing, Nothing)
    End Sub

    Private Sub BtnConnect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnConnect.Click
        ' Pressed while a step waits for its reply: the step ends first, then the tick connects.
        ConnectAsked = Busy
        If Busy Then Exit Sub
        Busy = True
        InitValue(2) = CmbPort.Text
        NorleNix.Common.Com_Err = False
        ' A serial name reaches OpenCom's serial branch only while ComStyle is not NoCom.
        If Array.IndexOf(Links, InitValue(2)) < 0 Then NorleNix.Common.ComStyle = NorleNix.Common._ComType.Com_COM
        If OpenCom() Then
            ' A TCP link connects in the background; the module is asked once it has.
            Do While NorleNix.Common.TCPClient IsNot Nothing AndAlso NorleNix.Common.TCPClient.AsynConnecting
                Application.DoEvents()
            Loop
            ReadMoudleInfo()
            ' The cycle starts again at case 1, which reads the new link's fonts and module config.
            WorkNum = 0
        End If
        SaveConfig()
        Busy = False
    End Sub

    ''' <summary>
    ''' In Cloud mode a request first asks the cloud for the permission.
    ''' </summary>
    Private Function Allowed(ByVal permission As _QXLX) As Boolean
        Return InitValue(2) <> "Cloud" OrElse PDQX(permission)
    End Function

    Private Sub MnuRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuRead.Click
        If Allowed(_QXLX.读配置) Then ComCmd.RConfig = True
    End Sub

    Private Sub MnuWrite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuWrite.Click
        If Allowed(_QXLX.写配置) Then ComCmd.WConfig = True
    End Sub

    Private Sub BtnRemote_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRemote.Click
        ' Mono's NumericUpDown can keep the old Value while the box shows a typed number.
        Dim coil As Decimal
        If Decimal.TryParse(NumCoil.Text, coil) Then NumCoil.Value = Math.Max(NumCoil.Minimum, Math.Min(NumCoil.Maximum, coil))
        If Allowed(_QXLX.控制) Then ComCmd.RemoteControl = NumCoil.Value + 1
    End Sub

    Private Sub TLSBtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TLSBtnCancel.Click
        CancelFlag = 0
    End Sub

    ''' <summary>
    ''' The picture becomes PicData(row, byte): 272 rows of 480 pixels, 8 pixels a byte with the
    ''' leftmost in the high bit; a dark pixel is a set bit.
    ''' </summary>
    Private Sub MnuWritePicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuWritePicture.Click
        Dim dlg As New OpenFileDialog
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim bmp As New Bitmap(Image.FromFile(dlg.FileName), 480, 272)
        Array.Clear(PicData, 0, PicData.Length)
        For y As Integer = 0 To 271
            For x As Integer = 0 To 479
                If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then PicData(y, x \ 8) = PicData(y, x \ 8) Or (128 >> (x Mod 8))
            Next
        Next
        If Allowed(_QXLX.写配置) Then
            ComCmd.WritePicture = True
            ComCmd.WConfig = True
        End If
    End Sub

    Private Sub MnuLang_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuLangC.Click, MnuLangE.Click, MnuLangTW.Click
        ' Pages set their texts when they load, so the open page is closed and reopens in the new language.
        If fr IsNot Me Then fr.Close()
        InitValue(1) = sender.Tag
        AlarmName(False)
        NorleNix.Common.Language = InitValue(1)
        changeLanguage(Cultures(InitValue(1)), Me)
        SaveConfig()
        ShowLanguage()
        Mains_display_on1()
    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        SaveConfig()
        TmrMain.Enabled = False
        COM.Close()
        If NorleNix.Common.TCPClient IsNot Nothing Then NorleNix.Common.TCPClient.DisConnect()
    End Sub
End Class
