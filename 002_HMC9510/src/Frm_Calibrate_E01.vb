''' <summary>
''' E01 module: while this page is fr and register 0 reads 3585, case 2 reads the 9 measured values
''' (addr_Monitor_E01) and the 6 coefficients (Addr_JZE01); edited coefficients go back via case 11.
''' </summary>
Public Class Frm_Calibrate_E01
    Inherits ValuePage

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowValues(DataGridView1, ShowValues(DataGridView1, 0, "E01_RValue", E01_RValue), "E01_RXishu", E01_RXishu, Addr_JZE01)
    End Sub

    ' The same slave the cycle reads the coefficients from.
    Private Sub BtnWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnWrite.Click
        WriteJZ(DataGridView1, NorleNix.Common.ModAddr, Addr_JZE01, 6)
    End Sub
End Class
