' Builds a readable listing of the controller settings held in IndataConfig, writes it to a fixed
' temporary file in the application's startup folder, and then opens a maximized print preview for
' a new PrintDocument. PrintConfig fills a 501-slot string buffer in a fixed order. It advances a
' running index before each write, so each section heading, value line or blank separator takes
' the next slot. Each value line pairs GetName(n) with IndataConfig(n), shown as a raw number, a
' number scaled by ten, text unpacked from register bytes, or text chosen through EnableLanguage,
' CH_EN_TW or an inline Select Case. InitValue(1) picks Simplified Chinese, Traditional Chinese or
' English for headings and inline texts, and InitValue(0) decides whether the mains section
' appears at all. The preview stage runs only after the listing has been written and its file
' closed; an error while building or writing shows a message and returns without a preview.
Imports System.IO
Imports System.IO.StringReader
Imports System.Drawing.Printing

Partial Public Class HGM93XXMPU
    Inherits Controller

    ''' <summary>
    ''' Takes no arguments and reads only shared state, so its output depends entirely on what
    ''' IndataConfig, InitValue and GetName hold at the moment of the call. The printout follows the
    ''' order of the statements below, not the register numbering. Moving a block of statements
    ''' moves that block in the file, and a register with no statement here never appears.
    ''' </summary>
    Public Shared Sub PrintConfig()
        ' Receives a number from FreeFile. The Finally of the first Try closes it, so the channel
        ' is released whether the listing is written or an exception cuts it short.
        Dim file As Integer
        ' register is the IndataConfig index in the loops. It doubles as the GetName index, so label and
        ' value always come from the same position.
        Dim register As Integer = 0
        ' Index of the last filled slot in sd while the listing is built. It is reused as the
        ' counter of the final write-out loop, so its building value is gone once writing starts.
        Dim i As Integer
        ' Declared with upper bound 500, giving 501 slots. A slot that is never assigned stays
        ' Nothing and is skipped on output, which is how unmatched Select Case values and double
        ' increments of i vanish from the file. A listing that needs more than 501 lines raises an
        ' index error, which the Catch reports with the print error message and no preview.
        Dim sd(500) As String
        ' Collects the characters unpacked from one run of text registers. It is reset before each
        ' run, so one run's text never carries into the next label.
        Dim txt As String = ""
        ' Carries the line built by the Select Case inside the digital input and output loops to
        ' the write that follows it. Skipped registers leave it untouched and never reach that
        ' write.
        Dim OutStr As String = ""
        Try

            ' FreeFile returns a file number not currently in use by the legacy file functions, so
            ' this channel cannot clash with one already open.
            file = FreeFile()
            ' OpenMode.Output creates the file or truncates an existing one, so every call
            ' replaces the previous listing under the same fixed name in the startup folder.
            FileOpen(file, Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", OpenMode.Output)

            ' These three assignments happen once the file is open and before any line is built.
            ' Nothing later in the method restores them, so they stay in effect even if building
            ' fails.
            ReadWriteFlag = False
            fr.Enabled = False
            fr.Enabled = True


            ' Starts the buffer at slot 0, so when the mains section is written its heading is the
            ' first line of the file.
            i = 0

            ' Plain string equality with InitValue(0), with no trimming or case folding. For any
            ' other value i stays 0, and the increment just after this block moves it to 1. sd(0)
            ' is then never assigned, so the file opens directly with the status delay heading.
            If InitValue(0) = "HGM9320MPU(CAN)" Then
                ' Language code in InitValue(1): 0 selects the Simplified Chinese text, 2 the
                ' Traditional Chinese text, and every other value, including unexpected ones,
                ' falls through to English. The same three-way test is repeated for each heading
                ' and inline table below.
                If InitValue(1) = 0 Then
                    sd(i) = "------------市电设置------------"
                ElseIf InitValue(1) = 2 Then
                    sd(i) = "------------市電設置------------"
                Else
                    sd(i) = "------------Mains------------"
                End If
                i = i + 1
                ' Enumerated registers pass the raw value, together with the three language
                ' tables, to CH_EN_TW and append the text it returns. Only this line separates
                ' label and value with two spaces after the equals sign.
                sd(i) = GetName(0) + " =  " + CH_EN_TW(IndataConfig(0), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
                i = i + 1
                ' Numeric registers go through CStr with no scaling or unit, so the file shows the
                ' value exactly as stored.
                sd(i) = GetName(1) + " = " + CStr(IndataConfig(1))
                i = i + 1
                ' Divided by 10 before printing, which gives one implied decimal place. A stored
                ' 505 prints as 50.5 and a stored 500 as 50, with the decimal separator taken from
                ' the current culture. This line uses a bare = with no spaces.
                sd(i) = GetName(2) + "=" + CStr(IndataConfig(2) / 10)
                i = i + 1
                sd(i) = GetName(3) + " = " + CStr(IndataConfig(3))
                i = i + 1
                sd(i) = GetName(4) + " = " + CStr(IndataConfig(4))
                i = i + 1
                ' Flag-style registers are not printed as numbers. The value is handed to
                ' EnableLanguage and its text is appended instead.
                sd(i) = GetName(5) + " = " + EnableLanguage(IndataConfig(5))
                i = i + 1
                sd(i) = GetName(6) + " = " + CStr(IndataConfig(6))
                i = i + 1
                sd(i) = GetName(7) + " = " + CStr(IndataConfig(7))
                i = i + 1
                sd(i) = GetName(8) + " = " + EnableLanguage(IndataConfig(8))
                i = i + 1
                sd(i) = GetName(9) + " = " + CStr(IndataConfig(9))
                i = i + 1
                sd(i) = GetName(10) + " = " + CStr(IndataConfig(10))
                i = i + 1
                sd(i) = GetName(11) + " = " + CStr(IndataConfig(11))
                i = i + 1
                sd(i) = GetName(12) + " = " + EnableLanguage(IndataConfig(12))
                i = i + 1
                sd(i) = GetName(13) + " = " + CStr(IndataConfig(13))
                i = i + 1
                sd(i) = GetName(14) + " = " + CStr(IndataConfig(14))
                i = i + 1
                sd(i) = GetName(15) + " = " + CStr(IndataConfig(15))
                i = i + 1
                sd(i) = GetName(16) + " = " + EnableLanguage(IndataConfig(16))
                i = i + 1
                sd(i) = GetName(17) + " = " + CStr(IndataConfig(17))
                i = i + 1
                sd(i) = GetName(18) + " = " + CStr(IndataConfig(18))
                i = i + 1
                sd(i) = GetName(19) + " = " + CStr(IndataConfig(19))
                i = i + 1
                sd(i) = GetName(20) + " = " + EnableLanguage(IndataConfig(20))
                i = i + 1
                sd(i) = GetName(21) + " = " + CStr(IndataConfig(21))
                i = i + 1
                sd(i) = GetName(22) + " = " + CStr(IndataConfig(22))
                i = i + 1
                sd(i) = GetName(23) + " = " + CStr(IndataConfig(23))
                i = i + 1
                sd(i) = GetName(24) + " = " + EnableLanguage(IndataConfig(24))
                i = i + 1
                sd(i) = GetName(25) + " = " + EnableLanguage(IndataConfig(25))
            End If

            ' Runs whether or not the mains block was written, so the status delay heading always
            ' lands in the slot after the last one used.
            i = i + 1
            If InitValue(1) = 0 Then
                sd(i) = "------------状态延时------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------状态延时------------"
            Else
                sd(i) = "------------Staus Delay------------"
            End If
            ' Registers 26 to 38 give 13 numeric lines with a bare = separator. i is advanced
            ' inside the loop before each write, so after the loop it still points at the last
            ' filled slot.
            For register = 26 To 38
                i = i + 1
                sd(i) = GetName(register) + "=" + CStr(IndataConfig(register))
            Next
            i = i + 1
            If InitValue(1) = 0 Then
                sd(i) = "------------发动机设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------發動機設置------------"
            Else
                sd(i) = "------------Engine ------------"
            End If
            i = i + 1
            ' Engine type is decoded through the EngineType tables. The engine section then runs
            ' from register 39 to 76, and only register 73 is handled inline.
            sd(i) = GetName(39) + " = " + CH_EN_TW(IndataConfig(39), ParaSet.EngineType_C, ParaSet.EngineType_E, ParaSet.EngineType_TW)
            i = i + 1
            sd(i) = GetName(40) + " = " + CStr(IndataConfig(40))
            i = i + 1
            sd(i) = GetName(41) + " = " + CStr(IndataConfig(41))
            i = i + 1
            sd(i) = GetName(42) + " = " + CStr(IndataConfig(42))
            i = i + 1
            sd(i) = GetName(43) + " = " + CStr(IndataConfig(43))
            i = i + 1
            sd(i) = GetName(44) + " = " + CStr(IndataConfig(44))
            i = i + 1
            sd(i) = GetName(45) + " = " + EnableLanguage(IndataConfig(45))
            i = i + 1
            sd(i) = GetName(46) + " = " + CStr(IndataConfig(46))
            i = i + 1
            sd(i) = GetName(47) + " = " + CStr(IndataConfig(47))
            i = i + 1
            sd(i) = GetName(48) + " = " + EnableLanguage(IndataConfig(48))
            i = i + 1
            sd(i) = GetName(49) + " = " + CStr(IndataConfig(49))
            i = i + 1
            sd(i) = GetName(50) + " = " + CStr(IndataConfig(50))
            i = i + 1
            sd(i) = GetName(51) + " = " + EnableLanguage(IndataConfig(51))
            i = i + 1
            sd(i) = GetName(52) + " = " + CStr(IndataConfig(52))
            i = i + 1
            sd(i) = GetName(53) + " = " + CStr(IndataConfig(53))
            i = i + 1
            sd(i) = GetName(54) + " = " + CStr(IndataConfig(54))
            i = i + 1
            sd(i) = GetName(55) + " = " + EnableLanguage(IndataConfig(55))
            i = i + 1
            sd(i) = GetName(56) + " = " + CStr(IndataConfig(56))
            i = i + 1
            sd(i) = GetName(57) + " = " + CStr(IndataConfig(57))
            i = i + 1
            sd(i) = GetName(58) + " = " + CStr(IndataConfig(58))
            i = i + 1
            ' Another register scaled by ten: a stored 15 prints as 1.5 and a stored 20 as 2.
            sd(i) = GetName(59) + " = " + CStr(IndataConfig(59) / 10)
            i = i + 1
            sd(i) = GetName(60) + " = " + EnableLanguage(IndataConfig(60))
            i = i + 1
            sd(i) = GetName(61) + " = " + CStr(IndataConfig(61))
            i = i + 1
            sd(i) = GetName(62) + " = " + CStr(IndataConfig(62))
            i = i + 1
            sd(i) = GetName(63) + " = " + CStr(IndataConfig(63))
            i = i + 1
            sd(i) = GetName(64) + " = " + EnableLanguage(IndataConfig(64))
            i = i + 1
            sd(i) = GetName(65) + " = " + CStr(IndataConfig(65))
            i = i + 1
            sd(i) = GetName(66) + " = " + CStr(IndataConfig(66))
            i = i + 1
            sd(i) = GetName(67) + " = " + CStr(IndataConfig(67))
            i = i + 1
            sd(i) = GetName(68) + " = " + EnableLanguage(IndataConfig(68))
            i = i + 1
            sd(i) = GetName(69) + " = " + CStr(IndataConfig(69))
            i = i + 1
            sd(i) = GetName(70) + " = " + CStr(IndataConfig(70))
            i = i + 1
            sd(i) = GetName(71) + " = " + CStr(IndataConfig(71))
            i = i + 1
            sd(i) = GetName(72) + " = " + CStr(IndataConfig(72))

            ' Register 73 is decoded inline for each language rather than through a table. Each
            ' branch advances i first and fills the slot only for values 0 to 6. Any other value
            ' matches no Case, so the slot stays Nothing and the line is silently left out, while
            ' later lines still move on from the advanced index.
            If InitValue(1) = 0 Then
                i = i + 1
                Select Case IndataConfig(73)
                    'case  0 ="发电频率" 1="转速" 2="发电频率+转速" 3="机油压力" 4="发电频率+机油压力" 5="转速+机油压力"  6="发电频率+转速+机油压力"
                    Case 0 : sd(i) = GetName(73) + "=发电频率"
                    Case 1 : sd(i) = GetName(73) + "=转速"
                    Case 2 : sd(i) = GetName(73) + "=发电频率+转速"
                    Case 3 : sd(i) = GetName(73) + "=机油压力"
                    Case 4 : sd(i) = GetName(73) + "=发电频率+机油压力"
                    Case 5 : sd(i) = GetName(73) + "=转速+机油压力"
                    Case 6 : sd(i) = GetName(73) + "=发电频率+转速+机油压力"
                End Select
            ElseIf InitValue(1) = 2 Then
                i = i + 1
                Select Case IndataConfig(73)

                    Case 0 : sd(i) = GetName(73) + "=發電頻率"
                    Case 1 : sd(i) = GetName(73) + "=轉速"
                    Case 2 : sd(i) = GetName(73) + "=發電頻率+轉速"
                    Case 3 : sd(i) = GetName(73) + "=機油壓力"
                    Case 4 : sd(i) = GetName(73) + "=發電頻率+機油壓力"
                    Case 5 : sd(i) = GetName(73) + "=轉速+機油壓力"
                    Case 6 : sd(i) = GetName(73) + "=發電頻率+轉速+機油壓力"
                End Select
            Else
                i = i + 1
                ' The English texts follow the same 0 to 6 numbering as the two Chinese branches,
                ' so changing a code means editing all three Select Case blocks together.
                Select Case IndataConfig(73)
                    'case  0 ="发电频率" 1="转速" 2="发电频率+转速" 3="机油压力" 4="发电频率+机油压力" 5="转速+机油压力"  6="发电频率+转速+机油压力"
                    Case 0 : sd(i) = GetName(73) + "=Generator Frequency"
                    Case 1 : sd(i) = GetName(73) + "=Engine Speed"
                    Case 2 : sd(i) = GetName(73) + "=Generator Frequency+Engine Speed"
                    Case 3 : sd(i) = GetName(73) + "=Oil Pressure"
                    Case 4 : sd(i) = GetName(73) + "=Generator Frequency+Oil Pressure"
                    Case 5 : sd(i) = GetName(73) + "=Engine Speed+Oil Pressure"
                    Case 6 : sd(i) = GetName(73) + "=Generator Frequency+Engine Speed+Oil Pressure"
                End Select
            End If

            ' Registers 74 to 76 close the engine section as plain numbers.
            i = i + 1
            sd(i) = GetName(74) + " = " + CStr(IndataConfig(74))
            i = i + 1
            sd(i) = GetName(75) + " = " + CStr(IndataConfig(75))
            i = i + 1
            sd(i) = GetName(76) + " = " + CStr(IndataConfig(76))
            i = i + 1
            ' The heading follows the same language test. i was advanced just before, so the
            ' heading takes its own slot after the line for register 76.
            If InitValue(1) = 0 Then
                sd(i) = "------------发电机设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------發電機設置------------"
            Else
                sd(i) = "------------Generator ------------"
            End If
            i = i + 1
            ' The generator section starts at register 86, and registers 77 to 85 appear nowhere
            ' in the listing. Register 86 is decoded with the same MainsType tables as register 0.
            sd(i) = GetName(86) + " = " + CH_EN_TW(IndataConfig(86), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            i = i + 1
            sd(i) = GetName(87) + " = " + CStr(IndataConfig(87))
            i = i + 1
            sd(i) = GetName(88) + " = " + CStr(IndataConfig(88))
            i = i + 1
            sd(i) = GetName(89) + " = " + CStr(IndataConfig(89))
            i = i + 1
            sd(i) = GetName(90) + " = " + CStr(IndataConfig(90))
            i = i + 1
            sd(i) = GetName(91) + " = " + CStr(IndataConfig(91))
            i = i + 1
            sd(i) = GetName(92) + " = " + EnableLanguage(IndataConfig(92))
            i = i + 1
            sd(i) = GetName(93) + " = " + CStr(IndataConfig(93))
            i = i + 1
            sd(i) = GetName(94) + " = " + CStr(IndataConfig(94))
            i = i + 1
            sd(i) = GetName(95) + " = " + EnableLanguage(IndataConfig(95))
            i = i + 1
            sd(i) = GetName(96) + " = " + CStr(IndataConfig(96))
            i = i + 1
            sd(i) = GetName(97) + " = " + CStr(IndataConfig(97))
            i = i + 1
            sd(i) = GetName(98) + " = " + EnableLanguage(IndataConfig(98))
            i = i + 1
            sd(i) = GetName(99) + " = " + CStr(IndataConfig(99))

            ' The sequence steps from 99 to 101, so register 100 is not printed.
            i = i + 1
            ' Between 101 and 124 the EnableLanguage flags sit at 101, 104, 107, 111, 115, 119,
            ' 123 and 124, with numbers in between. The gaps are uneven, which is why each
            ' register has its own statement rather than a loop.
            sd(i) = GetName(101) + " = " + EnableLanguage(IndataConfig(101))
            i = i + 1
            sd(i) = GetName(102) + " = " + CStr(IndataConfig(102))
            i = i + 1
            sd(i) = GetName(103) + " = " + CStr(IndataConfig(103))
            i = i + 1
            sd(i) = GetName(104) + " = " + EnableLanguage(IndataConfig(104))
            i = i + 1
            sd(i) = GetName(105) + " = " + CStr(IndataConfig(105))
            i = i + 1
            sd(i) = GetName(106) + " = " + CStr(IndataConfig(106))
            i = i + 1
            sd(i) = GetName(107) + " = " + EnableLanguage(IndataConfig(107))
            i = i + 1
            sd(i) = GetName(108) + " = " + CStr(IndataConfig(108))

            i = i + 1
            sd(i) = GetName(109) + " = " + CStr(IndataConfig(109))
            i = i + 1
            sd(i) = GetName(110) + " = " + CStr(IndataConfig(110))
            i = i + 1
            sd(i) = GetName(111) + " = " + EnableLanguage(IndataConfig(111))
            i = i + 1
            sd(i) = GetName(112) + " = " + CStr(IndataConfig(112))
            i = i + 1
            sd(i) = GetName(113) + " = " + CStr(IndataConfig(113))
            i = i + 1
            sd(i) = GetName(114) + " = " + CStr(IndataConfig(114))
            i = i + 1
            sd(i) = GetName(115) + " = " + EnableLanguage(IndataConfig(115))
            i = i + 1
            sd(i) = GetName(116) + " = " + CStr(IndataConfig(116))

            i = i + 1
            sd(i) = GetName(117) + " = " + CStr(IndataConfig(117))
            i = i + 1
            sd(i) = GetName(118) + " = " + CStr(IndataConfig(118))
            i = i + 1
            sd(i) = GetName(119) + " = " + EnableLanguage(IndataConfig(119))
            i = i + 1
            sd(i) = GetName(120) + " = " + CStr(IndataConfig(120))
            i = i + 1
            sd(i) = GetName(121) + " = " + CStr(IndataConfig(121))
            i = i + 1
            sd(i) = GetName(122) + " = " + CStr(IndataConfig(122))
            i = i + 1
            sd(i) = GetName(123) + " = " + EnableLanguage(IndataConfig(123))
            i = i + 1
            sd(i) = GetName(124) + " = " + EnableLanguage(IndataConfig(124))
            i = i + 1
            ' Load section heading; registers 125 onward follow it.
            If InitValue(1) = 0 Then
                sd(i) = "------------负载设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------負載設置------------"
            Else

                sd(i) = "------------Load ------------"
            End If

            ' Writes registers 125 to 128 as numbers, advancing i before each one. When the loop
            ' ends, i points at the slot used for register 128.
            For register = 125 To 128
                i = i + 1
                sd(i) = GetName(register) + "=" + CStr(IndataConfig(register))
            Next
            sd(i) = GetName(128) + " = " + EnableLanguage(IndataConfig(128))
            i = i + 1
            sd(i) = GetName(129) + " = " + CStr(IndataConfig(129))
            i = i + 1
            ' Registers 130, 138 and 143 are decoded with the Action tables, and all three use a
            ' bare = separator.
            sd(i) = GetName(130) + "=" + CH_EN_TW(IndataConfig(130), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
            i = i + 1
            sd(i) = GetName(131) + " = " + CStr(IndataConfig(131))
            i = i + 1
            sd(i) = GetName(132) + " = " + CStr(IndataConfig(132))
            i = i + 1
            sd(i) = GetName(133) + " = " + CStr(IndataConfig(133))
            i = i + 1
            sd(i) = GetName(134) + " = " + EnableLanguage(IndataConfig(134))
            i = i + 1
            sd(i) = GetName(135) + " = " + CStr(IndataConfig(135))
            i = i + 1
            sd(i) = GetName(136) + " = " + CStr(IndataConfig(136))
            i = i + 1
            sd(i) = GetName(137) + " = " + CStr(IndataConfig(137))
            i = i + 1
            sd(i) = GetName(138) + "=" + CH_EN_TW(IndataConfig(138), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
            i = i + 1
            sd(i) = GetName(139) + " = " + EnableLanguage(IndataConfig(139))
            i = i + 1
            sd(i) = GetName(140) + " = " + CStr(IndataConfig(140))
            i = i + 1
            sd(i) = GetName(141) + " = " + CStr(IndataConfig(141))
            i = i + 1
            sd(i) = GetName(142) + " = " + CStr(IndataConfig(142))
            i = i + 1
            sd(i) = GetName(143) + "=" + CH_EN_TW(IndataConfig(143), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
            i = i + 1
            ' ATS section heading, followed by registers 144 to 150.
            If InitValue(1) = 0 Then
                sd(i) = "------------开关设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------開關設置------------"
            Else
                sd(i) = "------------ATS ------------"
            End If


            ' Registers 144 to 147 print as numbers, while 148, 149 and 150 are flags passed to
            ' EnableLanguage.
            i = i + 1
            sd(i) = GetName(144) + " = " + CStr(IndataConfig(144))
            i = i + 1
            sd(i) = GetName(145) + " = " + CStr(IndataConfig(145))
            i = i + 1
            sd(i) = GetName(146) + " = " + CStr(IndataConfig(146))
            i = i + 1
            sd(i) = GetName(147) + " = " + CStr(IndataConfig(147))

            i = i + 1
            sd(i) = GetName(148) + " = " + EnableLanguage(IndataConfig(148))
            i = i + 1
            sd(i) = GetName(149) + " = " + EnableLanguage(IndataConfig(149))
            i = i + 1
            sd(i) = GetName(150) + " = " + EnableLanguage(IndataConfig(150))
            i = i + 1
            ' Module section heading. Register 151 is not printed, so the section starts at 152.
            If InitValue(1) = 0 Then
                sd(i) = "------------模块设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------模塊設置------------"
            Else
                sd(i) = "------------Module ------------"
            End If
            i = i + 1
            ' Registers 152 and 154 are decoded with their own tables (ShangDianModule and
            ' Language), while 153 and 155 print as numbers.
            sd(i) = GetName(152) + " = " + CH_EN_TW(IndataConfig(152), ParaSet.ShangDianModule_C, ParaSet.ShangDianModule_E, ParaSet.ShangDianModule_TW)

            i = i + 1
            sd(i) = GetName(153) + " = " + CStr(IndataConfig(153))
            i = i + 1
            sd(i) = GetName(154) + " = " + CH_EN_TW(IndataConfig(154), ParaSet.Language_C, ParaSet.Language_E, ParaSet.Language_TW)
            i = i + 1
            sd(i) = GetName(155) + " = " + CStr(IndataConfig(155))
            ' Register 161 is decoded inline: 0 maps to the "2" text and 1 to the "1" text in each
            ' language. Any other value leaves the slot empty, so the line is dropped. Registers
            ' 156 to 160 are not printed.
            If InitValue(1) = 0 Then
                i = i + 1
                Select Case IndataConfig(161)
                    Case 0 : sd(i) = GetName(161) + "=2位"
                    Case 1 : sd(i) = GetName(161) + "=1位"
                End Select
            ElseIf InitValue(1) = 2 Then
                i = i + 1
                Select Case IndataConfig(161)
                    Case 0 : sd(i) = GetName(161) + "=2位"
                    Case 1 : sd(i) = GetName(161) + "=1位"
                End Select
            Else
                i = i + 1
                Select Case IndataConfig(161)
                    'case  0 ="2 Bit" 1="1 Bit" 
                    Case 0 : sd(i) = GetName(161) + "=2 Bit"
                    Case 1 : sd(i) = GetName(161) + "=1 Bit"
                End Select
            End If

            i = i + 1
            ' The listing jumps to registers 1191 to 1195 here, so these settings print inside the
            ' module section, before the GSM heading.
            sd(i) = GetName(1191) + " = " + EnableLanguage(IndataConfig(1191))

            i = i + 1
            ' Only 0 and 1 are mapped. Any other stored value leaves this slot Nothing, so no line
            ' appears. The unit text is the same in every language.
            Select Case IndataConfig(1192)
                'case 0="摄氏温度°C” 1="華氏温度°F" 
                Case 0 : sd(i) = GetName(1192) + "=°C"
                Case 1 : sd(i) = GetName(1192) + "=°F"
            End Select
            i = i + 1
            ' Values outside 0 to 2 match no Case, so no pressure unit line is written for them.
            Select Case IndataConfig(1193)
                'case  0 = "kPa" 1=”psi” 2=”bar”
                Case 0 : sd(i) = GetName(1193) + "=kPa"
                Case 1 : sd(i) = GetName(1193) + "=psi"
                Case 2 : sd(i) = GetName(1193) + "=bar"
            End Select
            i = i + 1
            sd(i) = GetName(1194) + " = " + EnableLanguage(IndataConfig(1194))
            i = i + 1
            sd(i) = GetName(1195) + " = " + CStr(IndataConfig(1195))

            i = i + 1
            ' GSM section heading; i was advanced just before it.
            If InitValue(1) = 0 Then
                sd(i) = "------------GSM设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------GSM設置------------"
            Else
                sd(i) = "------------GSM ------------"
            End If
            ' Register 162 is decoded inline with three values, 0, 1 and 2, in each language, and
            ' the two Chinese branches use identical texts. Any other value leaves the slot empty,
            ' so the line is dropped.
            If InitValue(1) = 0 Then
                i = i + 1
                Select Case IndataConfig(162)
                    Case 0 : sd(i) = GetName(162) + "=GSM不使能"
                    Case 1 : sd(i) = GetName(162) + "=GSM使能"
                    Case 2 : sd(i) = GetName(162) + "=RS232使能"
                End Select
            ElseIf InitValue(1) = 2 Then
                i = i + 1
                Select Case IndataConfig(162)
                    Case 0 : sd(i) = GetName(162) + "=GSM不使能"
                    Case 1 : sd(i) = GetName(162) + "=GSM使能"
                    Case 2 : sd(i) = GetName(162) + "=RS232使能"
                End Select
            Else
                i = i + 1
                Select Case IndataConfig(162)
                    Case 0 : sd(i) = GetName(162) + "=GSM Disable"
                    Case 1 : sd(i) = GetName(162) + "=GSM Enable"
                    Case 2 : sd(i) = GetName(162) + "=RS232 Enable"
                End Select
            End If
            i = i + 1
            ' Register 163 is a flag and opens the first of five pairs, each made of a flag and a
            ' text run.
            sd(i) = GetName(163) + " = " + EnableLanguage(IndataConfig(163))
            i = i + 1
            ' Reset before the run so the previous run's characters are not carried over.
            txt = ""
            For register = 164 To 173
                ' Each register holds two characters, low byte first. >> binds tighter than And,
                ' so the second term is the high byte. A register value of &H4241 yields Chr(&H41)
                ' then Chr(&H42), that is "AB". Ten registers always give 20 characters. Zero
                ' bytes become Chr(0) characters inside the text rather than ending it, and bytes
                ' above 127 map through the current ANSI code page.
                txt = txt + Chr(IndataConfig(register) And 255) + Chr(IndataConfig(register) >> 8 And 255)
            Next
            ' The label comes only from the first register of the run, so GetName(165) to
            ' GetName(173) are never used.
            sd(i) = GetName(164) + " = " + txt
            i = i + 1
            ' The same pattern of a flag followed by ten text registers repeats with flags at 174,
            ' 185, 196 and 207. Each run starts one register after its flag, and the pairs are 11
            ' registers apart.
            sd(i) = GetName(174) + " = " + EnableLanguage(IndataConfig(174))
            i = i + 1
            txt = ""
            For register = 175 To 184
                txt = txt + Chr(IndataConfig(register) And 255) + Chr(IndataConfig(register) >> 8 And 255)
            Next
            sd(i) = GetName(175) + " = " + txt
            i = i + 1
            sd(i) = GetName(185) + " = " + EnableLanguage(IndataConfig(185))
            i = i + 1
            txt = ""
            For register = 186 To 195
                txt = txt + Chr(IndataConfig(register) And 255) + Chr(IndataConfig(register) >> 8 And 255)
            Next
            sd(i) = GetName(186) + " = " + txt
            i = i + 1
            sd(i) = GetName(196) + " = " + EnableLanguage(IndataConfig(196))
            i = i + 1
            txt = ""
            For register = 197 To 206
                txt = txt + Chr(IndataConfig(register) And 255) + Chr(IndataConfig(register) >> 8 And 255)
            Next
            sd(i) = GetName(197) + " = " + txt
            i = i + 1
            sd(i) = GetName(207) + " = " + EnableLanguage(IndataConfig(207))
            i = i + 1
            txt = ""
            For register = 208 To 217
                txt = txt + Chr(IndataConfig(register) And 255) + Chr(IndataConfig(register) >> 8 And 255)
            Next
            sd(i) = GetName(208) + " = " + txt
            i = i + 1
            ' After the last text run the listing jumps to register 268, decoded with the
            ' Action_9560 tables. Registers 218 to 267 are not printed.
            sd(i) = GetName(268) + " = " + CH_EN_TW(IndataConfig(268), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)

            i = i + 1
            ' Heading for timed start and maintenance scheduling, covering registers 269 to 286.
            If InitValue(1) = 0 Then
                sd(i) = "------------定时开机及维护设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------定時開機及維護設置------------"
            Else
                sd(i) = "------------OnTimeStart ------------"
            End If

            i = i + 1
            sd(i) = GetName(269) + " = " + EnableLanguage(IndataConfig(269))
            i = i + 1
            ' Register 270 uses the DaiZai tables and 271 the Cycle_9300MPU tables; 272 to 276 are
            ' plain numbers.
            sd(i) = GetName(270) + " = " + CH_EN_TW(IndataConfig(270), ParaSet.DaiZai_C, ParaSet.DaiZai_E, ParaSet.DaiZai_TW)

            i = i + 1
            sd(i) = GetName(271) + " = " + CH_EN_TW(IndataConfig(271), ParaSet.Cycle_9300MPU_C, ParaSet.Cycle_9300MPU_E, ParaSet.Cycle_9300MPU_Tw)

            i = i + 1
            sd(i) = GetName(272) + " = " + CStr(IndataConfig(272))
            i = i + 1
            sd(i) = GetName(273) + " = " + CStr(IndataConfig(273))
            i = i + 1
            sd(i) = GetName(274) + " = " + CStr(IndataConfig(274))
            i = i + 1
            sd(i) = GetName(275) + " = " + CStr(IndataConfig(275))
            i = i + 1
            sd(i) = GetName(276) + " = " + CStr(IndataConfig(276))
            i = i + 1
            ' Registers 277 to 279 are skipped. A second run of the same shape starts at 280: a
            ' flag, a value decoded with the generic Cycle tables, then five numbers up to 286.
            sd(i) = GetName(280) + " = " + EnableLanguage(IndataConfig(280))
            i = i + 1
            sd(i) = GetName(281) + " = " + CH_EN_TW(IndataConfig(281), ParaSet.Cycle_C, ParaSet.Cycle_E, ParaSet.Cycle_TW)

            i = i + 1
            sd(i) = GetName(282) + " = " + CStr(IndataConfig(282))
            i = i + 1
            sd(i) = GetName(283) + " = " + CStr(IndataConfig(283))
            i = i + 1
            sd(i) = GetName(284) + " = " + CStr(IndataConfig(284))
            i = i + 1
            sd(i) = GetName(285) + " = " + CStr(IndataConfig(285))
            i = i + 1
            sd(i) = GetName(286) + " = " + CStr(IndataConfig(286))

            i = i + 1
            If InitValue(1) = 0 Then
                sd(i) = "------------传感器设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------传感器設置------------"
            Else
                sd(i) = "------------Sensor ------------"
            End If

            i = i + 1
            ' The five sensor blocks share one shape, counted from each block's first register n.
            ' n is the type (SensorType tables), n+1 a second table and n+2 the action
            ' (Action_9560 tables). Flags sit at n+3, n+6, n+9 and n+13, the other registers are
            ' numbers, and each block ends at n+16. The blocks start at 287, 338, 381, 428 and
            ' 471.
            sd(i) = GetName(287) + " = " + CH_EN_TW(IndataConfig(287), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            i = i + 1
            ' The second table for this block is Temperature. The blocks at 338 and 381 use the
            ' Pressure and Percentage tables, and those at 428 and 471 use Temperature again.
            sd(i) = GetName(288) + " = " + CH_EN_TW(IndataConfig(288), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            i = i + 1
            sd(i) = GetName(289) + " = " + CH_EN_TW(IndataConfig(289), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            i = i + 1
            sd(i) = GetName(290) + " = " + EnableLanguage(IndataConfig(290))
            i = i + 1
            sd(i) = GetName(291) + " = " + CStr(IndataConfig(291))
            i = i + 1
            sd(i) = GetName(292) + " = " + CStr(IndataConfig(292))
            i = i + 1
            sd(i) = GetName(293) + " = " + EnableLanguage(IndataConfig(293))
            i = i + 1
            sd(i) = GetName(294) + " = " + CStr(IndataConfig(294))
            i = i + 1
            sd(i) = GetName(295) + " = " + CStr(IndataConfig(295))
            i = i + 1
            sd(i) = GetName(296) + " = " + EnableLanguage(IndataConfig(296))
            i = i + 1
            sd(i) = GetName(297) + " = " + CStr(IndataConfig(297))
            i = i + 1
            sd(i) = GetName(298) + " = " + CStr(IndataConfig(298))
            i = i + 1
            sd(i) = GetName(299) + " = " + CStr(IndataConfig(299))
            i = i + 1
            sd(i) = GetName(300) + " = " + EnableLanguage(IndataConfig(300))
            i = i + 1
            sd(i) = GetName(301) + " = " + CStr(IndataConfig(301))
            i = i + 1
            sd(i) = GetName(302) + " = " + CStr(IndataConfig(302))

            i = i + 1
            ' Register 303 ends the first sensor block at n+16. Registers 304 to 329 are not
            ' printed.
            sd(i) = GetName(303) + " = " + CStr(IndataConfig(303))

            i = i + 1
            ' Registers 330 to 337 sit between the first two sensor blocks: a flag at 330 followed
            ' by seven numbers.
            sd(i) = GetName(330) + " = " + EnableLanguage(IndataConfig(330))
            i = i + 1
            sd(i) = GetName(331) + " = " + CStr(IndataConfig(331))
            i = i + 1
            sd(i) = GetName(332) + " = " + CStr(IndataConfig(332))

            i = i + 1
            sd(i) = GetName(333) + " = " + CStr(IndataConfig(333))
            i = i + 1
            sd(i) = GetName(334) + " = " + EnableLanguage(IndataConfig(334))
            i = i + 1
            sd(i) = GetName(335) + " = " + CStr(IndataConfig(335))
            i = i + 1
            sd(i) = GetName(336) + " = " + CStr(IndataConfig(336))
            i = i + 1
            sd(i) = GetName(337) + " = " + CStr(IndataConfig(337))
            i = i + 1
            sd(i) = GetName(338) + " = " + CH_EN_TW(IndataConfig(338), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            i = i + 1
            sd(i) = GetName(339) + " = " + CH_EN_TW(IndataConfig(339), ConfigControl.Pressure_C, ConfigControl.Pressure_E, ConfigControl.Pressure_TW)
            i = i + 1
            sd(i) = GetName(340) + " = " + CH_EN_TW(IndataConfig(340), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            i = i + 1
            sd(i) = GetName(341) + " = " + EnableLanguage(IndataConfig(341))
            i = i + 1
            sd(i) = GetName(342) + " = " + CStr(IndataConfig(342))
            i = i + 1
            sd(i) = GetName(343) + " = " + CStr(IndataConfig(343))
            i = i + 1
            sd(i) = GetName(344) + " = " + EnableLanguage(IndataConfig(344))
            i = i + 1
            sd(i) = GetName(345) + " = " + CStr(IndataConfig(345))
            i = i + 1
            sd(i) = GetName(346) + " = " + CStr(IndataConfig(346))
            i = i + 1
            sd(i) = GetName(347) + " = " + EnableLanguage(IndataConfig(347))
            i = i + 1
            sd(i) = GetName(348) + " = " + CStr(IndataConfig(348))
            i = i + 1
            sd(i) = GetName(349) + " = " + CStr(IndataConfig(349))
            i = i + 1
            sd(i) = GetName(350) + " = " + CStr(IndataConfig(350))
            i = i + 1
            sd(i) = GetName(351) + " = " + EnableLanguage(IndataConfig(351))
            i = i + 1
            sd(i) = GetName(352) + " = " + CStr(IndataConfig(352))
            i = i + 1
            sd(i) = GetName(353) + " = " + CStr(IndataConfig(353))
            i = i + 1
            sd(i) = GetName(354) + " = " + CStr(IndataConfig(354))

            ' Third sensor block. Registers 355 to 380 are not printed.
            i = i + 1
            sd(i) = GetName(381) + " = " + CH_EN_TW(IndataConfig(381), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            i = i + 1
            sd(i) = GetName(382) + " = " + CH_EN_TW(IndataConfig(382), ParaSet.Percentage_C, ParaSet.Percentage_E, ParaSet.Percentage_TW)
            i = i + 1
            sd(i) = GetName(383) + " = " + CH_EN_TW(IndataConfig(383), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            i = i + 1
            sd(i) = GetName(384) + " = " + EnableLanguage(IndataConfig(384))
            i = i + 1
            sd(i) = GetName(385) + " = " + CStr(IndataConfig(385))
            i = i + 1
            sd(i) = GetName(386) + " = " + CStr(IndataConfig(386))
            i = i + 1
            sd(i) = GetName(387) + " = " + EnableLanguage(IndataConfig(387))
            i = i + 1
            sd(i) = GetName(388) + " = " + CStr(IndataConfig(388))
            i = i + 1
            sd(i) = GetName(389) + " = " + CStr(IndataConfig(389))
            i = i + 1
            sd(i) = GetName(390) + " = " + EnableLanguage(IndataConfig(390))
            i = i + 1
            sd(i) = GetName(391) + " = " + CStr(IndataConfig(391))
            i = i + 1
            sd(i) = GetName(392) + " = " + CStr(IndataConfig(392))
            i = i + 1
            sd(i) = GetName(393) + " = " + CStr(IndataConfig(393))
            i = i + 1
            sd(i) = GetName(394) + " = " + EnableLanguage(IndataConfig(394))
            i = i + 1
            sd(i) = GetName(395) + " = " + CStr(IndataConfig(395))
            i = i + 1
            sd(i) = GetName(396) + " = " + CStr(IndataConfig(396))
            i = i + 1
            sd(i) = GetName(397) + " = " + CStr(IndataConfig(397))


            i = i + 1
            ' Registers 424 to 427, a flag and three numbers, precede the fourth sensor block,
            ' just as 330 to 337 precede the second.
            sd(i) = GetName(424) + " = " + EnableLanguage(IndataConfig(424))
            i = i + 1
            sd(i) = GetName(425) + " = " + CStr(IndataConfig(425))
            i = i + 1
            sd(i) = GetName(426) + " = " + CStr(IndataConfig(426))
            i = i + 1
            sd(i) = GetName(427) + " = " + CStr(IndataConfig(427))
            i = i + 1
            sd(i) = GetName(428) + " = " + CH_EN_TW(IndataConfig(428), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            i = i + 1
            sd(i) = GetName(429) + " = " + CH_EN_TW(IndataConfig(429), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            i = i + 1
            sd(i) = GetName(430) + " = " + CH_EN_TW(IndataConfig(430), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            i = i + 1
            sd(i) = GetName(431) + " = " + EnableLanguage(IndataConfig(431))
            i = i + 1
            sd(i) = GetName(432) + " = " + CStr(IndataConfig(432))
            i = i + 1
            sd(i) = GetName(433) + " = " + CStr(IndataConfig(433))
            i = i + 1
            sd(i) = GetName(434) + " = " + EnableLanguage(IndataConfig(434))
            i = i + 1
            sd(i) = GetName(435) + " = " + CStr(IndataConfig(435))
            i = i + 1
            sd(i) = GetName(436) + " = " + CStr(IndataConfig(436))
            i = i + 1
            sd(i) = GetName(437) + " = " + EnableLanguage(IndataConfig(437))
            i = i + 1
            sd(i) = GetName(438) + " = " + CStr(IndataConfig(438))
            i = i + 1
            sd(i) = GetName(439) + " = " + CStr(IndataConfig(439))
            i = i + 1
            sd(i) = GetName(440) + " = " + CStr(IndataConfig(440))
            i = i + 1
            sd(i) = GetName(441) + " = " + EnableLanguage(IndataConfig(441))
            i = i + 1
            sd(i) = GetName(442) + " = " + CStr(IndataConfig(442))
            i = i + 1
            sd(i) = GetName(443) + " = " + CStr(IndataConfig(443))
            i = i + 1
            sd(i) = GetName(444) + " = " + CStr(IndataConfig(444))


            i = i + 1
            ' Fifth sensor block, from 471 to 487. Registers 445 to 470 are not printed.
            sd(i) = GetName(471) + " = " + CH_EN_TW(IndataConfig(471), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            i = i + 1
            sd(i) = GetName(472) + " = " + CH_EN_TW(IndataConfig(472), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            i = i + 1
            sd(i) = GetName(473) + " = " + CH_EN_TW(IndataConfig(473), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            i = i + 1
            sd(i) = GetName(474) + " = " + EnableLanguage(IndataConfig(474))
            i = i + 1
            sd(i) = GetName(475) + " = " + CStr(IndataConfig(475))
            i = i + 1
            sd(i) = GetName(476) + " = " + CStr(IndataConfig(476))
            i = i + 1
            sd(i) = GetName(477) + " = " + EnableLanguage(IndataConfig(477))
            i = i + 1
            sd(i) = GetName(478) + " = " + CStr(IndataConfig(478))
            i = i + 1
            sd(i) = GetName(479) + " = " + CStr(IndataConfig(479))
            i = i + 1
            sd(i) = GetName(480) + " = " + EnableLanguage(IndataConfig(480))
            i = i + 1
            sd(i) = GetName(481) + " = " + CStr(IndataConfig(481))
            i = i + 1
            sd(i) = GetName(482) + " = " + CStr(IndataConfig(482))
            i = i + 1
            sd(i) = GetName(483) + " = " + CStr(IndataConfig(483))
            i = i + 1
            sd(i) = GetName(484) + " = " + EnableLanguage(IndataConfig(484))
            i = i + 1
            sd(i) = GetName(485) + " = " + CStr(IndataConfig(485))
            i = i + 1
            sd(i) = GetName(486) + " = " + CStr(IndataConfig(486))
            i = i + 1
            sd(i) = GetName(487) + " = " + CStr(IndataConfig(487))

            i = i + 1
            ' Digital inputs heading; i was advanced just before it.
            If InitValue(1) = 0 Then
                sd(i) = "------------开关量输入口设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------開關量輸入口設置------------"
            Else
                sd(i) = "------------Digital Inputs------------"
            End If

            ' Scans registers 514 to 633 but prints at most four fields per input. Inputs are laid
            ' out 15 registers apart, so register 514 + 15k + m is field m of input k+1. For
            ' example, 531 = 514 + 15 + 2 is field 2 of the second input.
            For register = 514 To 633
                Select Case register
                    ' Field 0 is looked up straight in Input_C, Input_TW or Input_E by the raw
                    ' value, rather than through CH_EN_TW.
                    Case 514, 529, 544, 559, 574, 589, 604
                        If InitValue(1) = 0 Then
                            OutStr = GetName(register) + "=" + ConfigControl.Input_C(IndataConfig(register))
                        ElseIf InitValue(1) = 2 Then
                            OutStr = GetName(register) + "=" + ConfigControl.Input_TW(IndataConfig(register))
                        Else
                            OutStr = GetName(register) + "=" + ConfigControl.Input_E(IndataConfig(register))
                        End If
                    Case 515, 530, 545, 560, 575, 590, 605
                        ' Field 1 lists seven inputs, as field 0 does, but fields 2 and 3 stop at
                        ' the sixth input. The block starting at 604 therefore prints only two
                        ' lines.
                        OutStr = GetName(register) + " = " + CH_EN_TW(IndataConfig(register), ParaSet.InputAv_C, ParaSet.InputAv_E, ParaSet.InputAv_TW)
                    Case 516, 531, 546, 561, 576, 591
                        OutStr = GetName(register) + " = " + CH_EN_TW(IndataConfig(register), ParaSet.InputRanage_C, ParaSet.InputRanage_E, ParaSet.InputRanage_TW)
                    Case 517, 532, 547, 562, 577, 592
                        OutStr = GetName(register) + " = " + CH_EN_TW(IndataConfig(register), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
                    ' These registers, and every other one in the range, reach Continue For before
                    ' the write, so they take no slot in sd.
                    Case 518, 519, 520, 521, 522, 523, 524, 525, 526, 527, 528, 533, 534, 535, 536, 537, 538, 539, 540, 541, 542, 543, 548, 549, 550, 551, 552, 553, 554, 555, 556, 557, 558, 563, 564, 565, 566, 567, 568, 569, 570, 571, 572, 573, 578, 579, 580, 581, 582, 583, 584, 585, 586, 587, 588, 593, 594, 595, 596, 597, 598, 599, 600, 601, 602, 603
                        Continue For
                    Case Else
                        Continue For
                End Select
                ' Reached only by the four printing cases, so i advances by one per printed field
                ' and skipped registers leave no gap.
                i = i + 1
                sd(i) = OutStr
            Next

            ' Advances to the heading slot for the output section.
            i = i + 1

            If InitValue(1) = 0 Then
                sd(i) = "------------开关量输出口设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------開關量輸出口設置------------"
            Else
                sd(i) = "------------Config_Output------------"
            End If
            ' This advance, plus the one inside the loop, leaves one slot unassigned between the
            ' heading and the first output line. That slot stays Nothing and is skipped on write,
            ' so no blank line appears there.
            i = i + 1
            ' Scans 709 to 794, but only 709 to 720 print; every other register hits Case Else.
            For register = 709 To 794
                Select Case register
                    ' Each of the six outputs uses two adjacent registers. The odd one (709 to
                    ' 719) is decoded with the OutputAv tables. The even one after it is looked up
                    ' directly in Output_C, Output_TW or Output_E by its raw value.
                    Case 709, 711, 713, 715, 717, 719
                        OutStr = GetName(register) + " = " + CH_EN_TW(IndataConfig(register), ParaSet.OutputAv_C, ParaSet.OutputAv_E, ParaSet.OutputAv_TW)
                    Case 710, 712, 714, 716, 718, 720
                        If InitValue(1) = 0 Then
                            OutStr = GetName(register) + "=" + ConfigControl.Output_C(IndataConfig(register))
                        ElseIf InitValue(1) = 2 Then
                            OutStr = GetName(register) + "=" + ConfigControl.Output_TW(IndataConfig(register))
                        Else
                            OutStr = GetName(register) + "=" + ConfigControl.Output_E(IndataConfig(register))
                        End If
                    Case Else
                        Continue For
                End Select
                i = i + 1
                sd(i) = OutStr
            Next

            i = i + 1
            ' An empty string, unlike Nothing, is written, so this slot gives a blank line before
            ' the heading.
            sd(i) = ""
            i = i + 1
            If InitValue(1) = 0 Then
                sd(i) = "------------选择性配置设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------選擇性配置設置------------"
            Else

                sd(i) = "------------ Alternative Configuration------------"
            End If

            i = i + 1
            ' Three alternative configurations follow, at 895, 905 and 915, each with the same
            ' ten-register shape: a flag, two values decoded with mains tables, then seven
            ' numbers. A blank line separates them.
            sd(i) = GetName(895) + " = " + EnableLanguage(IndataConfig(895))
            i = i + 1
            sd(i) = GetName(896) + " = " + CH_EN_TW(IndataConfig(896), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            i = i + 1
            sd(i) = GetName(897) + " = " + CH_EN_TW(IndataConfig(897), ParaSet.MainsType_C, ParaSet.MainState_E, ParaSet.MainsType_TW)
            i = i + 1
            sd(i) = GetName(898) + " = " + CStr(IndataConfig(898))
            i = i + 1
            sd(i) = GetName(899) + " = " + CStr(IndataConfig(899))
            i = i + 1
            sd(i) = GetName(900) + " = " + CStr(IndataConfig(900))
            i = i + 1
            sd(i) = GetName(901) + " = " + CStr(IndataConfig(901))
            i = i + 1
            sd(i) = GetName(902) + " = " + CStr(IndataConfig(902))
            i = i + 1
            sd(i) = GetName(903) + " = " + CStr(IndataConfig(903))
            i = i + 1
            sd(i) = GetName(904) + " = " + CStr(IndataConfig(904))

            i = i + 1
            ' Separator line between the first and second alternative configurations.
            sd(i) = ""
            i = i + 1
            sd(i) = GetName(905) + " = " + EnableLanguage(IndataConfig(905))
            i = i + 1
            sd(i) = GetName(906) + " = " + CH_EN_TW(IndataConfig(906), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            i = i + 1
            sd(i) = GetName(907) + " = " + CH_EN_TW(IndataConfig(907), ParaSet.MainsType_C, ParaSet.MainState_E, ParaSet.MainsType_TW)
            i = i + 1
            sd(i) = GetName(908) + " = " + CStr(IndataConfig(908))
            i = i + 1
            sd(i) = GetName(909) + " = " + CStr(IndataConfig(909))
            i = i + 1
            sd(i) = GetName(910) + " = " + CStr(IndataConfig(910))
            i = i + 1
            sd(i) = GetName(911) + " = " + CStr(IndataConfig(911))
            i = i + 1
            sd(i) = GetName(912) + " = " + CStr(IndataConfig(912))
            i = i + 1
            sd(i) = GetName(913) + " = " + CStr(IndataConfig(913))
            i = i + 1
            sd(i) = GetName(914) + " = " + CStr(IndataConfig(914))

            i = i + 1
            sd(i) = ""
            i = i + 1
            sd(i) = GetName(915) + " = " + EnableLanguage(IndataConfig(915))
            i = i + 1
            sd(i) = GetName(916) + " = " + CH_EN_TW(IndataConfig(916), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            i = i + 1
            sd(i) = GetName(917) + " = " + CH_EN_TW(IndataConfig(917), ParaSet.MainsType_C, ParaSet.MainState_E, ParaSet.MainsType_TW)
            i = i + 1
            sd(i) = GetName(918) + " = " + CStr(IndataConfig(918))
            i = i + 1
            sd(i) = GetName(919) + " = " + CStr(IndataConfig(919))
            i = i + 1
            sd(i) = GetName(920) + " = " + CStr(IndataConfig(920))
            i = i + 1
            sd(i) = GetName(921) + " = " + CStr(IndataConfig(921))
            i = i + 1
            sd(i) = GetName(922) + " = " + CStr(IndataConfig(922))
            i = i + 1
            sd(i) = GetName(923) + " = " + CStr(IndataConfig(923))
            i = i + 1
            sd(i) = GetName(924) + " = " + CStr(IndataConfig(924))

            i = i + 1
            ' Blank line before the maintenance heading.
            sd(i) = ""
            i = i + 1

            If InitValue(1) = 0 Then
                sd(i) = "------------维护设置------------"
            ElseIf InitValue(1) = 2 Then
                sd(i) = "------------維護設置------------"
            Else
                sd(i) = "------------ Maintenance------------"
            End If
            '------------维护设置1------------
            '维护一有效
            i = i + 1
            ' Three maintenance blocks at 1280, 1300 and 1320 share one layout, 20 registers
            ' apart. Offsets 0, 1, 3, 4, 5, 6 and 8 are printed, while offsets 2 and 7 are not.
            ' Offsets 4 and 6 use the Action_WH tables, 0 and 8 are flags, and the rest are
            ' numbers.
            sd(i) = GetName(1280) + " = " + EnableLanguage(IndataConfig(1280))
            ' 维护一
            i = i + 1
            sd(i) = GetName(1281) + " = " + CStr(IndataConfig(1281))
            ' 维护一计时器有效
            i = i + 1
            sd(i) = GetName(1283) + " = " + CStr(IndataConfig(1283))
            '维护一计时器数值
            i = i + 1
            sd(i) = GetName(1284) + " = " + CH_EN_TW(IndataConfig(1284), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            '维护一预先报警有效
            i = i + 1
            sd(i) = GetName(1285) + " = " + CStr(IndataConfig(1285))
            '维护一报警有效
            i = i + 1
            sd(i) = GetName(1286) + " = " + CH_EN_TW(IndataConfig(1286), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            '维护1复位有效
            i = i + 1
            sd(i) = GetName(1288) + " = " + EnableLanguage(IndataConfig(1288))

            '------------维护设置2-------------
            i = i + 1
            ' Blank line separating the first and second maintenance blocks.
            sd(i) = ""
            '维护二有效
            i = i + 1
            sd(i) = GetName(1300) + " = " + EnableLanguage(IndataConfig(1300))
            ' 维护二
            i = i + 1
            sd(i) = GetName(1301) + " = " + CStr(IndataConfig(1301))
            ' 维护二计时器有效
            i = i + 1
            sd(i) = GetName(1303) + " = " + CStr(IndataConfig(1303))
            '维护二计时器数值
            i = i + 1
            sd(i) = GetName(1304) + " = " + CH_EN_TW(IndataConfig(1304), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            '维护二预先报警有效
            i = i + 1
            sd(i) = GetName(1305) + " = " + CStr(IndataConfig(1305))
            '维护二报警有效
            i = i + 1
            sd(i) = GetName(1306) + " = " + CH_EN_TW(IndataConfig(1306), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            '维护2复位有效
            i = i + 1
            sd(i) = GetName(1308) + " = " + EnableLanguage(IndataConfig(1308))


            '------------维护设置3-------------
            i = i + 1
            sd(i) = ""
            '维护三有效
            i = i + 1
            sd(i) = GetName(1320) + " = " + EnableLanguage(IndataConfig(1320))
            ' 维护三
            i = i + 1
            sd(i) = GetName(1321) + " = " + CStr(IndataConfig(1321))
            ' 维护三计时器有效
            i = i + 1
            sd(i) = GetName(1323) + " = " + CStr(IndataConfig(1323))
            '维护三计时器数值
            i = i + 1
            sd(i) = GetName(1324) + " = " + CH_EN_TW(IndataConfig(1324), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            '维护三预先报警有效
            i = i + 1
            sd(i) = GetName(1325) + " = " + CStr(IndataConfig(1325))
            '维护三报警有效
            i = i + 1
            sd(i) = GetName(1326) + " = " + CH_EN_TW(IndataConfig(1326), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            '维护3复位有效
            i = i + 1
            sd(i) = GetName(1328) + " = " + EnableLanguage(IndataConfig(1328))

            ' Writes the buffer to the file in slot order, skipping every Nothing slot. Reusing i
            ' is harmless here because building has finished.
            For i = 0 To sd.GetUpperBound(0)
                If Not sd(i) Is Nothing Then
                    ' Only slot 500, the last one in the array, is written without vbCrLf. If the
                    ' listing is shorter than 501 lines, that slot is Nothing, so every written
                    ' line, including the last, ends with a line break.
                    If (i = sd.GetUpperBound(0)) Then
                        ' Print writes the text as given and adds no line terminator of its own,
                        ' so the vbCrLf appended in the Else branch is what separates the lines.
                        Print(file, sd(i))
                    Else
                        Print(file, sd(i) & vbCrLf)
                    End If
                End If

            Next

        Catch ex As Exception
            ' Reports any failure in building or writing. Exit Sub skips the preview, but the
            ' Finally below still runs before the method returns.
            MsgBox(Info(ParaSet.info_Text.打印发生错误), MsgBoxStyle.OkOnly)
            Exit Sub

        Finally
            ' Runs both on success and after Exit Sub in the Catch, so the temporary file is
            ' closed before the preview stage starts or the method leaves.
            FileClose(file)
        End Try

        Try

            ' A new PrintDocument is created on every call, so the handlers attached below belong
            ' to this document only and do not pile up across repeated calls.
            Dim pd As Printing.PrintDocument = New Printing.PrintDocument()
            ' Set before the dialog opens, so the shared font is already in place when the preview
            ' first renders pages.
            printFont = New Font("Arial", 10)
            ' BeginPrint and EndPrint bracket the print job, and PrintPage is raised for each page
            ' the preview renders.
            AddHandler pd.BeginPrint, AddressOf pd_BeginPrint
            AddHandler pd.EndPrint, AddressOf pd_EndPrint
            AddHandler pd.PrintPage, AddressOf pd_PrintPage
            ' Attaching the document to the dialog is what makes the preview raise these handlers.
            ' A Zoom of 1.0 shows the pages at 100 percent.
            PrintPreviewDialog1.Document = pd
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.0

            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' ShowDialog is modal, so PrintConfig does not return until the user closes the
            ' preview.
            PrintPreviewDialog1.ShowDialog()


        Catch ex As Exception
            ' streamToPrint is shared state. If it is set when an exception reaches here, it is
            ' closed before the error message, so the stream is not left open.
            If streamToPrint IsNot Nothing Then streamToPrint.Close()
            MsgBox(Info(ParaSet.info_Text.打印发生错误), MsgBoxStyle.OkOnly)

        End Try

    End Sub

End Class
