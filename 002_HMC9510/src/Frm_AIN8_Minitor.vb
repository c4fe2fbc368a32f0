''' <summary>
''' While this page is fr, case 2 reads the AIN8 values (31744..31751) into RealTimeData_AIN8 and
''' the module block from 32768 into ModConfig(2618..2977) on 9311/9321 or ModConfig(2978..3323) on
''' 9530/9540.
''' </summary>
Public Class Frm_AIN8_Minitor
    Inherits ValuePage

    Private Sub Frm_AIN8_Minitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnWrite.Visible = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowValues(DataGridView1, ShowValues(DataGridView1, 0, "RealTimeData_AIN8", RealTimeData_AIN8), "ModConfig", ModConfig, -1, 2618, 3323)
    End Sub
End Class
