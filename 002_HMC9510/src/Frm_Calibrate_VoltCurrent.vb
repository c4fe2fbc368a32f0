''' <summary>
''' The 57 calibration words at CompanyJZAddr: case 10 reads them into JZSJData while the page is
''' open and sets the radio buttons from word 0 (1 = user, 0 = internal); case 11 writes.
''' </summary>
Public Class Frm_Calibrate_VoltCurrent
    Inherits ValuePage
    Friend WithEvents RadioButton1 As New RadioButton With {.AutoSize = True}
    Friend WithEvents RadioButton2 As New RadioButton With {.AutoSize = True}

    Public Sub New()
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        panel.Controls.AddRange({RadioButton1, RadioButton2})
        Controls.Add(panel)
        ClientSize = New Size(420, 520)
    End Sub

    Private Sub Frm_Calibrate_VoltCurrent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioButton1.Text = Lang("用户修改选择", "用戶修改選擇", "User")
        RadioButton2.Text = Lang("内部修改选择", "內部修改選擇", "Internal")
        ComCmd.ReadJZData = True
    End Sub

    Private Sub Frm_Calibrate_VoltCurrent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadJZData = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowValues(DataGridView1, 0, "JZSJData", JZSJData, CompanyJZAddr)
    End Sub

    ' A choice made by the user is kept against the value read back until it has been written.
    Private Sub RadioButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click
        ControlTypeFlag = True
    End Sub

    ' Word 0 goes only when the user has chosen a radio button since the last write.
    Private Sub BtnWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnWrite.Click
        WriteJZ(DataGridView1, ModAddr, CompanyJZAddr, 57)
        If ControlTypeFlag Then JZDataBuf(0) = IIf(RadioButton1.Checked, 1, 0)
    End Sub
End Class
