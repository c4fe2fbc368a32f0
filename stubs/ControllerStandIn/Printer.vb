' Printer stand-in: Mono's print preview asks CUPS for a default printer and its PPD before it draws a
' page ("No printers are installed." otherwise). This is the CUPS server it asks when CUPS_SERVER is
' 127.0.0.1:port: every IPP request gets one printer "stand-in" (hence also the default), and GET of
' its .ppd an A4 PPD. Nothing is printed.
Imports System.IO
Imports System.Net

Public Module Printer
    Public Function StartPrinter(port As Integer) As Running
        Dim h As New HttpListener
        h.Prefixes.Add("http://localhost:" & port & "/")
        h.Prefixes.Add("http://127.0.0.1:" & port & "/")
        h.Start()
        Dim t As New Threading.Thread(
            Sub()
                Try
                    Do
                        Dim c = h.GetContext(), m As New MemoryStream, r As Byte() = Text.Encoding.ASCII.GetBytes(Ppd)
                        c.Request.InputStream.CopyTo(m)
                        If c.Request.HttpMethod = "POST" Then
                            ' IPP 2.0 reply, status 0, the request's id; operation and printer groups.
                            Dim q = m.ToArray(), o As New List(Of Byte) From {2, 0, 0, 0, q(4), q(5), q(6), q(7), 1}
                            Attr(o, &H47, "attributes-charset", "utf-8")
                            Attr(o, &H48, "attributes-natural-language", "en")
                            o.Add(4)
                            Attr(o, &H42, "printer-name", "stand-in")
                            Attr(o, &H45, "printer-uri-supported", "ipp://127.0.0.1:" & port & "/printers/stand-in")
                            o.Add(3)
                            r = o.ToArray()
                            c.Response.ContentType = "application/ipp"
                        End If
                        c.Response.ContentLength64 = r.Length
                        c.Response.OutputStream.Write(r, 0, r.Length)
                        c.Response.Close()
                    Loop
                Catch
                End Try
            End Sub) With {.IsBackground = True}
        t.Start()
        Return New Running(Sub() h.Stop())
    End Function

    Private Sub Attr(o As List(Of Byte), tag As Byte, name As String, value As String)
        o.Add(tag)
        For Each s In {name, value}
            o.Add(0) : o.Add(s.Length) : o.AddRange(Text.Encoding.ASCII.GetBytes(s))
        Next
    End Sub

    Private ReadOnly Ppd As String = String.Join(vbLf, {
        "*PPD-Adobe: ""4.3""", "*FormatVersion: ""4.3""", "*FileVersion: ""1.0""", "*LanguageVersion: English",
        "*LanguageEncoding: ISOLatin1", "*PCFileName: ""STANDIN.PPD""", "*Manufacturer: ""None""", "*Product: ""(stand-in)""",
        "*ModelName: ""stand-in""", "*ShortNickName: ""stand-in""", "*NickName: ""stand-in""", "*PSVersion: ""(3010.000) 0""",
        "*OpenUI *PageSize: PickOne", "*DefaultPageSize: A4", "*PageSize A4/A4: ""<</PageSize[595 842]>>setpagedevice""",
        "*CloseUI: *PageSize", "*DefaultImageableArea: A4", "*ImageableArea A4/A4: ""18 36 577 806""",
        "*DefaultPaperDimension: A4", "*PaperDimension A4/A4: ""595 842""", ""})
End Module
