''' <summary>
''' Exchanges on the second link (ComStyleShow, COMShow, TCPClientShow), apart from the main one.
''' </summary>
Public Module Mod_ReadWriteData
    ''' <summary>
    ''' Reads DataLeng registers from StartAddr with function 3 or 4 into InDataShow(0..), each word
    ''' high byte first. Waits up to 2 s on serial and 5 s over TCP. True only for a complete
    ''' reply; exception and empty replies give False. ComDataShow_Err is set to the opposite of the
    ''' result. The caller passes Nothing, -1, -1 for the last three arguments; they are not used.
    ''' </summary>
    Public Function ReadWriteDataShow(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, ByVal DataLeng As UInt16,
                                      ByVal WriteData() As UInt16, ByVal P6 As Integer, ByVal P7 As Integer) As Boolean
        ReadWriteDataShow = False
        Dim buf() As Byte = Nothing
        Dim n As Integer = DataLeng * 2
        Dim t As Long = Now.Ticks
        Try
            If ComStyleShow = _ComType.TCP_IP Then
                TCPClientShow.WriteAsyncData(StartAddr, DataLeng, FunNum, Nothing)
                While Not TCPClientShow.ReadSuccess And Now.Ticks - t < 50000000
                    Application.DoEvents()
                End While
                If TCPClientShow.ReadSuccess Then buf = TCPClientShow.ReadData
            ElseIf ComStyleShow = _ComType.COM Then
                Dim frame() As Byte = {Addr, FunNum, StartAddr >> 8, StartAddr And 255, DataLeng >> 8, DataLeng And 255, 0, 0}
                Common.CRCH = &HFF : Common.CRCL = &HFF
                For i As Integer = 0 To 5
                    Common.Calc_CRC(frame(i))
                Next
                frame(6) = Common.CRCL : frame(7) = Common.CRCH
                COMShow.DiscardInBuffer()
                COMShow.Write(frame, 0, 8)
                While COMShow.BytesToRead < n + 5 And Now.Ticks - t < 20000000
                    Application.DoEvents()
                End While
                Dim reply(n + 4) As Byte
                If COMShow.BytesToRead >= reply.Length AndAlso COMShow.Read(reply, 0, reply.Length) = reply.Length Then
                    ' Address, function, byte count, data, CRC low, CRC high.
                    Common.CRCH = &HFF : Common.CRCL = &HFF
                    For i As Integer = 0 To n + 2
                        Common.Calc_CRC(reply(i))
                    Next
                    If reply(1) = FunNum And reply(n + 3) = Common.CRCL And reply(n + 4) = Common.CRCH Then
                        buf = New Byte(n - 1) {}
                        Array.Copy(reply, 3, buf, 0, n)
                    End If
                End If
            End If
            If buf IsNot Nothing AndAlso buf.Length >= n Then
                ReDim InDataShow(DataLeng - 1)
                For i As Integer = 0 To DataLeng - 1
                    InDataShow(i) = CUShort(buf(2 * i)) << 8 Or buf(2 * i + 1)
                Next
                ReadWriteDataShow = True
            End If
        Catch ex As Exception
        End Try
        ComDataShow_Err = Not ReadWriteDataShow
    End Function
End Module
