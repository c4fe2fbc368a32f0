Imports HMC9510

''' <summary>
''' The calibration page and the expansion-module pages list what the device holds; a
''' changed calibration word, and only that word, is written with the password.
''' </summary>
Public Class CalibrationTests
    ''' <summary>True once every row "name(i)" of the page's grid shows value(i).</summary>
    Private Shared Function Lists(g As DataGridView, name As String, first As Integer, last As Integer, value As Func(Of Integer, Integer)) As Boolean
        ' Maps each row's first-cell text to its second-cell text. ToDictionary throws if two rows
        ' share a name, and an empty name cell becomes Nothing, which fails as a key.
        Dim rows = g.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells(0).Value), Function(r) CStr(r.Cells(1).Value))
        ' Checks last - first + 1 names, so 0 to 56 covers JZSJData(0) to JZSJData(56). Values
        ' compare as text, so the integer 999 matches the cell text "999". When first = last + 1
        ' the range is empty, and the check passes.
        Return Enumerable.Range(first, last - first + 1).All(Function(i) rows.ContainsKey(name & "(" & i & ")") AndAlso rows(name & "(" & i & ")") = CStr(value(i)))
    End Function

    ''' <summary>
    ''' Register 9000 drives the two radio buttons, and registers 9000 to 9056 fill the grid. After
    ''' an edit, Write sends only the words that differ from the device.
    ''' </summary>
    <Fact>
    Public Sub CalibrationWordsAreReadAndOnlyAChangedWordIsWritten()
        Ui.Run(Sub()
                   Prog.Start("TCP/IP")
                   Prog.Page("电压电流校准")
                   Dim p = HMC9510.My.MyProject.Forms.Frm_Calibrate_VoltCurrent, d = Standin.Dev.Holding
                   Assert.True(Ui.WaitFor(Function() Lists(p.DataGridView1, "JZSJData", 0, 56, Function(i) d(9000 + i))))
                   Assert.True(p.RadioButton2.Checked)
                   ' 1 checks RadioButton1 and 0 checks RadioButton2; WaitFor allows for the page
                   ' needing a read to show the change.
                   d(9000) = 1
                   Assert.True(Ui.WaitFor(Function() p.RadioButton1.Checked))
                   d(9000) = 0
                   Assert.True(Ui.WaitFor(Function() p.RadioButton2.Checked))
                   ' The calibration write accepts this password, which WrongPasswordWritesNothing
                   ' shows the configuration write refusing.
                   OperatePower = 0 : Ui.Password = "2222"
                   p.DataGridView1.CurrentCell = p.DataGridView1.Rows(5).Cells(0)
                   ' The name column can't be edited, so the value is set on the cell directly, as
                   ' an edit would leave it.
                   Assert.False(p.DataGridView1.BeginEdit(True))
                   p.DataGridView1.Rows(5).Cells(1).Value = "999"
                   ' Row 5 is register 9005, and the single entry shows that none of the other 56
                   ' words is written. The wait stays inside the body so the whole write is logged
                   ' before Console is restored.
                   Assert.Equal({"9005=999"}, Prog.Writes(Sub()
                                                              p.BtnWrite.PerformClick()
                                                              Assert.True(Ui.WaitFor(Function() ComCmd.WriteJZData = 0))
                                                          End Sub))
                   ' 9005 already holds 999, so only the radio button's word 9000 is sent.
                   p.RadioButton1.PerformClick()
                   Assert.Equal({"9000=1"}, Prog.Writes(Sub()
                                                            p.BtnWrite.PerformClick()
                                                            Assert.True(Ui.WaitFor(Function() ComCmd.WriteJZData = 0))
                                                        End Sub))
                   ' Closing the page ends the calibration reads.
                   p.Close()
                   Assert.False(ComCmd.ReadJZData)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModulePagesListTheValuesTheModuleHolds()
        Ui.Run(Sub()
                   Prog.Start("TCP/IP")
                   Dim d = Standin.Dev.Holding, forms = HMC9510.My.MyProject.Forms
                   Try
                       Standin.Dev.Load("e01.img")
                       Prog.Page("E01校准")
                       Assert.True(Ui.WaitFor(Function() Lists(forms.Frm_Calibrate_E01.DataGridView1, "E01_RValue", 0, 8, Function(i) d(100 + i)) AndAlso
                                                         Lists(forms.Frm_Calibrate_E01.DataGridView1, "E01_RXishu", 0, 5, Function(i) d(200 + i))))
                       ' Zeroes every register first, so no E01 value remains where the AIN24
                       ' image sets none.
                       Array.Clear(d, 0, d.Length)
                       Standin.Dev.Load("ain24.img")
                       ' Register 25 tells the two AIN24 variants apart.
                       For Each c In {New With {.Node = "AIN24校准", .Code = 2596US}, New With {.Node = "AIN24-S02校准", .Code = 10788US}}
                           d(25) = c.Code
                           Prog.Page(c.Node)
                           ' Both nodes must open a Frm_Calibrate_AIN24, or CType throws.
                           Dim g = CType(fr, Frm_Calibrate_AIN24).DataGridView1
                           Assert.True(Ui.WaitFor(Function() Lists(g, "AIN24_RValue", 0, 26, Function(i) d(i)) AndAlso Lists(g, "AIN24_RXishu", 0, 30, Function(i) d(10000 + i)) AndAlso
                                                             Lists(g, "AIN24_15_19", 0, 9, Function(i) d(10100 + i))))
                       Next
                       Prog.Page("AIN24监视")
                       ' Row ModConfig(i) shows register 7000 + i - 1637. ModConfig(1637) is 7000
                       ' and ModConfig(2512) is 7875, 876 rows in all.
                       Assert.True(Ui.WaitFor(Function() Lists(forms.Frm_AIN24_Monitor.DataGridView1, "ModConfig", 1637, 2512, Function(i) d(7000 + i - 1637))))
                       ' The AIN8 module answers on a 9530 from firmware 52.
                       d(8170) = 9530 : d(8171) = 52
                       ' Sets 31744 to 31751 to 80 to 87, and every 40th register from 32768 to
                       ' 900 to 907. ModConfig(2978) then shows 900, and ModConfig(3018) maps to
                       ' 32808, which holds 901.
                       For i = 0 To 7 : d(31744 + i) = 80 + i : d(32768 + i * 40) = 900 + i : Next
                       Prog.Page("AIN8监视")
                       Assert.True(Ui.WaitFor(Function() Lists(forms.Frm_AIN8_Minitor.DataGridView1, "RealTimeData_AIN8", 0, 7, Function(i) d(31744 + i)) AndAlso
                                                         Lists(forms.Frm_AIN8_Minitor.DataGridView1, "ModConfig", 2978, 3323, Function(i) d(32768 + i - 2978))))
                   Finally
                       If fr IsNot forms.FrmMain Then fr.Close()
                       Standin.Reset()
                   End Try
               End Sub)
    End Sub
End Class
