''' <summary>
''' IP address entry of FrmMain (IpAddr1). IpAddress is the dotted IPv4 text as typed.
''' </summary>
Public Class IpAddressBox
    Inherits UserControl

    Private TxtIp As New TextBox With {.Dock = DockStyle.Fill}

    Public Sub New()
        Controls.Add(TxtIp)
    End Sub

    Public Property IpAddress() As String
        Get
            Return TxtIp.Text.Trim()
        End Get
        Set(ByVal value As String)
            TxtIp.Text = value
        End Set
    End Property
End Class
