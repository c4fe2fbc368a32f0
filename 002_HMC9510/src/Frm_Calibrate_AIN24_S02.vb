''' <summary>
''' The same page as Frm_Calibrate_AIN24; case 2 treats both alike.
''' </summary>
Public Class Frm_Calibrate_AIN24_S02
End Class
