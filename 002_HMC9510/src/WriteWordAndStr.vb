''' <summary>
''' Glyphs for the controller's font area (new font method): 24 x 24 dots, 1 bit a dot.
''' </summary>
Module WriteWordAndStr
    Private ZkFont As New Font(FontFamily.GenericSansSerif, 22, GraphicsUnit.Pixel)
    ''' <summary>
    ''' Vertical drawing offset that centres the ideograph 国 in the 24 rows; every character uses
    ''' it, so all share one baseline.
    ''' </summary>
    Private ZkDy As Integer = CellOffset()

    ''' <summary>
    ''' Draws the character with Unicode code "code" into a 24 x 24 cell and returns its 72 bytes
    ''' (row by row, 3 bytes a row, leftmost dot in the top bit) as 144 upper-case hex digits.
    ''' </summary>
    Public Function GetZiku(ByVal code As Integer) As String
        Dim s As New System.Text.StringBuilder(144)
        Using bmp As Bitmap = Draw(code, 24, ZkDy)
            For y As Integer = 0 To 23
                For b As Integer = 0 To 2
                    Dim v As Integer = 0
                    For x As Integer = 0 To 7
                        If Dark(bmp, b * 8 + x, y) Then v = v Or (&H80 >> x)
                    Next
                    s.Append(v.ToString("X2"))
                Next
            Next
        End Using
        Return s.ToString()
    End Function

    Private Function Draw(ByVal code As Integer, ByVal h As Integer, ByVal dy As Integer) As Bitmap
        Dim bmp As New Bitmap(24, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
            g.DrawString(ChrW(code), ZkFont, Brushes.Black, 0, dy, StringFormat.GenericTypographic)
        End Using
        Return bmp
    End Function

    Private Function Dark(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer) As Boolean
        Return bmp.GetPixel(x, y).GetBrightness() < 0.5
    End Function

    Private Function CellOffset() As Integer
        Dim top As Integer = -1, bottom As Integer = 0
        Using bmp As Bitmap = Draw(AscW("国"), 48, 0)
            For y As Integer = 0 To 47
                For x As Integer = 0 To 23
                    If Dark(bmp, x, y) Then
                        If top < 0 Then top = y
                        bottom = y
                    End If
                Next
            Next
        End Using
        If top < 0 Then Return 0
        Return (24 - (bottom - top + 1)) \ 2 - top
    End Function
End Module
