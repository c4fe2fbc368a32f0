''' <summary>
''' Menu texts (one per line) written to the controller by case 14, and the two font restores run
''' by case 2. Case 14 (or the string writer) enables Button2 again when it is done.
''' </summary>
Public Class Frm_Translate
    Private Sub Frm_Translate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button2.Text = Lang("写入", "寫入", "Write")
        BtnRestoreZK.Text = Lang("恢复语言包字库", "恢復語言包字庫", "Restore Language Font")
        BtnRestoreBZZK.Text = Lang("恢复标准字库", "恢復標準字庫", "Restore Standard Font")
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Enabled = False
        MenuString = ""
        For Each s As String In TextBox1.Lines
            WriteZiKu(s, False)
        Next
        ' WriteZiKu appends each character the font lacks to NewZK_Str, which otherwise holds the
        ' NewZK_Num glyphs read from the controller.
        ZK_Info.LangString_WriteZk = Len(ZK_Info.NewZK_Str) > ZK_Info.NewZK_Num
        ReturnFlag = True
        ComCmd.WriteLangString = True
    End Sub

    Private Sub BtnRestoreZK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRestoreZK.Click
        ZK_Info.Restore_ZK = True
    End Sub

    Private Sub BtnRestoreBZZK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRestoreBZZK.Click
        ZK_Info.Restore_BZZK = True
    End Sub
End Class
