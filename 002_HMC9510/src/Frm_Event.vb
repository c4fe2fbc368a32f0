''' <summary>
''' Event log page. Read and Clear only raise the requests; cases 8 and 9 of the polling cycle do
''' the work, and ReadEventlog calls ReadLog when the log has been read.
''' </summary>
Public Class Frm_Event
    Private Sub Frm_Event_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnRead.Text = Lang("读取", "讀取", "Read")
        BtnClear.Text = Lang("清除", "清除", "Clear")
        DataGridView1.Columns(0).HeaderText = Lang("事件类型", "事件類型", "Type")
        DataGridView1.Columns(1).HeaderText = Lang("事件", "事件", "Event")
        DataGridView1.Columns(2).HeaderText = Lang("日期", "日期", "Date")
        DataGridView1.Columns(3).HeaderText = Lang("时间", "時間", "Time")
        ' Mono sizes the columns to their headers only when asked; rows resize them again.
        DataGridView1.AutoResizeColumns()
    End Sub

    Private Sub BtnRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRead.Click
        ' With no events ReadLog is not called, so the old rows go first.
        DataGridView1.Rows.Clear()
        ComCmd.ReadEventLog = True
    End Sub

    Private Sub BtnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ComCmd.ClrEventLog = True
    End Sub

    Public Sub ReadLog()
        ShowLog(DataGridView1)
    End Sub
End Class
