''' <summary>
''' Password dialog of the write requests. OK sets OperatePower from the password typed:
''' Technician1 (OperatePW(0,0)) 2 = configuration write, Technician2 (OperatePW(0,1)) 3 =
''' calibration write, Engineer (OperatePW(1,0)) 4 = both; an empty or unknown password 0.
''' Cancel leaves OperatePower as it is.
''' </summary>
Public Class InPW
    Inherits Form

    Private TxtPW As New TextBox With {.PasswordChar = "*"c, .Location = New Point(12, 12), .Width = 200}
    Private WithEvents BtnOK As New Button With {.Text = "OK", .Location = New Point(56, 44)}
    Private BtnCancel As New Button With {.Text = "Cancel", .Location = New Point(137, 44), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Controls.AddRange(New Control() {TxtPW, BtnOK, BtnCancel})
        ClientSize = New Size(224, 78)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        AcceptButton = BtnOK
        CancelButton = BtnCancel
    End Sub

    Private Sub InPW_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        Text = Lang("请输入密码", "請輸入密碼", "Password")
        TxtPW.Clear()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOK.Click
        Select Case TxtPW.Text
            Case ""
                OperatePower = 0
            Case OperatePW(1, 0)
                OperatePower = 4
            Case OperatePW(0, 0)
                OperatePower = 2
            Case OperatePW(0, 1)
                OperatePower = 3
            Case Else
                OperatePower = 0
        End Select
        DialogResult = DialogResult.OK
    End Sub
End Class
