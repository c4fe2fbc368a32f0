<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PLC
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView1 = NewValueGrid()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.BtnWrite = New System.Windows.Forms.Button
        Me.ChkDebug = New System.Windows.Forms.CheckBox
        Me.Timer1.Interval = 500
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TableLayoutPanel1.Width = 300
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.RowCount = 21 ' the last, empty row takes the spare height
        ' TxtFunc(0..19), named TextBox1..TextBox20, hold Config_string.函数1显示字符串..函数20显示字符串.
        For i As Integer = 1 To 20
            Me.LblFunc(i - 1) = New System.Windows.Forms.Label With {.AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left}
            Me.TxtFunc(i - 1) = New System.Windows.Forms.TextBox With {.Name = "TextBox" & i, .Width = 180}
            Me.TableLayoutPanel1.Controls.Add(Me.LblFunc(i - 1), 0, i - 1)
            Me.TableLayoutPanel1.Controls.Add(Me.TxtFunc(i - 1), 1, i - 1)
        Next
        Me.ChkDebug.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkDebug.AutoSize = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.BtnWrite)
        Me.Panel1.Controls.Add(Me.ChkDebug)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.ClientSize = New System.Drawing.Size(560, 600)
    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend LblFunc(19) As System.Windows.Forms.Label
    Friend TxtFunc(19) As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnWrite As System.Windows.Forms.Button
    Friend WithEvents ChkDebug As System.Windows.Forms.CheckBox
End Class
