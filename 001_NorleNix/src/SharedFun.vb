Public Class SharedFun
    ''' <summary>
    ''' Joins two registers, high word first, as an unsigned 32-bit value.
    ''' </summary>
    Public Shared Function CU16toUInt32(ByVal H16 As UInt16, ByVal L16 As UInt16) As UInt32
        Return CUInt(H16) << 16 Or L16
    End Function

    ''' <summary>
    ''' Whether the configuration of the connected module may be read. It needs the module name
    ''' read on connecting; version and date (words 171 and 173 to 175) are not judged.
    ''' </summary>
    Public Shared Function PDVer_Date(ByVal ModName As String, ByVal Ver As UInt16, ByVal Year As UInt16, ByVal Month As UInt16, ByVal Day As UInt16) As Boolean
        Return ModName <> ""
    End Function
End Class
