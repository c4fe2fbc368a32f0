Imports HMC9510

''' <summary>
''' The event log page reads the device's events and clears them with the password.
''' </summary>
Public Class EventTests
    ''' <summary>
    ''' Fetched on each call, from the form's default instance.
    ''' </summary>
    Private Shared Function Grid() As DataGridView
        Return HMC9510.My.MyProject.Forms.Frm_Event.DataGridView1
    End Function

    Private Shared Sub Click(b As Button, message As String)
        ' Cleared first so only a message from this click satisfies the wait.
        Ui.Messages.Clear()
        b.PerformClick()
        Assert.True(Ui.WaitFor(Function() Ui.Messages.Contains(message)))
    End Sub

    <Fact>
    Public Sub ReadShowsTheDeviceEventsNewestFirst()
        Ui.Run(Sub()
                   Prog.Start("TCP/IP")
                   Prog.Page("历史记录")
                   Dim p = HMC9510.My.MyProject.Forms.Frm_Event
                   Click(p.BtnRead, Info(info_Text.读历史记录成功))
                   Dim rows = Grid().Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
                   ' Cells are joined with |, and the event of the 16th comes before that of the
                   ' 15th, newest first.
                   Assert.Equal({"停机报警事件|超速报警停机|2021-07-16|08:05:10", "开停机事件|模块上电|2021-07-15|12:30:00"}, rows)
                   ' A device without events: the rows read before go.
                   Standin.Dev.Holding(10000) = 0
                   Click(p.BtnRead, Info(info_Text.读历史记录成功))
                   ' With register 10000 at 0, the Read leaves the grid empty rather than keeping
                   ' the earlier rows.
                   Assert.Equal(0, Grid().Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearNeedsThePasswordAndEmptiesDeviceLogAndGrid()
        Ui.Run(Sub()
                   Prog.Start("TCP/IP")
                   Prog.Page("历史记录")
                   Dim p = HMC9510.My.MyProject.Forms.Frm_Event
                   Click(p.BtnRead, Info(info_Text.读历史记录成功))
                   ' Password 0000 is refused: the clear flag drops, registers 10000 and 10001
                   ' keep 2 and 0, and the grid keeps its two rows.
                   OperatePower = 0 : Ui.Password = "0000"
                   p.BtnClear.PerformClick()
                   Assert.True(Ui.WaitFor(Function() Not ComCmd.ClrEventLog))
                   Assert.Equal(New UShort() {2, 0}, {Standin.Dev.Holding(10000), Standin.Dev.Holding(10001)})
                   Assert.Equal(2, Grid().Rows.Count)
                   Standin.Dev.Holding(10001) = 1
                   Ui.Password = "1111"
                   ' With 1111 the clear zeroes both registers, including the 1 just set in 10001,
                   ' and empties the grid.
                   Click(p.BtnClear, Info(info_Text.清除历史记录成功))
                   Assert.Equal(New UShort() {0, 0}, {Standin.Dev.Holding(10000), Standin.Dev.Holding(10001)})
                   Assert.Equal(0, Grid().Rows.Count)
               End Sub)
    End Sub
End Class
