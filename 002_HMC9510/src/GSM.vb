'使用UCODE编码表
Module GSM
    ''' <summary>
    ''' The table has 49 rows of two Shorts, so GetUpperBound(0) is 48. The first column takes only
    ''' the values 20, 21, 22, 27, 29 and 34, and rows sharing a first value are grouped and ascend
    ''' by the second.
    ''' </summary>
    Public GSMAction(,) As Short = {     'Action 1.10.11. 2012.06.14
        {20, 0},
        {20, 1},
        {20, 2},
        {20, 3},
        {20, 4},
        {20, 5},
        {20, 6},
        {20, 7},
        {20, 8},
        {20, 9},
        {20, 10},
        {20, 11},
        {20, 12},
        {20, 13},
        {20, 14},
        {20, 15},
        {21, 0},
        {21, 1},
        {21, 4},
        {21, 8},
        {21, 9},
        {21, 10},
        {21, 12},
        {21, 14},
        {22, 0},
        {22, 2},
        {22, 4},
        {22, 5},
        {22, 6},
        {22, 8},
        {22, 9},
        {22, 10},
        {27, 0},
        {29, 0},
        {29, 1},
        {29, 2},
        {29, 3},
        {29, 4},
        {29, 5},
        {29, 6},
        {29, 7},
        {34, 0},
        {34, 1},
        {34, 2},
        {34, 3},
        {34, 4},
        {34, 5},
        {34, 6},
        {34, 7}
        }

    ''' <summary>
    ''' Builds a string from 38 bytes of the GSM description field, with IndataConfig(154) choosing
    ''' the byte layout. The result is trimmed, and if an exception occurs the text built so far is
    ''' returned instead.
    ''' </summary>
    Public Function ReadValueDes(ByVal bitint As Integer) As String       '创建动态包，查找位址
        Dim strd As String = ""
        Try
            Dim firstByte, secondByte As Byte
            Dim Tdata(18), Ddata(18) As Byte
            Dim ai As Byte = 0
            Dim z As Byte = 0
            Dim i As Byte = 0
            Dim dataUcode As UInt16
            ' Because ai is advanced before the parity test, a nonzero byte from an even position
            ' goes to Ddata and one from an odd position to Tdata. Zero bytes are dropped. A byte
            ' of &H80 or more consumes the next byte as well and puts a space into both buffers.
            If IndataConfig(154) = 1 Then
                Do Until ai >= 38
                    firstByte = Common.ByteData(Mod_ComProtocol.HGM7200_Config_GSM.Action20_GSMDes11_String, ai)          '分检第ai次字节  bit位的第一个字节
                    ai = ai + 1
                    If firstByte >= &H80 Then '判断｛第二个字节为128以上，即Ucode码一个字的第二个字节不为0）是Ucode码
                        secondByte = Common.ByteData(Mod_ComProtocol.HGM7200_Config_GSM.Action20_GSMDes11_String, ai)
                        ai = ai + 1
                        dataUcode = firstByte
                        Tdata(z) = &H20
                        z = z + 1
                        dataUcode = (dataUcode << &H8) + Common.Cint16(secondByte)
                        Ddata(i) = &H20
                        i = i + 1

                    Else
                        If firstByte <> 0 Then
                            If ((ai Mod 2) = 0) Then
                                Tdata(z) = firstByte
                                z = z + 1
                            Else
                                Ddata(i) = firstByte
                                i = i + 1
                            End If
                        End If

                    End If
                Loop
                ai = 0
                Do Until ai >= 19
                    ' Tdata comes before Ddata in each pair, which swaps each stored pair back:
                    ' 'B' at position 0 and 'A' at position 1 produce "AB".
                    strd = strd & Chr(Tdata(ai)) & Chr(Ddata(ai))
                    ai = ai + 1
                Loop
            Else
                ' Each character takes two bytes, so 38 bytes give 19 characters.
                While (ai < 38)
                    firstByte = Common.ByteDataG(Mod_ComProtocol.HGM7200_Config_GSM.Action20_GSMDes11_String, ai)
                    ai = ai + 1
                    secondByte = Common.ByteDataG(Mod_ComProtocol.HGM7200_Config_GSM.Action20_GSMDes11_String, ai)
                    ai = ai + 1
                    dataUcode = firstByte
                    ' The second byte is the high half: firstByte = &H41 and secondByte = 0 give 'A'.
                    dataUcode = secondByte * &H100 + Common.Cint16(dataUcode)
                    strd = strd & ChrW(dataUcode)
                End While
            End If
            ReadValueDes = Trim(strd)
        Catch ex As Exception
            ReadValueDes = Trim(strd)
        End Try
    End Function

    ''' <summary>
    ''' Writes the text length to IndataConfig(218) and packed words from index 219 upward at 218 +
    ''' i \ 2. With bitint 40 both branches stop once i reaches 39, so words 219 to 237 are written,
    ''' matching the 19 words the clearing loops zero.
    ''' </summary>
    Public Sub WriteValueDes(ByVal GSMString As String, ByVal bitint As Integer)            '创建动态包，查找位址
        'GSM描述规则: GSMString为字符，全部映射为Ucode
        'Bitint:GSM描述可填写的字节数
        Dim z As Byte = 1
        Dim i As Byte = 1
        Dim dataUcode As UInt16 = 0
        Dim dataAnsi As UInt16 = 0
        ' Nothing becomes empty, and NUL characters and surrounding spaces are removed before any
        ' comparison.
        If GSMString Is Nothing Then GSMString = ""
        GSMString = Trim(GSMString.Replace(Chr(0), ""))
        If IndataConfig(154) = 1 Then
            ' The stored prompt texts at index 48, or an empty string, count as no entry: the
            ' length is set to 0 and words 219 to 237 are cleared.
            If (GSMString <> ParaSet.info_Text_C(48)) And (GSMString <> ParaSet.info_Text_E(48)) And (GSMString <> ParaSet.info_Text_TW(48)) And (GSMString <> "") Then
                For Each c As Char In GSMString
                    ' Characters above &H80 become spaces, so the length stored next counts only
                    ' what remains after trimming.
                    If AscW(c) > &H80 Then GSMString = GSMString.Replace(c, " ")
                Next
                GSMString = Trim(GSMString)
                IndataConfig(48 + 170) = Len(GSMString)
                ' Each pass packs two characters into one word, the first in the low byte. For
                ' "AB", the first pass gives &H41 + (&H42 << 8) = &H4241 with i = 3 and writes it
                ' to 219. The next pass finds no text left and writes 0 to 220 with i = 5.
                Do Until i >= (bitint - 2)
                    If z <= Len(GSMString) Then
                        If dataAnsi > &H80 Then
                            dataUcode = dataAnsi And &HFF
                        Else
                            dataUcode = Common.Cuint16(Asc(Mid(GSMString, z, 1)))
                            z = z + 1
                            dataAnsi = 0
                        End If
                        If (z <= Len(GSMString)) Then
                            i = i + 1
                            dataAnsi = Common.Cuint16(Asc(Mid(GSMString, z, 1)))
                            z = z + 1
                            If dataAnsi > &H80 Then
                                dataUcode = (dataAnsi << &H8) + (dataUcode >> &H8)
                                i = i + 1
                            Else
                                dataUcode = dataUcode + (dataAnsi << &H8)
                                i = i + 1
                            End If
                        Else
                            dataUcode = 0 + dataUcode
                            i = i + 1
                        End If
                        IndataConfig(218 + i \ 2) = dataUcode
                    Else
                        If dataAnsi >= 256 Then
                            dataUcode = dataAnsi And &HFF
                            dataAnsi = 0
                        Else
                            dataUcode = 0
                        End If
                        i = i + 2
                        dataUcode = 0 + (dataUcode << &H8)
                        IndataConfig(218 + i \ 2) = dataUcode
                    End If
                Loop
            Else
                IndataConfig(48 + 170) = 0
                z = 1
                Do
                    IndataConfig(218 + z) = &H0
                    z += 1
                Loop While (z <= 19)
            End If
        Else
            ' One character per word: i steps by 2, so "A" puts 65 at 219 and later words get 0.
            ' The zero-padded Format text converts back to the same number on assignment.
            If (GSMString <> ParaSet.info_Text_C(48)) And (GSMString <> ParaSet.info_Text_E(48)) And (GSMString <> ParaSet.info_Text_TW(48)) And (GSMString <> "") Then
                ' The full Len is stored even when the text has more characters than the loop
                ' writes.
                IndataConfig(48 + 170) = Len(GSMString)
                Do Until i >= (bitint - 2)
                    i = i + 2
                    If z <= Len(GSMString) Then
                        dataUcode = Format(Common.Cuint16(Common.Cint16(AscW(Mid(GSMString, z, 1)))), "00000")
                        z = z + 1
                        IndataConfig(218 + i \ 2) = dataUcode
                    Else
                        IndataConfig(218 + i \ 2) = "00000"
                    End If
                Loop
            Else
                IndataConfig(48 + 170) = 0
                z = 1
                Do
                    IndataConfig(218 + z) = "00000"
                    z += 1
                Loop While (z <= 19)
            End If
        End If
    End Sub

End Module
