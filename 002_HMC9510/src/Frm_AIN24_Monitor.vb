''' <summary>
''' While this page is fr, case 2 reads registers 7000..7875 into ModConfig(1637..2512).
''' </summary>
Public Class Frm_AIN24_Monitor
    Inherits ValuePage

    Private Sub Frm_AIN24_Monitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnWrite.Visible = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowValues(DataGridView1, 0, "ModConfig", ModConfig, -1, 1637, 2512)
    End Sub
End Class
