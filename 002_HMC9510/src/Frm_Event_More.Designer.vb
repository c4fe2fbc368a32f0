<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Event_More
    Inherits Frm_Event

    Private Sub InitializeComponent()
        ' Columns 4-25 hold the words ReadEventlog_More stores with each event; the code gives
        ' them no captions, so they carry their column number.
        For i As Integer = 4 To 25
            Me.DataGridView1.Columns.Add(CStr(i), CStr(i))
        Next
    End Sub
End Class
