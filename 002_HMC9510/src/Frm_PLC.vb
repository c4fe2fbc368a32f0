''' <summary>
''' PLC page: the 20 function labels, written with the configuration (WritePLC + WConfig), and the
''' debug values the cycle reads from 50000 while Debug is down. While this page is fr the cycle
''' reads only the model words instead of the whole monitor block.
''' </summary>
Public Class Frm_PLC
    Private Shared Function Field(ByVal i As Integer) As Reflection.FieldInfo
        Return GetType(_Config_string).GetField("函数" & i & "显示字符串")
    End Function

    Private Sub Frm_PLC_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Define.ReadWriteFlag = True Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_PLC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
        ComCmd.ReadPLCDebugData = False
    End Sub

    Private Sub Frm_PLC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnWrite.Text = Lang("写入", "寫入", "Write")
        ChkDebug.Text = Lang("调试", "調試", "Debug")
        For i As Integer = 1 To 20
            LblFunc(i - 1).Text = Lang("函数", "函數", "Function ") & i
            AddHandler TxtFunc(i - 1).TextChanged, Sub(s, ev) ChkTxtMaxByte(s)
        Next
        ReadValue()
    End Sub

    Private Sub ReadValue()
        For i As Integer = 1 To 20
            TxtFunc(i - 1).Text = Field(i).GetValue(Config_string)
        Next
    End Sub

    Private Sub WriteValue()
        ' Held as ValueType, not Object, so that SetValue changes this box and not a copy of it.
        Dim boxed As ValueType = Config_string
        For i As Integer = 1 To 20
            Field(i).SetValue(boxed, TxtFunc(i - 1).Text)
        Next
        Config_string = CType(boxed, _Config_string)
    End Sub

    Private Sub BtnWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnWrite.Click
        WriteValue()
        ComCmd.WritePLC = True
        ComCmd.WConfig = True
    End Sub

    Private Sub ChkDebug_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDebug.CheckedChanged
        ComCmd.ReadPLCDebugData = ChkDebug.Checked
        Timer1.Enabled = ChkDebug.Checked
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowValues(DataGridView1, 0, "PLC_Debug_Data", PLC_Debug_Data)
    End Sub
End Class
