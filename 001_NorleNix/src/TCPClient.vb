Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Permission channel to the cloud (Common.TCPCloudClient), at CloudHost:CloudPermissionPort.
''' After the device id line, each request is sent raw and each answer is 2 bytes: [254, 1]
''' granted or [254, 0] refused.
''' </summary>
Public Class TCPClient
    Private Sock As Socket
    Public ReadSuccess As Boolean
    Public ReadData() As Byte

    ''' <summary>
    ''' Connects and sends the device id and LF. Returns False instead of throwing; a client that
    ''' is not connected has every request refused.
    ''' </summary>
    Public Function Connect(ByVal DeviceId As String) As Boolean
        Try
            Sock = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Sock.Connect(My.Settings.CloudHost, My.Settings.CloudPermissionPort)
            Sock.Send(System.Text.Encoding.UTF8.GetBytes(DeviceId & vbLf))
            Dim t As New Thread(AddressOf Receive)
            t.IsBackground = True
            t.Start(Sock)
            Return True
        Catch ex As Exception
            Sock = Nothing
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns without waiting. ReadData is {0, 0} until the answer replaces it, or Nothing when
    ''' the bytes could not be sent.
    ''' </summary>
    Public Sub WriteAsyncData(ByVal Data() As Byte)
        ReadSuccess = False
        ReadData = New Byte() {0, 0}
        Try
            Sock.Send(Data)
        Catch ex As Exception
            ReadData = Nothing
        End Try
    End Sub

    Private Sub Receive(ByVal s As Object)
        Dim so As Socket = s
        Try
            Do
                Dim buf(1) As Byte, n As Integer = 0
                While n < 2
                    Dim r As Integer = so.Receive(buf, n, 2 - n, SocketFlags.None)
                    If r = 0 Then Exit Do
                    n += r
                End While
                ReadData = buf
                ReadSuccess = True
            Loop
        Catch ex As Exception
        End Try
        so.Close()
    End Sub
End Class
