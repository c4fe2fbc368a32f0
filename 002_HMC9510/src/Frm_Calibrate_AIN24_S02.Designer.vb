Partial Class Frm_Calibrate_AIN24_S02
    Inherits Frm_Calibrate_AIN24
End Class
