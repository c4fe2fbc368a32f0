' Lets the user edit generator current settings, which are held at fixed positions in the shared
' Define.IndataConfig array. On load the form picks a layout from the model string in
' Define.InitValue(0). It fills the combo boxes from the ParaSet tables for the language code in
' Define.InitValue(1), then calls ReadValue to copy the array into the controls. WriteValue copies
' them back, either when the form's Enabled state changes while Define.ReadWriteFlag is False or
' when the form closes. Each TrackBar is kept in step with a NumericUpDown, and percentage
' displays are turned into amps using the rated current on TrackBar2.
Public Partial Class Frm_GensCurrent
    ''' <summary>
    ''' This runs on both enabling and disabling, so the direction comes only from
    ''' Define.ReadWriteFlag: True reloads the controls from the array and False saves them into it.
    ''' </summary>
    Private Sub Frm_GensCurrent_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Define.ReadWriteFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_GensCurrent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves on close as well, so edits reach the array even when the Enabled state never
        ' changes.
        WriteValue()
    End Sub

    Private Sub Frm_GensCurrent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The HGM9560 layout hides the rated current controls and shows the bus CT switch and
        ' phase combo. TrackBar2 is still read and written at index 126 even while hidden.
        If (Define.InitValue(0) = "HGM9560") Then
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox5.Visible = False
            CheckBox3.Visible = True
            GroupBox4.Text = ""
            GroupBox4.Height = 93
            Label2.Visible = True
            ComboBox3.Visible = True
            Label4.Visible = False
            NumericUpDown2.Visible = False
            Label21.Visible = False
            TrackBar2.Visible = False
            Label18.Visible = False
            Label30.Visible = False
            ' The CT primary range grows to 12000 for this model. Both controls need the same
            ' maximum, because each one sets the other's Value and a value outside the range
            ' throws.
            NumericUpDown1.Maximum = 12000
            TrackBar1.Maximum = 12000
            Label29.Text = "(5-12000)/5"

        Else
            Label2.Visible = False
            ComboBox3.Visible = False
            Label4.Visible = True
            NumericUpDown2.Visible = True
            Label21.Visible = True
            TrackBar2.Visible = True
            Label18.Visible = True
            Label30.Visible = True
            CheckBox3.Visible = False
        End If
        ' ComboBox4 gets only the first six entries (0 to 5) of the action table, so the value
        ' stored at index 130 must fall in that range.
        ComboBox4.Items.Clear()
        ComboBox5.Items.Clear()
        ' Language codes 0, 1 and 2 choose the table set. Any other code adds no items, and the
        ' later SelectedIndex assignments in ReadValue would then be out of range.
        If Define.InitValue(1) = 0 Then
            ComboBox1.Items.AddRange(ParaSet.Action_C)
            ComboBox2.Items.AddRange(ParaSet.Action_C)
            ComboBox3.Items.AddRange(ParaSet.CT_C)
            For i As Integer = 0 To 5
                ComboBox4.Items.Add(ParaSet.Action_C(i))
            Next
            ComboBox5.Items.AddRange(ParaSet.DelayType_C)
        ElseIf Define.InitValue(1) = 2 Then
            ComboBox1.Items.AddRange(ParaSet.Action_TW)
            ComboBox2.Items.AddRange(ParaSet.Action_TW)
            ComboBox3.Items.AddRange(ParaSet.CT_TW)
            For i As Integer = 0 To 5
                ComboBox4.Items.Add(ParaSet.Action_TW(i))
            Next
            ComboBox5.Items.AddRange(ParaSet.DelayType_TW)
        ElseIf Define.InitValue(1) = 1 Then
            ComboBox1.Items.AddRange(ParaSet.Action_E)
            ComboBox2.Items.AddRange(ParaSet.Action_E)
            ComboBox3.Items.AddRange(ParaSet.CT_E)
            For i As Integer = 0 To 5
                ComboBox4.Items.Add(ParaSet.Action_E(i))
            Next
            ComboBox5.Items.AddRange(ParaSet.DelayType_E)
        End If
        ' Runs after the items are added. Linguister only changes captions, and for code 0 the
        ' designer captions stay as they are.
        Linguister()
        ' CheckedChanged fires only when the state changes, so the panels are synced here once at
        ' start.
        Panel2.Enabled = CheckBox1.Checked
        Panel3.Enabled = CheckBox2.Checked
        Panel5.Enabled = CheckBox4.Checked
        Panel4.Enabled = CheckBox3.Checked
        ' Must come last, because setting SelectedIndex needs the combo items to be present
        ' already.
        ReadValue()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel2.Enabled = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Panel3.Enabled = CheckBox2.Checked
    End Sub

    ''' <summary>
    ''' Each TrackBar.Value assignment fires its ValueChanged handler, which updates the paired
    ''' NumericUpDown and labels. A stored value outside a control's range raises an exception.
    ''' </summary>
    Private Sub ReadValue()
        If (Define.InitValue(0) = "HGM9560") Then
            ' The CT primary is stored at 1054 for HGM9560 and at 125 for other models. WriteValue
            ' uses the same split.
            TrackBar1.Value = Define.IndataConfig(1054)
            CheckBox3.Checked = IIf(Define.IndataConfig(1094) = 1, True, False)
            ComboBox3.SelectedIndex = Define.IndataConfig(1090)
        Else
            TrackBar1.Value = Define.IndataConfig(125)
        End If

        TrackBar2.Value = Define.IndataConfig(126)
        ' Shows the CT ratio against a 5 A secondary, for example 600 becomes "600/5".
        Label17.Text = TrackBar1.Value & "/5"
        Label18.Text = TrackBar2.Value & "A"

        CheckBox4.Checked = IIf(Define.IndataConfig(128) = 1, True, False)
        TrackBar6.Value = Define.IndataConfig(129)
        ComboBox4.SelectedIndex = Define.IndataConfig(130)
        ' Selecting the delay type first lets ComboBox5's handler set TrackBar4's range and load
        ' the matching stored value. The two lines below then set it again from the same slot.
        ComboBox5.SelectedIndex = Define.IndataConfig(131)
        ' Type 0 is a fixed delay in seconds stored at 132, and type 1 is a multiplier stored at
        ' 133.
        If Define.IndataConfig(131) = 0 Then TrackBar4.Value = Define.IndataConfig(132)
        If Define.IndataConfig(131) = 1 Then TrackBar4.Value = Define.IndataConfig(133)
        If Define.IndataConfig(131) = 0 Then
            Label20.Text = DisTime(TrackBar4.Value, 1)
        ElseIf Define.IndataConfig(131) = 1 Then
            Label20.Text = TrackBar4.Value
        End If
        ' Amps are computed from the stored rated current and rounded by CLng. For example 500 at
        ' index 126 and 110 at index 129 gives "110%(550A)".
        Label22.Text = TrackBar6.Value & "%(" & CLng(Define.IndataConfig(126) * TrackBar6.Value / 100) & "A)"

        ' Negative sequence settings sit at 952 to 956 and earth fault settings at 957 to 961.
        ' Each block holds an enable flag, three values and an action index.
        ComboBox1.SelectedIndex = Define.IndataConfig(956)
        CheckBox1.Checked = Define.IndataConfig(952) <> 0
        MyControl1.CTrackValue = Define.IndataConfig(953)
        MyControl2.CTrackValue = Define.IndataConfig(954)
        MyControl3.CTrackValue = Define.IndataConfig(955)

        ComboBox2.SelectedIndex = Define.IndataConfig(961)
        CheckBox2.Checked = Define.IndataConfig(957) <> 0
        MyControl4.CTrackValue = Define.IndataConfig(958)
        MyControl5.CTrackValue = Define.IndataConfig(959)
        MyControl6.CTrackValue = Define.IndataConfig(960)
    End Sub

    ''' <summary>
    ''' Writes to exactly the indices ReadValue reads. An unselected combo stores -1.
    ''' </summary>
    Public Sub WriteValue()
        If (Define.InitValue(0) = "HGM9560") Then
            Define.IndataConfig(1054) = TrackBar1.Value
            Define.IndataConfig(1094) = IIf(CheckBox3.Checked = True, 1, 0)
            Define.IndataConfig(1090) = ComboBox3.SelectedIndex
        Else
            Define.IndataConfig(125) = TrackBar1.Value
        End If
        Define.IndataConfig(126) = TrackBar2.Value
        Define.IndataConfig(128) = IIf(CheckBox4.Checked = True, 1, 0)
        Define.IndataConfig(129) = TrackBar6.Value
        Define.IndataConfig(130) = ComboBox4.SelectedIndex
        Define.IndataConfig(131) = ComboBox5.SelectedIndex
        ' Only the slot for the current delay type is written. The other type's value is kept, so
        ' switching types does not lose it.
        If ComboBox5.SelectedIndex = 0 Then Define.IndataConfig(132) = TrackBar4.Value
        If ComboBox5.SelectedIndex = 1 Then Define.IndataConfig(133) = TrackBar4.Value

        Define.IndataConfig(956) = ComboBox1.SelectedIndex
        Define.IndataConfig(952) = IIf(CheckBox1.Checked = True, 1, 0)
        Define.IndataConfig(953) = MyControl1.CTrackValue
        Define.IndataConfig(954) = MyControl2.CTrackValue
        Define.IndataConfig(955) = MyControl3.CTrackValue

        Define.IndataConfig(961) = ComboBox2.SelectedIndex
        Define.IndataConfig(957) = IIf(CheckBox2.Checked = True, 1, 0)
        Define.IndataConfig(958) = MyControl4.CTrackValue
        Define.IndataConfig(959) = MyControl5.CTrackValue
        Define.IndataConfig(960) = MyControl6.CTrackValue
    End Sub
    ''' <summary>
    ''' One handler serves four boxes and dispatches by control name. The TrackBar handler writes
    ''' the same value back to the box, which does not count as a change, so the two do not loop.
    ''' </summary>
    Private Sub MultiNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown4.ValueChanged, NumericUpDown5.ValueChanged
        Dim box As NumericUpDown = CType(sender, NumericUpDown)
        Select Case box.Name
            Case "NumericUpDown1"
                TrackBar1.Value = Convert.ToInt32(NumericUpDown1.Value)
            Case "NumericUpDown2"
                TrackBar2.Value = Convert.ToInt32(NumericUpDown2.Value)
            Case "NumericUpDown4"
                TrackBar6.Value = Convert.ToInt32(NumericUpDown4.Value)
            Case "NumericUpDown5"
                TrackBar4.Value = Convert.ToInt32(NumericUpDown5.Value)
        End Select
    End Sub
    '発電母线CT倍率
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll, TrackBar1.ValueChanged
        ' Also handling ValueChanged means changes made from code, such as those in ReadValue,
        ' refresh the box and label too.
        NumericUpDown1.Value = TrackBar1.Value
        Label17.Text = TrackBar1.Value & "/5"
    End Sub
    '额定电流
    Private Sub TrackBar2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll, TrackBar2.ValueChanged
        NumericUpDown2.Value = TrackBar2.Value
        Label18.Text = TrackBar2.Value & "A"
        ' A new rated current refreshes every amp display that depends on it. For example 200 A at
        ' 15% shows "15%(30A)". MyControl3 and MyControl6 hold delays, so they are not recomputed.
        Label22.Text = TrackBar6.Value & "%(" & Format((TrackBar2.Value * TrackBar6.Value) / 100, "0.#") & "A)"
        MyControl1.CView = CStr(MyControl1.CTrackValue) & "%" & "(" & Format((TrackBar2.Value * MyControl1.CTrackValue) / 100, "0.#") & "A)"
        MyControl2.CView = CStr(MyControl2.CTrackValue) & "%" & "(" & Format((TrackBar2.Value * MyControl2.CTrackValue) / 100, "0.#") & "A)"
        MyControl4.CView = CStr(MyControl4.CTrackValue) & "%" & "(" & Format((TrackBar2.Value * MyControl4.CTrackValue) / 100, "0.#") & "A)"
        MyControl5.CView = CStr(MyControl5.CTrackValue) & "%" & "(" & Format((TrackBar2.Value * MyControl5.CTrackValue) / 100, "0.#") & "A)"
    End Sub
    '延时值或延时倍率
    Private Sub TrackBar4_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll, TrackBar4.ValueChanged
        ' A fixed delay is shown through DisTime, while a multiplier is shown as a bare number.
        If ComboBox5.SelectedIndex = 0 Then
            Label20.Text = DisTime(TrackBar4.Value, 1)
        ElseIf ComboBox5.SelectedIndex = 1 Then
            Label20.Text = TrackBar4.Value
        End If
        NumericUpDown5.Value = TrackBar4.Value
    End Sub
    '倍数（额定电流）
    Private Sub TrackBar6_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll, TrackBar6.ValueChanged
        NumericUpDown4.Value = TrackBar6.Value
        Label22.Text = TrackBar6.Value & "%(" & Format((TrackBar2.Value * TrackBar6.Value) / 100, "0.#") & "A)"
    End Sub

    ''' <summary>
    ''' Minimum and Maximum are set before Value, since TrackBar rejects a value outside its range.
    ''' Each type then reloads its own stored value, so switching back and forth restores both.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        If ComboBox5.SelectedIndex = 0 Then
            Label32.Text = "(0-3600)s"
            TrackBar4.Minimum = 0
            TrackBar4.Maximum = 3600
            NumericUpDown5.Minimum = 0
            NumericUpDown5.Maximum = 3600
            TrackBar4.Value = Define.IndataConfig(132)
            Label20.Text = DisTime(TrackBar4.Value, 1)
            Label42.Text = "s"
        ElseIf ComboBox5.SelectedIndex = 1 Then
            Label32.Text = "(1-36)"
            TrackBar4.Minimum = 1
            TrackBar4.Maximum = 36
            NumericUpDown5.Minimum = 1
            NumericUpDown5.Maximum = 36
            TrackBar4.Value = Define.IndataConfig(133)
            Label20.Text = TrackBar4.Value
            Label42.Text = ""
        End If
        ' The caption depends on both the language code and the delay type.
        If Define.InitValue(1) = 0 Then
            If ComboBox5.SelectedIndex = 0 Then Label7.Text = "延时值"
            If ComboBox5.SelectedIndex = 1 Then Label7.Text = "延时倍率"
        ElseIf Define.InitValue(1) = 2 Then
            If ComboBox5.SelectedIndex = 0 Then Label7.Text = "延時值"
            If ComboBox5.SelectedIndex = 1 Then Label7.Text = "延時倍率"
        ElseIf Define.InitValue(1) = 1 Then
            If ComboBox5.SelectedIndex = 0 Then Label7.Text = "Delay"
            If ComboBox5.SelectedIndex = 1 Then Label7.Text = "Multiply"
        End If
    End Sub
    ''' <summary>
    ''' Sets captions for language codes 1 and 2 only. For HGM9560 the group title is blanked in
    ''' both.
    ''' </summary>
    Private Sub Linguister()
        If Define.InitValue(1) = 1 Then 'en
            If (Define.InitValue(0) = "HGM9560") Then
                GroupBox4.Text = ""
            Else
                GroupBox4.Text = "Generator Current"
            End If
            Label5.Text = "CT Primary"
            Label4.Text = "Full Load Rating"
            CheckBox4.Text = "Generator Current Alarms"
            Label3.Text = "Over Current"

            Label9.Text = "Action"
            Label10.Text = "Type"
            Label7.Text = "Delay"
            CheckBox1.Text = "Negative Sequence Current"
            MyControl1.CName = "Set Value"
            MyControl2.CName = "Return"
            MyControl3.CName = "Delay"
            Label6.Text = "Action"

            CheckBox2.Text = "Earth Fault"
            MyControl4.CName = "Set Value"
            MyControl5.CName = "Return"
            MyControl6.CName = "Delay"
            Label1.Text = "Action"
            CheckBox3.Text = "Bus CT Enable"
            Label2.Text = "Bus CT Phase"
        ElseIf Define.InitValue(1) = 2 Then
            If (Define.InitValue(0) = "HGM9560") Then
                GroupBox4.Text = ""
            Else
                GroupBox4.Text = "發電電流"
            End If
            Label5.Text = "CT互感器初級電流"
            Label4.Text = "滿載額定電流"
            CheckBox4.Text = "電流保護"
            Label3.Text = "過載電流"

            Label9.Text = "過流保護動作"
            Label10.Text = "過流延時類型選擇"
            Label7.Text = "固定延時"
            CheckBox1.Text = "電流不平衡"
            MyControl1.CName = "閾值"
            MyControl2.CName = "返回值"
            MyControl3.CName = "延時值"
            Label6.Text = "動作"

            CheckBox2.Text = "接地故障保護"
            MyControl4.CName = "閾值"
            MyControl5.CName = "返回值"
            MyControl6.CName = "延時值"
            Label1.Text = "動作"
            CheckBox3.Text = "母排CT使能"
            Label2.Text = "负载CT相位"
        End If
    End Sub
    ''' <summary>
    ''' Panel5 holds the over current settings and is only editable while its enable box is ticked.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Panel5.Enabled = CheckBox4.Checked
    End Sub

    ''' <summary>
    ''' Amps use the current rated value on TrackBar2, so the text matches what TrackBar2_Scroll
    ''' produces. sender.CTrackValue is resolved at run time through late binding.
    ''' </summary>
    Private Sub MyControl1_myTrackBar1_ValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyControl1.myTrackBar1_ValueChange
        MyControl1.CView = CStr(MyControl1.CTrackValue) & "%" & "(" & Format((TrackBar2.Value * sender.CTrackValue) / 100, "0.#") & "A)"
    End Sub

    Private Sub MyControl2_myTrackBar1_ValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyControl2.myTrackBar1_ValueChange
        MyControl2.CView = CStr(MyControl2.CTrackValue) & "%" & "(" & Format((TrackBar2.Value * sender.CTrackValue) / 100, "0.#") & "A)"
    End Sub

    Private Sub MyControl4_myTrackBar1_ValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyControl4.myTrackBar1_ValueChange
        MyControl4.CView = CStr(MyControl4.CTrackValue) & "%" & "(" & Format((TrackBar2.Value * sender.CTrackValue) / 100, "0.#") & "A)"
    End Sub

    Private Sub MyControl5_myTrackBar1_ValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyControl5.myTrackBar1_ValueChange
        MyControl5.CView = CStr(MyControl5.CTrackValue) & "%" & "(" & Format((TrackBar2.Value * sender.CTrackValue) / 100, "0.#") & "A)"
    End Sub

    ''' <summary>
    ''' Panel4 holds the bus CT phase selection, which is used only on HGM9560, where CheckBox3 is
    ''' visible.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Panel4.Enabled = CheckBox3.Checked
    End Sub

End Class
