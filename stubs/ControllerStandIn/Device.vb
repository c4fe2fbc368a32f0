' Device stand-in: the HMC9510 genset controller reduced to a plain register store. It is not the
' controller's firmware: it keeps holding registers, input registers 0-15, coils and a sparse byte
' store (flash) and answers Modbus RTU frames with functions 3, 4, 5, 6 and the custom 9, 10, 11.
Imports System.IO

Public Class Device
    Public Holding(65535) As UShort
    Public Input(15) As UShort
    Public Coils(65535) As Boolean
    Public Flash As New Dictionary(Of UInteger, Byte)

    ' Image file: lines "<h|i|c|f> <first address> <value> <value> ..." for holding, input, coil and
    ' flash byte; numbers decimal or 0x hex; "v*n" repeats v n times; "#" starts a comment.
    ' Loading adds to what is there, so a second image overlays the first. A path not found as given
    ' is taken beside this assembly.
    Public Sub Load(path As String)
        If Not File.Exists(path) Then path = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Device).Assembly.Location), path)
        For Each line In File.ReadAllLines(path)
            Dim t = line.Split("#"c)(0).Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
            If t.Length < 2 Then Continue For
            Dim a = Num(t(1))
            For Each v In t.Skip(2)
                Dim p = v.Split("*"c)
                For k = 1 To If(p.Length > 1, Num(p(1)), 1)
                    Select Case t(0)
                        Case "h" : Holding(a) = Num(p(0))
                        Case "i" : Input(a) = Num(p(0))
                        Case "c" : Coils(a) = Num(p(0)) <> 0
                        Case "f" : Flash(a) = Num(p(0))
                    End Select
                    a += 1
                Next
            Next
        Next
    End Sub

    Private Shared Function Num(s As String) As Long
        Return If(s.StartsWith("0x"), Convert.ToInt64(s.Substring(2), 16), Long.Parse(s))
    End Function

    ' Modbus CRC-16 (init FFFF, poly A001) of the first n bytes.
    Public Shared Function Crc(b As IList(Of Byte), n As Integer) As Integer
        Dim c = &HFFFF
        For i = 0 To n - 1
            c = c Xor b(i)
            For j = 1 To 8
                c = If((c And 1) <> 0, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function

    Public Shared Function WithCrc(b As IEnumerable(Of Byte)) As Byte()
        Dim o = b.ToList(), c = Crc(o, o.Count)
        o.Add(c And 255) : o.Add(c >> 8)
        Return o.ToArray()
    End Function

    ' Byte addresses 20000..39999 are the registers 20000..29999, high byte first; others are flash.
    Private Function GetByte(a As UInteger) As Byte
        If a < 20000 OrElse a >= 40000 Then Return If(Flash.ContainsKey(a), Flash(a), &HFF)
        Dim w = Holding(20000 + (a - 20000) \ 2)
        Return If(a Mod 2 = 0, w >> 8, w And 255)
    End Function

    Private Sub SetByte(a As UInteger, v As Byte)
        If a < 20000 OrElse a >= 40000 Then Flash(a) = v : Return
        Dim r = 20000 + (a - 20000) \ 2
        Holding(r) = If(a Mod 2 = 0, (Holding(r) And &HFF) Or (CInt(v) << 8), (Holding(r) And &HFF00) Or v)
    End Sub

    ' One RTU request frame (CRC included) in, the reply frame out; Nothing when the frame is not
    ' valid (a device stays silent then). Prints one line per request, prefixed with via.
    Public Function Handle(req As Byte(), Optional via As String = "") As Byte()
        SyncLock Me
            If req.Length < 8 OrElse Crc(req, req.Length - 2) <> (req(req.Length - 2) Or CInt(req(req.Length - 1)) << 8) Then
                Say(via & " bad frame " & BitConverter.ToString(req))
                Return Nothing
            End If
            Dim fn = req(1), a = req(2) * 256 + req(3), q = req(4) * 256 + req(5)
            Dim o As New List(Of Byte) From {req(0), fn}
            Select Case fn
                Case 3, 4
                    Say(String.Format("{0} fn{1} {2}/{3}", via, fn, a, q))
                    Dim regs = If(fn = 3, Holding, Input)
                    If q > 125 OrElse a + q > regs.Length Then Return Ex(req, If(q > 125, 3, 2))
                    o.Add(q * 2)
                    For k = a To a + q - 1
                        o.Add(regs(k) >> 8) : o.Add(regs(k) And 255)
                    Next
                Case 5, 6
                    Say(String.Format("{0} fn{1} {2}={3}", via, fn, a, q))
                    If fn = 5 Then Coils(a) = (q = &HFF00) Else Holding(a) = q
                    o.AddRange(req.Skip(2).Take(4))
                Case 9, 10, 11
                    Dim fa As UInteger = (CUInt(a) << 16) Or q, n = req(6)
                    Say(String.Format("{0} fn{1} 0x{2:X}/{3}", via, fn, fa, If(fn = 9, req(7), n)))
                    If fn = 10 AndAlso req.Length < 9 + n Then Return Ex(req, 3)
                    o.AddRange(req.Skip(2).Take(4))
                    If fn = 11 Then
                        o.Add(n)
                        For k = 0 To n - 1 : o.Add(GetByte(fa + k)) : Next
                    Else
                        For k = 0 To If(fn = 10, n - 1, -1) : SetByte(fa + k, req(7 + k)) : Next
                        o.AddRange(New Byte() {2, &H55, &HAA})
                    End If
                Case Else
                    Say(String.Format("{0} fn{1} unsupported", via, fn))
                    Return Ex(req, 1)
            End Select
            Return WithCrc(o)
        End SyncLock
    End Function

    Private Shared Function Ex(req As Byte(), code As Byte) As Byte()
        Return WithCrc(New Byte() {req(0), req(1) Or &H80, code})
    End Function

    Private Shared Sub Say(s As String)
        Console.WriteLine(s) : Console.Out.Flush()
    End Sub
End Class
