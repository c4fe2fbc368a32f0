''' <summary>
''' Shared by the event, PLC, calibration and expansion-module pages: captions in the language of
''' InitValue(1), the event-log grid, and a two-column grid (name, value) that a page's timer
''' refreshes from the arrays the polling cycle fills.
''' </summary>
Module ValueList
    ''' <summary>
    ''' InitValue(1) "0" gives the Simplified text, "2" the Traditional one, anything else English.
    ''' </summary>
    Public Function Lang(Of T)(ByVal c As T, ByVal tw As T, ByVal e As T) As T
        If InitValue(1) = "0" Then Return c
        If InitValue(1) = "2" Then Return tw
        Return e
    End Function

    ''' <summary>
    ''' Rows of EventLog as stored (newest first) into g, one column each, up to the first row
    ''' without an event text. A 1 x 1 EventLog means the controller holds no events.
    ''' </summary>
    Public Sub ShowLog(ByVal g As DataGridView)
        g.Rows.Clear()
        If EventLog Is Nothing OrElse EventLog.Length = 1 Then Exit Sub
        For i As Integer = 0 To EventLog.GetUpperBound(0)
            If EventLog(i, 1) = "" Then Exit For
            Dim row(g.ColumnCount - 1) As Object
            For j As Integer = 0 To g.ColumnCount - 1
                row(j) = EventLog(i, j)
            Next
            g.Rows.Add(row)
        Next
    End Sub

    Public Function NewValueGrid() As DataGridView
        Dim g As New DataGridView With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        AddHandler g.HandleCreated, Sub()
                                        g.Columns(0).HeaderText = Lang("名称", "名稱", "Name")
                                        g.Columns(1).HeaderText = Lang("数值", "數值", "Value")
                                    End Sub
        Return g
    End Function

    ''' <summary>
    ''' Shows arr(from..last) (last -1: to the end) in rows n.. of g as "name(i)" and its value, and
    ''' returns the row after them. With reg >= 0 the values can be edited, row i standing for
    ''' register reg + i - from. The cell's Tag keeps the value last shown, so a value the user
    ''' changed is not overwritten until WriteJZ has handed it on.
    ''' </summary>
    Public Function ShowValues(ByVal g As DataGridView, ByVal n As Integer, ByVal name As String, ByVal arr As Array,
                               Optional ByVal reg As Integer = -1, Optional ByVal from As Integer = 0, Optional ByVal last As Integer = -1) As Integer
        If arr Is Nothing Then Return n
        If last < 0 Then last = arr.Length - 1
        If g.Rows.Count < n + last - from + 1 Then g.Rows.Add(n + last - from + 1 - g.Rows.Count)
        For i As Integer = from To last
            Dim r As DataGridViewRow = g.Rows(n), c As DataGridViewCell = r.Cells(1)
            If r.Cells(0).Value Is Nothing Then
                r.Cells(0).Value = name & "(" & i & ")"
                r.ReadOnly = reg < 0
                r.Cells(0).ReadOnly = True
                If reg >= 0 Then r.Tag = reg + i - from
            End If
            Dim v As String = CStr(arr.GetValue(i))
            If CStr(c.Value) = CStr(c.Tag) AndAlso v <> CStr(c.Tag) AndAlso Not c.IsInEditMode Then
                c.Value = v
                c.Tag = v
            End If
            n += 1
        Next
        Return n
    End Function

    ''' <summary>
    ''' Asks case 11 to write count words from register first of the slave: JZDataBuf gets the
    ''' values the user changed in g and 65535 (skipped) for every other word.
    ''' </summary>
    Public Sub WriteJZ(ByVal g As DataGridView, ByVal slave As Byte, ByVal first As Integer, ByVal count As Integer)
        g.EndEdit()
        ReDim JZDataBuf(count - 1)
        For i As Integer = 0 To count - 1
            JZDataBuf(i) = 65535
        Next
        For Each r As DataGridViewRow In g.Rows
            If r.Tag IsNot Nothing AndAlso CStr(r.Cells(1).Value) <> CStr(r.Cells(1).Tag) Then
                JZDataBuf(r.Tag - first) = CUInt(r.Cells(1).Value)
                r.Cells(1).Tag = r.Cells(1).Value
            End If
        Next
        ComCmd.WriteJZData = (CUInt(slave) << 16) Or CUInt(first)
    End Sub
End Module
