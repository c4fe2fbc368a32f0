Public Class SharedFun
    ''' <summary>
    ''' Joins two registers, high word first, as an unsigned 32-bit value.
    ''' </summary>
    Public Shared Function CU16toUInt32(ByVal H16 As UInt16, ByVal L16 As UInt16) As UInt32
        Return CUInt(H16) << 16 Or L16
    End Function

    ''' <summary>
    ''' Whether the configuration of the connected module may be read: the module name read on
    ''' connecting is known, the firmware version (word 171) is not 0 and year, month and day
    ''' (words 173 to 175) form a real date.
    ''' </summary>
    Public Shared Function PDVer_Date(ByVal ModName As String, ByVal Ver As UInt16, ByVal Year As UInt16, ByVal Month As UInt16, ByVal Day As UInt16) As Boolean
        Return ModName <> "" AndAlso Ver <> 0 AndAlso Year >= 1 AndAlso Year <= 9999 AndAlso Month >= 1 AndAlso Month <= 12 _
            AndAlso Day >= 1 AndAlso Day <= Date.DaysInMonth(Year, Month)
    End Function
End Class
