''' <summary>
''' The page of the expansion modules: a name/value grid that Timer1 refreshes while the page is
''' open, and BtnWrite for the pages that write coefficients back.
''' </summary>
Public Class ValuePage
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As New System.ComponentModel.Container
    Friend WithEvents Timer1 As New System.Windows.Forms.Timer(components) With {.Interval = 500}
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView = NewValueGrid()
    Friend WithEvents BtnWrite As New System.Windows.Forms.Button With {.Dock = System.Windows.Forms.DockStyle.Top}

    Public Sub New()
        Controls.Add(DataGridView1)
        Controls.Add(BtnWrite)
        ClientSize = New System.Drawing.Size(360, 520)
    End Sub

    Private Sub ValuePage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnWrite.Text = Lang("写入", "寫入", "Write")
        Timer1.Start()
    End Sub
End Class
