' Opens NorleNix.FrmWarning1 modally and prints what the user chose.
Module FrmWarning1Example
    <STAThread()>
    Sub Main()
        Dim result As System.Windows.Forms.DialogResult = New NorleNix.FrmWarning1().ShowDialog()
        Console.WriteLine("DialogResult: " & result.ToString())
        Console.WriteLine("Choose61: " & NorleNix.Common.Cmd.Choose61)
    End Sub
End Module
