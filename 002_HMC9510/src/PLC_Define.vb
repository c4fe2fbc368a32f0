''' <summary>
''' Alarm names for the event log. GetActionName holds 856 names; the model's 480 alarm texts
''' (PLCAlarmStr) sit from &amp;H10 on, so EventLogName finds a shutdown code at &amp;H10 + code and a
''' trip-and-stop code (block 176-239) at &amp;HC0 + code. Every other slot, 800-855 included,
''' holds the reserved text, so no event name is empty.
''' </summary>
Module PLC_Define
    ''' <summary>
    ''' Rebuilds GetActionName in the language of InitValue(1). The flag is not needed here.
    ''' </summary>
    Public Sub AlarmName(ByVal Flag As Boolean)
        ReDim GetActionName(855)
        Dim r As String = Lang("保留", "保留", "Reserved")
        For i As Integer = 0 To 855
            GetActionName(i) = r
        Next
        InitPLCAlarmStr()
    End Sub

    ''' <summary>
    ''' Copies the alarm texts of ConfigControl into GetActionName. Does nothing while
    ''' GetActionName is not built yet or ConfigControl has no texts (a bare Controller).
    ''' </summary>
    Public Sub InitPLCAlarmStr()
        Dim s() As String = Lang(ConfigControl.PLCAlarmStr_C, ConfigControl.PLCAlarmStr_TW, ConfigControl.PLCAlarmStr_E)
        If s Is Nothing OrElse GetActionName Is Nothing Then Exit Sub
        s.CopyTo(GetActionName, &H10)
    End Sub
End Module
