Imports System.Net
Imports System.Threading

''' <summary>
''' Cloud link. Each request POSTs the RTU frame to http://CloudHost:CloudHttpPort/relay with the
''' device id (YunMaoID) and the code; the reply body is the device's RTU reply, its X-Code header
''' echoes the code, and 404 means the device id is unknown.
''' </summary>
Public Module Mod_HTTP
    Public Structure CloudReturn
        Public Retrun_SuccessFlag As Boolean
        Public ReadData_SuccessFlag As Boolean
        Public ReadDataBuf() As Byte
    End Structure

    Public Cloud_RetrunData As CloudReturn
    Public YunMaoID As String = ""
    ''' <summary>
    ''' Whole wait for one cloud reply, in milliseconds.
    ''' </summary>
    Public CloudRequstTimeOut As Integer = 5000
    Public ReadConfig_OK_Flag As Boolean
    Private LastCode As Byte

    ''' <summary>
    ''' Returns at once. The result is written into Cloud_RetrunData later, through the
    ''' SynchronizationContext of the calling thread (on the UI thread, inside a DoEvents): the
    ''' buffer first, then ReadData_SuccessFlag, then Retrun_SuccessFlag. A reply whose code is no
    ''' longer the latest is dropped, and so is a request the relay never answered.
    ''' </summary>
    Public Sub Request_CloudData(ByVal RtuFrame() As Byte, ByVal YzCode As Byte)
        Dim ctx As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext())
        Dim url As String = "http://" & My.Settings.CloudHost & ":" & My.Settings.CloudHttpPort & "/relay?id=" & Uri.EscapeDataString(YunMaoID) & "&code=" & YzCode
        LastCode = YzCode
        ThreadPool.QueueUserWorkItem(
            Sub()
                Dim data() As Byte = Nothing, code As Integer = YzCode
                Try
                    Using wc As New WebClient()
                        wc.Headers(HttpRequestHeader.ContentType) = "application/octet-stream"
                        Dim body() As Byte = wc.UploadData(url, "POST", RtuFrame)
                        code = Val(wc.ResponseHeaders("X-Code"))
                        data = body
                    End Using
                Catch ex As WebException When ex.Response IsNot Nothing
                    ' 404 or another status: the cloud answered, without device data.
                Catch ex As Exception
                    Exit Sub
                End Try
                ctx.Post(
                    Sub(state)
                        If code <> LastCode Then Exit Sub
                        Cloud_RetrunData.ReadDataBuf = data
                        Cloud_RetrunData.ReadData_SuccessFlag = data IsNot Nothing
                        Cloud_RetrunData.Retrun_SuccessFlag = True
                    End Sub, Nothing)
            End Sub)
    End Sub
End Module
