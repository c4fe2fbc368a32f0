''' <summary>
''' Dialog for picking a controller model: Button1 and Button3 store a model string in Cmd.Choose61
''' and close, Button2 closes with DialogResult.No, and load-time captions follow Language.
''' </summary>
Public Class FrmWarning1

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only cancel sets DialogResult; the model choices are told apart through Cmd.Choose61.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cmd.Choose61 = "HGM6100CAN"
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Cmd.Choose61 = "HGM6100N"
        Me.Close()
    End Sub

    Private Sub FrmWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            Me.Text = "提示"
            Label1.Text = "请选择控制器型号"
            Button2.Text = "取消"
        ElseIf Language = _Language.繁体中文 Then
            Me.Text = "提示"
            Label1.Text = "請選擇控制器型號"
            Button2.Text = "取消"
        Else
            Me.Text = "Info"
            Label1.Text = "Please select the suitable model"
            Button2.Text = "Cancel"
        End If
    End Sub
End Class
