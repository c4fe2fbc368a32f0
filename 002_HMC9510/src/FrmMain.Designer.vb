<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MnuConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuRead = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuWrite = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuWritePicture = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuLangC = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuLangE = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuLangTW = New System.Windows.Forms.ToolStripMenuItem
        Me.PnlTop = New System.Windows.Forms.Panel
        Me.LblPort = New System.Windows.Forms.Label
        Me.CmbPort = New System.Windows.Forms.ComboBox
        Me.IpAddr1 = New HMC9510.IpAddressBox
        Me.BtnConnect = New System.Windows.Forms.Button
        Me.LblCoil = New System.Windows.Forms.Label
        Me.NumCoil = New System.Windows.Forms.NumericUpDown
        Me.BtnRemote = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.TLSBtnCancel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox4 = New System.Windows.Forms.ToolStripTextBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.TmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.PnlTop.SuspendLayout()
        CType(Me.NumCoil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuConfig, Me.MnuLanguage})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'MnuConfig
        '
        Me.MnuConfig.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuRead, Me.MnuWrite, Me.MnuWritePicture})
        Me.MnuConfig.Name = "MnuConfig"
        Me.MnuRead.Name = "MnuRead"
        Me.MnuWrite.Name = "MnuWrite"
        Me.MnuWritePicture.Name = "MnuWritePicture"
        '
        'MnuLanguage
        '
        Me.MnuLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuLangC, Me.MnuLangE, Me.MnuLangTW})
        Me.MnuLanguage.Name = "MnuLanguage"
        Me.MnuLangC.Name = "MnuLangC"
        Me.MnuLangC.Tag = "0"
        Me.MnuLangC.Text = "简体中文"
        Me.MnuLangE.Name = "MnuLangE"
        Me.MnuLangE.Tag = "1"
        Me.MnuLangE.Text = "English"
        Me.MnuLangTW.Name = "MnuLangTW"
        Me.MnuLangTW.Tag = "2"
        Me.MnuLangTW.Text = "繁體中文"
        '
        'PnlTop
        '
        Me.PnlTop.Controls.Add(Me.LblPort)
        Me.PnlTop.Controls.Add(Me.CmbPort)
        Me.PnlTop.Controls.Add(Me.IpAddr1)
        Me.PnlTop.Controls.Add(Me.BtnConnect)
        Me.PnlTop.Controls.Add(Me.LblCoil)
        Me.PnlTop.Controls.Add(Me.NumCoil)
        Me.PnlTop.Controls.Add(Me.BtnRemote)
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(1000, 32)
        Me.LblPort.AutoSize = True
        Me.LblPort.Location = New System.Drawing.Point(6, 9)
        Me.LblPort.Name = "LblPort"
        Me.CmbPort.Location = New System.Drawing.Point(70, 5)
        Me.CmbPort.Name = "CmbPort"
        Me.CmbPort.Size = New System.Drawing.Size(150, 21)
        Me.IpAddr1.Location = New System.Drawing.Point(226, 5)
        Me.IpAddr1.Name = "IpAddr1"
        Me.IpAddr1.Size = New System.Drawing.Size(120, 21)
        Me.BtnConnect.Location = New System.Drawing.Point(352, 4)
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.Size = New System.Drawing.Size(80, 24)
        Me.LblCoil.AutoSize = True
        Me.LblCoil.Location = New System.Drawing.Point(460, 9)
        Me.LblCoil.Name = "LblCoil"
        Me.NumCoil.Location = New System.Drawing.Point(560, 5)
        Me.NumCoil.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.NumCoil.Name = "NumCoil"
        Me.NumCoil.Size = New System.Drawing.Size(60, 21)
        Me.BtnRemote.Location = New System.Drawing.Point(626, 4)
        Me.BtnRemote.Name = "BtnRemote"
        Me.BtnRemote.Size = New System.Drawing.Size(80, 24)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.TLSBtnCancel, Me.ToolStripLabel4, Me.ToolStripTextBox4})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStripProgressBar1.Maximum = 100
        Me.ToolStripProgressBar1.Minimum = 0
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        Me.TLSBtnCancel.Name = "TLSBtnCancel"
        Me.TLSBtnCancel.Text = "取消"
        Me.TLSBtnCancel.Visible = False
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Visible = False
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.ReadOnly = True
        Me.ToolStripTextBox4.TextBox.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ToolStripTextBox4.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(220, 600)
        '
        'TmrMain
        '
        Me.TmrMain.Interval = 150
        '
        'FrmMain
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PnlTop)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FrmMain"
        Me.Text = "HMC9510"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PnlTop.ResumeLayout(False)
        Me.PnlTop.PerformLayout()
        CType(Me.NumCoil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuWrite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuWritePicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuLangC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuLangE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuLangTW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PnlTop As System.Windows.Forms.Panel
    Friend WithEvents LblPort As System.Windows.Forms.Label
    Friend WithEvents CmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents IpAddr1 As HMC9510.IpAddressBox
    Friend WithEvents BtnConnect As System.Windows.Forms.Button
    Friend WithEvents LblCoil As System.Windows.Forms.Label
    Friend WithEvents NumCoil As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnRemote As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TLSBtnCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents TmrMain As System.Windows.Forms.Timer
End Class
