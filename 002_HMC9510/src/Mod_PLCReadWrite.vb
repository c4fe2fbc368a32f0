''' <summary>
''' PLC function table: 20 functions of 30 bytes (function k: bytes 30k-30 to 30k-1, its 20-byte
''' label at 30k-20). It is kept in 300 holding registers from PLCAddr, two bytes per register,
''' high byte first: byte 2n is the high byte of register PLCAddr + n, byte 2n+1 its low byte.
''' PLCAddr is no CalcPYAdr key, so a read lands in InData from 0.
''' </summary>
Module Mod_PLCReadWrite
    Public Const PLCAddr As UInt16 = 40000
    Public Const PLCRegNum As UInt16 = 300

    ''' <summary>
    ''' 600 table bytes plus byte 600, which the label decoder may read as a trail byte.
    ''' </summary>
    Public PLC_Function_Data(600) As Byte
    ''' <summary>
    ''' Live PLC values read from register 50000 while ComCmd.ReadPLCDebugData is set.
    ''' </summary>
    Public PLC_Debug_Data(19) As UInt16
    Public HGM9300MPU_V78_Data() As UInt16

    ''' <summary>
    ''' Reads the table into PLC_Function_Data. Runs last in ReadModConfig, whose caller copies all
    ''' of InData afterwards, so InData is put back as it was before the read.
    ''' </summary>
    Public Function ReadPLCData() As Boolean
        Dim Keep() As UInt16 = InData.Clone()
        ReadPLCData = ReadWriteData(ModAddr, RW_MultiReg, PLCAddr, PLCRegNum, 0)
        If ReadPLCData Then
            For i As Integer = 0 To PLCRegNum - 1
                PLC_Function_Data(2 * i) = InData(i) >> 8
                PLC_Function_Data(2 * i + 1) = InData(i) And 255
            Next
        End If
        InData = Keep
    End Function

    ''' <summary>
    ''' Writes the whole table back, one register per function-6 request; stops at the first
    ''' failure.
    ''' </summary>
    Public Function WritePLCData() As Boolean
        For i As Integer = 0 To PLCRegNum - 1
            If Not ReadWriteData(0, RW_SingleReg, PLCAddr + i, PLC_Function_Data(2 * i) * 256 + PLC_Function_Data(2 * i + 1), 0) Then Return False
        Next
        Return True
    End Function
End Module
