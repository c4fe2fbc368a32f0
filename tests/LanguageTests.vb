Imports HMC9510

Public Class LanguageTests
    ''' <summary>English from FrmMain's language menu: saved, and a page opened afterwards and the messages are English.</summary>
    <Fact>
    Public Sub LanguageMenuReachesPagesAndMessages()
        ' The body runs on the shared message-pumping thread from Ui.Run, so the menu clicks and
        ' the page's control texts are read on the thread that owns the forms.
        Ui.Run(Sub()
                   Dim f = HMC9510.My.MyProject.Forms.FrmMain
                   If Not f.Visible Then f.Show()
                   Try
                       ' The page is opened while the program is still in Chinese, so the later
                       ' checks show that changing the language also reaches a page that was
                       ' already open.
                       Prog.Page("发电电流")
                       f.MnuLangE.PerformClick()
                       Assert.Equal(NorleNix.Common._Language.英文, NorleNix.Common.Language)
                       ' Reloading throws away the in-memory settings, so the check that follows
                       ' passes only if the menu click really saved the choice.
                       HMC9510.My.MySettings.Default.Reload()
                       Assert.Equal("1", HMC9510.My.MySettings.Default.Languange)
                       Prog.Page("发电电流")
                       Dim p = HMC9510.My.MyProject.Forms.Frm_GensCurrent
                       ' Opening the page again must not create a new form: the current page fr
                       ' stays the same default Frm_GensCurrent instance.
                       Assert.Same(p, fr)
                       Assert.Equal("Generator Current", p.GroupBox4.Text)
                       Assert.Equal("Over Current", p.Label3.Text)
                       Assert.Equal("Read configuration finished!", Info(ParaSet.info_Text.读取配置完成))
                   Finally
                       ' Chinese is put back even when an assertion fails, because the menu saves
                       ' the choice in the settings and it would stay for the rest of the run.
                       f.MnuLangC.PerformClick()
                   End Try
               End Sub)
    End Sub

    ''' <summary>Each other model's PrintConfig writes its list for the configuration and shows the preview.</summary>
    <Fact>
    Public Sub PrintConfigWritesListAndShowsPreview()
        Ui.Run(Sub()
                   Dim f = HMC9510.My.MyProject.Forms.FrmMain
                   If Not f.Visible Then f.Show()
                   Dim list = Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm"
                   Dim shown As Integer = 0
                   Dim t As New Timer With {.Interval = 200}
                   ' A preview is closed once it has drawn its pages (EndPrint), as a user closes it; at the
                   ' latest after 2 s.
                   Dim ticks As New Dictionary(Of Object, Integer)
                   ' A count is kept for each preview's document and goes up by one every 200 ms
                   ' tick. Closing happens once the count is above 10. Without EndPrint that is
                   ' the 11th tick, about 2.2 s. EndPrint sets the count to 10, so the next tick
                   ' closes the preview.
                   AddHandler t.Tick, Sub()
                                          For Each d In Application.OpenForms.OfType(Of PrintPreviewDialog).Where(Function(x) x.Visible).ToList()
                                              If Not ticks.ContainsKey(d.Document) Then
                                                  ticks(d.Document) = 0
                                                  AddHandler d.Document.EndPrint, Sub(o, e) ticks(o) = 10
                                              End If
                                              ticks(d.Document) += 1
                                              If ticks(d.Document) > 10 Then shown += 1 : d.Close()
                                          Next
                                      End Sub
                   t.Start()
                   ' These two values are saved here and restored in the Finally block, so later
                   ' tests see them unchanged.
                   Dim kept = IndataConfig(86), lang = InitValue(1)
                   IndataConfig(86) = 3
                   InitValue(1) = 1
                   ' A stored input code past its table ends the listing with the print error, and the
                   ' next listing still opens the file.
                   Dim code = IndataConfig(514), m2 = IndataConfig(1301), m3 = IndataConfig(1321)
                   ' With 9999, the code is outside its table, so the listing must stop with the
                   ' print error.
                   IndataConfig(514) = 9999
                   Ui.Messages.Clear()
                   HGM9580.PrintConfig()
                   ' The error must be the only message: one box, with exactly that text.
                   Assert.Equal({Info(ParaSet.info_Text.打印发生错误)}, Ui.Messages)
                   IndataConfig(514) = code
                   ' Maintenance 2 and 3 get values that differ from each other and from register
                   ' 1281, so a listing that printed 1281 for them would fail the checks below.
                   IndataConfig(1301) = IndataConfig(1281) + 1US : IndataConfig(1321) = IndataConfig(1281) + 2US
                   Ui.Messages.Clear()
                   Try
                       For Each p As System.Action In New System.Action() {AddressOf HGM91XX.PrintConfig, AddressOf HGM93XXMPU.PrintConfig, AddressOf HGM9580.PrintConfig}
                           ' The file is deleted first, so the checks read what this model's
                           ' listing wrote and not text left from an earlier call.
                           IO.File.Delete(list)
                           p()
                           Assert.Contains("1P2W", IO.File.ReadAllText(list))
                           If p.Method.DeclaringType Is GetType(HGM91XX) Then
                               ' Each of the two outputs: its active type, then its function.
                               Dim lines = IO.File.ReadAllLines(list).SkipWhile(Function(l) l <> "------------Config_Output------------").Skip(1).Take(4)
                               Dim want = {ParaSet.OutputAv_E(IndataConfig(709)), ConfigControl.Output_E(IndataConfig(710)), ParaSet.OutputAv_E(IndataConfig(711)), ConfigControl.Output_E(IndataConfig(712))}
                               ' Only the text after the first "=" is compared, with spaces
                               ' trimmed.
                               Assert.Equal(want, lines.Select(Function(l) l.Substring(l.IndexOf("="c) + 1).Trim()))
                           End If
                           If p.Method.DeclaringType Is GetType(HGM93XXMPU) Then
                               ' Maintenance 2 and 3 show their own registers.
                               Dim lines = IO.File.ReadAllLines(list)
                               Assert.Contains(GetName(1301) & " = " & IndataConfig(1301), lines)
                               Assert.Contains(GetName(1321) & " = " & IndataConfig(1321), lines)
                           End If
                       Next
                   Finally
                       t.Stop()
                       IndataConfig(514) = code : IndataConfig(1301) = m2 : IndataConfig(1321) = m3
                       IndataConfig(86) = kept
                       InitValue(1) = lang
                   End Try
                   ' None of the three successful listings may raise a message box.
                   Assert.Empty(Ui.Messages)
                   ' Three previews must have been closed, one for each successful listing, so the
                   ' failed listing above opened no preview.
                   Assert.Equal(3, shown)
               End Sub)
    End Sub
End Class
