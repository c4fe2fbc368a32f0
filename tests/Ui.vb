Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test body on one thread that pumps window messages, as the program's own thread does,
''' and answers the dialogs the program opens: message boxes are closed and their texts kept, the
''' password dialog gets Password typed in.
''' </summary>
Public Module Ui
    Private Context As SynchronizationContext
    Public Messages As New List(Of String)
    Public Password As String = ""
    ''' <summary>Run once when a box offers Retry, which is then pressed; Nothing closes the box.</summary>
    Public Retry As Action

    Public Sub Run(body As Action)
        If Context Is Nothing Then
            Dim ready As New ManualResetEventSlim()
            Dim t As New Thread(Sub()
                                    Dim c As New Control()
                                    Dim h = c.Handle
                                    Context = SynchronizationContext.Current
                                    Dim tm As New Windows.Forms.Timer With {.Interval = 50}
                                    AddHandler tm.Tick, AddressOf Answer
                                    tm.Start()
                                    ready.Set()
                                    Application.Run()
                                End Sub) With {.IsBackground = True}
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            ready.Wait()
        End If
        Dim err As Exception = Nothing, done As New ManualResetEventSlim()
        Context.Post(Sub() AtTop(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         err = ex
                                     Finally
                                         done.Set()
                                     End Try
                                 End Sub), Nothing)
        If Not done.Wait(TimeSpan.FromMinutes(4)) Then Throw New TimeoutException("test body did not finish")
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>
    ''' Runs work once the thread is not inside a step of the program's cycle: a step pumps messages
    ''' while it waits, and a body that waited in there would hold the cycle up (TmrMain skips ticks).
    ''' </summary>
    Private Sub AtTop(work As Action)
        If Not New Diagnostics.StackTrace().GetFrames().Any(Function(s) s.GetMethod()?.Name = "TmrMain_Tick") Then work() : Return
        Dim t As New Windows.Forms.Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               t.Dispose()
                               AtTop(work)
                           End Sub
        t.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                SyncLock Messages
                    Messages.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                End SyncLock
                Dim b = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = "Retry")
                If Retry IsNot Nothing AndAlso b IsNot Nothing Then
                    Retry()
                    Retry = Nothing
                    b.PerformClick()
                Else
                    f.Close()
                End If
            ElseIf f.GetType().Name = "InPW" AndAlso f.Visible Then
                f.Controls.OfType(Of TextBox)().Single().Text = Password
                CType(f.AcceptButton, Button).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Pumps messages until the condition holds; False after the time is up.</summary>
    Public Function WaitFor(cond As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim stopAt = DateTime.Now.AddSeconds(seconds)
        While DateTime.Now < stopAt
            If cond() Then Return True
            Application.DoEvents()
            Thread.Sleep(5)
        End While
        Return cond()
    End Function
End Module
