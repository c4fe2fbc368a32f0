Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Modbus TCP client. Each request carries a new transaction id in its MBAP header, and only the
''' reply with the latest id is taken. ReadData holds the data bytes of that reply only: the
''' register bytes for functions 3 and 4, the value written for 5 and 6. State is per instance,
''' because Common.TCPClient and Common.TCPClientShow are two independent links.
''' </summary>
Public Class ModbusTCP
    Private Const UnitId As Byte = 1
    Private Host As String
    Private Port As Integer
    Private Sock As Socket
    Private TransId As Integer
    Private ReadOnly Lock As New Object

    Public Connected As Boolean
    Public AsynConnecting As Boolean
    Public ReadSuccess As Boolean
    Public ReadData() As Byte

    ''' <summary>
    ''' Stores the endpoint only. Connect starts the connection.
    ''' </summary>
    Public Sub New(ByVal host As String, ByVal port As Integer)
        Me.Host = host
        Me.Port = port
    End Sub

    ''' <summary>
    ''' Returns at once. AsynConnecting stays True until the attempt ends, then Connected tells the
    ''' outcome. An attempt that has not succeeded after 5 s is given up.
    ''' </summary>
    Public Sub Connect()
        AsynConnecting = True
        Sock = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        Dim t As New Thread(AddressOf Run)
        t.IsBackground = True
        t.Start(Sock)
    End Sub

    ''' <summary>
    ''' Safe in every state and when called twice.
    ''' </summary>
    Public Sub DisConnect()
        Connected = False
        AsynConnecting = False
        If Sock IsNot Nothing Then Sock.Close()
    End Sub

    ''' <summary>
    ''' Sends one request and returns without waiting. ReadSuccess turns True when its reply is in
    ''' ReadData. Quantity is the register count for functions 3 and 4 and the value written for 5
    ''' and 6. Every caller passes Nothing as the last argument; it is not used.
    ''' </summary>
    Public Sub WriteAsyncData(ByVal StartAddr As UInt16, ByVal Quantity As UInt16, ByVal FunCode As Byte, ByVal Unused As Object)
        Dim frame(11) As Byte
        SyncLock Lock
            ReadSuccess = False
            ReadData = Nothing
            TransId = (TransId + 1) And &HFFFF
            frame(0) = TransId >> 8 : frame(1) = TransId And 255
        End SyncLock
        ' Protocol id 0, then the 6 bytes that follow: unit id and the 5-byte request.
        frame(5) = 6 : frame(6) = UnitId : frame(7) = FunCode
        frame(8) = StartAddr >> 8 : frame(9) = StartAddr And 255
        frame(10) = Quantity >> 8 : frame(11) = Quantity And 255
        Try
            Sock.Send(frame)
        Catch
            DisConnect()
            Throw
        End Try
    End Sub

    Private Sub Run(ByVal s As Object)
        Dim so As Socket = s
        Try
            Dim ar As IAsyncResult = so.BeginConnect(Host, Port, Nothing, Nothing)
            If Not ar.AsyncWaitHandle.WaitOne(5000) Then so.Close()
            so.EndConnect(ar)
            ' DisConnect during the attempt leaves AsynConnecting False: the link then stays closed.
            Connected = AsynConnecting
            AsynConnecting = False
            If Not Connected Then so.Close() : Exit Sub
            Dim head(6) As Byte
            Do
                ReadFull(so, head)
                ' The length field counts the unit id and the reply PDU.
                Dim pdu(CInt(head(4)) * 256 + head(5) - 2) As Byte
                ReadFull(so, pdu)
                Dim data() As Byte
                If (pdu(0) And &H80) <> 0 Then
                    ' An exception reply. Callers of function 4 look for &H84 in byte 1; for the
                    ' other functions an empty array fails the caller at once.
                    data = If(pdu(0) = &H84, New Byte() {head(6), pdu(0), pdu(1)}, New Byte() {})
                ElseIf pdu(0) = 3 Or pdu(0) = 4 Then
                    data = New Byte(pdu(1) - 1) {}
                    Array.Copy(pdu, 2, data, 0, data.Length)
                Else
                    data = New Byte() {pdu(3), pdu(4)}
                End If
                SyncLock Lock
                    If CInt(head(0)) * 256 + head(1) = TransId Then
                        ReadData = data
                        ReadSuccess = True
                    End If
                End SyncLock
            Loop
        Catch
            ' A refused or failed attempt, a closed peer or a malformed reply ends the link.
        End Try
        Connected = False
        AsynConnecting = False
        so.Close()
    End Sub

    Private Shared Sub ReadFull(ByVal so As Socket, ByVal buf() As Byte)
        Dim n As Integer = 0
        While n < buf.Length
            Dim r As Integer = so.Receive(buf, n, buf.Length - n, SocketFlags.None)
            If r = 0 Then Throw New SocketException(10054)
            n += r
        End While
    End Sub
End Class
