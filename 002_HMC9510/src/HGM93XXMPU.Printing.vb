' Provides language-dependent labels and prints a configuration listing that is read line by line
' from a temp file in the startup folder. Define.InitValue(1) chooses the language: 0 and 2 select
' Chinese texts and any other value selects English. The three print handlers share the
' class-level fields streamToPrint, PageNum and printFont, and they must run in a fixed order.
' pd_BeginPrint opens the reader and resets the page count. pd_PrintPage then consumes lines until
' the stream ends, and pd_EndPrint closes the reader.
Partial Public Class HGM93XXMPU
    Inherits Controller

    ''' <summary>
    ''' A setting of 1 gives the "enable" word, and any other value, including 0, gives "disable".
    ''' Languages 0 and 2 both return the same Chinese pair.
    ''' </summary>
    Public Shared Function EnableLanguage(ByVal setting As UShort) As String

        If Define.InitValue(1) = 0 Then
            If setting = 1 Then
                Return "使能"
            Else
                Return "不使能"
            End If
        ElseIf Define.InitValue(1) = 2 Then
            If setting = 1 Then
                Return "使能"
            Else
                Return "不使能"
            End If
        Else
            If setting = 1 Then
                Return "Enable"
            Else
                Return "Disable"
            End If
        End If
    End Function

    ''' <summary>
    ''' Only the array for the current language is indexed, so only that array needs an element at
    ''' i. An index past its end throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function CH_EN_TW(ByVal i As UShort, ByVal CH() As String, ByVal En() As String, ByVal TW() As String) As String

        If Define.InitValue(1) = 0 Then
            Return CH(i)
        ElseIf Define.InitValue(1) = 2 Then
            Return TW(i)
        Else
            Return En(i)
        End If
    End Function

#Region "print"

    ''' <summary>
    ''' Each call prints one page with a title, a page number and up to lines text rows, split into
    ''' two columns.
    ''' </summary>
    Private Shared Sub pd_PrintPage(ByVal sender As Object, _
     ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim lines As Integer = 0
        Dim Xlocation As Single
        Dim yLocation As Single = 0
        Dim i As Integer = 0
        Dim Ydraw As Single
        Dim line As String
        ' The text block starts 50 units left of and above the margin rectangle, which widens the
        ' usable area.
        Xlocation = ev.MarginBounds.Left - 50
        Ydraw = ev.MarginBounds.Top - 50
        line = Nothing

        ' The row budget is twice the rows that fit in one column, plus 7 extra per column. For
        ' example, a margin height of 900 and a font height of 15 give 2 * (60 + 7) = 134 rows: 67
        ' in the left column and 67 in the right. Because lines is always even, lines / 2 is
        ' exact.
        lines = 2 * (CInt(ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)) + 7)

        ' PageNum counts pages within one print run and is shown in the header. It also picks the
        ' right-column offset below.
        PageNum += 1
        If Define.InitValue(1) = 0 Then
            ev.Graphics.DrawString(Define.ConfigControl.ConName & "模块配置清单", New Font("Arial", 14), System.Drawing.Brushes.Black, Xlocation, 10, New StringFormat())
            ev.Graphics.DrawString("第" & CStr(PageNum) & "页", New Font("Arial", 10), System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())
            ' Each pass consumes one line, so the reader's position carries over to the next page.
            ' A Nothing result means the file is exhausted.
            Do While i < lines
                line = streamToPrint.ReadLine()
                If line Is Nothing Then
                    Exit Do
                ElseIf i < (lines / 2) Then
                    yLocation = Ydraw + i * printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation, yLocation, New StringFormat())
                Else
                    ' The right column sits 400 units from the left edge on page 2 and 300 units
                    ' on every other page.
                    If PageNum = 2 Then
                        ' Subtracting lines / 2 restarts the row index at the top for the second
                        ' column.
                        yLocation = Ydraw + (i - lines / 2) * printFont.GetHeight(ev.Graphics)
                        ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation + 400, yLocation, New StringFormat())
                    Else
                        yLocation = Ydraw + (i - lines / 2) * printFont.GetHeight(ev.Graphics)
                        ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation + 300, yLocation, New StringFormat())
                    End If

                End If

                i = i + 1
            Loop
        ElseIf Define.InitValue(1) = 2 Then
            ev.Graphics.DrawString(Define.ConfigControl.ConName & "模塊配置清單", New Font("Arial", 14), System.Drawing.Brushes.Black, Xlocation, 10, New StringFormat())
            ev.Graphics.DrawString("第" & CStr(PageNum) & "頁", New Font("Arial", 10), System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())
            Do While i < lines
                line = streamToPrint.ReadLine()
                If line Is Nothing Then
                    Exit Do
                ElseIf i < (lines / 2) Then
                    yLocation = Ydraw + i * printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation, yLocation, New StringFormat())
                Else
                    If PageNum = 2 Then
                        yLocation = Ydraw + (i - lines / 2) * printFont.GetHeight(ev.Graphics)
                        ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation + 400, yLocation, New StringFormat())
                    Else
                        yLocation = Ydraw + (i - lines / 2) * printFont.GetHeight(ev.Graphics)
                        ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation + 300, yLocation, New StringFormat())
                    End If

                End If

                i = i + 1
            Loop
        Else
            ' Any other language value prints English headers with the same two-column layout.
            ev.Graphics.DrawString(Define.ConfigControl.ConName & " Configuration", New Font("Arial", 14), System.Drawing.Brushes.Black, Xlocation, 10, New StringFormat())
            ev.Graphics.DrawString("Page " & CStr(PageNum), New Font("Arial", 10), System.Drawing.Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat())

            Do While i < lines
                line = streamToPrint.ReadLine()
                If line Is Nothing Then
                    Exit Do
                ElseIf i < (lines / 2) Then
                    yLocation = Ydraw + i * printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation, yLocation, New StringFormat())
                Else
                    If PageNum = 2 Then
                        yLocation = Ydraw + (i - lines / 2) * printFont.GetHeight(ev.Graphics)
                        ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation + 400, yLocation, New StringFormat())
                    Else
                        yLocation = Ydraw + (i - lines / 2) * printFont.GetHeight(ev.Graphics)
                        ev.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, Xlocation + 300, yLocation, New StringFormat())
                    End If

                End If

                i = i + 1
            Loop
        End If

        ' Another page is requested only while unread text remains. When a page ends exactly at
        ' the end of the file, no blank page follows.
        If Not (streamToPrint.EndOfStream) Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
    End Sub

    Private Shared Sub pd_BeginPrint(ByVal sender As Object, _
       ByVal ev As System.Drawing.Printing.PrintEventArgs)

        ' Resetting the counter makes numbering start at 1 on each print or preview run.
        PageNum = 0

        If Define.InitValue(1) = 0 Then
            ' The encoding must match how the temp file was written: the system ANSI code page of
            ' Print for both Chinese languages, StreamReader's default UTF-8 for the ASCII English.
            streamToPrint = New System.IO.StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.Default)
        ElseIf Define.InitValue(1) = 2 Then
            streamToPrint = New System.IO.StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.Default)
        Else
            streamToPrint = New System.IO.StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm")
        End If
    End Sub

    Private Shared Sub pd_EndPrint(ByVal sender As Object, _
   ByVal ev As System.Drawing.Printing.PrintEventArgs)
        ' This closes the reader opened in pd_BeginPrint. The next run reopens the file, so no
        ' stale position is reused.
        streamToPrint.Close()

        ' The completion message appears only for output sent to a printer, not for a preview, and
        ' only when the job was not cancelled.
        If ev.PrintAction = Printing.PrintAction.PrintToPrinter Then
            If Not ev.Cancel Then
                MsgBox(Info(ParaSet.info_Text.打印完毕), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            End If
        End If
    End Sub
#End Region

End Class
