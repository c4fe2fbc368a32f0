Imports HMC9510

''' <summary>PLC page, picture write and remote control.</summary>
Public Class PlcTests
    Private Shared ReadOnly Property Main As FrmMain
        Get
            Return HMC9510.My.MyProject.Forms.FrmMain
        End Get
    End Property

    Private Shared Function ReadConfiguration() As Boolean
        ' Reading is finished once the program clears RConfig. The wait pumps messages so the
        ' program's cycle can keep running.
        Main.MnuRead.PerformClick()
        Return Ui.WaitFor(Function() Not ComCmd.RConfig)
    End Function

    ''' <summary>
    ''' The labels read from 40000.. show on the page and the configuration read with them stays
    ''' right (register 1005 in IndataConfig(5)); an edited label written with the password comes
    ''' back the same from the device; Debug lists the values at 50000..
    ''' </summary>
    <Fact>
    Public Sub PlcLabelsRoundTripAndDebugValuesShow()
        Ui.Run(Sub()
                   Standin.Start() : Standin.Reset()
                   WorkNum = 0
                   Assert.True(Standin.Connect("TCP/IP"))
                   Prog.Page("PLC")
                   Dim f = HMC9510.My.MyProject.Forms.Frm_PLC
                   ' The register is set just before reading, so finding 7 in IndataConfig(5)
                   ' shows the configuration came from the device together with the labels.
                   Standin.Dev.Holding(1005) = 7
                   Assert.True(ReadConfiguration())
                   Assert.Equal(7, CInt(IndataConfig(5)))
                   Assert.Equal("Pump 1", f.TxtFunc(0).Text)

                   f.TxtFunc(1).Text = "Fan 2"
                   f.TxtFunc(19).Text = "Alarm horn"
                   Ui.Password = "1111" : OperatePower = 0
                   f.BtnWrite.PerformClick()
                   Assert.True(Ui.WaitFor(Function() Not ComCmd.WConfig))
                   ' &H4661 is the characters "Fa" with the high byte first, the start of "Fan 2"
                   ' in register 40020.
                   Assert.Equal(&H4661, CInt(Standin.Dev.Holding(40020)))
                   ' The boxes are emptied so the second read must fill them from the device.
                   For Each t In f.TxtFunc
                       t.Text = ""
                   Next
                   Assert.True(ReadConfiguration())
                   Assert.Equal({"Pump 1", "Fan 2", "Alarm horn"}, {f.TxtFunc(0).Text, f.TxtFunc(1).Text, f.TxtFunc(19).Text})

                   f.ChkDebug.Checked = True
                   ' The grid must have 20 rows, with "33" in row 2, column 1; an empty cell is
                   ' read as Nothing.
                   Assert.True(Ui.WaitFor(Function() f.DataGridView1.Rows.Count = 20 AndAlso "33".Equals(f.DataGridView1.Rows(2).Cells(1).Value?.ToString())))
                   f.Close()
                   ' Closing the page must stop the debug reading.
                   Assert.False(ComCmd.ReadPLCDebugData)
               End Sub)
    End Sub

    ''' <summary>
    ''' "Write picture" with a file chosen in its dialog: the picture's dots end in the flash area
    ''' at WritePic_Addr, 60 bytes a row, leftmost dot in the high bit.
    ''' </summary>
    <Fact>
    Public Sub PictureReachesThePictureArea()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "hmc9510-test-picture.png")
        Using b As New Bitmap(480, 272), g = Graphics.FromImage(b)
            g.Clear(Color.White)
            ' Dots 8 to 15 of row 10 are one whole byte: byte 1 of that row. With 60 bytes per
            ' row, that is index 10 × 60 + 1 = 601, set to 255.
            g.FillRectangle(Brushes.Black, 8, 10, 8, 1)
            ' The last column, x = 479, is the lowest bit of byte 59 in each of the 272 rows.
            g.FillRectangle(Brushes.Black, 479, 0, 1, 272)
            b.Save(path, Imaging.ImageFormat.Png)
        End Using
        ' The buffer holds 16320 bytes, that is 272 rows of 60. White dots stay 0.
        Dim want(16319) As Byte
        want(10 * 60 + 1) = 255
        For y = 0 To 271
            want(y * 60 + 59) = 1
        Next
        Ui.Run(Sub()
                   Standin.Start() : Standin.Reset()
                   Assert.True(Standin.Connect("USB"))
                   Ui.Password = "1111" : OperatePower = 0
                   Ui.Messages.Clear()
                   Dim pick As New Timer With {.Interval = 100}
                   ' The file dialog blocks the menu click, so a timer fills in and presses the
                   ' dialog while it is open.
                   AddHandler pick.Tick, Sub() ChooseFile(path, pick)
                   pick.Start()
                   Main.MnuWritePicture.PerformClick()
                   ' The flag is still set right after the click, showing the picture write has
                   ' started.
                   Assert.True(ComCmd.WritePicture)
                   Assert.True(Ui.WaitFor(Function() Not ComCmd.WConfig, 60))
                   Assert.Contains(HMC9510.Common.Info(ParaSet.info_Text.模块配置写入完成), Ui.Messages)
                   Dim got = Enumerable.Range(0, want.Length).Select(Function(i) Standin.Dev.Flash(Mod_ComProtocol.WritePic_Addr + i)).ToArray()
                   Assert.Equal(want, got)
               End Sub)
    End Sub

    ''' <summary>Types the path into Mono's open-file dialog and presses its Open button.</summary>
    Private Shared Sub ChooseFile(path As String, t As Timer)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        For Each d In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "DialogForm").ToList()
            ' The timer is stopped as soon as the dialog is found, so the file is chosen only
            ' once.
            t.Stop()
            Dim fd = d.GetType().GetField("owner", flags).GetValue(d)
            CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(fd), ComboBox).Text = path
            CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(fd), Button).PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub RemoteCommandWritesItsCoil()
        Ui.Run(Sub()
                   Standin.Start() : Standin.Reset()
                   Assert.True(Standin.Connect("TCP/IP"))
                   For Each coil In {7, 9}
                       Main.NumCoil.Text = CStr(coil)
                       Main.BtnRemote.PerformClick()
                       ' Coil 7 is checked first and then coil 9, so the coil number typed in must
                       ' be the one written.
                       Assert.True(Ui.WaitFor(Function() Standin.Dev.Coils(coil)))
                   Next
                   ' After both writes, the remote command is reset to 0.
                   Assert.Equal(0, ComCmd.RemoteControl)
               End Sub)
    End Sub
End Class
