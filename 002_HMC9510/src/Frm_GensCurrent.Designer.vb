<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GensCurrent
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GensCurrent))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TrackBar4 = New System.Windows.Forms.TrackBar
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TrackBar6 = New System.Windows.Forms.TrackBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.MyControl6 = New HMC9510.MyControl
        Me.MyControl5 = New HMC9510.MyControl
        Me.MyControl4 = New HMC9510.MyControl
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.MyControl3 = New HMC9510.MyControl
        Me.MyControl1 = New HMC9510.MyControl
        Me.MyControl2 = New HMC9510.MyControl
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox5
        '
        Me.GroupBox5.AccessibleDescription = Nothing
        Me.GroupBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackgroundImage = Nothing
        Me.GroupBox5.Controls.Add(Me.Panel5)
        Me.GroupBox5.Controls.Add(Me.CheckBox4)
        Me.GroupBox5.Font = Nothing
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.AccessibleDescription = Nothing
        Me.Panel5.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BackgroundImage = Nothing
        Me.Panel5.Controls.Add(Me.NumericUpDown5)
        Me.Panel5.Controls.Add(Me.NumericUpDown4)
        Me.Panel5.Controls.Add(Me.ComboBox4)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.TrackBar4)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.ComboBox5)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.TrackBar6)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Font = Nothing
        Me.Panel5.Name = "Panel5"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.AccessibleDescription = Nothing
        Me.NumericUpDown5.AccessibleName = Nothing
        resources.ApplyResources(Me.NumericUpDown5, "NumericUpDown5")
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.AccessibleDescription = Nothing
        Me.NumericUpDown4.AccessibleName = Nothing
        resources.ApplyResources(Me.NumericUpDown4, "NumericUpDown4")
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        '
        'ComboBox4
        '
        Me.ComboBox4.AccessibleDescription = Nothing
        Me.ComboBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.BackgroundImage = Nothing
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        '
        'TrackBar4
        '
        Me.TrackBar4.AccessibleDescription = Nothing
        Me.TrackBar4.AccessibleName = Nothing
        resources.ApplyResources(Me.TrackBar4, "TrackBar4")
        Me.TrackBar4.BackgroundImage = Nothing
        Me.TrackBar4.Font = Nothing
        Me.TrackBar4.LargeChange = 1
        Me.TrackBar4.Maximum = 3600
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label34
        '
        Me.Label34.AccessibleDescription = Nothing
        Me.Label34.AccessibleName = Nothing
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Name = "Label34"
        '
        'Label22
        '
        Me.Label22.AccessibleDescription = Nothing
        Me.Label22.AccessibleName = Nothing
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Sienna
        Me.Label22.Name = "Label22"
        '
        'ComboBox5
        '
        Me.ComboBox5.AccessibleDescription = Nothing
        Me.ComboBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.BackgroundImage = Nothing
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.DropDownWidth = 172
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Label32
        '
        Me.Label32.AccessibleDescription = Nothing
        Me.Label32.AccessibleName = Nothing
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Name = "Label32"
        '
        'Label20
        '
        Me.Label20.AccessibleDescription = Nothing
        Me.Label20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Sienna
        Me.Label20.Name = "Label20"
        '
        'TrackBar6
        '
        Me.TrackBar6.AccessibleDescription = Nothing
        Me.TrackBar6.AccessibleName = Nothing
        resources.ApplyResources(Me.TrackBar6, "TrackBar6")
        Me.TrackBar6.BackgroundImage = Nothing
        Me.TrackBar6.Font = Nothing
        Me.TrackBar6.LargeChange = 1
        Me.TrackBar6.Maximum = 200
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label42
        '
        Me.Label42.AccessibleDescription = Nothing
        Me.Label42.AccessibleName = Nothing
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label42.Name = "Label42"
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label41
        '
        Me.Label41.AccessibleDescription = Nothing
        Me.Label41.AccessibleName = Nothing
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label41.Name = "Label41"
        '
        'CheckBox4
        '
        Me.CheckBox4.AccessibleDescription = Nothing
        Me.CheckBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.BackgroundImage = Nothing
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = Nothing
        Me.GroupBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackgroundImage = Nothing
        Me.GroupBox4.Controls.Add(Me.Panel4)
        Me.GroupBox4.Controls.Add(Me.CheckBox3)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.AccessibleDescription = Nothing
        Me.Panel4.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackgroundImage = Nothing
        Me.Panel4.Controls.Add(Me.ComboBox3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.NumericUpDown2)
        Me.Panel4.Controls.Add(Me.NumericUpDown1)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.TrackBar2)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.TrackBar1)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Font = Nothing
        Me.Panel4.Name = "Panel4"
        '
        'ComboBox3
        '
        Me.ComboBox3.AccessibleDescription = Nothing
        Me.ComboBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.BackgroundImage = Nothing
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Name = "ComboBox3"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.AccessibleDescription = Nothing
        Me.NumericUpDown2.AccessibleName = Nothing
        resources.ApplyResources(Me.NumericUpDown2, "NumericUpDown2")
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {6000, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.AccessibleDescription = Nothing
        Me.NumericUpDown1.AccessibleName = Nothing
        resources.ApplyResources(Me.NumericUpDown1, "NumericUpDown1")
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {6000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.AccessibleDescription = Nothing
        Me.Label30.AccessibleName = Nothing
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label18
        '
        Me.Label18.AccessibleDescription = Nothing
        Me.Label18.AccessibleName = Nothing
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Sienna
        Me.Label18.Name = "Label18"
        '
        'TrackBar2
        '
        Me.TrackBar2.AccessibleDescription = Nothing
        Me.TrackBar2.AccessibleName = Nothing
        resources.ApplyResources(Me.TrackBar2, "TrackBar2")
        Me.TrackBar2.BackgroundImage = Nothing
        Me.TrackBar2.Font = Nothing
        Me.TrackBar2.LargeChange = 1
        Me.TrackBar2.Maximum = 6000
        Me.TrackBar2.Minimum = 5
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar2.Value = 5
        '
        'Label29
        '
        Me.Label29.AccessibleDescription = Nothing
        Me.Label29.AccessibleName = Nothing
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label17
        '
        Me.Label17.AccessibleDescription = Nothing
        Me.Label17.AccessibleName = Nothing
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Sienna
        Me.Label17.Name = "Label17"
        '
        'TrackBar1
        '
        Me.TrackBar1.AccessibleDescription = Nothing
        Me.TrackBar1.AccessibleName = Nothing
        resources.ApplyResources(Me.TrackBar1, "TrackBar1")
        Me.TrackBar1.BackgroundImage = Nothing
        Me.TrackBar1.Font = Nothing
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Maximum = 6000
        Me.TrackBar1.Minimum = 5
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar1.Value = 5
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'Label21
        '
        Me.Label21.AccessibleDescription = Nothing
        Me.Label21.AccessibleName = Nothing
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Name = "Label21"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Name = "Label8"
        '
        'CheckBox3
        '
        Me.CheckBox3.AccessibleDescription = Nothing
        Me.CheckBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.BackgroundImage = Nothing
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.AccessibleDescription = Nothing
        Me.Panel3.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackgroundImage = Nothing
        Me.Panel3.Controls.Add(Me.ComboBox2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.MyControl6)
        Me.Panel3.Controls.Add(Me.MyControl5)
        Me.Panel3.Controls.Add(Me.MyControl4)
        Me.Panel3.Font = Nothing
        Me.Panel3.Name = "Panel3"
        '
        'ComboBox2
        '
        Me.ComboBox2.AccessibleDescription = Nothing
        Me.ComboBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.BackgroundImage = Nothing
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'MyControl6
        '
        Me.MyControl6.AccessibleDescription = Nothing
        Me.MyControl6.AccessibleName = Nothing
        resources.ApplyResources(Me.MyControl6, "MyControl6")
        Me.MyControl6.BackgroundImage = Nothing
        Me.MyControl6.CName = "延时值"
        Me.MyControl6.CNTScale = CType(1, Long)
        Me.MyControl6.CNumIncrement = 1
        Me.MyControl6.CNumMax = 3600
        Me.MyControl6.CNumMin = 0
        Me.MyControl6.CNumPoint = 0
        Me.MyControl6.CNumRightMove = CType(0, Long)
        Me.MyControl6.CRange = "(0-3600)s"
        Me.MyControl6.CRangeRightMove = CType(0, Long)
        Me.MyControl6.CTrackMax = 3600
        Me.MyControl6.CTrackMin = 0
        Me.MyControl6.CTrackValue = CType(0, Long)
        Me.MyControl6.CUnit = "s"
        Me.MyControl6.CView = "CView"
        Me.MyControl6.CViewStyle = HMC9510.MyControl.CVType.显示时间
        Me.MyControl6.Font = Nothing
        Me.MyControl6.Name = "MyControl6"
        '
        'MyControl5
        '
        Me.MyControl5.AccessibleDescription = Nothing
        Me.MyControl5.AccessibleName = Nothing
        resources.ApplyResources(Me.MyControl5, "MyControl5")
        Me.MyControl5.BackgroundImage = Nothing
        Me.MyControl5.CName = "返回值"
        Me.MyControl5.CNTScale = CType(1, Long)
        Me.MyControl5.CNumIncrement = 1
        Me.MyControl5.CNumMax = 200
        Me.MyControl5.CNumMin = 0
        Me.MyControl5.CNumPoint = 0
        Me.MyControl5.CNumRightMove = CType(0, Long)
        Me.MyControl5.CRange = "(0-200)%"
        Me.MyControl5.CRangeRightMove = CType(0, Long)
        Me.MyControl5.CTrackMax = 200
        Me.MyControl5.CTrackMin = 0
        Me.MyControl5.CTrackValue = CType(0, Long)
        Me.MyControl5.CUnit = "%"
        Me.MyControl5.CView = "CView"
        Me.MyControl5.CViewStyle = HMC9510.MyControl.CVType.正常显示
        Me.MyControl5.Font = Nothing
        Me.MyControl5.Name = "MyControl5"
        '
        'MyControl4
        '
        Me.MyControl4.AccessibleDescription = Nothing
        Me.MyControl4.AccessibleName = Nothing
        resources.ApplyResources(Me.MyControl4, "MyControl4")
        Me.MyControl4.BackgroundImage = Nothing
        Me.MyControl4.CName = "阈值"
        Me.MyControl4.CNTScale = CType(1, Long)
        Me.MyControl4.CNumIncrement = 1
        Me.MyControl4.CNumMax = 200
        Me.MyControl4.CNumMin = 0
        Me.MyControl4.CNumPoint = 0
        Me.MyControl4.CNumRightMove = CType(0, Long)
        Me.MyControl4.CRange = "(0-200)%"
        Me.MyControl4.CRangeRightMove = CType(0, Long)
        Me.MyControl4.CTrackMax = 200
        Me.MyControl4.CTrackMin = 0
        Me.MyControl4.CTrackValue = CType(0, Long)
        Me.MyControl4.CUnit = "%"
        Me.MyControl4.CView = "CView"
        Me.MyControl4.CViewStyle = HMC9510.MyControl.CVType.正常显示
        Me.MyControl4.Font = Nothing
        Me.MyControl4.Name = "MyControl4"
        '
        'CheckBox2
        '
        Me.CheckBox2.AccessibleDescription = Nothing
        Me.CheckBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.BackgroundImage = Nothing
        Me.CheckBox2.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.AccessibleDescription = Nothing
        Me.Panel2.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackgroundImage = Nothing
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.MyControl3)
        Me.Panel2.Controls.Add(Me.MyControl1)
        Me.Panel2.Controls.Add(Me.MyControl2)
        Me.Panel2.Font = Nothing
        Me.Panel2.Name = "Panel2"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'ComboBox1
        '
        Me.ComboBox1.AccessibleDescription = Nothing
        Me.ComboBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.BackgroundImage = Nothing
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'MyControl3
        '
        Me.MyControl3.AccessibleDescription = Nothing
        Me.MyControl3.AccessibleName = Nothing
        resources.ApplyResources(Me.MyControl3, "MyControl3")
        Me.MyControl3.BackgroundImage = Nothing
        Me.MyControl3.CName = "延时值"
        Me.MyControl3.CNTScale = CType(1, Long)
        Me.MyControl3.CNumIncrement = 1
        Me.MyControl3.CNumMax = 3600
        Me.MyControl3.CNumMin = 0
        Me.MyControl3.CNumPoint = 0
        Me.MyControl3.CNumRightMove = CType(0, Long)
        Me.MyControl3.CRange = "(0-3600)s"
        Me.MyControl3.CRangeRightMove = CType(0, Long)
        Me.MyControl3.CTrackMax = 3600
        Me.MyControl3.CTrackMin = 0
        Me.MyControl3.CTrackValue = CType(0, Long)
        Me.MyControl3.CUnit = "s"
        Me.MyControl3.CView = "CView"
        Me.MyControl3.CViewStyle = HMC9510.MyControl.CVType.显示时间
        Me.MyControl3.Font = Nothing
        Me.MyControl3.Name = "MyControl3"
        '
        'MyControl1
        '
        Me.MyControl1.AccessibleDescription = Nothing
        Me.MyControl1.AccessibleName = Nothing
        resources.ApplyResources(Me.MyControl1, "MyControl1")
        Me.MyControl1.BackgroundImage = Nothing
        Me.MyControl1.CName = "阈值"
        Me.MyControl1.CNTScale = CType(1, Long)
        Me.MyControl1.CNumIncrement = 1
        Me.MyControl1.CNumMax = 200
        Me.MyControl1.CNumMin = 0
        Me.MyControl1.CNumPoint = 0
        Me.MyControl1.CNumRightMove = CType(0, Long)
        Me.MyControl1.CRange = "(0-200)%"
        Me.MyControl1.CRangeRightMove = CType(0, Long)
        Me.MyControl1.CTrackMax = 200
        Me.MyControl1.CTrackMin = 0
        Me.MyControl1.CTrackValue = CType(0, Long)
        Me.MyControl1.CUnit = "%"
        Me.MyControl1.CView = "CView"
        Me.MyControl1.CViewStyle = HMC9510.MyControl.CVType.正常显示
        Me.MyControl1.Font = Nothing
        Me.MyControl1.Name = "MyControl1"
        '
        'MyControl2
        '
        Me.MyControl2.AccessibleDescription = Nothing
        Me.MyControl2.AccessibleName = Nothing
        resources.ApplyResources(Me.MyControl2, "MyControl2")
        Me.MyControl2.BackgroundImage = Nothing
        Me.MyControl2.CName = "返回值"
        Me.MyControl2.CNTScale = CType(1, Long)
        Me.MyControl2.CNumIncrement = 1
        Me.MyControl2.CNumMax = 200
        Me.MyControl2.CNumMin = 0
        Me.MyControl2.CNumPoint = 0
        Me.MyControl2.CNumRightMove = CType(0, Long)
        Me.MyControl2.CRange = "(0-200)%"
        Me.MyControl2.CRangeRightMove = CType(0, Long)
        Me.MyControl2.CTrackMax = 200
        Me.MyControl2.CTrackMin = 0
        Me.MyControl2.CTrackValue = CType(0, Long)
        Me.MyControl2.CUnit = "%"
        Me.MyControl2.CView = "CView"
        Me.MyControl2.CViewStyle = HMC9510.MyControl.CVType.正常显示
        Me.MyControl2.Font = Nothing
        Me.MyControl2.Name = "MyControl2"
        '
        'CheckBox1
        '
        Me.CheckBox1.AccessibleDescription = Nothing
        Me.CheckBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.BackgroundImage = Nothing
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Frm_GensCurrent
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Panel1)
        Me.Font = Nothing
        Me.Icon = Nothing
        Me.Name = "Frm_GensCurrent"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MyControl2 As HMC9510.MyControl
    Friend WithEvents MyControl1 As HMC9510.MyControl
    Friend WithEvents MyControl3 As HMC9510.MyControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents MyControl6 As HMC9510.MyControl
    Friend WithEvents MyControl5 As HMC9510.MyControl
    Friend WithEvents MyControl4 As HMC9510.MyControl
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TrackBar6 As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
