''' <summary>
''' AIN24 module: while this page is fr and register 25 reads 2596 or 10788, case 2 reads the 27
''' values (0..26), the 31 coefficients (10000..10030) and 10 more (AIN24_15_19_Addr). Edited
''' coefficients go back via case 11 in one request spanning 10000 to the last of those.
''' </summary>
Public Class Frm_Calibrate_AIN24
    Inherits ValuePage

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim row As Integer = ShowValues(DataGridView1, 0, "AIN24_RValue", AIN24_RValue)
        row = ShowValues(DataGridView1, row, "AIN24_RXishu", AIN24_RXishu, 10000)
        ShowValues(DataGridView1, row, "AIN24_15_19", AIN24_15_19, AIN24_15_19_Addr)
    End Sub

    Private Sub BtnWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnWrite.Click
        WriteJZ(DataGridView1, ModAddr, 10000, AIN24_15_19_Addr - 10000 + 10)
    End Sub
End Class
