Imports HMC9510

''' <summary>Device font and language strings, over the USB stand-in.</summary>
Public Class FontTests
    Private Const Ch As String = "龘"
    ''' <summary>Six new characters: CheckZK compares only the last five glyphs then.</summary>
    Private Const Six As String = "龘靐齉齾爩鱻"

    ''' <summary>A fresh connect: the cycle restarts at case 1 and reads the fonts in case 15.</summary>
    Private Shared Function Reconnect(port As String) As Boolean
        WorkNum = 0
        Return Standin.Connect(port)
    End Function

    ''' <summary>The glyphs of the characters of s, 72 bytes each.</summary>
    Private Shared Function Glyphs(s As String) As Byte()
        Dim z = String.Concat(s.Select(Function(c) WriteWordAndStr.GetZiku(AscW(c))))
        Return Enumerable.Range(0, z.Length \ 2).Select(Function(i) Convert.ToByte(z.Substring(2 * i, 2), 16)).ToArray()
    End Function

    Private Shared Function FlashAt(a As UInteger, n As Integer) As Byte()
        Return Enumerable.Range(0, n).Select(Function(i) If(Standin.Dev.Flash.ContainsKey(a + i), Standin.Dev.Flash(a + i), CByte(255))).ToArray()
    End Function

    Private Shared Function WriteLabel(label As String) As Boolean
        Config_string.传感器1字符串 = label
        Ui.Password = "1111" : OperatePower = 0
        HMC9510.My.MyProject.Forms.FrmMain.MnuWrite.PerformClick()
        Return Ui.WaitFor(Function() Not ComCmd.WConfig)
    End Function

    <Fact>
    Public Sub GetZikuDrawsACharacter()
        For Each s In {"A", "油", Ch}
            Dim z = WriteWordAndStr.GetZiku(AscW(s))
            Assert.Equal(144, z.Length)
            Assert.NotEqual(New String("0"c, 144), z)
        Next
        Assert.NotEqual(WriteWordAndStr.GetZiku(AscW("油")), WriteWordAndStr.GetZiku(AscW(Ch)))
    End Sub

    ''' <summary>
    ''' A label with a character the device lacks: over USB its glyph and code are written with the
    ''' configuration and the next connect finds the font correct; over TCP the write stops with its
    ''' message and nothing reaches the font table.
    ''' </summary>
    <Fact>
    Public Sub NewLabelCharacterIsWrittenOverUsbOnly()
        Ui.Run(Sub()
                   Standin.Start() : Standin.Reset()
                   Try
                       Assert.True(Reconnect("TCP/IP"))
                       Ui.Messages.Clear()
                       Assert.True(WriteLabel(Six))
                       Assert.Contains(HMC9510.Common.Info(ParaSet.info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), Ui.Messages)
                       Assert.Equal(0, Standin.Dev.Holding(20001))

                       Assert.True(Reconnect("USB"))
                       Ui.Messages.Clear()
                       Assert.True(WriteLabel(Six))
                       Assert.Contains(HMC9510.Common.Info(ParaSet.info_Text.模块配置写入完成), Ui.Messages)
                       Assert.Equal(6, Standin.Dev.Holding(20001))
                       Assert.Equal(Six.Select(Function(c) AscW(c)), Standin.Dev.Holding.Skip(20004).Take(6).Select(Function(v) CInt(v)))
                       Assert.Equal(Glyphs(Six), FlashAt(Mod_ComProtocol.HGM9500_Chinese_Addr, 6 * 72))

                       Ui.Messages.Clear()
                       Assert.True(Reconnect("USB"))
                       Assert.Equal(Six, ZK_Info.NewZK_Str)
                       Assert.False(ZK_Info.ReWriteZK)
                       Assert.DoesNotContain(HMC9510.Common.Info(ParaSet.info_Text.字库不正确是否重写字库), Ui.Messages)
                   Finally
                       Config_string.传感器1字符串 = ""
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangedGlyphBringsTheRewriteQuestion()
        Ui.Run(Sub()
                   Standin.Start() : Standin.Reset()
                   Standin.Dev.Holding(20001) = 1
                   Standin.Dev.Holding(20004) = AscW(Ch)
                   For i = 0 To 71
                       Standin.Dev.Flash(Mod_ComProtocol.HGM9500_Chinese_Addr + i) = 0
                   Next
                   Ui.Messages.Clear()
                   Assert.True(Reconnect("USB"))
                   Assert.Contains(HMC9510.Common.Info(ParaSet.info_Text.字库不正确是否重写字库), Ui.Messages)
                   ZK_Info.ReWriteZK = False
               End Sub)
    End Sub

    ''' <summary>The menu writer of the older models: a last block more than half full goes whole into the string area.</summary>
    <Fact>
    Public Sub MenuWithAPartLastBlockIsWrittenWhole()
        Ui.Run(Sub()
                   Standin.Start() : Standin.Reset()
                   Assert.True(Reconnect("USB"))
                   Dim f = HMC9510.My.MyProject.Forms.FrmMain
                   f.TmrMain.Enabled = False
                   Try
                       MenuString = String.Concat(Enumerable.Repeat("41", 3548))
                       WriteFlashString()
                       Assert.Equal(Enumerable.Repeat(CByte(&H41), 3548), FlashAt(Mod_ComProtocol.mainotherString_Addr, 3548))
                   Finally
                       f.TmrMain.Enabled = True
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Frm_Translate: Button2 writes the menu texts to the string area and the new character to
    ''' the font; "restore language font" writes the glyphs again, "restore standard font" sets the
    ''' count 20001 to 0.
    ''' </summary>
    <Fact>
    Public Sub LanguageStringsAndRestores()
        Ui.Run(Sub()
                   Standin.Start() : Standin.Reset()
                   Assert.True(Reconnect("USB"))
                   Prog.Page("语言字符")
                   Dim f = HMC9510.My.MyProject.Forms.Frm_Translate
                   f.TextBox1.Text = "AB" & vbCrLf & Ch
                   f.Button2.PerformClick()
                   Assert.True(Ui.WaitFor(Function() f.Button2.Enabled AndAlso Not ComCmd.WriteLangString))
                   Dim menu = {&H41, &H42}.Concat(Enumerable.Repeat(&H20, 20)).Concat({&HF0, 0}).Concat(Enumerable.Repeat(&H20, 20)).Select(Function(b) CByte(b))
                   Assert.Equal(menu, FlashAt(Mod_ComProtocol.HGM9500_mainotherString_Addr, 44))
                   Assert.Equal(1, Standin.Dev.Holding(20001))
                   Assert.Equal(Glyphs(Ch), FlashAt(Mod_ComProtocol.HGM9500_Chinese_Addr, 72))

                   Standin.Dev.Flash(Mod_ComProtocol.HGM9500_Chinese_Addr) = 0
                   Ui.Messages.Clear()
                   f.BtnRestoreZK.PerformClick()
                   Assert.True(Ui.WaitFor(Function() Ui.Messages.Count > 0))
                   Assert.Equal(HMC9510.Common.Info(ParaSet.info_Text.恢复成功), Ui.Messages(0))
                   Assert.Equal(Glyphs(Ch), FlashAt(Mod_ComProtocol.HGM9500_Chinese_Addr, 72))

                   f.BtnRestoreBZZK.PerformClick()
                   Assert.True(Ui.WaitFor(Function() Not ZK_Info.Restore_BZZK AndAlso ZK_Info.NewZK_Num = 0))
                   Assert.Equal(0, Standin.Dev.Holding(20001))
                   f.Close()
               End Sub)
    End Sub
End Class
