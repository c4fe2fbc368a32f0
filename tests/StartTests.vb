Imports HMC9510

Public Class StartTests
    <Fact>
    Public Sub MainFormStartsTheCycle()
        Ui.Run(Sub()
                   Dim f = HMC9510.My.MyProject.Forms.FrmMain
                   f.Show()
                   ' Showing the main form must size the configuration array to 3336 words and
                   ' choose HGM95XX.
                   Assert.Equal(3336, IndataConfig.Length)
                   Assert.IsType(Of HGM95XX)(ConfigControl)
                   Assert.True(f.TmrMain.Enabled)
                   Assert.True(f.TreeView1.Nodes(0).Nodes.Count > 0)
                   Prog.Page("发电电流")
                   ' Opening a page makes that page's default form instance the current page, fr.
                   Assert.Same(HMC9510.My.MyProject.Forms.Frm_GensCurrent, fr)
               End Sub)
    End Sub
End Class
