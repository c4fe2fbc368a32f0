<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Translate
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.Button2 = New System.Windows.Forms.Button
        Me.BtnRestoreZK = New System.Windows.Forms.Button
        Me.BtnRestoreBZZK = New System.Windows.Forms.Button
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.WordWrap = False
        Me.Button2.AutoSize = True
        Me.BtnRestoreZK.AutoSize = True
        Me.BtnRestoreBZZK.AutoSize = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.BtnRestoreZK)
        Me.Panel1.Controls.Add(Me.BtnRestoreBZZK)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panel1)
        Me.ClientSize = New System.Drawing.Size(520, 420)
    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents BtnRestoreZK As System.Windows.Forms.Button
    Friend WithEvents BtnRestoreBZZK As System.Windows.Forms.Button
End Class
