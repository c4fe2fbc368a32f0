' Device stand-in: command line and transports of the controller stand-in (Device.vb). Modbus TCP,
' Modbus RTU on a pseudo-terminal, RTU frames over a local socket for the USB stand-in, and the cloud
' relay (HTTP) with its permission channel - plain stand-ins for the controller and the cloud server.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' What a Start... function returns: Dispose stops that server.
Public Class Running
    Implements IDisposable
    Private ReadOnly StopIt As Action
    Public Sub New(s As Action)
        StopIt = s
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        StopIt()
    End Sub
End Class

Public Module Transports
    ' Options (any combination; a later repeat wins): --tcp PORT, --serial PTY, --usb PORT,
    ' --cloud PORT --perm PORT --id DEVICEID [--grant 0,1,2 | --grant none], --image FILE (repeatable,
    ' overlaid in order; default hmc9510.img beside the exe).
    Sub Main(args As String())
        Dim dev As New Device, a = args.ToList()
        Dim opt = Function(n As String) If(a.LastIndexOf(n) < 0, Nothing, a(a.LastIndexOf(n) + 1))
        For i = 0 To a.Count - 2
            If a(i) = "--image" Then dev.Load(a(i + 1))
        Next
        If Not a.Contains("--image") Then dev.Load("hmc9510.img")
        If opt("--tcp") IsNot Nothing Then StartTcp(dev, opt("--tcp"))
        If opt("--usb") IsNot Nothing Then StartUsb(dev, opt("--usb"))
        If opt("--serial") IsNot Nothing Then StartSerial(dev, opt("--serial"))
        If opt("--cloud") IsNot Nothing Then StartCloud(dev, opt("--cloud"), opt("--id"))
        If opt("--perm") IsNot Nothing Then StartPerm(opt("--perm"), opt("--id"), If(opt("--grant"), "0,1,2").Split(","c).Where(Function(x) IsNumeric(x)).Select(Function(x) CInt(x)).ToList())
        Console.WriteLine("stand-in ready: " & String.Join(" ", args)) : Console.Out.Flush()
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub Bg(work As Action)
        Dim t As New Thread(Sub()
                                Try
                                    work()
                                Catch
                                End Try
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Function ReadN(s As Stream, n As Integer) As Byte()
        Dim b(n - 1) As Byte, k = 0
        While k < n
            Dim r = s.Read(b, k, n - k)
            If r <= 0 Then Throw New EndOfStreamException()
            k += r
        End While
        Return b
    End Function

    ' TCP server on 127.0.0.1:port running serve for each client on its own thread.
    Private Function Listen(port As Integer, serve As Action(Of NetworkStream)) As Running
        Dim l As New TcpListener(IPAddress.Loopback, port), clients As New List(Of TcpClient)
        l.Start()
        Bg(Sub()
               Do
                   Dim c = l.AcceptTcpClient()
                   SyncLock clients : clients.Add(c) : End SyncLock
                   Bg(Sub()
                          Using c
                              serve(c.GetStream())
                          End Using
                      End Sub)
               Loop
           End Sub)
        Return New Running(Sub()
                               l.Stop()
                               SyncLock clients : clients.ForEach(Sub(c) c.Close()) : End SyncLock
                           End Sub)
    End Function

    ' Modbus TCP: MBAP header (transaction, protocol, length, unit id) + PDU; any unit id.
    Public Function StartTcp(dev As Device, port As Integer) As Running
        Return Listen(port, Sub(s)
                                Do
                                    Dim h = ReadN(s, 6), r = dev.Handle(Device.WithCrc(ReadN(s, h(4) * 256 + h(5))), "tcp")
                                    If r Is Nothing Then Continue Do
                                    Dim n = r.Length - 2, o = h.Take(4).Concat({CByte(n >> 8), CByte(n And 255)}).Concat(r.Take(n)).ToArray()
                                    s.Write(o, 0, o.Length)
                                Loop
                            End Sub)
    End Function

    ' USB stand-in link: [length hi][length lo][RTU frame] both ways.
    Public Function StartUsb(dev As Device, port As Integer) As Running
        Return Listen(port, Sub(s)
                                Do
                                    Dim h = ReadN(s, 2), r = dev.Handle(ReadN(s, h(0) * 256 + h(1)), "usb")
                                    If r Is Nothing Then Continue Do
                                    Dim o = {CByte(r.Length >> 8), CByte(r.Length And 255)}.Concat(r).ToArray()
                                    s.Write(o, 0, o.Length)
                                Loop
                            End Sub)
    End Function

    ' Modbus RTU on the device end of a pty pair; the frame length follows from the function code.
    Public Function StartSerial(dev As Device, path As String) As Running
        Dim s As New FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Bg(Sub()
               Dim buf As New List(Of Byte), b(255) As Byte
               Do
                   Dim k = s.Read(b, 0, b.Length)
                   If k <= 0 Then Exit Do
                   buf.AddRange(b.Take(k))
                   Do
                       Dim n = If(buf.Count < 2, 2, FrameLen(buf))
                       If n = 0 Then buf.RemoveAt(0) : Continue Do
                       If buf.Count < n Then Exit Do
                       Dim r = dev.Handle(buf.Take(n).ToArray(), "rtu")
                       buf.RemoveRange(0, n)
                       If r IsNot Nothing Then s.Write(r, 0, r.Length) : s.Flush()
                   Loop
               Loop
           End Sub)
        Return New Running(Sub() s.Close())
    End Function

    Private Function FrameLen(b As List(Of Byte)) As Integer
        Select Case b(1)
            Case 3, 4, 5, 6 : Return 8
            Case 9 : Return 10
            Case 11 : Return 9
            Case 10 : Return If(b.Count < 7, 7, 9 + b(6))
        End Select
        Return 0
    End Function

    ' Cloud relay: POST /relay?id=..&code=.. with the RTU request as body; 200 + RTU reply and
    ' header X-Code for the known device id, 404 for any other.
    Public Function StartCloud(dev As Device, port As Integer, id As String) As Running
        Dim h As New HttpListener
        h.Prefixes.Add("http://127.0.0.1:" & port & "/")
        h.Start()
        Bg(Sub()
               Do
                   Dim c = h.GetContext(), q = c.Request.QueryString, m As New MemoryStream
                   c.Request.InputStream.CopyTo(m)
                   Dim r = If(q("id") = id, dev.Handle(m.ToArray(), "cloud"), Nothing)
                   c.Response.StatusCode = If(q("id") = id, 200, 404)
                   c.Response.Headers("X-Code") = q("code")
                   If r IsNot Nothing Then c.Response.ContentType = "application/octet-stream" : c.Response.ContentLength64 = r.Length : c.Response.OutputStream.Write(r, 0, r.Length)
                   c.Response.Close()
               Loop
           End Sub)
        Return New Running(Sub() h.Stop())
    End Function

    ' Permission channel: hello = device id + LF, then each [254, type] is answered [254, 1] when
    ' the id is the known one and type is in grant (a list the caller may change), else [254, 0].
    Public Function StartPerm(port As Integer, id As String, grant As List(Of Integer)) As Running
        Return Listen(port, Sub(s)
                                Dim who As New List(Of Byte)
                                Do
                                    Dim b = s.ReadByte()
                                    If b < 0 OrElse b = 10 Then Exit Do
                                    who.Add(b)
                                Loop
                                Dim known = Text.Encoding.UTF8.GetString(who.ToArray()).Trim() = id
                                Do
                                    Dim r = ReadN(s, 2), ok = known AndAlso grant.Contains(r(1))
                                    Console.WriteLine("perm {0} type {1} -> {2}", Text.Encoding.UTF8.GetString(who.ToArray()).Trim(), r(1), If(ok, 1, 0)) : Console.Out.Flush()
                                    s.Write({254, If(ok, 1, 0)}, 0, 2)
                                Loop
                            End Sub)
    End Function
End Module
