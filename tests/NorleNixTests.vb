Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports NorleNix

Public Class NorleNixTests
    <Fact>
    Public Sub CrcOfAKnownFrame()
        Ui.Run(Sub()
                   ' Both CRC bytes start at &HFF before the first byte of the frame is fed in.
                   Common.CRCH = &HFF : Common.CRCL = &HFF
                   For Each b As Byte In {0, 4, 0, 0, 0, &H10}
                       Common.Calc_CRC(b)
                   Next
                   ' The result is compared low byte first, the order used in a frame.
                   Assert.Equal(New Byte() {&HF0, &H17}, {Common.CRCL, Common.CRCH})
               End Sub)
    End Sub

    ''' <summary>Data bytes only; a late reply to the request before is dropped; the peer closing ends Connected.</summary>
    <Fact>
    Public Sub ModbusTcpTakesTheDataOfTheLatestReply()
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim c As New ModbusTCP("127.0.0.1", CType(l.LocalEndpoint, IPEndPoint).Port)
        c.Connect()
        Using peer = l.AcceptTcpClient(), s = peer.GetStream()
            Assert.True(SpinWait.SpinUntil(Function() c.Connected, 5000))
            ' The first request is kept unanswered so that it goes stale. Only bytes 2 onward are
            ' compared, because the transaction id in bytes 0–1 is chosen by the client. The rest
            ' reads: protocol 0, length 6, unit 1, function 3, address &H1F40 = 8000, count 2.
            Dim old = Ask(c, s, 8000, 2, 3)
            Assert.Equal(New Byte() {0, 0, 0, 6, 1, 3, &H1F, &H40, 0, 2}, old.Skip(2))
            Dim req = Ask(c, s, 8000, 2, 3)
            ' The stale request is answered first, with its own transaction id. After the 300 ms
            ' wait, ReadSuccess still being False shows that this reply was dropped.
            Answer(s, old, 3, 4, 9, 9, 9, 9)
            Thread.Sleep(300)
            Assert.False(c.ReadSuccess)
            Answer(s, req, 3, 4, &H25, &H26, 0, 88)
            Assert.True(SpinWait.SpinUntil(Function() c.ReadSuccess, 5000))
            ' ReadData holds only the four data bytes. The function code and the byte count 4 are
            ' not included.
            Assert.Equal(New Byte() {&H25, &H26, 0, 88}, c.ReadData)
        End Using
        ' Leaving the Using block closes the peer's socket, and the client must then report that
        ' it is no longer connected.
        Assert.True(SpinWait.SpinUntil(Function() Not c.Connected, 5000))
        l.Stop()
    End Sub

    ''' <summary>An exception to function 4 shows &amp;H84 in byte 1; to another function it gives no data.</summary>
    <Fact>
    Public Sub ModbusTcpExceptionReplies()
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim c As New ModbusTCP("127.0.0.1", CType(l.LocalEndpoint, IPEndPoint).Port)
        c.Connect()
        Using peer = l.AcceptTcpClient(), s = peer.GetStream()
            Assert.True(SpinWait.SpinUntil(Function() c.Connected, 5000))
            Answer(s, Ask(c, s, 0, 16, 4), &H84, 2)
            Assert.True(SpinWait.SpinUntil(Function() c.ReadSuccess, 5000))
            ' The exception reply keeps the unit id, the function &H84 and exception code 2.
            Assert.Equal(New Byte() {1, &H84, 2}, c.ReadData)
            Answer(s, Ask(c, s, 1400, 1, 3), &H83, 2)
            Assert.True(SpinWait.SpinUntil(Function() c.ReadSuccess, 5000))
            ' The same kind of exception to function 3 leaves ReadData empty.
            Assert.Empty(c.ReadData)
        End Using
        c.DisConnect()
        l.Stop()
    End Sub

    Private Shared Function Ask(c As ModbusTCP, s As NetworkStream, a As UInt16, n As UInt16, fn As Byte) As Byte()
        c.WriteAsyncData(a, n, fn, Nothing)
        ' Twelve bytes are read: 7 header bytes, the function, a 2-byte address and a 2-byte
        ' count. The loop is needed because Read can return fewer bytes than asked for.
        Dim req(11) As Byte, k = 0
        While k < 12
            k += s.Read(req, k, 12 - k)
        End While
        Return req
    End Function

    Private Shared Sub Answer(s As NetworkStream, req As Byte(), ParamArray pdu As Byte())
        ' The reply echoes the request's transaction id and unit id. Its length field counts the
        ' unit byte plus the PDU: for example, 3, 4, 9, 9, 9, 9 gives a length of 7.
        Dim r = New Byte() {req(0), req(1), 0, 0, 0, pdu.Length + 1, req(6)}.Concat(pdu).ToArray()
        s.Write(r, 0, r.Length)
    End Sub

    ''' <summary>Button1 and Button3 (their model names from the resx) choose into Choose61 and leave Cancel; Button2 returns No.</summary>
    <Fact>
    Public Sub FrmWarning1Buttons()
        Ui.Run(Sub()
                   Dim f As New FrmWarning1()
                   Assert.Equal({"HGM6100CAN", "HGM6100N"}, {"Button1", "Button3"}.Select(Function(n) f.Controls.Find(n, True)(0).Text))
                   ' Each call opens a new dialog, so Choose61 is the only state carried from one
                   ' press to the next.
                   Assert.Equal(DialogResult.Cancel, Choose("Button1"))
                   Assert.Equal(Common.ContrType.HGM6100CAN, Common.Cmd.Choose61)
                   Assert.Equal(DialogResult.Cancel, Choose("Button3"))
                   Assert.Equal(Common.ContrType.HGM6100N, Common.Cmd.Choose61)
                   Assert.Equal(DialogResult.No, Choose("Button2"))
                   ' Button2 leaves Choose61 as the earlier press set it.
                   Assert.Equal(Common.ContrType.HGM6100N, Common.Cmd.Choose61)
               End Sub)
    End Sub

    ''' <summary>The dialog shown modally, as its callers do, and the named button pressed.</summary>
    Private Shared Function Choose(button As String) As DialogResult
        Dim f As New FrmWarning1()
        ' The click is attached to Shown because ShowDialog blocks until the dialog closes, so the
        ' press has to happen inside the dialog's own modal loop.
        AddHandler f.Shown, Sub() CType(f.Controls.Find(button, True)(0), Button).PerformClick()
        Return f.ShowDialog()
    End Function

    <Fact>
    Public Sub SetLanguageFalseForAnUnknownCulture()
        Ui.Run(Sub() Assert.False(LanguageHelper.SetLanguage("xx-no-such-culture", New FrmWarning1())))
    End Sub
End Class
