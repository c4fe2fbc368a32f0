Module HGM7200MainF

    ''' <summary>
    ''' Sets up the shared buffers before anything else runs. The arrays are sized first, then
    ''' IndataConfig_Init, AlarmName and InitPLCAlarmStr are called. InitConfig is then copied into
    ''' both IndataConfig and ModConfig so they start equal, and WriteConfig only writes indexes
    ''' where they differ. The timer is enabled only at the end, after the buffers and the serial
    ''' settings are ready.
    ''' </summary>
    Public Sub Works()
        ' 3336 entries, indexes 0 to 3335, which is the highest index WriteConfig maps (3324 to
        ' 3335 go to addresses 3800 to 3811). ModConfig and InitConfig get the same size, so
        ' CopyTo below fits exactly.
        ReDim IndataConfig(3335)
        ReDim ModConfig(3335)
        ReDim BitData(51)
        ReDim RealTimeData(265)
        ReDim JZSJData(56)
        ReDim GetName(894)
        ReDim InitConfig(3335)
        ' AlarmExpCount entries, indexes 0 to AlarmExpCount - 1.
        ReDim BitDataExp(AlarmExpCount - 1)
        IndataConfig_Init()
        AlarmName(False)
        InitPLCAlarmStr()
        ' CopyTo into offset 0 needs the target to be at least as long as InitConfig. All three
        ' were just given the same bound, so the copy fills each array from start to end.
        InitConfig.CopyTo(IndataConfig, 0)
        InitConfig.CopyTo(ModConfig, 0)
        ' Entries 0 to 87 of LCD_Buffer are set to 32, the ASCII space code, so the buffer starts
        ' out as blanks.
        For N = 0 To 87
            LCD_Buffer(N) = 32
        Next
        ' Serial framing is 9600 baud, 8 data bits and two stop bits. These are set before
        ' Common.ReadWords and before the timer is enabled.
        COM.BaudRate = 9600
        COM.DataBits = 8
        COM.StopBits = IO.Ports.StopBits.Two
        Common.ReadWords()
        FrmMain.TmrMain.Enabled = True
    End Sub
    '================PLCÎ»ÖÃ×ª»»Îª×Ö·û´®
    Public Sub String_Conversion_Postion_PLC(ByVal tempStr As String, ByVal Index As UShort)
        ' Encodes tempStr into the 20 bytes of PLC_Function_Data that start at Index. It first
        ' builds a hex text, with two digits for each plain byte and four for each table
        ' character, then parses that text back two digits at a time. A table character at 1-based
        ' position p becomes &HFA00 + p - 1 when found in FixZk_Str, or in the joined str on the
        ' older layout. It becomes &HF000 + p - 1 when found in NewZK_Str. A character found in no
        ' table becomes a single space byte.
        Dim i As Integer
        Dim p As Integer
        Dim myChar As String = ""
        Dim tempValue As String
        p = 0
        Dim str As String
        ' The joined table used by the older layout. A position in it counts through StrWord
        ' first, then OtherStrWord, then LabelStrWord.
        str = StrWord & OtherStrWord & LabelStrWord
        tempValue = ""
        ' An empty string skips encoding and fills all 20 bytes with 32.
        If Len(tempStr) > 0 Then
            If PD_ZK_NewMethod() Then
                For i = 1 To Len(tempStr)
                    myChar = Mid(tempStr, i, 1)
                    '·ÇÒì³£×Ö·û£¬ÀýÈç X-Y-¡Í²¨¶ÎµÈµÈ
                    If (AscW(myChar) >= &HF0) Or Asc(myChar) < 0 Then
                        ' Position within FixZk_Str, 1-based. It is 0 when the character is
                        ' absent, and then NewZK_Str is tried.
                        p = InStr(ZK_Info.FixZk_Str, myChar)
                        If p = 0 Then
                            p = InStr(ZK_Info.NewZK_Str, myChar)
                            If p = 0 Then
                                tempValue = tempValue & "20"           '³£¹æ×Ö·û¿Õ¸ñ
                            Else
                                ' Example: the first character of NewZK_Str gives Hex(&HF000) =
                                ' "F000", which is stored as bytes &HF0 then &H00.
                                tempValue = tempValue & Right("00" & Hex(Val("&HF000") + p - 1), 4)
                            End If
                        Else
                            ' Example: the third character of FixZk_Str gives &HFA02, stored as
                            ' lead &HFA then trail &H02. The decoder rebuilds position (&HFA -
                            ' &HFA) * 256 + 2 + 1 = 3.
                            tempValue = tempValue & Right("00" & Hex(Val("&HFA00") + p - 1), 4)
                        End If
                    Else
                        ' Right("00" & Hex(...), 2) pads to two digits. A tab (Asc 9) becomes
                        ' "09", and "A" becomes "41".
                        tempValue = tempValue & Right("00" & Hex(Asc(myChar)), 2)
                    End If
                Next
            Else
                For i = 1 To Len(tempStr)
                    myChar = Mid(tempStr, i, 1)
                    '·ÇÒì³£×Ö·û£¬ÀýÈç X-Y-¡Í²¨¶ÎµÈµÈ
                    If (AscW(myChar) >= &HFA) Or (Asc(myChar) < 0) Then
                        p = InStr(str, myChar)
                        If p = 0 Then
                            tempValue = tempValue & "20"
                        Else
                            ' Example: position 300 in str gives &HFA00 + 299 = &HFB2B. That is
                            ' lead &HFB and trail &H2B, and it decodes to (1 * 256) + 43 + 1 =
                            ' 300.
                            tempValue = tempValue & Right("00" & Hex(Val("&HFA00") + p - 1), 4)
                        End If
                    Else
                        tempValue = tempValue & Right("00" & Hex(Asc(myChar)), 2)
                    End If
                Next
            End If
            ' tempValue always has an even length, so Len / 2 - 1 is the last byte index. Every
            ' pair of digits goes to one PLC_Function_Data entry, in order, high byte of a table
            ' code first.
            For i = 0 To CInt(Len(tempValue) / 2 - 1)
                PLC_Function_Data(Index + i) = CByte(Val("&H" & Mid(tempValue, i * 2 + 1, 2)))
            Next
            ' Pads the rest of the 20-byte slot with spaces. When the text already filled 20 or
            ' more bytes the start is past 19 and nothing is padded.
            For i = CInt(Len(tempValue) / 2) To 19
                PLC_Function_Data(Index + i) = 32         '³£¹æ×Ö·û¿Õ¸ñ
            Next
        Else
            ' Empty input: all 20 bytes become spaces, and Position_Conversion_String_PLC trims
            ' them back to an empty string.
            For i = 0 To 19
                PLC_Function_Data(Index + i) = 32
            Next
        End If
    End Sub
    ''' <summary>
    ''' Packs inString into the ten words IndataConfig(N) to IndataConfig(N + 9), which is 20 bytes.
    ''' Each word holds its first byte in the low half and its second in the high half. Table
    ''' characters take two bytes, lead then trail. string_Conversion_B reads the same ten words
    ''' back from InData, so callers must use the same N in both directions.
    ''' </summary>
    Public Sub string_Conversion_A(ByVal inString As String, ByVal N As UShort)
        Dim j As Short, p, tableCharCount As Short
        Dim myChar As String
        Dim lowByte As UShort = &H1FF
        Dim carryByte As UShort = &H1FF
        Dim highByte As UShort = &H1FF
        Dim wordIndex As UShort
        If Len(inString) > 0 Then
            If PD_ZK_NewMethod() Then
#Region "PLC×ÖÄ»ÖÐÎÄÆÁ½»Ö¯£¬PLCºÍ½çÃæ×Ö¿â±íÎ»ÖÃÒ»ÖÂ"

                ' Newer layout: the whole byte stream is built in bt_list first and only packed
                ' into words at the end. A table code may therefore straddle two words.
                Dim bt_list As New List(Of Byte)
                Dim tablePos, tableCode As UShort
                For j = 1 To Len(inString)
                    myChar = Mid(inString, j, 1)
                    'ÁíÍâ×ÖÐÐ
                    If (AscW(myChar) >= &HFA) Or (Asc(myChar) < 0) Then
                        tablePos = InStr(ZK_Info.FixZk_Str, myChar)
                        If tablePos > 0 Then
                            ' &HF9FF + tablePos is &HFA00 + tablePos - 1. tablePos 1 gives &HFA00,
                            ' and tablePos 257 gives &HFB00, so the lead byte rises by one for
                            ' each 256 table entries.
                            tableCode = &HF9FF + tablePos
                            bt_list.Add(CByte(tableCode >> 8))         'High Bytes
                            bt_list.Add(CByte(tableCode And &HFF))     'Low Bytes
                        Else '2016 04.26ÃÆ¹ú|¹«·Ö+ºÅ|
                            tablePos = InStr(ZK_Info.NewZK_Str, myChar)
                            If tablePos > 0 Then
                                ' &HEFFF + tablePos: the first NewZK_Str character gives &HF000,
                                ' and the 257th gives &HF100.
                                tableCode = &HEFFF + tablePos
                                bt_list.Add(CByte(tableCode >> 8))
                                bt_list.Add(CByte(tableCode And &HFF))
                            Else
                                ' A character found in neither table still takes two bytes, as two
                                ' spaces. The byte count then matches what a table character would
                                ' have used.
                                bt_list.Add(&H20)                        'kj
                                bt_list.Add(&H20)
                            End If

                        End If
                        'ÆÕÍ¨Ó¢ÎÄ×ÖÄ¸·ûºÅ Ó¢ÎÄ±ê×¼Î»ÂëÎª0x2E,Òª±ÜÃâÓë×Ö¿âÐÐ´úÂë³åÍ»
                    Else '2016 04.26ÃÆ¹ú|¹«·Ö+ºÅ|
                        ' Plain characters take one byte, and no lead byte comes before them.
                        bt_list.Add(CByte(Asc(myChar)))
                    End If
                Next
                If bt_list.Count = 0 Then
                    For j = 0 To 9
                        IndataConfig(N + j) = &H2020
                    Next
                Else
                    '²¹¿Õ³Ä¸ñ
                    If bt_list.Count < 20 Then
                        For j = bt_list.Count To 19
                            bt_list.Add(&H20)
                        Next
                    End If
                    ' Only the first 20 bytes are stored, and anything past them is dropped.
                    ' Example: "AB" gives &H41 + &H42 * 256 = &H4241 for word 0, and
                    ' string_Conversion_B swaps that back to &H4142.
                    For j = 0 To 9
                        IndataConfig(N + j) = bt_list.Item(2 * j) + bt_list.Item((2 * j) + 1) * 256
                    Next
                End If

#End Region
            Else

                ' Older table layout, where the byte stream is packed into words as it is built.
                ' lowByte holds the byte waiting to become a word's low half, highByte the byte for the
                ' high half, and carryByte a trail byte carried into the next word. &H1FF marks a slot
                ' as empty because no byte can hold that value. tableCharCount counts table characters, which
                ' take two bytes instead of one.
                For j = 1 To Len(inString)
                    ' Each pass produces up to three bytes in the slots described above. A word is
                    ' written whenever both its low and high halves are filled.
                    myChar = Mid(inString, j, 1)
                    '¸³³õÖµ
                    '·ÇÒì³£×Ö·û£¬ÀýÈç X-Y-¡Í²¨¶ÎµÈµÈ
                    If (AscW(myChar) >= &HFA) Or (Asc(myChar) < 0) Then
                        ' Counted so the padding loop after this one knows how many extra bytes
                        ' the table characters used.
                        tableCharCount += 1
                        ' StrWord is tried first, then OtherStrWord, then LabelStrWord. This gives
                        ' the same combined 1-based position as the joined str in
                        ' String_Conversion_Postion_PLC.
                        highByte = InStr(StrWord, myChar)
                        If highByte = 0 Then
                            ' InStr returns 0 on a miss, so highByte equals Len(StrWord) exactly when
                            ' OtherStrWord also misses. That is the cue to try LabelStrWord, with
                            ' both lengths added.
                            highByte = InStr(OtherStrWord, myChar) + Len(StrWord)
                            If highByte = Len(StrWord) Then
                                highByte = InStr(LabelStrWord, myChar) + Len(StrWord) + Len(OtherStrWord)
                                ' A miss in all three tables leaves both lengths alone: 0 marks it.
                                If highByte = Len(StrWord) + Len(OtherStrWord) Then highByte = 0
                            End If
                        End If
                        ' Not found in any table: two spaces, placed in the lead and trail slots
                        ' like a table character.
                        If highByte = 0 Then
                            highByte = &H20
                            carryByte = &H20
                        Else
                            ' The 1-based position becomes a 0-based offset. The trail byte is
                            ' offset Mod 256 and the lead byte is &HFA + offset \ 256. Example:
                            ' position 300 gives offset 299, trail &H2B and lead &HFB.
                            highByte = highByte - 1
                            carryByte = highByte Mod 256
                            highByte = &HFA + highByte \ 256
                        End If
                    Else
                        ' A plain byte has no trail, so carryByte is marked empty.
                        highByte = Asc(myChar)
                        carryByte = &H1FF
                    End If
                    ' When no low byte is waiting, the new byte becomes the low half and any trail
                    ' moves up to the high half. A table character that starts a word then fits
                    ' whole in that word.
                    If lowByte = &H1FF Then
                        lowByte = highByte
                        highByte = carryByte
                        carryByte = &H1FF
                    End If
                    ' The high half now holds a byte, so the word is complete and is written.
                    If highByte <> &H1FF Then
                        ' In the tenth word a lead byte in the high half has no room for its
                        ' trail, so it is replaced by a space.
                        If wordIndex = 9 Then
                            If highByte >= &HFA Then
                                highByte = &H20
                            End If
                        End If
                        IndataConfig(N + wordIndex) = (highByte << 8) + lowByte          '»»¸ø¸ßµÍ×Ö½Ú
                        ' The tenth word has been written. The method returns here, so later
                        ' characters and the padding loop are skipped.
                        If wordIndex >= 9 Then Exit Sub
                        ' A trail left in carryByte becomes the next word's low half. Example: "A"
                        ' followed by code &HFB2B writes word &HFB41, and the next word starts
                        ' with low byte &H2B.
                        lowByte = carryByte
                        highByte = &H1FF
                        carryByte = &H1FF
                        wordIndex += 1
                    End If
                Next
                ' A pending low byte, possibly a carried trail, is kept and its word gets a space
                ' as the high half. If nothing is pending, the low half becomes a space as well.
                If lowByte = &H1FF Then lowByte = &H20
                highByte = &H20
                carryByte = &H20
                ' Pads the field to 20 bytes with spaces. After the loop j is Len + 1, so j + tableCharCount is
                ' one past the byte count, and a word is emitted on every even p. For "ABC" (3
                ' bytes) word 0 is "AB", word 1 is "C" plus a space, and then come eight words of
                ' two spaces.
                For p = j + tableCharCount To 20
                    If (p - 1) Mod 2 = 1 Then
                        IndataConfig(N + wordIndex) = (highByte << 8) + lowByte          '»»¸ø¸ßµÍ×Ö½Ú
                        wordIndex += 1
                        ' After the first padded word the low half is reset to a space, so every
                        ' later padded word is &H2020.
                        lowByte = &H20
                    End If
                Next
            End If
        Else
            ' Empty input: all ten words are &H2020, two spaces each.
            For j = 0 To 9
                IndataConfig(N + j) = &H2020
            Next
        End If
    End Sub
    ''' <summary>
    ''' Encodes every configured display string into IndataConfig, and the PLC strings into
    ''' PLC_Function_Data. Each string is first passed to WriteZiKu with True. ByteNum is emptied
    ''' first and none of the conversion methods touch it. Any text it holds at the end was
    ''' therefore set by the calls in between, and with USB_Com off that text makes the method
    ''' return False.
    ''' </summary>
    Public Function Config_string_Conversion_A() As Boolean
        ByteNum = ""
        '*************************************************************************************
        '½«¸÷ÄÚÈÝ×ª»»³Éunicode´æ´¢
        '*************************************************************************************
        '´«¸ÐÆ÷1×Ö·û´®
        WriteZiKu(Config_string.传感器1字符串, True)
        ' Each string_Conversion_A call fills ten words from its offset. The five offsets here are
        ' unevenly spaced, and string_Conversion_B in Config_string_Conversion_B reads from the
        ' same numbers.
        string_Conversion_A(Config_string.传感器1字符串, 320)
        '´«¸ÐÆ÷2×Ö·û´®
        WriteZiKu(Config_string.传感器2字符串, True)
        string_Conversion_A(Config_string.传感器2字符串, 371)
        '´«¸ÐÆ÷3×Ö·û´®
        WriteZiKu(Config_string.传感器3字符串, True)
        string_Conversion_A(Config_string.传感器3字符串, 414)
        '´«¸ÐÆ÷4×Ö·û´®
        WriteZiKu(Config_string.传感器4字符串, True)
        string_Conversion_A(Config_string.传感器4字符串, 461)
        '´«¸ÐÆ÷5×Ö·û´®
        WriteZiKu(Config_string.传感器5字符串, True)
        string_Conversion_A(Config_string.传感器5字符串, 504)
        '¿ª¹ØÁ¿ÊäÈë¿Ú1Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口1显示字符串, True)
        ' The twelve input strings are 15 words apart, from 519 to 684. Each one uses 10 words, so
        ' five words after each are left untouched.
        string_Conversion_A(Config_string.开关量输入口1显示字符串, 519)
        '¿ª¹ØÁ¿ÊäÈë¿Ú2Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口2显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口2显示字符串, 534)
        '¿ª¹ØÁ¿ÊäÈë¿Ú3Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口3显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口3显示字符串, 549)
        '¿ª¹ØÁ¿ÊäÈë¿Ú4Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口4显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口4显示字符串, 564)
        '¿ª¹ØÁ¿ÊäÈë¿Ú5Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口5显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口5显示字符串, 579)
        '¿ª¹ØÁ¿ÊäÈë¿Ú6Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口6显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口6显示字符串, 594)
        '¿ª¹ØÁ¿ÊäÈë¿Ú7Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口7显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口7显示字符串, 609)
        '¿ª¹ØÁ¿ÊäÈë¿Ú8Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口8显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口8显示字符串, 624)
        '¿ª¹ØÁ¿ÊäÈë¿Ú9Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口9显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口9显示字符串, 639)
        '¿ª¹ØÁ¿ÊäÈë¿Ú10Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口10显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口10显示字符串, 654)
        '¿ª¹ØÁ¿ÊäÈë¿Ú11Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口11显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口11显示字符串, 669)
        '¿ª¹ØÁ¿ÊäÈë¿Ú12Ãû³Æ×Ö·û´®
        WriteZiKu(Config_string.开关量输入口12显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口12显示字符串, 684)
        ' These strings are encoded only for the two InitValue(0) names listed. The decode side
        ' checks the same two names.
        If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
            WriteZiKu(Config_string.维护1报警显示字符串, True)
            ' The three strings at 1290, 1310 and 1330 are 20 words apart. The eight at 2898 to
            ' 2968 are exactly 10 words apart, so each field ends where the next one starts.
            string_Conversion_A(Config_string.维护1报警显示字符串, 1290)
            'Î¬»¤2±¨¾¯
            WriteZiKu(Config_string.维护2报警显示字符串, True)
            string_Conversion_A(Config_string.维护2报警显示字符串, 1310)
            WriteZiKu(Config_string.维护3报警显示字符串, True)
            string_Conversion_A(Config_string.维护3报警显示字符串, 1330)
            WriteZiKu(Config_string.扩展AIN8模块可编程传感器1显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN8模块可编程传感器1显示字符串, 2898)
            WriteZiKu(Config_string.扩展AIN8模块可编程传感器2显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN8模块可编程传感器2显示字符串, 2908)
            WriteZiKu(Config_string.扩展AIN8模块可编程传感器3显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN8模块可编程传感器3显示字符串, 2918)
            WriteZiKu(Config_string.扩展AIN8模块可编程传感器4显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN8模块可编程传感器4显示字符串, 2928)
            WriteZiKu(Config_string.扩展AIN8模块可编程传感器5显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN8模块可编程传感器5显示字符串, 2938)
            WriteZiKu(Config_string.扩展AIN8模块可编程传感器6显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN8模块可编程传感器6显示字符串, 2948)
            WriteZiKu(Config_string.扩展AIN8模块可编程传感器7显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN8模块可编程传感器7显示字符串, 2958)
            WriteZiKu(Config_string.扩展AIN8模块可编程传感器8显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN8模块可编程传感器8显示字符串, 2968)
        End If
        ' Sixteen strings 15 words apart, 1368 to 1593, for the six InitValue(0) names listed.
        If InitValue(0) = "HGM9520" Or InitValue(0) = "HMC9510" Or InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Or InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
            '£É¡£Î£¯£Ï£Ý×Ö·û´®
            WriteZiKu(Config_string.扩展输入口1显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口1显示字符串, 1368)
            WriteZiKu(Config_string.扩展输入口2显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口2显示字符串, 1383)
            WriteZiKu(Config_string.扩展输入口3显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口3显示字符串, 1398)
            WriteZiKu(Config_string.扩展输入口4显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口4显示字符串, 1413)
            WriteZiKu(Config_string.扩展输入口5显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口5显示字符串, 1428)
            WriteZiKu(Config_string.扩展输入口6显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口6显示字符串, 1443)
            WriteZiKu(Config_string.扩展输入口7显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口7显示字符串, 1458)
            WriteZiKu(Config_string.扩展输入口8显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口8显示字符串, 1473)
            WriteZiKu(Config_string.扩展输入口9显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口9显示字符串, 1488)
            WriteZiKu(Config_string.扩展输入口10显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口10显示字符串, 1503)
            WriteZiKu(Config_string.扩展输入口11显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口11显示字符串, 1518)
            WriteZiKu(Config_string.扩展输入口12显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口12显示字符串, 1533)
            WriteZiKu(Config_string.扩展输入口13显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口13显示字符串, 1548)
            WriteZiKu(Config_string.扩展输入口14显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口14显示字符串, 1563)
            WriteZiKu(Config_string.扩展输入口15显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口15显示字符串, 1578)
            WriteZiKu(Config_string.扩展输入口16显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口16显示字符串, 1593)

        End If
        ' Twenty strings 43 words apart in two runs of ten, starting at 1678 and 2116.
        If InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Or InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
            '£Á£É£Î£²£´Ä£¿é1£ÐÅÐ»úÐÍ
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器15显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器15显示字符串, 1678)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器16显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器16显示字符串, 1721)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器17显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器17显示字符串, 1764)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器18显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器18显示字符串, 1807)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器19显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器19显示字符串, 1850)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器20显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器20显示字符串, 1893)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器21显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器21显示字符串, 1936)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器22显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器22显示字符串, 1979)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器23显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器23显示字符串, 2022)
            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器24显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器24显示字符串, 2065)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器15显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器15显示字符串, 2116)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器16显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器16显示字符串, 2159)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器17显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器17显示字符串, 2202)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器18显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器18显示字符串, 2245)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器19显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器19显示字符串, 2288)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器20显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器20显示字符串, 2331)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器21显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器21显示字符串, 2374)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器22显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器22显示字符串, 2417)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器23显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器23显示字符串, 2460)
            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器24显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器24显示字符串, 2503)
        End If
        ' Eight strings 43 words apart, 3013 to 3314. The last field ends at word 3323, just below
        ' the 3324 to 3335 block that WriteConfig maps separately.
        If InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Then
            '£Á£É£Î£¸Ä£¿é£ÐÅÐ»úÐÍ
            WriteZiKu(Config_string.EXP_AIN8_Normal_1, True)
            string_Conversion_A(Config_string.EXP_AIN8_Normal_1, 3013)
            WriteZiKu(Config_string.EXP_AIN8_Normal_2, True)
            string_Conversion_A(Config_string.EXP_AIN8_Normal_2, 3056)
            WriteZiKu(Config_string.EXP_AIN8_Normal_3, True)
            string_Conversion_A(Config_string.EXP_AIN8_Normal_3, 3099)
            WriteZiKu(Config_string.EXP_AIN8_Normal_4, True)
            string_Conversion_A(Config_string.EXP_AIN8_Normal_4, 3142)
            WriteZiKu(Config_string.EXP_AIN8_Normal_5, True)
            string_Conversion_A(Config_string.EXP_AIN8_Normal_5, 3185)
            WriteZiKu(Config_string.EXP_AIN8_Normal_6, True)
            string_Conversion_A(Config_string.EXP_AIN8_Normal_6, 3228)
            WriteZiKu(Config_string.EXP_AIN8_Normal_7, True)
            string_Conversion_A(Config_string.EXP_AIN8_Normal_7, 3271)
            WriteZiKu(Config_string.EXP_AIN8_Normal_8, True)
            string_Conversion_A(Config_string.EXP_AIN8_Normal_8, 3314)

        End If

        ' The PLC function strings are encoded only when a PLC write is pending. Each one takes 20
        ' bytes of PLC_Function_Data, and they are 30 bytes apart starting at byte 10.
        If ComCmd.WritePLC Then
            WriteZiKu(Config_string.函数1显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数1显示字符串, 10)
            WriteZiKu(Config_string.函数2显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数2显示字符串, 40)
            WriteZiKu(Config_string.函数3显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数3显示字符串, 70)
            WriteZiKu(Config_string.函数4显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数4显示字符串, 100)
            WriteZiKu(Config_string.函数5显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数5显示字符串, 130)
            WriteZiKu(Config_string.函数6显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数6显示字符串, 160)
            WriteZiKu(Config_string.函数7显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数7显示字符串, 190)
            WriteZiKu(Config_string.函数8显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数8显示字符串, 220)
            WriteZiKu(Config_string.函数9显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数9显示字符串, 250)
            WriteZiKu(Config_string.函数10显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数10显示字符串, 280)
            WriteZiKu(Config_string.函数11显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数11显示字符串, 310)
            WriteZiKu(Config_string.函数12显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数12显示字符串, 340)
            WriteZiKu(Config_string.函数13显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数13显示字符串, 370)
            WriteZiKu(Config_string.函数14显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数14显示字符串, 400)
            WriteZiKu(Config_string.函数15显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数15显示字符串, 430)
            WriteZiKu(Config_string.函数16显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数16显示字符串, 460)
            WriteZiKu(Config_string.函数17显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数17显示字符串, 490)
            WriteZiKu(Config_string.函数18显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数18显示字符串, 520)
            WriteZiKu(Config_string.函数19显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数19显示字符串, 550)
            WriteZiKu(Config_string.函数20显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数20显示字符串, 580)
        End If
        ' False only when USB_Com is off and ByteNum is not empty. In every other case the method
        ' reports success.
        If (Not USB_Com) And Len(ByteNum) > 0 Then Return False
        Return True
    End Function
    '================PLCÎ»ÖÃ×ªÎª×Ö·û´®
    Public Function Position_Conversion_String_PLC(ByVal N As Integer) As String
        ' Decodes the 20 bytes of PLC_Function_Data from N, the reverse of
        ' String_Conversion_Postion_PLC. A byte of &HFA or more is a lead byte whose table
        ' position is (lead - &HFA) * 256 + trail + 1. On the newer layout, bytes from &HF0 to
        ' &HF9 do the same with NewZK_Str. Zero bytes are dropped, other bytes become ChrW of the
        ' value, and Trim removes the space padding.
        Dim i As Integer
        Dim str As String
        str = StrWord & OtherStrWord & LabelStrWord
        Dim tempStr As String = ""
        If PD_ZK_NewMethod() Then
            For i = 0 To 19
                If PLC_Function_Data(N + i) >= &HFA Then
                    ' Example: bytes &HFA, &H02 give position 3 of FixZk_Str.
                    tempStr = tempStr & Mid(ZK_Info.FixZk_Str, (PLC_Function_Data(N + i) - &HFA) * 256 + PLC_Function_Data(N + i + 1) + 1, 1)
                    ' Raising i inside the For skips the trail byte. Together with the loop's own
                    ' step, decoding continues two bytes further on.
                    i = i + 1
                ElseIf PLC_Function_Data(N + i) >= &HF0 Then     '2016 04.26ÃÆ¹ú|¹«·Ö+ºÅ|
                    tempStr = tempStr & Mid(ZK_Info.NewZK_Str, (PLC_Function_Data(N + i) - &HF0) * 256 + PLC_Function_Data(N + i + 1) + 1, 1)
                    i = i + 1
                Else
                    ' Zero bytes are skipped, so an unused slot decodes to an empty string.
                    If PLC_Function_Data(N + i) <> 0 Then
                        tempStr = tempStr & ChrW(PLC_Function_Data(N + i))
                    End If
                End If
            Next
        Else
            For i = 0 To 19
                If PLC_Function_Data(N + i) >= &HFA Then
                    ' The older layout has only one lead range, &HFA and above, and looks the
                    ' position up in the joined str.
                    tempStr = tempStr & Mid(str, (PLC_Function_Data(N + i) - &HFA) * 256 + PLC_Function_Data(N + i + 1) + 1, 1)
                    i = i + 1
                Else
                    If PLC_Function_Data(N + i) <> 0 Then
                        tempStr = tempStr & ChrW(PLC_Function_Data(N + i))
                    End If
                End If
            Next
        End If
        Return Trim(tempStr)
    End Function
    '================×Ö·û´®×ªÎªÎ»ÖÃ
    Public Function string_Conversion_B(ByVal N As Short) As String
        ' Decodes the ten words from InData(N) in the format written by string_Conversion_A. Each
        ' word is byte-swapped so that the first stored byte comes first: &H4241 becomes &H4142,
        ' giving "A" then "B". A lead byte found in the second half is kept in pendingLead and joined with
        ' the first byte of the next word.
        Dim j, pendingLead As Byte
        ' movWord holds the current word with its bytes swapped, so its high byte is the first
        ' byte stored by string_Conversion_A.
        Dim movWord As UInt16
        pendingLead = 0
        Dim tempStr As String
        Dim tempValue As String
        Dim tempWord As UInt16 = 0
        tempValue = ""
        ' In the newer layout a swapped value of &HF000 or more means the word starts with a lead
        ' byte and its trail byte is in the same word.
        If PD_ZK_NewMethod() Then
            For j = 0 To 9
                tempWord = InData(N + j)
                movWord = ((tempWord And &HFF) * 256) + (tempWord >> 8)
                '¸ßµÍ×Ö½Ú½»»»
                If pendingLead = 0 Then
                    If movWord >= &HF000 Then     '2016 04.26ÃÆ¹ú|¹«·Ö+ºÅ|
                        If movWord >= &HFA00 Then   '2016 04.26ÃÆ¹ú|¹«·Ö+ºÅ|
                            ' Example: stored word &H02FA swaps to &HFA02. That is offset 2, which
                            ' reads position 3 of FixZk_Str and matches tablePos 3 in
                            ' string_Conversion_A.
                            tempWord = ((movWord >> 8) - &HFA) * &H100 + (movWord And &HFF)
                            ' An offset past the end of the table gives two spaces instead of a
                            ' character.
                            If tempWord >= Len(ZK_Info.FixZk_Str) Then
                                tempValue = tempValue & "  "
                            Else
                                tempValue = tempValue & Mid(ZK_Info.FixZk_Str, tempWord + 1, 1)
                            End If

                        Else
                            tempWord = ((movWord >> 8) - &HF0) * &H100 + (movWord And &HFF)
                            If tempWord >= Len(ZK_Info.NewZK_Str) Then
                                tempValue = tempValue & "  "
                            Else
                                tempValue = tempValue & Mid(ZK_Info.NewZK_Str, tempWord + 1, 1)
                            End If

                        End If
                    Else
                        ' The first byte is a plain character. The second is checked for being a
                        ' lead byte before it is added.
                        tempValue = tempValue & Chr(movWord >> 8)
                        ' A second byte of &HF0 or more is a lead byte whose trail starts the next
                        ' word. This happens when a table character begins at an odd byte
                        ' position.
                        If (movWord And &HFF) >= &HF0 Then
                            pendingLead = movWord And &HFF
                        Else
                            tempValue = tempValue & Chr(movWord And &HFF)
                            pendingLead = 0
                        End If
                    End If
                Else
                    ' pendingLead holds the lead byte carried over from the previous word, and the trail is
                    ' the high half of movWord.
                    If pendingLead >= &HFA Then   '2016 04.26ÃÆ¹ú|¹«·Ö+ºÅ|
                        ' The carried lead byte and the first byte of this word together give the
                        ' table offset. The second byte of this word is then handled like any
                        ' second byte.
                        tempWord = (pendingLead - &HFA) * &H100 + (movWord >> 8)
                        If tempWord >= Len(ZK_Info.FixZk_Str) Then
                            tempValue = tempValue & "  "
                        Else
                            tempValue = tempValue & Mid(ZK_Info.FixZk_Str, tempWord + 1, 1)
                        End If
                    Else
                        tempWord = (pendingLead - &HF0) * &H100 + (movWord >> 8)
                        If tempWord >= Len(ZK_Info.NewZK_Str) Then
                            tempValue = tempValue & "  "
                        Else
                            tempValue = tempValue & Mid(ZK_Info.NewZK_Str, tempWord + 1, 1)
                        End If
                    End If

                    If (movWord And &HFF) >= &HF0 Then
                        pendingLead = movWord And &HFF
                    Else
                        tempValue = tempValue & Chr(movWord And &HFF)
                        pendingLead = 0
                    End If
                End If
            Next
            ' Trim removes the space padding added on encode. Spaces written for missing
            ' characters at the ends are removed too.
            tempStr = Trim(tempValue)
        Else
            ' The older layout has one lead range, &HFA and above. The offset is mapped into
            ' StrWord, OtherStrWord or LabelStrWord by their lengths.
            For j = 0 To 9
                tempWord = InData(N + j)
                movWord = ((tempWord And &HFF) * 256) + (tempWord >> 8)
                '¸ßµÍ×Ö½Ú½»»»
                If pendingLead = 0 Then
                    If movWord >= &HFA00 Then   '2016 04.26ÃÆ¹ú|¹«·Ö+ºÅ|
                        tempWord = ((movWord >> 8) - &HFA) * &H100 + (movWord And &HFF)
                        ' Example: with StrWord 100 and OtherStrWord 50 characters long, offset
                        ' 120 is not below 150 but is at least 100. It therefore maps to position
                        ' 21 of OtherStrWord.
                        If tempWord >= Len(StrWord) + Len(OtherStrWord) + Len(LabelStrWord) Then
                            tempValue = tempValue & "  "
                        ElseIf tempWord >= Len(StrWord) + Len(OtherStrWord) Then
                            tempWord = tempWord - Len(StrWord) - Len(OtherStrWord)
                            tempValue = tempValue & Mid(LabelStrWord, tempWord + 1, 1)
                        ElseIf tempWord >= Len(StrWord) Then
                            tempWord = tempWord - Len(StrWord)
                            tempValue = tempValue & Mid(OtherStrWord, tempWord + 1, 1)
                        Else
                            tempValue = tempValue & Mid(StrWord, tempWord + 1, 1)
                        End If
                    Else
                        tempValue = tempValue & Chr(movWord >> 8)
                        ' In this layout only bytes of &HFA or more are carried as lead bytes. A
                        ' byte from &HF0 to &HF9 is added as a plain character.
                        If (movWord And &HFF) >= &HFA Then
                            pendingLead = movWord And &HFF
                        Else
                            tempValue = tempValue & Chr(movWord And &HFF)
                            pendingLead = 0
                        End If
                    End If
                Else
                    ' Same mapping as the one-word case, applied to a lead byte carried over from
                    ' the previous word.
                    tempWord = (pendingLead - &HFA) * &H100 + (movWord >> 8)
                    If tempWord >= Len(StrWord) + Len(OtherStrWord) Then
                        tempWord = tempWord - Len(StrWord) - Len(OtherStrWord)
                        tempValue = tempValue & Mid(LabelStrWord, tempWord + 1, 1)
                    ElseIf tempWord >= Len(StrWord) Then
                        tempWord = tempWord - Len(StrWord)
                        tempValue = tempValue & Mid(OtherStrWord, tempWord + 1, 1)
                    Else
                        tempValue = tempValue & Mid(StrWord, tempWord + 1, 1)
                    End If
                    If (movWord And &HFF) >= &HFA Then
                        pendingLead = movWord And &HFF
                    Else
                        tempValue = tempValue & Chr(movWord And &HFF)
                        pendingLead = 0
                    End If
                End If
            Next
            ' Trimmed like the newer layout's result.
            tempStr = Trim(tempValue)
        End If
        Return tempStr
    End Function
    '================×Ö·û´®×ª»¯Îªµã×ÖÕó
    Public Sub Config_string_Conversion_B()
        '*************************************************************************************
        '½«¸÷ÄÚÈÝ×ª»»³Éunicode´æ´¢£¬È»ºó½âÂëÏÔÊ¾
        '*************************************************************************************
        '´«¸ÐÆ÷1×Ö·û´®
        Config_string.传感器1字符串 = string_Conversion_B(320)
        '´«¸ÐÆ÷2×Ö·û´®
        Config_string.传感器2字符串 = string_Conversion_B(371)
        '´«¸ÐÆ÷3×Ö·û´®
        Config_string.传感器3字符串 = string_Conversion_B(414)
        '´«¸ÐÆ÷4×Ö·û´®
        Config_string.传感器4字符串 = string_Conversion_B(461)
        '´«¸ÐÆ÷5×Ö·û´®
        Config_string.传感器5字符串 = string_Conversion_B(504)
        '¿ª¹ØÁ¿ÊäÈë¿Ú1Ãû³Æ×Ö·û´®
        Config_string.开关量输入口1显示字符串 = string_Conversion_B(519)
        '¿ª¹ØÁ¿ÊäÈë¿Ú2Ãû³Æ×Ö·û´®
        Config_string.开关量输入口2显示字符串 = string_Conversion_B(534)
        '¿ª¹ØÁ¿ÊäÈë¿Ú3Ãû³Æ×Ö·û´®
        Config_string.开关量输入口3显示字符串 = string_Conversion_B(549)
        '¿ª¹ØÁ¿ÊäÈë¿Ú4Ãû³Æ×Ö·û´®
        Config_string.开关量输入口4显示字符串 = string_Conversion_B(564)
        '¿ª¹ØÁ¿ÊäÈë¿Ú5Ãû³Æ×Ö·û´®
        Config_string.开关量输入口5显示字符串 = string_Conversion_B(579)
        '¿ª¹ØÁ¿ÊäÈë¿Ú6Ãû³Æ×Ö·û´®
        Config_string.开关量输入口6显示字符串 = string_Conversion_B(594)
        '¿ª¹ØÁ¿ÊäÈë¿Ú7Ãû³Æ×Ö·û´®
        Config_string.开关量输入口7显示字符串 = string_Conversion_B(609)
        '¿ª¹ØÁ¿ÊäÈë¿Ú8Ãû³Æ×Ö·û´®
        Config_string.开关量输入口8显示字符串 = string_Conversion_B(624)
        '¿ª¹ØÁ¿ÊäÈë¿Ú9Ãû³Æ×Ö·û´®
        Config_string.开关量输入口9显示字符串 = string_Conversion_B(639)
        '¿ª¹ØÁ¿ÊäÈë¿Ú10Ãû³Æ×Ö·û´®
        Config_string.开关量输入口10显示字符串 = string_Conversion_B(654)
        '¿ª¹ØÁ¿ÊäÈë¿Ú11Ãû³Æ×Ö·û´®
        Config_string.开关量输入口11显示字符串 = string_Conversion_B(669)
        '¿ª¹ØÁ¿ÊäÈë¿Ú12Ãû³Æ×Ö·û´®
        Config_string.开关量输入口12显示字符串 = string_Conversion_B(684)
        ' Reads back the same offsets, under the same InitValue(0) groups, that
        ' Config_string_Conversion_A writes. An offset changed in one method must be changed in
        ' the other.
        If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
            Config_string.维护1报警显示字符串 = string_Conversion_B(1290)
            'Î¬»¤2±¨¾¯
            Config_string.维护2报警显示字符串 = string_Conversion_B(1310)
            Config_string.维护3报警显示字符串 = string_Conversion_B(1330)
            Config_string.扩展AIN8模块可编程传感器1显示字符串 = string_Conversion_B(2898)
            Config_string.扩展AIN8模块可编程传感器2显示字符串 = string_Conversion_B(2908)
            Config_string.扩展AIN8模块可编程传感器3显示字符串 = string_Conversion_B(2918)
            Config_string.扩展AIN8模块可编程传感器4显示字符串 = string_Conversion_B(2928)
            Config_string.扩展AIN8模块可编程传感器5显示字符串 = string_Conversion_B(2938)
            Config_string.扩展AIN8模块可编程传感器6显示字符串 = string_Conversion_B(2948)
            Config_string.扩展AIN8模块可编程传感器7显示字符串 = string_Conversion_B(2958)
            Config_string.扩展AIN8模块可编程传感器8显示字符串 = string_Conversion_B(2968)
        End If
        ' The same six InitValue(0) names as on the encode side, listed in a different order.
        If InitValue(0) = "HMC9510" Or InitValue(0) = "HGM9520" Or InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Or InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
            '£É¡£Î£¯£Ï£Ý×Ö·û´®
            Config_string.扩展输入口1显示字符串 = string_Conversion_B(1368)
            Config_string.扩展输入口2显示字符串 = string_Conversion_B(1383)
            Config_string.扩展输入口3显示字符串 = string_Conversion_B(1398)
            Config_string.扩展输入口4显示字符串 = string_Conversion_B(1413)
            Config_string.扩展输入口5显示字符串 = string_Conversion_B(1428)
            Config_string.扩展输入口6显示字符串 = string_Conversion_B(1443)
            Config_string.扩展输入口7显示字符串 = string_Conversion_B(1458)
            Config_string.扩展输入口8显示字符串 = string_Conversion_B(1473)
            Config_string.扩展输入口9显示字符串 = string_Conversion_B(1488)
            Config_string.扩展输入口10显示字符串 = string_Conversion_B(1503)
            Config_string.扩展输入口11显示字符串 = string_Conversion_B(1518)
            Config_string.扩展输入口12显示字符串 = string_Conversion_B(1533)
            Config_string.扩展输入口13显示字符串 = string_Conversion_B(1548)
            Config_string.扩展输入口14显示字符串 = string_Conversion_B(1563)
            Config_string.扩展输入口15显示字符串 = string_Conversion_B(1578)
            Config_string.扩展输入口16显示字符串 = string_Conversion_B(1593)

        End If
        ' Twenty AIN24 strings, 43 words apart from 1678 and from 2116.
        If InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Or InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
            '£Á£É£Î£²£´Ä£¿é1£ÐÅÐ»úÐÍ
            Config_string.扩展AIN24模块1可编程传感器15显示字符串 = string_Conversion_B(1678)
            Config_string.扩展AIN24模块1可编程传感器16显示字符串 = string_Conversion_B(1721)
            Config_string.扩展AIN24模块1可编程传感器17显示字符串 = string_Conversion_B(1764)
            Config_string.扩展AIN24模块1可编程传感器18显示字符串 = string_Conversion_B(1807)
            Config_string.扩展AIN24模块1可编程传感器19显示字符串 = string_Conversion_B(1850)
            Config_string.扩展AIN24模块1可编程传感器20显示字符串 = string_Conversion_B(1893)
            Config_string.扩展AIN24模块1可编程传感器21显示字符串 = string_Conversion_B(1936)
            Config_string.扩展AIN24模块1可编程传感器22显示字符串 = string_Conversion_B(1979)
            Config_string.扩展AIN24模块1可编程传感器23显示字符串 = string_Conversion_B(2022)
            Config_string.扩展AIN24模块1可编程传感器24显示字符串 = string_Conversion_B(2065)


            Config_string.扩展AIN24模块2可编程传感器15显示字符串 = string_Conversion_B(2116)
            Config_string.扩展AIN24模块2可编程传感器16显示字符串 = string_Conversion_B(2159)
            Config_string.扩展AIN24模块2可编程传感器17显示字符串 = string_Conversion_B(2202)
            Config_string.扩展AIN24模块2可编程传感器18显示字符串 = string_Conversion_B(2245)
            Config_string.扩展AIN24模块2可编程传感器19显示字符串 = string_Conversion_B(2288)
            Config_string.扩展AIN24模块2可编程传感器20显示字符串 = string_Conversion_B(2331)
            Config_string.扩展AIN24模块2可编程传感器21显示字符串 = string_Conversion_B(2374)
            Config_string.扩展AIN24模块2可编程传感器22显示字符串 = string_Conversion_B(2417)
            Config_string.扩展AIN24模块2可编程传感器23显示字符串 = string_Conversion_B(2460)
            Config_string.扩展AIN24模块2可编程传感器24显示字符串 = string_Conversion_B(2503)
        End If
        ' Eight strings 43 words apart from 3013, matching the encode side.
        If InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Then
            '£Á£É£Î£¸Ä£¿é£ÐÅÐ»úÐÍ
            Config_string.EXP_AIN8_Normal_1 = string_Conversion_B(3013)
            Config_string.EXP_AIN8_Normal_2 = string_Conversion_B(3056)
            Config_string.EXP_AIN8_Normal_3 = string_Conversion_B(3099)
            Config_string.EXP_AIN8_Normal_4 = string_Conversion_B(3142)
            Config_string.EXP_AIN8_Normal_5 = string_Conversion_B(3185)
            Config_string.EXP_AIN8_Normal_6 = string_Conversion_B(3228)
            Config_string.EXP_AIN8_Normal_7 = string_Conversion_B(3271)
            Config_string.EXP_AIN8_Normal_8 = string_Conversion_B(3314)

        End If
        ' The PLC strings are decoded only for the listed RealTimeData(170) values, when
        ' RealTimeData(171) is at least 12 for the first pair or at least 26 for the other four.
        ' The encode side decides by ComCmd.WritePLC instead.
        If (((RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) And RealTimeData(171) >= 12) Or ((RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540) And RealTimeData(171) >= 26)) Then
            Config_string.函数1显示字符串 = Position_Conversion_String_PLC(10)
            Config_string.函数2显示字符串 = Position_Conversion_String_PLC(40)
            Config_string.函数3显示字符串 = Position_Conversion_String_PLC(70)
            Config_string.函数4显示字符串 = Position_Conversion_String_PLC(100)
            Config_string.函数5显示字符串 = Position_Conversion_String_PLC(130)
            Config_string.函数6显示字符串 = Position_Conversion_String_PLC(160)
            Config_string.函数7显示字符串 = Position_Conversion_String_PLC(190)
            Config_string.函数8显示字符串 = Position_Conversion_String_PLC(220)
            Config_string.函数9显示字符串 = Position_Conversion_String_PLC(250)
            Config_string.函数10显示字符串 = Position_Conversion_String_PLC(280)
            Config_string.函数11显示字符串 = Position_Conversion_String_PLC(310)
            Config_string.函数12显示字符串 = Position_Conversion_String_PLC(340)
            Config_string.函数13显示字符串 = Position_Conversion_String_PLC(370)
            Config_string.函数14显示字符串 = Position_Conversion_String_PLC(400)
            Config_string.函数15显示字符串 = Position_Conversion_String_PLC(430)
            Config_string.函数16显示字符串 = Position_Conversion_String_PLC(460)
            Config_string.函数17显示字符串 = Position_Conversion_String_PLC(490)
            Config_string.函数18显示字符串 = Position_Conversion_String_PLC(520)
            Config_string.函数19显示字符串 = Position_Conversion_String_PLC(550)
            Config_string.函数20显示字符串 = Position_Conversion_String_PLC(580)
        End If
    End Sub
    '******************************************************************²Ù×÷¶Á²Ù×÷
    '¶Á²ÎÊý²Ù×÷
    Public Function ReadConfig() As Boolean
        ' While Com_Hold is set the function exits with its default value, False, and nothing is
        ' read.
        If (NorleNix.Common.Com_Hold) Then
            Exit Function
        End If
        ReadWriteFlag = False
        ' Strings are decoded only after ReadModConfig succeeds. A failed read leaves the
        ' Config_string fields as they were.
        If Not ReadModConfig() Then Return False
        Config_string_Conversion_B()
        Return True
    End Function
    ''' <summary>
    ''' Compares IndataConfig with ModConfig index by index and writes each differing word to one
    ''' device address. The address is chosen by a chain of index ranges, some of which apply only
    ''' for certain RealTimeData(170) and RealTimeData(171) values. It returns True only when the
    ''' progress bar reaches 100, which happens only when the loop reaches the last index.
    ''' </summary>
    Public Function WriteConfig() As Boolean
        Dim i As Integer
        Dim add As UShort = 0
        Dim skipIndex As Boolean = True
        Dim ReturnValue As Boolean = False

        ' While Com_Hold is set the function exits with its default value, False.
        If (NorleNix.Common.Com_Hold) Then
            Exit Function
        End If
        '±£´æÁ½´Î²»Ò»ÖÂ£¬µ¥¸ö²ÎÊýÐ´Èë
        For i = 0 To IndataConfig.GetLongLength(0) - 1
            ' When CancelFlag is 0 this condition is false whatever the values are, so the ElseIf
            ' below stops the whole write at the first index it meets.
            If (ModConfig(i) <> IndataConfig(i)) And (CancelFlag <> 0) Then
                ' skipIndex = True means skip this index. The range checks below run in order, and a
                ' later one may claim or release the same index, so their order matters.
                skipIndex = True
                ' Example: index 20 gives address 1020, and index 30, in the next range, gives
                ' 1100 + 4 = 1104.
                If i < 26 Then
                    add = 1000 + i                   'Ð´Êý¾ÝÆðÊ¼µØÖ·
                    skipIndex = False
                End If
                If (i >= 26) And (i < 39) Then
                    add = 1100 + i - 26 'Ð´Êý¾ÝÆðÊ¼µØÖ·
                    skipIndex = False
                End If
                ' Indexes 39 to 85 go to 1239 and up. From index 79 they also need
                ' RealTimeData(171) to be at least 87, and from index 84 at least 88, or they are
                ' skipped.
                If (i >= 39) And (i < 86) Then
                    add = 1200 + i - 39
                    skipIndex = False
                    If (i >= 79 And RealTimeData(171) < 87) Then skipIndex = True
                    If (i >= 84 And RealTimeData(171) < 88) Then skipIndex = True

                End If
                If (i >= 86) And (i < 125) Then
                    add = 1300 + i - 86
                    skipIndex = False
                End If
                If (i >= 125) And (i < 144) Then
                    add = 1400 + i - 125
                    skipIndex = False
                End If
                ' Indexes 144 to 151 go to 1500 to 1507. Index 151 is skipped when
                ' RealTimeData(171) is below 88.
                If (i >= 144) And (i < 152) Then
                    add = 1500 + i - 144
                    skipIndex = False
                    If (i >= 151 And RealTimeData(171) < 88) Then skipIndex = True
                End If
                If (i >= 152) And (i < 162) Then
                    add = 1600 + i - 152
                    skipIndex = False
                End If
                ' Indexes 162 to 268 go to 1700 to 1806.
                If (i >= 162) And (i < 269) Then
                    add = 1700 + i - 162
                    skipIndex = False
                End If
                If (i >= 269) And (i < 287) Then
                    add = 1900 + i - 269
                    skipIndex = False
                End If
                If (i >= 287) And (i < 514) Then
                    add = 2000 + i - 287
                    skipIndex = False
                End If
                ' extdy trims the top of the range that starts at 514. With extdy 75, indexes 514
                ' to 633 go to 2500 to 2619 and 634 to 708 are skipped. With 0, indexes 514 to 708
                ' go to 2500 to 2694. With 90, only 514 to 618 are sent.
                Dim extdy As Short = 0
                If RealTimeData(170) = 9610 Or RealTimeData(170) = 9620 Or RealTimeData(170) = 9560 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
                    extdy = 75
                ElseIf RealTimeData(170) = 9510 Then
                    If (RealTimeData(171) > 63 Or RealTimeData(171) = 0) Then
                        extdy = 0
                    Else
                        extdy = 90
                    End If
                ElseIf RealTimeData(170) = 9520 Then
                    If (RealTimeData(171) > 63 Or RealTimeData(171) = 0) Then
                        extdy = 0
                    Else
                        extdy = 75
                    End If
                Else
                    extdy = 90
                End If
                If (i >= 514) And (i < 709 - extdy) Then
                    add = 2500 + i - 514
                    skipIndex = False
                End If
                ' Continue For jumps straight to Next, so these indexes also skip the progress
                ' update at the end of the loop body.
                If (i >= 709 - extdy) And (i < 709) Then
                    '¹ýÂËÊý¾Ý
                    Continue For
                End If
                If (i >= 709) And (i < 895) Then
                    '¹ýÂË¶÷¿ØÄ£¿éÊý¾Ý
                    If (RealTimeData(170) = 9120) Then
                        If i >= 795 Then
                            Continue For
                        End If
                    End If
                    add = 3000 + i - 709
                    skipIndex = False
                End If
                ' Three blocks of ten: 895 to 904 go to 4000, 905 to 914 to 4100, and 915 to 924
                ' to 4200.
                If (i >= 895) And (i < 905) Then
                    add = 4000 + i - 895
                    skipIndex = False
                End If
                If (i >= 905) And (i < 915) Then
                    add = 4100 + i - 905
                    skipIndex = False
                End If
                If (i >= 915) And (i < 925) Then
                    add = 4200 + i - 915
                    skipIndex = False
                End If
                If RealTimeData(170) = "9510" Or RealTimeData(170) = "9520" Or RealTimeData(170) = "9610" Or RealTimeData(170) = "9620" Or RealTimeData(170) = "9560" Or RealTimeData(170) = "9580" Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
                    ' Indexes from 925 go to 1026 and up. With RealTimeData(170) at 9560 and
                    ' RealTimeData(171) at least 30, the block is 925 to 951 (27 words). Otherwise
                    ' it is 925 to 943 (19 words).
                    If RealTimeData(170) = "9560" And RealTimeData(171) >= 30 Then
                        If (i >= 925) And (i < 952) Then
                            add = 1026 + i - 925
                            skipIndex = False
                        End If
                    ElseIf (i >= 925) And (i < 944) Then
                        add = 1026 + i - 925
                        skipIndex = False
                    End If
                    If (i >= 952) And (i < 967) Then
                        add = 1419 + i - 952
                        skipIndex = False
                    End If
                    If (i >= 967) And (i < 991) Then
                        add = 1610 + i - 967
                        skipIndex = False
                    End If
                    ' Indexes 991 to 1094 go to 4300 to 4403. The WriteSync check below can still
                    ' drop single indexes from this block.
                    If (i >= 991) And (i < 1095) Then
                        add = 4300 + i - 991
                        skipIndex = False
                    End If
                    ' Indexes 1361 to 1602 go to 5000 and up, and 1603 to 1636 go to 6000 and up.
                    ' This holds for the four RealTimeData(170) values here, and for the two
                    ' values in the next check once RealTimeData(171) is at least 13.
                    If RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
                        If (i >= 1361) And (i < 1603) Then
                            add = 5000 + i - 1361
                            skipIndex = False
                        End If
                        If (i >= 1603) And (i < 1637) Then
                            add = 6000 + i - 1603
                            skipIndex = False
                        End If
                    End If
                    If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) >= 13 Then
                        If (i >= 1361) And (i < 1603) Then
                            add = 5000 + i - 1361
                            skipIndex = False
                        End If
                        If (i >= 1603) And (i < 1637) Then
                            add = 6000 + i - 1603
                            skipIndex = False
                        End If
                    End If
                    ' Without WriteSync, the listed offsets within the 4300 block are not sent.
                    ' Example: index 996 is offset 5 and is skipped, while index 997 (offset 6) is
                    ' written to 4306.
                    If Not WriteSync AndAlso ((i >= 991) And (i < 1095)) Then
                        Select Case i - 991
                            Case 5, 7, 8, 10 To 13, 15, 16, 18 To 37, 40, 51 To 54, 59, 60
                                skipIndex = True
                        End Select
                    End If
                    ' For these two values, 1191 to 1215 go to 1634 and up, and 1216 to 1279 go to
                    ' 1918 and up. The block from 1280 at 4600 has 81 words when RealTimeData(171)
                    ' is at least 75, and 60 words otherwise.
                    If RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
                        If (i >= 1191) And (i < 1216) Then
                            add = 1634 + i - 1191
                            skipIndex = False
                        End If
                        If (i >= 1216) And (i < 1280) Then
                            add = 1918 + i - 1216
                            skipIndex = False
                        End If
                        If RealTimeData(171) >= 75 Then
                            If (i >= 1280) And (i < 1361) Then
                                add = 4600 + i - 1280
                                skipIndex = False
                            End If
                        ElseIf (i >= 1280) And (i < 1340) Then
                            skipIndex = False
                            add = 4600 + i - 1280
                        End If
                    End If
                    ' Here index 1216 goes to 1918, the same mapping as above, for
                    ' RealTimeData(170) 9560 when RealTimeData(171) is at least 25.
                    If (RealTimeData(170) = 9560 And RealTimeData(171) >= 25) AndAlso ((i >= 1216) And (i < 1280)) Then
                        add = 1918 + i - 1216
                        skipIndex = False
                    End If
                    ' Indexes 1637 to 2074 go to 7000 to 7437, and 2075 to 2512 go to 7438 to
                    ' 7875. The two blocks together form one run of 876 addresses.
                    If RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
                        If (i >= 1637) And (i < 2075) Then
                            add = 7000 + i - 1637
                            skipIndex = False
                        End If
                        If (i >= 2075) And (i < 2513) Then
                            add = 7438 + i - 2075
                            skipIndex = False
                        End If
                    End If
                    If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) >= 13 Then
                        If (i >= 1637) And (i < 2075) Then
                            add = 7000 + i - 1637
                            skipIndex = False
                        End If
                        If (i >= 2075) And (i < 2513) Then
                            add = 7438 + i - 2075
                            skipIndex = False
                        End If
                    End If
                    ' Indexes 2513 to 2517 go to 1113 to 1117 when RealTimeData(171) is at least
                    ' 75. Only 2513 to 2516 are sent when it is between 34 and 74.
                    If InitValue(0) = "HMC9510" Or InitValue(0) = "HGM9520" Or InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Then
                        If RealTimeData(171) >= 75 Then
                            If (i >= 2513) And (i < 2518) Then
                                add = 1113 + i - 2513
                                skipIndex = False
                            End If
                        ElseIf RealTimeData(171) >= 34 AndAlso ((i >= 2513) And (i < 2517)) Then
                            add = 1113 + i - 2513
                            skipIndex = False
                        End If
                    End If
                    ' The same mapping for the other two InitValue(0) names, with limits of 73 and
                    ' 25 instead.
                    If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
                        If RealTimeData(171) >= 73 Then
                            If (i >= 2513) And (i < 2518) Then
                                add = 1113 + i - 2513
                                skipIndex = False
                            End If
                        ElseIf RealTimeData(171) >= 25 AndAlso ((i >= 2513) And (i < 2517)) Then
                            add = 1113 + i - 2513
                            skipIndex = False
                        End If
                    End If
                    ' Indexes 2518 to 2617 go to 6800 to 6899. The RealTimeData(171) minimum is 41
                    ' for the first pair of values and 44 for the other four.
                    If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) >= 41 AndAlso ((i >= 2518) And (i < 2618)) Then
                        add = 6800 + i - 2518
                        skipIndex = False
                    End If
                    If (RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540) AndAlso RealTimeData(171) >= 44 AndAlso ((i >= 2518) And (i < 2618)) Then
                        add = 6800 + i - 2518
                        skipIndex = False
                    End If
                    ' Indexes 2618 to 2977 go to 32768 to 33127. add is UShort, so addresses of
                    ' 32768 and above fit.
                    If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) >= 47 AndAlso ((i >= 2618) And (i < 2978)) Then
                        add = 32768 + i - 2618
                        skipIndex = False
                    End If
                    ' Indexes 2978 to 3323 also start at 32768. Each RealTimeData(170) value
                    ' satisfies only one of these two checks, so the two mappings never apply to
                    ' the same write.
                    If RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
                        If RealTimeData(171) >= 52 AndAlso ((i >= 2978) And (i < 3324)) Then
                            add = 32768 + i - 2978
                            skipIndex = False
                        End If
                    End If
                ElseIf RealTimeData(170) = 9120 Then
                    If (i >= 925) And (i < 1095) Then
                        skipIndex = True
                    End If
                    If (i >= 1095) And (i < 1101) Then
                        add = 1419 + i - 1095
                        skipIndex = False
                    End If
                    If (i >= 1101) And (i < 1191) Then
                        add = 2227 + i - 1101
                        skipIndex = False
                    End If
                    If i >= 1191 Then
                        skipIndex = True
                    End If
                ElseIf i >= 925 Then
                    skipIndex = True
                End If
                ' Index 39 is held back for these two values when RealTimeData(171) is below 78
                ' and its new value is 41 or more.
                If (RealTimeData(170) = 9311 Or RealTimeData(170) = 9321) AndAlso RealTimeData(171) < 78 AndAlso i = 39 AndAlso IndataConfig(39) >= 41 Then
                    skipIndex = True
                End If
                ' This check runs after all the value-specific branches, so indexes 3324 to 3335
                ' always go to 3800 to 3811 whatever was decided before.
                If (i >= 3324) And (i < 3336) Then
                    add = 3800 + i - 3324
                    skipIndex = False
                End If
                If skipIndex = False Then
                    ' One word, IndataConfig(i), is written to address add. ReturnValue keeps the
                    ' result of the last attempted write.
                    ReturnValue = ReadWriteData(0, RW_SingleReg, add, IndataConfig(i), 0)    'Ð´Ö¸Áî
                    If ReturnValue = False Then
                        Dim answer As Integer
                        ' RetryCancel (5) Or YesNo (4) is 5, so the box offers Retry and Cancel.
                        answer = MsgBox(Common.Info(info_Text.写入数据失败), MsgBoxStyle.RetryCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, )
                        If answer = MsgBoxResult.Retry Then
                            ' Lowering i by one cancels the loop's next step, so the same index is
                            ' tried again.
                            i = i - 1
                        Else
                            ' Leaving the loop here stops the progress bar short of 100, so the
                            ' function returns False.
                            Exit For
                        End If
                    End If
                End If
            ElseIf CancelFlag = 0 Then
                WriteConfig = False
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.TLSBtnCancel.Visible = False
                Exit Function
            End If
            ' 15 + i * 85 \ 3335 rises from 15 to 100. Index 3334 gives 99, and only index 3335
            ' gives 100, the value tested after the loop.
            FrmMain.ToolStripProgressBar1.Value = 15 + i * 85 \ (IndataConfig.GetLongLength(0) - 1)
        Next
        ' The PLC data and picture are written only after all the words. Their results do not
        ' change the value this function returns.
        If ComCmd.WritePLC Then
            ComCmd.WritePLC = False
            WritePLCData()
        End If
        If ComCmd.WritePicture Then
            WritePicture()
            ComCmd.WritePicture = False
        End If
        ' A completed loop leaves the bar at 100 and makes the result True, even if an earlier
        ' write failed and Cancel was not chosen.
        If FrmMain.ToolStripProgressBar1.Value = 100 Then
            ReturnValue = True
        End If
        FrmMain.ToolStripProgressBar1.Visible = False
        FrmMain.TLSBtnCancel.Visible = False
        WriteConfig = ReturnValue
    End Function
    Public Sub WriteUcode()
        '°Ñ³£ÓÃ×Ö·û´®µÄ×Ö¿â±íµÄÎ»ÖÃ¡¢Êý¾Ý³¤¶È¡¢³ÌÐò´æÈëModbusÖ¸¶¨µÄµØÖ·
        ByteNum = Mid(Hex(Len(OtherStrWord) + 65536), 2, 4) & Mid(Hex(Len(OtherStrAsc) + 65536), 2, 4) & Mid(Hex(Len(LabelStrWord) + 65536), 2, 4)
        Dim add As UInt16
        ' When the flag is set, the length of StrWord is also written to address 20000 before the
        ' lengths block at 20002.
        If WStrWordUcodeFlag Then
            add = 2
            ReadWriteData(0, RW_SingleReg, 20000, Len(StrWord), 0)
        Else
            add = 2
        End If

        ' The 12-character lengths text goes to 20000 + 2. On failure the translate button is
        ' re-enabled and WorkNum is reset.
        If Not ReadWriteZiKu(0, 10, 20000 + add, Len(ByteNum), ByteNum) Then
            MsgBox(Common.Info(info_Text.写入数据失败))
            Frm_Translate.Button2.Enabled = True
            WorkNum = 0
            Exit Sub
        End If
        ' With the flag set, all three Ucode strings go from 20008. Otherwise only the Other and
        ' Label strings are sent, after the space the StrWord data would take. Example: StrWord
        ' with 100 characters gives 20000 + 208.
        If WStrWordUcodeFlag Then
            ByteNum = StrWordUcode & OtherStrWordUcode & LabelStrWordUcode
            add = 8
        Else
            ByteNum = OtherStrWordUcode & LabelStrWordUcode
            add = Len(StrWord) * 2 + 8
        End If

        ' An empty text is not sent at all.
        If Len(ByteNum) > 0 Then
            If Not ReadWriteZiKu(0, 10, 20000 + add, Len(ByteNum), ByteNum) Then
                MsgBox(Common.Info(info_Text.写入数据失败))
                Frm_Translate.Button2.Enabled = True
                WorkNum = 0
                Exit Sub
            End If
        End If
        ' The flag is cleared and a read-back of the Ucode data is requested through
        ' ComCmd.ReadUcode.
        WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub
    Public Function WriteUcode_New() As Boolean
        '°Ñ³£ÓÃ×Ö·û´®µÄ×Ö¿â±íµÄÎ»ÖÃ¡¢Êý¾Ý³¤¶È¡¢³ÌÐò´æÈëModbusÖ¸¶¨µÄµØÖ·
        If Not ReadWriteZiKu(0, 10, 20008, Len(ZK_Info.NewZK_Unicode), ZK_Info.NewZK_Unicode) Then
            Return False
        End If
        If Not ReadWriteData(0, RW_SingleReg, 20001, CUShort(Len(ZK_Info.NewZK_Str)), CUShort(0)) Then
            Return False
        End If

        WriteUcode_New = True
    End Function
    Public Sub WriteFlashString()
        ' MenuString is copied into ByteNum, the shared buffer the ReadWriteZiKu calls below send.
        ByteNum = MenuString
        ' ccount is the number of full 4096-character blocks. Example: 10000 characters give
        ' ccount 2 and a remainder of 1808.
        Dim ccount As Integer = Len(ByteNum) \ 4096
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 30
        Else
            FrmMain.ToolStripProgressBar1.Value = 50
        End If
        ' For each block address, function 9 is sent with 0 and then with 1, before any data goes
        ' out with function 10. Each block's address is 2048 above the previous one.
        If Len(ByteNum) Mod 4096 = 0 Then
            Dim i As Integer
            For i = 0 To ccount - 1
                If Not ReadWriteZiKu(0, 9, mainotherString_Addr + i * 2048, 0, "0") Then
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
                ' This progress value is divided by the IndataConfig length, not by the block
                ' count.
                FrmMain.ToolStripProgressBar1.Value = (i * 100 \ (IndataConfig.GetLongLength(0) - 1))
                If Not ReadWriteZiKu(0, 9, mainotherString_Addr + i * 2048, 1, "0") Then

                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
            Next
        Else
            Dim i As Integer
            For i = 0 To ccount - 1
                If Not ReadWriteZiKu(0, 9, mainotherString_Addr + i * 2048, 0, "0") Then

                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
                If Not ReadWriteZiKu(0, 9, mainotherString_Addr + i * 2048, 1, "0") Then

                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
            Next
            ' When the length is not a multiple of 4096, the remainder's block at index ccount
            ' gets the same pair of function 9 commands.
            If Not ReadWriteZiKu(0, 9, mainotherString_Addr + (ccount - 0) * 2048, 0, "0") Then

                WorkNum = 0
                Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If
            If Not ReadWriteZiKu(0, 9, mainotherString_Addr + (ccount - 0) * 2048, 1, "0") Then

                WorkNum = 0
                Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If

        End If
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 40
        Else
            FrmMain.ToolStripProgressBar1.Value = 70
        End If

        ' Data pass: block i is characters i * 4096 to i * 4096 + 4095 of ByteNum, sent to
        ' mainotherString_Addr + i * 2048.
        If Len(ByteNum) Mod 4096 = 0 Then
            Dim i As Integer
            For i = 0 To ccount - 1
                'Ð´»¹ÊÇ¶Á
                If Not ReadWriteZiKu(0, 10, mainotherString_Addr + i * 2048, 4096, ByteNum.Substring(i * 4096, 4096)) Then
                    MsgBox(Common.Info(info_Text.写入数据失败))
                    Frm_Translate.Button2.Enabled = True
                    WorkNum = 0
                    Exit Sub
                End If
            Next
        Else
            Dim i As Integer
            For i = 0 To ccount - 1
                'Ð´»¹ÊÇ¶Á
                If Not ReadWriteZiKu(0, 10, mainotherString_Addr + i * 2048, 4096, ByteNum.Substring(i * 4096, 4096)) Then
                    MsgBox(Common.Info(info_Text.写入数据失败))
                    Frm_Translate.Button2.Enabled = True
                    WorkNum = 0
                    Exit Sub
                End If
            Next
            'Ð´»¹ÊÇ¶Á
            If Not ReadWriteZiKu(0, 10, mainotherString_Addr + (ccount - 0) * 2048, Len(ByteNum) Mod 4096, ByteNum.Substring((ccount - 0) * 4096, Len(ByteNum) - (ccount - 0) * 4096)) Then
                MsgBox(Common.Info(info_Text.写入数据失败))
                Frm_Translate.Button2.Enabled = True
                WorkNum = 0
                Exit Sub
            End If

        End If

        ' With ComCmd.WConfig set the bar stops at 70. Otherwise it finishes at 100 and is hidden.
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 70
        Else
            FrmMain.ToolStripProgressBar1.Value = 100
            FrmMain.ToolStripProgressBar1.Visible = False
        End If
        ' The completion message appears only when ReturnFlag is set. The flag is cleared
        ' afterwards, so it shows once per request.
        If ReturnFlag Then
            MsgBox(Common.Info(info_Text.模块配置写入完成))
            If (ComCmd.WConfig = False) Then FrmMain.ToolStripProgressBar1.Visible = False
            ReturnFlag = False
            Frm_Translate.Button2.Enabled = True
        End If
        ' ByteNum is emptied so the next user of the shared buffer starts clean.
        ByteNum = ""
    End Sub
    Public Sub HGM9500_WriteFlashString()
        ' Single-address version: function 9 with 0, function 9 with 1, the whole of ByteNum with
        ' function 10, then function 9 with 2, all at HGM9500_mainotherString_Addr.
        ByteNum = MenuString

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 30
        Else
            FrmMain.ToolStripProgressBar1.Value = 50
        End If
        '»Ö¸´¹¤³§³õÊ¼»¯Öµ
        If (Not ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 0, "0")) Then
            WorkNum = 0
            Frm_Translate.Button2.Enabled = True
            MsgBox(Common.Info(info_Text.写入数据失败), MsgBoxStyle.Information, Common.Info(info_Text.提示))
            Exit Sub
        Else
            FrmMain.ToolStripProgressBar1.Value = 300 \ (IndataConfig.GetLongLength(0) - 1)
        End If
        If (Not ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 1, "0")) Then
            WorkNum = 0
            Frm_Translate.Button2.Enabled = True
            MsgBox(Common.Info(info_Text.写入数据失败), MsgBoxStyle.Information, Common.Info(info_Text.提示))
            Exit Sub
        End If
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 40
        Else
            FrmMain.ToolStripProgressBar1.Value = 70
        End If
        ' NowWriteZK is set only around the data write and cleared at the end of the method.
        NowWriteZK = True
        If Not ReadWriteZiKu(0, 10, HGM9500_mainotherString_Addr, Len(ByteNum), ByteNum) Then
            MsgBox(Common.Info(info_Text.写入数据失败))
            Frm_Translate.Button2.Enabled = True
            WorkNum = 0
            MsgBox(Common.Info(info_Text.写入数据失败), MsgBoxStyle.Information, Common.Info(info_Text.提示))
            Exit Sub
        End If
        ' This check does not re-enable the translate button, unlike the steps before it.
        If (Not ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 2, "0")) Then
            WorkNum = 0
            MsgBox(Common.Info(info_Text.写入数据失败), MsgBoxStyle.Information, Common.Info(info_Text.提示))
            Exit Sub
        End If

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 70
        Else
            FrmMain.ToolStripProgressBar1.Value = 100
            FrmMain.ToolStripProgressBar1.Visible = False
        End If
        If ReturnFlag Then
            MsgBox(Common.Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Common.Info(info_Text.提示))
            If (ComCmd.WConfig = False) Then FrmMain.ToolStripProgressBar1.Visible = False
            ReturnFlag = False
            Frm_Translate.Button2.Enabled = True
        End If
        ByteNum = ""
        NowWriteZK = False
    End Sub
    Public Function HGM9500_WriteFlashString_New() As Boolean
        ' Runs the same four-step sequence as HGM9500_WriteFlashString without messages or
        ' progress updates.
        ByteNum = MenuString

        Dim retry As Integer = 0
        ' Up to three full attempts (retry 0, 1 and 2). A failure at any step restarts from the
        ' first command, and the result stays False unless one attempt completes all four steps.
        Do
            '»Ö¸´¹¤³§³õÊ¼»¯Öµ
            If (Not ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 0, "0")) Then
            Else
                If (Not ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 1, "0")) Then
                Else
                    NowWriteZK = True
                    If Not ReadWriteZiKu(0, 10, HGM9500_mainotherString_Addr, Len(ByteNum), ByteNum) Then
                    Else
                        If (Not ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 2, "0")) Then
                        Else
                            HGM9500_WriteFlashString_New = True
                            Exit Do
                        End If
                    End If
                End If
            End If
            retry += 1
        Loop While retry <= 2

        ' ByteNum and NowWriteZK are reset whether or not an attempt succeeded.
        ByteNum = ""
        NowWriteZK = False
    End Function
    Public Sub WriteFlashZK()
        '´æÊý¾ÝÄÚÈÝµÄModbusµØÖ·
        NowWriteZK = True
        Dim i As UInt16
        ' RealTimeData(170) above 9500, or one of the two listed values, selects the HGM9500_
        ' addresses. Any other value uses Chinese_Addr and Other_Addr.
        If RealTimeData(170) > 9500 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
            If WriteChinese Then
                ' ByteNum is rebuilt from GetZiku for each character of StrWord, OtherStrWord and
                ' LabelStrWord, in that order. This is the same order as the combined table
                ' positions the encoders use.
                ByteNum = ""
                For i = 1 To Len(StrWord)
                    ByteNum = ByteNum & GetZiku(AscW(Mid(StrWord, i, 1)))
                Next
                For i = 1 To Len(OtherStrWord)
                    ByteNum = ByteNum & GetZiku(AscW(Mid(OtherStrWord, i, 1)))
                Next
                For i = 1 To Len(LabelStrWord)
                    ByteNum = ByteNum & GetZiku(AscW(Mid(LabelStrWord, i, 1)))
                Next
                If Not ReadWriteZiKu(0, 10, HGM9500_Chinese_Addr, Len(ByteNum), ByteNum) Then
                    WorkNum = 0
                    Exit Sub
                End If
                If (Not ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 2, "0")) Then
                    WorkNum = 0
                    Exit Sub
                End If
            ElseIf WriteOther Then
                If Not ReadWriteZiKu(0, 10, HGM9500_Other_Addr, Len(ByteNum), ByteNum) Then
                    WorkNum = 0
                    Exit Sub
                End If
                If (Not ReadWriteZiKu(0, 9, HGM9500_Other_Addr, 2, "0")) Then
                    WorkNum = 0
                    Exit Sub
                End If
            End If

        Else
            If WriteChinese Then
                ByteNum = ""
                ' The loop starts at &H100 + 1 = 257, so the first 256 characters of StrWord are
                ' not sent. The data goes to Chinese_Addr + &H1800.
                For i = &H100 + 1 To Len(StrWord)
                    ByteNum = ByteNum & GetZiku(AscW(Mid(StrWord, i, 1)))
                Next
                For i = 1 To Len(OtherStrWord)
                    ByteNum = ByteNum & GetZiku(AscW(Mid(OtherStrWord, i, 1)))
                Next
                For i = 1 To Len(LabelStrWord)
                    ByteNum = ByteNum & GetZiku(AscW(Mid(LabelStrWord, i, 1)))
                Next
                If Not ReadWriteZiKu(0, 10, Chinese_Addr + &H1800, Len(ByteNum), ByteNum) Then
                    WorkNum = 0
                    Exit Sub
                End If
                If (Not ReadWriteZiKu(0, 9, Chinese_Addr + &H1800, 2, "0")) Then
                    WorkNum = 0
                    Exit Sub
                End If
            ElseIf WriteOther Then
                If Not ReadWriteZiKu(0, 10, Other_Addr, Len(ByteNum), ByteNum) Then
                    WorkNum = 0
                    Exit Sub
                End If
                If (Not ReadWriteZiKu(0, 9, Other_Addr, 2, "0")) Then
                    WorkNum = 0
                    Exit Sub
                End If
            End If
        End If
        ' WriteFlashZK_OK is set only at this point, after the chosen writes succeeded or when
        ' neither WriteChinese nor WriteOther was set.
        ByteNum = ""
        NowWriteZK = False
        WriteFlashZK_OK = True
    End Sub
    ''' <summary>
    ''' Sends function 9 with 0 and then with 1 to the addresses that WriteFlashZK later fills. The
    ''' progress value depends only on ComCmd.WConfig.
    ''' </summary>
    Public Sub ClrFlashZK()
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 10
        Else
            FrmMain.ToolStripProgressBar1.Value = 35
        End If
        If RealTimeData(170) > 9500 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
            If WriteChinese Then
                If Not ReadWriteZiKu(0, &H9, HGM9500_Chinese_Addr, 0, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
                If Not ReadWriteZiKu(0, &H9, HGM9500_Chinese_Addr, 1, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
            ElseIf WriteOther Then
                If Not ReadWriteZiKu(0, &H9, HGM9500_Other_Addr, 0, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
                If Not ReadWriteZiKu(0, &H9, HGM9500_Other_Addr, 1, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
            End If

        Else
            ' In the Chinese case on this path, four addresses 2048 apart from Chinese_Addr +
            ' &H1800 are handled, and then Other_Addr as well.
            If WriteChinese Then
                Dim i As Integer
                For i = 0 To 3
                    If Not ReadWriteZiKu(0, &H9, Chinese_Addr + &H1800 + i * 2048, 0, "0") Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If Not ReadWriteZiKu(0, &H9, Chinese_Addr + &H1800 + i * 2048, 1, "0") Then
                        WorkNum = 0
                        Exit Sub
                    End If
                Next
                If Not ReadWriteZiKu(0, &H9, Other_Addr, 0, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
                If Not ReadWriteZiKu(0, &H9, Other_Addr, 1, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
            ElseIf WriteOther Then

                If Not ReadWriteZiKu(0, &H9, Other_Addr, 0, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
                If Not ReadWriteZiKu(0, &H9, Other_Addr, 1, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same command pairs as ClrFlashZK for the Chinese addresses only, without checking
    ''' WriteChinese or WriteOther. It returns False at the first failure.
    ''' </summary>
    Public Function ClrFlashZK_New() As Boolean
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 10
        Else
            FrmMain.ToolStripProgressBar1.Value = 35
        End If
        If RealTimeData(170) > 9500 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
            If Not ReadWriteZiKu(0, &H9, HGM9500_Chinese_Addr, 0, "0") Then
                Return False
            End If
            If Not ReadWriteZiKu(0, &H9, HGM9500_Chinese_Addr, 1, "0") Then
                Return False
            End If
        Else
            Dim i As Integer
            For i = 0 To 3
                If Not ReadWriteZiKu(0, &H9, Chinese_Addr + &H1800 + i * 2048, 0, "0") Then
                    Return False
                End If
                If Not ReadWriteZiKu(0, &H9, Chinese_Addr + &H1800 + i * 2048, 1, "0") Then
                    Return False
                End If
            Next
        End If
        ClrFlashZK_New = True
    End Function
    ''' <summary>
    ''' Sends GetZiku data for every NewZK_Str character, then function 9 with 2. On the
    ''' Chinese_Addr path the first 256 characters are left out, as in WriteFlashZK.
    ''' </summary>
    Public Function WriteFlashZK_New() As Boolean
        '´æÊý¾ÝÄÚÈÝµÄModbusµØÖ·
        NowWriteZK = True
        Dim i As UInt16
        If RealTimeData(170) > 9500 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
            ByteNum = ""

            For i = 1 To Len(ZK_Info.NewZK_Str)
                ByteNum = ByteNum & GetZiku(AscW(Mid(ZK_Info.NewZK_Str, i, 1)))
            Next
            If Not ReadWriteZiKu(0, 10, HGM9500_Chinese_Addr, Len(ByteNum), ByteNum) Then
                Return False
            End If
            If (Not ReadWriteZiKu(0, &H9, HGM9500_Chinese_Addr, 2, "0")) Then
                Return False
            End If

        Else
            ByteNum = ""

            For i = &H100 + 1 To Len(ZK_Info.NewZK_Str)
                ByteNum = ByteNum & GetZiku(AscW(Mid(ZK_Info.NewZK_Str, i, 1)))
            Next
            If Not ReadWriteZiKu(0, 10, Chinese_Addr + &H1800, Len(ByteNum), ByteNum) Then
                Return False

            End If
            If (Not ReadWriteZiKu(0, &H9, Chinese_Addr + &H1800, 2, "0")) Then
                Return False
            End If
        End If
        ' Reached only when both writes succeed.
        ByteNum = ""
        NowWriteZK = False
        Return True
    End Function
    Private Sub GetOtherLine()
        ' Builds ByteNum from the file at LanguagePath. Fields 0 to 21 of each comma-split line
        ' each contribute the two characters at positions 2 and 3. Example: a field "0x4A" adds
        ' "4A".
        Dim str_line As String = ""
        ' Split replaces this array, so the size 25 given here has no effect.
        Dim str_linev(25) As String
        Dim i As Integer

        ByteNum = ""
        Dim str_path As String = LanguagePath
        Dim Filenum As Integer
        Dim readlen As Integer
        Try

            Filenum = FreeFile()
            FileOpen(Filenum, str_path, OpenMode.Input)
            ' LineInput reads one line per pass until EOF.
            While EOF(Filenum) <> True
                str_line = LineInput(Filenum)
                str_linev = Split(str_line, ",")
                For i = 0 To 21
                    ByteNum = ByteNum & str_linev(i).Substring(2, 2)
                Next

                readlen += 1
            End While
            FileClose(Filenum)
        Catch ex As Exception
            MsgBox(ex.ToString)
            FileClose(Filenum)

        End Try


    End Sub
    '=============================================================================================================
    Public Function ReadEventlog() As Boolean
        ' Fills EventLog with four columns per record: category text, name, date and time. The
        ' record count comes from the word at 10000 and the second count from 10001. Records are
        ' four words each from address 10002. The high byte of word 0 is the category and the low
        ' byte is the code looked up in EventLogName.
        Try
            Dim mstr As String
            Dim category As Byte
            Dim I, k, j As Integer
            Dim Eventnum, RealNum As Integer
            ' Reads two words from 10000. Eventnum and RealNum are taken from InData right after,
            ' before any other read replaces it.
            If Not ReadWriteData(ModAddr, RW_MultiReg, 10000, 2, 0) Then
                Return False
            End If
            FrmMain.ToolStripProgressBar1.Value = 2
            FrmMain.ToolStripProgressBar1.Visible = True
            Eventnum = InData(0)
            RealNum = InData(1)
            ' No records: EventLog is reset to a single empty cell and the read counts as a
            ' success.
            If Eventnum = 0 Then
                ReDim EventLog(0, 0)
                Return True
            End If
            Dim RealReadNumMax As Integer
            '170Ã»ÓÐOSÊÂ¼þ¼ÇÂ¼²éÑ¯¼õÉÙ¶ÁÈ¡µÄ¸öÊý
            If (((InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540")) And (RealTimeData(171) >= 83)) Then
                RealReadNumMax = 500
            Else
                RealReadNumMax = 99
            End If
            ReDim EventLog(Eventnum - 1, 3)
            j = 0
            ' With fewer records than the limit, records are read from the highest address down.
            ' Example: Eventnum 3 reads 10010, 10006 and then 10002.
            If (Eventnum < RealReadNumMax) Then

                k = j
                For I = 1 To Eventnum
                    If Not ReadWriteData(ModAddr, RW_MultiReg, 10000 + 4 * (Eventnum - I + 1) - 2, 4, 0) Then
                        ReadEventlog = False
                        Exit Function
                    End If
                    FrmMain.ToolStripProgressBar1.Value = (I * 100 \ Eventnum)
                    ' Category is the high byte of word 0. EventLogName gets the category and the
                    ' low byte.
                    category = (InData(0)) >> 8
                    Select Case category
                        Case 0
                            'ÐÂÔö×°Ôò
                            If InitValue(0) = "HGM9580" Then
                                EventLog(j, 0) = Info(info_Text.模块状态事件)
                            Else
                                EventLog(j, 0) = Info(info_Text.开停机事件)
                            End If
                            mstr = EventLogName(category, InData(0) Mod 256)
                        Case 1
                            EventLog(j, 0) = Info(info_Text.停机报警事件)
                            mstr = EventLogName(category, InData(0) Mod 256)
                        Case 2
                            EventLog(j, 0) = Info(info_Text.跳闸停机报警)
                            mstr = EventLogName(category, InData(0) Mod 256)
                        Case 3
                            EventLog(j, 0) = Info(info_Text.安全跳闸停机)
                            mstr = EventLogName(category, InData(0) Mod 256)
                        Case 4
                            ' Categories 4 and 5 on the listed names get a fixed text and a blank
                            ' name. The SPN pass below fills the name in.
                            If (InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                                EventLog(j, 0) = Info(info_Text.ECU报警停机)
                                mstr = " "
                            Else
                                EventLog(j, 0) = " "
                                mstr = EventLogName(category, InData(0) Mod 256)
                            End If

                        Case 5
                            If (InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                                EventLog(j, 0) = Info(info_Text.ECU警告)
                                mstr = " "
                            Else
                                EventLog(j, 0) = " "
                                mstr = EventLogName(category, InData(0) Mod 256)
                            End If
                        Case Else
                            EventLog(j, 0) = " "
                            mstr = EventLogName(category, InData(0) Mod 256)
                    End Select
                    ' An empty name stops filling. The rows after it stay empty.
                    If Len(mstr) = 0 Then Exit For
                    EventLog(j, 1) = mstr
                    ' The date takes the high and low bytes of word 1 and the high byte of word 2,
                    ' each as two digits after "20". The time takes the low byte of word 2 and
                    ' both bytes of word 3.
                    EventLog(j, 2) = "20" & Right(Format((InData(1)) >> 8, "00"), 2) & "-" & Right(Format((InData(1) Mod 256), "00"), 2) & "-" & Format((InData(2)) >> 8, "00")
                    EventLog(j, 3) = Format((InData(2) Mod 256), "00") & ":" & Format((InData(3)) >> 8, "00") & ":" & Format((InData(3) Mod 256), "00")
                    '·ÖÎöOSÊÂ¼þ
                    j += 1
                Next
                ' Second pass for these names: three words per record from 12005 + 3 * (Eventnum -
                ' I), in the same order as the first pass, because j starts again at k. Only rows
                ' whose column 0 is an ECU text get their name replaced by SPN, FMI and OC values.
                If (((InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540")) And (RealTimeData(171) >= 83)) Then
                    j = k
                    For I = 1 To Eventnum
                        If Not ReadWriteData(ModAddr, RW_MultiReg, 12005 + 3 * (Eventnum - I), 3, 0) Then
                            ReadEventlog = False
                            Exit Function
                        End If
                        Select Case EventLog(j, 0)
                            Case Info(info_Text.ECU报警停机), Info(info_Text.ECU警告)
                                ' SPN joins InData(1) and InData(0) through CU16toUInt32. FMI is
                                ' the low byte of word 2, followed by its selectFMI letter, and OC
                                ' is the high byte.
                                EventLog(j, 1) = "SPN=" & NorleNix.SharedFun.CU16toUInt32(InData(1), InData(0)) & "，" & "FMI=" & Format((InData(2)) Mod 256, "0") & "，" & selectFMI(InData(2) Mod 256) & "，" & "OC=" & Format((InData(2)) >> 8, "0")

                        End Select
                        j += 1
                    Next
                End If
            Else
                ' At or above the limit, RealNum decides the reading order.
                k = j
                If RealNum = 0 Then
                    For I = 1 To Eventnum
                        ' 10000 + 4 * (Eventnum - I) + 2 gives the same addresses as the short
                        ' case, newest address first.
                        If Not ReadWriteData(ModAddr, RW_MultiReg, 10000 + 4 * (Eventnum - I) + 2, 4, 0) Then
                            ReadEventlog = False
                            Exit Function
                        End If
                        FrmMain.ToolStripProgressBar1.Value = (I * 100 \ Eventnum)
                        category = (InData(0)) >> 8
                        Select Case category
                            Case 0
                                'ÐÂÔö×°Ôò
                                If InitValue(0) = "HGM9580" Then
                                    EventLog(j, 0) = Info(info_Text.模块状态事件)
                                Else
                                    EventLog(j, 0) = Info(info_Text.开停机事件)
                                End If
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 1
                                EventLog(j, 0) = Info(info_Text.停机报警事件)
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 2
                                EventLog(j, 0) = Info(info_Text.跳闸停机报警)
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 3
                                ' For this one InitValue(0) name, category 3 gets its name from
                                ' EventMainName instead of EventLogName.
                                If InitValue(0) = "HGM9560" Then
                                    EventLog(j, 0) = Info(info_Text.市电状态)
                                    mstr = EventMainName(InData(0) Mod 256)
                                Else
                                    EventLog(j, 0) = Info(info_Text.跳闸报警2)
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case 4
                                If (InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                                    EventLog(j, 0) = Info(info_Text.ECU报警停机)
                                    mstr = " "
                                Else
                                    EventLog(j, 0) = " "
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case 5
                                If (InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                                    EventLog(j, 0) = Info(info_Text.ECU警告)
                                    mstr = " "
                                Else
                                    EventLog(j, 0) = " "
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case Else
                                EventLog(j, 0) = " "
                                mstr = EventLogName(category, InData(0) Mod 256)
                        End Select
                        If Len(mstr) = 0 Then Exit For
                        EventLog(j, 1) = mstr
                        EventLog(j, 2) = "20" & Right(Format((InData(1)) >> 8, "00"), 2) & "-" & Right(Format((InData(1) Mod 256), "00"), 2) & "-" & Format((InData(2)) >> 8, "00")
                        EventLog(j, 3) = Format((InData(2) Mod 256), "00") & ":" & Format((InData(3)) >> 8, "00") & ":" & Format((InData(3) Mod 256), "00")
                        '·ÖÎöOSÊÂ¼þ
                        j += 1
                    Next


                    If (((InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540")) And (RealTimeData(171) >= 83)) Then
                        j = k
                        For I = 1 To Eventnum
                            If Not ReadWriteData(ModAddr, RW_MultiReg, 12005 + 3 * (Eventnum - I), 3, 0) Then
                                ReadEventlog = False
                                Exit Function
                            End If
                            Select Case EventLog(j, 0)
                                Case Info(info_Text.ECU报警停机), Info(info_Text.ECU警告)
                                    EventLog(j, 1) = "SPN=" & NorleNix.SharedFun.CU16toUInt32(InData(1), InData(0)) & "，" & "FMI=" & Format((InData(2)) Mod 256, "0") & "，" & selectFMI(InData(2) Mod 256) & "，" & "OC=" & Format((InData(2)) >> 8, "0")
                            End Select
                            j += 1
                        Next
                    End If
                Else
                    ' RealNum nonzero: records RealNum down to 1 are read first, then the loop
                    ' wraps to the top. Example: Eventnum 5 and RealNum 2 read 10006 and 10002,
                    ' then 10018, 10014 and 10010.
                    k = j
                    For I = 1 To RealNum
                        If Not ReadWriteData(ModAddr, RW_MultiReg, 10000 + 4 * (RealNum - I + 1) - 2, 4, 0) Then
                            ReadEventlog = False
                            Exit Function
                        End If
                        ' Progress is measured against Eventnum, so across the two loops it rises
                        ' to 100 once.
                        FrmMain.ToolStripProgressBar1.Value = (I * 100 \ Eventnum)
                        category = (InData(0)) >> 8
                        Select Case category
                            Case 0
                                'ÐÂÔö×°Ôò
                                If InitValue(0) = "HGM9580" Then
                                    EventLog(j, 0) = Info(info_Text.模块状态事件)
                                Else
                                    EventLog(j, 0) = Info(info_Text.开停机事件)
                                End If
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 1
                                EventLog(j, 0) = Info(info_Text.停机报警事件)
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 2
                                EventLog(j, 0) = Info(info_Text.跳闸停机报警)
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 3
                                If InitValue(0) = "HGM9560" Then
                                    EventLog(j, 0) = Info(info_Text.市电状态)
                                    mstr = EventMainName(InData(0) Mod 256)
                                Else
                                    EventLog(j, 0) = Info(info_Text.跳闸报警2)
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case 4
                                If (InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                                    EventLog(j, 0) = Info(info_Text.ECU报警停机)
                                    mstr = " "
                                Else
                                    EventLog(j, 0) = " "
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case 5
                                If (InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                                    EventLog(j, 0) = Info(info_Text.ECU警告)
                                    mstr = " "
                                Else
                                    EventLog(j, 0) = " "
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case Else
                                EventLog(j, 0) = " "
                                mstr = EventLogName(category, InData(0) Mod 256)
                        End Select
                        If Len(mstr) = 0 Then Exit For
                        EventLog(j, 1) = mstr
                        EventLog(j, 2) = "20" & Right(Format((InData(1)) >> 8, "00"), 2) & "-" & Right(Format((InData(1) Mod 256), "00"), 2) & "-" & Format((InData(2)) >> 8, "00")
                        EventLog(j, 3) = Format((InData(2) Mod 256), "00") & ":" & Format((InData(3)) >> 8, "00") & ":" & Format((InData(3) Mod 256), "00")
                        '·ÖÎöOSÊÂ¼þ
                        j += 1
                    Next

                    If (((InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540")) And (RealTimeData(171) >= 83)) Then
                        j = k
                        For I = 1 To RealNum
                            ' The SPN pass follows the same wrap order: 12005 + 3 * (RealNum - I)
                            ' first, then the upper records below.
                            If Not ReadWriteData(ModAddr, RW_MultiReg, 12005 + 3 * (RealNum - I), 3, 0) Then
                                ReadEventlog = False
                                Exit Function
                            End If
                            Select Case EventLog(j, 0)
                                Case Info(info_Text.ECU报警停机), Info(info_Text.ECU警告)
                                    EventLog(j, 1) = "SPN=" & NorleNix.SharedFun.CU16toUInt32(InData(1), InData(0)) & "，" & "FMI=" & Format((InData(2)) Mod 256, "0") & "，" & selectFMI(InData(2) Mod 256) & "，" & "OC=" & Format((InData(2)) >> 8, "0")
                            End Select
                            j += 1
                        Next
                    End If
                    ' k marks where the wrapped part starts, so the SPN pass for it can go back to
                    ' the same rows.
                    k = j

                    For I = RealNum + 1 To Eventnum
                        If Not ReadWriteData(ModAddr, RW_MultiReg, 10000 + 4 * (Eventnum - I + RealNum + 1) - 2, 4, 0) Then
                            ReadEventlog = False
                            Exit Function
                        End If
                        FrmMain.ToolStripProgressBar1.Value = (I * 100 \ Eventnum)
                        category = (InData(0)) >> 8
                        Select Case category
                            Case 0
                                'ÐÂÔö×°Ôò
                                If InitValue(0) = "HGM9580" Then
                                    EventLog(j, 0) = Info(info_Text.模块状态事件)
                                Else
                                    EventLog(j, 0) = Info(info_Text.开停机事件)
                                End If
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 1
                                EventLog(j, 0) = Info(info_Text.停机报警事件)
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 2
                                EventLog(j, 0) = Info(info_Text.跳闸停机报警)
                                mstr = EventLogName(category, InData(0) Mod 256)
                            Case 3
                                If InitValue(0) = "HGM9560" Then
                                    EventLog(j, 0) = Info(info_Text.市电状态)
                                    mstr = EventMainName(InData(0) Mod 256)
                                Else
                                    EventLog(j, 0) = Info(info_Text.跳闸报警2)
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case 4
                                If (InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                                    EventLog(j, 0) = Info(info_Text.ECU报警停机)
                                    mstr = " "
                                Else
                                    EventLog(j, 0) = " "
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case 5
                                If (InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                                    EventLog(j, 0) = Info(info_Text.ECU警告)
                                    mstr = " "
                                Else
                                    EventLog(j, 0) = " "
                                    mstr = EventLogName(category, InData(0) Mod 256)
                                End If
                            Case Else
                                EventLog(j, 0) = " "
                                mstr = EventLogName(category, InData(0) Mod 256)

                        End Select
                        If Len(mstr) = 0 Then Exit For
                        EventLog(j, 1) = mstr
                        EventLog(j, 2) = "20" & Right(Format((InData(1)) >> 8, "00"), 2) & "-" & Right(Format((InData(1) Mod 256), "00"), 2) & "-" & Format((InData(2)) >> 8, "00")
                        EventLog(j, 3) = Format((InData(2) Mod 256), "00") & ":" & Format((InData(3)) >> 8, "00") & ":" & Format((InData(3) Mod 256), "00")
                        '·ÖÎöOSÊÂ¼þ
                        j += 1
                    Next

                    If (((InitValue(0) = "HMC9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540")) And (RealTimeData(171) >= 83)) Then
                        j = k
                        For I = RealNum + 1 To Eventnum
                            If Not ReadWriteData(ModAddr, RW_MultiReg, 12005 + 3 * (Eventnum - I + RealNum), 3, 0) Then
                                ReadEventlog = False
                                Exit Function
                            End If
                            Select Case EventLog(j, 0)
                                Case Info(info_Text.ECU报警停机), Info(info_Text.ECU警告)
                                    EventLog(j, 1) = "SPN=" & NorleNix.SharedFun.CU16toUInt32(InData(1), InData(0)) & "，" & "FMI=" & Format((InData(2)) Mod 256, "0") & "，" & selectFMI(InData(2) Mod 256) & "，" & "OC=" & Format((InData(2)) >> 8, "0")
                            End Select
                            j += 1
                        Next
                    End If
                End If
            End If
            ' Frm_Event.ReadLog runs only after all reads succeed.
            Frm_Event.ReadLog()
            Return True
        Catch ex As Exception
            Return False
        Finally

        End Try
    End Function
    Public Function ReadEventlog_More() As Boolean
        ' Same count words as ReadEventlog, but each record here is 30 words and fills up to 26 of
        ' EventLog's 30 columns.
        If Not ReadWriteData(ModAddr, RW_MultiReg, 10000, 2, 0) Then
            ReadEventlog_More = False
            Exit Function
        End If
        FrmMain.ToolStripProgressBar1.Value = 2
        FrmMain.ToolStripProgressBar1.Visible = True

        Dim mstr As String
        Dim category As Byte
        Dim I As Byte
        Dim J As Byte
        Dim Eventnum As Byte
        Eventnum = InData(0)
        Dim RealNum As Byte
        RealNum = InData(1)
        If Eventnum = 0 Then
            ReDim EventLog(0, 0)
            ReadEventlog_More = True
            Exit Function
        End If
        ReDim EventLog(Eventnum - 1, 29)
        J = 0
        ' The limit here is always 99, whatever the InitValue(0) name.
        If Eventnum < 99 Then
            For I = 1 To Eventnum
                ' Records are 30 words apart from 10002, read from the highest address down.
                ' Example: Eventnum 3 reads 10062, 10032 and then 10002.
                If Not ReadWriteData(ModAddr, RW_MultiReg, 10000 + 30 * (Eventnum - I) + 2, 30, 0) Then
                    ReadEventlog_More = False
                    Exit Function
                End If
                FrmMain.ToolStripProgressBar1.Value = (I * 100 \ Eventnum)
                category = (InData(0)) >> 8
                Select Case category
                    Case 0
                        EventLog(J, 0) = Info(info_Text.开停机事件)
                    Case 1
                        EventLog(J, 0) = Info(info_Text.停机报警事件)
                    Case 2
                        EventLog(J, 0) = Info(info_Text.跳闸停机报警)
                    Case Else
                        EventLog(J, 0) = " "
                End Select
                mstr = EventLogName(category, InData(0) Mod 256)
                If Len(mstr) = 0 Then Exit For
                EventLog(J, 1) = mstr
                ' Unlike ReadEventlog, the year and month are not passed through Right, so a byte
                ' over 99 prints in full.
                EventLog(J, 2) = "20" & Format((InData(1)) >> 8, "00") & "-" & Format((InData(1) Mod 256), "00") & "-" & Format((InData(2)) >> 8, "00")
                EventLog(J, 3) = Format((InData(2) Mod 256), "00") & ":" & Format((InData(3)) >> 8, "00") & ":" & Format((InData(3) Mod 256), "00")
                EventLog(J, 4) = InData(4)
                EventLog(J, 5) = InData(5)
                EventLog(J, 6) = InData(6)
                EventLog(J, 7) = InData(7)
                EventLog(J, 8) = InData(8)
                EventLog(J, 9) = InData(9)
                ' Words 10 and 17 are divided by 10 and shown with one decimal. Words 18 to 20 are
                ' divided by 10 with no format.
                EventLog(J, 10) = Format((InData(10) / 10), "0.0")
                EventLog(J, 11) = InData(11)
                EventLog(J, 12) = InData(12)
                EventLog(J, 13) = InData(13)
                EventLog(J, 14) = InData(14)
                EventLog(J, 15) = InData(15)
                EventLog(J, 16) = InData(16)
                EventLog(J, 17) = Format((InData(17) / 10), "0.0")
                EventLog(J, 18) = InData(18) / 10   'Ó¦Á¦Öµ
                EventLog(J, 19) = InData(19) / 10
                EventLog(J, 20) = InData(20) / 10
                ' Word 22 is the high half and word 21 the low half of one 32-bit value, which
                ' goes through Cint32 and is shown divided by 10 with one decimal.
                EventLog(J, 21) = Format(((Cint32((CUInt(InData(22)) << 16) + (InData(21)))) / 10), "0.0")
                ' In words 23 to 26, 32767 shows as "++++" and 32766 as "####". Any other value is
                ' shown as read, except word 26, which is divided by 10.
                If InData(23) = 32767 Then
                    EventLog(J, 22) = "++++"
                ElseIf InData(23) = 32766 Then
                    EventLog(J, 22) = "####"
                Else
                    EventLog(J, 22) = InData(23)
                End If
                If InData(24) = 32767 Then
                    EventLog(J, 23) = "++++"
                ElseIf InData(24) = 32766 Then
                    EventLog(J, 23) = "####"
                Else
                    EventLog(J, 23) = InData(24)
                End If

                If InData(25) = 32767 Then
                    EventLog(J, 24) = "++++"
                ElseIf InData(25) = 32766 Then
                    EventLog(J, 24) = "####"
                Else
                    EventLog(J, 24) = InData(25)
                End If
                If InData(26) = 32767 Then
                    EventLog(J, 25) = "++++"
                ElseIf InData(26) = 32766 Then
                    EventLog(J, 25) = "####"
                Else
                    EventLog(J, 25) = InData(26) / 10  'µç³ØµçÑ¹Ö®ÌîµÄ
                End If

                J += 1
            Next
        Else
            ' The same field decoding as above, repeated for the two orders used when the count is
            ' at or above the limit.
            If RealNum = 0 Then
                For I = 1 To Eventnum
                    If Not ReadWriteData(ModAddr, RW_MultiReg, 10000 + 30 * (Eventnum - I) + 2, 30, 0) Then
                        ReadEventlog_More = False
                        Exit Function
                    End If
                    FrmMain.ToolStripProgressBar1.Value = (I * 100 \ Eventnum)
                    category = (InData(0)) >> 8
                    Select Case category
                        Case 0
                            EventLog(J, 0) = Info(info_Text.开停机事件)
                        Case 1
                            EventLog(J, 0) = Info(info_Text.停机报警事件)
                        Case 2
                            EventLog(J, 0) = Info(info_Text.跳闸停机报警)
                        Case Else
                            EventLog(J, 0) = " "
                    End Select
                    mstr = EventLogName(category, InData(0) Mod 256)
                    If Len(mstr) = 0 Then Exit For
                    EventLog(J, 1) = mstr
                    EventLog(J, 2) = "20" & Format((InData(1)) >> 8, "00") & "-" & Format((InData(1) Mod 256), "00") & "-" & Format((InData(2)) >> 8, "00")
                    EventLog(J, 3) = Format((InData(2) Mod 256), "00") & ":" & Format((InData(3)) >> 8, "00") & ":" & Format((InData(3) Mod 256), "00")
                    EventLog(J, 4) = InData(4)
                    EventLog(J, 5) = InData(5)
                    EventLog(J, 6) = InData(6)
                    EventLog(J, 7) = InData(7)
                    EventLog(J, 8) = InData(8)
                    EventLog(J, 9) = InData(9)
                    EventLog(J, 10) = Format((InData(10) / 10), "0.0")
                    EventLog(J, 11) = InData(11)
                    EventLog(J, 12) = InData(12)
                    EventLog(J, 13) = InData(13)
                    EventLog(J, 14) = InData(14)
                    EventLog(J, 15) = InData(15)
                    EventLog(J, 16) = InData(16)
                    EventLog(J, 17) = Format((InData(17) / 10), "0.0")
                    EventLog(J, 18) = InData(18) / 10   'Ó¦Á¦Öµ
                    EventLog(J, 19) = InData(19) / 10
                    EventLog(J, 20) = InData(20) / 10
                    EventLog(J, 21) = Format(((Cint32((CUInt(InData(22)) << 16) + (InData(21)))) / 10), "0.0")
                    If InData(23) = 32767 Then
                        EventLog(J, 22) = "++++"
                    ElseIf InData(23) = 32766 Then
                        EventLog(J, 22) = "####"
                    Else
                        EventLog(J, 22) = InData(23)
                    End If
                    If InData(24) = 32767 Then
                        EventLog(J, 23) = "++++"
                    ElseIf InData(24) = 32766 Then
                        EventLog(J, 23) = "####"
                    Else
                        EventLog(J, 23) = InData(24)
                    End If

                    If InData(25) = 32767 Then
                        EventLog(J, 24) = "++++"
                    ElseIf InData(25) = 32766 Then
                        EventLog(J, 24) = "####"
                    Else
                        EventLog(J, 24) = InData(25)
                    End If
                    If InData(26) = 32767 Then
                        EventLog(J, 25) = "++++"
                    ElseIf InData(26) = 32766 Then
                        EventLog(J, 25) = "####"
                    Else
                        EventLog(J, 25) = InData(26) / 10 'µç³ØµçÑ¹Ö®ÌîµÄ
                    End If
                    J += 1
                Next
            Else
                ' The wrap order with 30-word records. Example: Eventnum 5 and RealNum 2 read
                ' 10032 and 10002, then 10122, 10092 and 10062.
                For I = 1 To RealNum
                    If Not ReadWriteData(ModAddr, RW_MultiReg, 10000 + 30 * (RealNum - I) + 2, 30, 0) Then
                        ReadEventlog_More = False
                        Exit Function
                    End If
                    FrmMain.ToolStripProgressBar1.Value = (I * 100 \ Eventnum)
                    category = (InData(0)) >> 8
                    Select Case category
                        Case 0
                            EventLog(J, 0) = Info(info_Text.开停机事件)
                        Case 1
                            EventLog(J, 0) = Info(info_Text.停机报警事件)
                        Case 2
                            EventLog(J, 0) = Info(info_Text.跳闸停机报警)
                        Case Else
                            EventLog(J, 0) = " "
                    End Select
                    mstr = EventLogName(category, InData(0) Mod 256)
                    If Len(mstr) = 0 Then Exit For
                    EventLog(J, 1) = mstr
                    EventLog(J, 2) = "20" & Format((InData(1)) >> 8, "00") & "-" & Format((InData(1) Mod 256), "00") & "-" & Format((InData(2)) >> 8, "00")
                    EventLog(J, 3) = Format((InData(2) Mod 256), "00") & ":" & Format((InData(3)) >> 8, "00") & ":" & Format((InData(3) Mod 256), "00")
                    EventLog(J, 4) = InData(4)
                    EventLog(J, 5) = InData(5)
                    EventLog(J, 6) = InData(6)
                    EventLog(J, 7) = InData(7)
                    EventLog(J, 8) = InData(8)
                    EventLog(J, 9) = InData(9)
                    EventLog(J, 10) = Format((InData(10) / 10), "0.0")
                    EventLog(J, 11) = InData(11)
                    EventLog(J, 12) = InData(12)
                    EventLog(J, 13) = InData(13)
                    EventLog(J, 14) = InData(14)
                    EventLog(J, 15) = InData(15)
                    EventLog(J, 16) = InData(16)
                    EventLog(J, 17) = Format((InData(17) / 10), "0.0")
                    EventLog(J, 18) = InData(18) / 10   'Ó¦Á¦Öµ
                    EventLog(J, 19) = InData(19) / 10
                    EventLog(J, 20) = InData(20) / 10
                    EventLog(J, 21) = Format(((Cint32((CUInt(InData(22)) << 16) + (InData(21)))) / 10), "0.0")
                    If InData(23) = 32767 Then
                        EventLog(J, 22) = "++++"
                    ElseIf InData(23) = 32766 Then
                        EventLog(J, 22) = "####"
                    Else
                        EventLog(J, 22) = InData(23)
                    End If
                    If InData(24) = 32767 Then
                        EventLog(J, 23) = "++++"
                    ElseIf InData(24) = 32766 Then
                        EventLog(J, 23) = "####"
                    Else
                        EventLog(J, 23) = InData(24)
                    End If

                    If InData(25) = 32767 Then
                        EventLog(J, 24) = "++++"
                    ElseIf InData(25) = 32766 Then
                        EventLog(J, 24) = "####"
                    Else
                        EventLog(J, 24) = InData(25)
                    End If
                    If InData(26) = 32767 Then
                        EventLog(J, 25) = "++++"
                    ElseIf InData(26) = 32766 Then
                        EventLog(J, 25) = "####"
                    Else
                        EventLog(J, 25) = InData(26) / 10 'µç³ØµçÑ¹Ö®ÌîµÄ
                    End If
                    J += 1
                Next
                For I = RealNum + 1 To Eventnum
                    If Not ReadWriteData(ModAddr, RW_MultiReg, 10000 + 30 * (Eventnum - I + RealNum) + 2, 30, 0) Then
                        ReadEventlog_More = False
                        Exit Function
                    End If
                    FrmMain.ToolStripProgressBar1.Value = (I * 100 \ Eventnum)
                    category = (InData(0)) >> 8
                    Select Case category
                        Case 0
                            EventLog(J, 0) = Info(info_Text.开停机事件)
                        Case 1
                            EventLog(J, 0) = Info(info_Text.停机报警事件)
                        Case 2
                            EventLog(J, 0) = Info(info_Text.跳闸停机报警)
                        Case Else
                            EventLog(J, 0) = " "
                    End Select
                    mstr = EventLogName(category, InData(0) Mod 256)
                    If Len(mstr) = 0 Then Exit For
                    EventLog(J, 1) = mstr
                    EventLog(J, 2) = "20" & Format((InData(1)) >> 8, "00") & "-" & Format((InData(1) Mod 256), "00") & "-" & Format((InData(2)) >> 8, "00")
                    EventLog(J, 3) = Format((InData(2) Mod 256), "00") & ":" & Format((InData(3)) >> 8, "00") & ":" & Format((InData(3) Mod 256), "00")
                    EventLog(J, 4) = InData(4)
                    EventLog(J, 5) = InData(5)
                    EventLog(J, 6) = InData(6)
                    EventLog(J, 7) = InData(7)
                    EventLog(J, 8) = InData(8)
                    EventLog(J, 9) = InData(9)
                    EventLog(J, 10) = Format((InData(10) / 10), "0.0")
                    EventLog(J, 11) = InData(11)
                    EventLog(J, 12) = InData(12)
                    EventLog(J, 13) = InData(13)
                    EventLog(J, 14) = InData(14)
                    EventLog(J, 15) = InData(15)
                    EventLog(J, 16) = InData(16)
                    EventLog(J, 17) = Format((InData(17) / 10), "0.0")
                    EventLog(J, 18) = InData(18) / 10   'Ó¦Á¦Öµ
                    EventLog(J, 19) = InData(19) / 10
                    EventLog(J, 20) = InData(20) / 10
                    EventLog(J, 21) = Format(((Cint32((CUInt(InData(22)) << 16) + (InData(21)))) / 10), "0.0")
                    If InData(23) = 32767 Then
                        EventLog(J, 22) = "++++"
                    ElseIf InData(23) = 32766 Then
                        EventLog(J, 22) = "####"
                    Else
                        EventLog(J, 22) = InData(23)
                    End If
                    If InData(24) = 32767 Then
                        EventLog(J, 23) = "++++"
                    ElseIf InData(24) = 32766 Then
                        EventLog(J, 23) = "####"
                    Else
                        EventLog(J, 23) = InData(24)
                    End If

                    If InData(25) = 32767 Then
                        EventLog(J, 24) = "++++"
                    ElseIf InData(25) = 32766 Then
                        EventLog(J, 24) = "####"
                    Else
                        EventLog(J, 24) = InData(25)
                    End If
                    If InData(26) = 32767 Then
                        EventLog(J, 25) = "++++"
                    ElseIf InData(26) = 32766 Then
                        EventLog(J, 25) = "####"
                    Else
                        EventLog(J, 25) = InData(26) / 10 'µç³ØµçÑ¹Ö®ÌîµÄ
                    End If
                    J += 1
                Next
            End If
        End If
        ' Frm_Event_More.ReadLog runs only when every read succeeded.
        Frm_Event_More.ReadLog()
        ReadEventlog_More = True
    End Function
    ''' <summary>
    ''' Sends PicData to WritePic_Addr with the same sequence used elsewhere: function 9 with 0,
    ''' function 9 with 1, the data with function 10, then function 9 with 2. Any failure resets
    ''' WorkNum and returns.
    ''' </summary>
    Public Sub WritePicture()
        Dim X As Integer
        Dim Y As Integer
        Dim mstr As String = ""
        FrmMain.ToolStripProgressBar1.Value = 0
        If Not ReadWriteZiKu(0, &H9, WritePic_Addr, 0, "0") Then
            WorkNum = 0
            Exit Sub
        End If
        If Not ReadWriteZiKu(0, &H9, WritePic_Addr, 1, "0") Then
            WorkNum = 0
            Exit Sub
        End If
        FrmMain.ToolStripProgressBar1.Value = 2
        ' X is the outer loop, so the text runs PicData(0, 0), PicData(0, 1) and onward, two hex
        ' digits per element. Example: 10 becomes "0A". For a value above 255, Right keeps only
        ' the last two digits.
        For X = 0 To PicData.GetLength(0) - 1
            For Y = 0 To PicData.GetLength(1) - 1
                mstr = mstr & Right("0" & Hex(PicData(X, Y)), 2)
            Next
        Next
        If Not ReadWriteZiKu(0, 10, WritePic_Addr, Len(mstr), mstr) Then
            WorkNum = 0
            Exit Sub
        End If
        ' The progress bar reaches 100 only after the final command succeeds.
        FrmMain.ToolStripProgressBar1.Value = 90
        If (Not ReadWriteZiKu(0, 9, WritePic_Addr, 2, "0")) Then
            WorkNum = 0
            Exit Sub
        End If
        FrmMain.ToolStripProgressBar1.Value = 100
    End Sub
    '------------------------------
    Public Function selectFMI(ByVal FMI As UInt16) As String
        ' Turns an FMI code into the one-letter tag added to the SPN text. 0, 3, 6, 15 and 16 give
        ' "H", 1, 4, 5, 17 and 18 give "L", and every other value gives "F".
        Select Case FMI
            Case 0, 3, 6, 15, 16
                Return "H"
            Case 1, 4, 5, 17, 18
                Return "L"
            Case Else
                Return "F"
        End Select

    End Function


End Module
