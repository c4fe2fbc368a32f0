' Stands in for Windows HID access to the controller's USB port: each report is an RTU frame carried
' to the controller stand-in over a local TCP socket (HMC_USB_ADDR, default 127.0.0.1:15020), framed
' both ways as a 2-byte big-endian length followed by the frame.
Imports System.Net.Sockets

Module USB_HID
    Private Link As TcpClient
    Private Rx As New List(Of Byte)

    ' Sends one request; 0 = failure (the next call connects again).
    Public Function WriteReport(buf() As Byte) As Integer
        Try
            If Link Is Nothing Then
                Dim a = If(Environment.GetEnvironmentVariable("HMC_USB_ADDR"), "127.0.0.1:15020").Split(":"c)
                Link = New TcpClient(a(0), CInt(a(1)))
            End If
            Dim s = Link.GetStream(), junk(4095) As Byte
            While s.DataAvailable : s.Read(junk, 0, junk.Length) : End While
            Rx.Clear()
            s.Write({CByte(buf.Length >> 8), CByte(buf.Length And 255)}, 0, 2)
            s.Write(buf, 0, buf.Length)
            Return buf.Length
        Catch
            If Link IsNot Nothing Then Link.Close()
            Link = Nothing
            Return 0
        End Try
    End Function

    ' Non-blocking poll: True once a whole reply has arrived, copied into buf from index 0.
    Public Function ReadReport(buf() As Byte) As Boolean
        Try
            Dim s = Link.GetStream()
            While s.DataAvailable : Rx.Add(s.ReadByte()) : End While
            If Rx.Count < 2 OrElse Rx.Count < 2 + Rx(0) * 256 + Rx(1) Then Return False
            Dim n = Rx(0) * 256 + Rx(1)
            Rx.CopyTo(2, buf, 0, Math.Min(n, buf.Length))
            Rx.RemoveRange(0, 2 + n)
            Return True
        Catch
            Return False
        End Try
    End Function
End Module
