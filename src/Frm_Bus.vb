''' <summary>
''' Shows and edits one block of the shared array Define.IndataConfig. Values are copied into the
''' controls when the form loads, and back into the array when it closes. The form's EnabledChanged
''' event also triggers a read or a write, depending on Define.ReadWriteFlag. The rated voltage and
''' rated frequency controls supply the reference values (CTrackValue_init) for four setting groups.
''' Each group has an enable checkbox that switches its panel on or off.
''' </summary>
Public Class Frm_Bus
    ''' <summary>
    ''' Offset added to most array indices; indices 1 to 5 are written literally and do not move if
    ''' this changes.
    ''' </summary>
    Dim Start_Add As Integer = 0
    ''' <summary>
    ''' The flag is a one-shot request: 1 reads, 2 writes, and it is reset to 0 so the next Enabled
    ''' change does nothing unless set again.
    ''' </summary>
    Private Sub Frm_Bus_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Define.ReadWriteFlag = 1 Then
            Call ReadValue()
        ElseIf Define.ReadWriteFlag = 2 Then
            Call WriteValue()
        End If
        Define.ReadWriteFlag = 0
    End Sub
    ''' <summary>
    ''' Closing always commits the current control values to the array.
    ''' </summary>
    Private Sub Frm_Bus_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call WriteValue()
    End Sub
    ''' <summary>
    ''' InitValue(1) picks the list, 0 or 1; any other value leaves ComboBox1 empty. The list must
    ''' be filled before ReadValue, because setting SelectedIndex on an empty list throws.
    ''' </summary>
    Private Sub Frm_Bus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        If Define.InitValue(1) = 0 Then
            ComboBox1.Text = ParaSet.MainsType_C(0)
            ComboBox1.Items.AddRange(ParaSet.MainsType_C)
        ElseIf Define.InitValue(1) = 1 Then
            ComboBox1.Text = ParaSet.MainsType_E(0)
            ComboBox1.Items.AddRange(ParaSet.MainsType_E)
        End If
        Call Language_Translate()
        Call ReadValue()
    End Sub

#Region "自定义函数"
    ''' <summary>
    ''' One handler serves five checkboxes and dispatches by control Name, so renaming a checkbox
    ''' silently drops its panel link.
    ''' </summary>
    Private Sub CheckBoxNum_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox21.CheckedChanged, CheckBox22.CheckedChanged, CheckBox23.CheckedChanged, CheckBox24.CheckedChanged
        Dim CheckBox_Sender As CheckBox = DirectCast(sender, CheckBox)
        Select Case CheckBox_Sender.Name
            Case "CheckBox1"
                Panel7.Enabled = CheckBox_Sender.Checked
            Case "CheckBox21"
                Panel21.Enabled = CheckBox_Sender.Checked
            Case "CheckBox22"
                Panel22.Enabled = CheckBox_Sender.Checked
            Case "CheckBox23"
                Panel23.Enabled = CheckBox_Sender.Checked
            Case "CheckBox24"
                Panel24.Enabled = CheckBox_Sender.Checked
        End Select
    End Sub
    ''' <summary>
    ''' Array layout: 0 mains type, 1 rated voltage, 2 rated frequency, 3 CheckBox1, 4 and 5 PT
    ''' values. After that come four groups at 6, 10, 14 and 18, each holding an enable flag
    ''' followed by set value, return and delay.
    ''' </summary>
    Private Sub ReadValue()
        Try
            ' An out-of-range index here throws, jumps to the catch, and leaves every later
            ' control unloaded.
            ComboBox1.SelectedIndex = Define.IndataConfig(Start_Add + 0)
            MyControl1.CTrackValue = Define.IndataConfig(1)
            MyControl3.CTrackValue = Define.IndataConfig(2)
            CheckBox1.Checked = Define.IndataConfig(3) <> 0
            MyControl5.CTrackValue = Define.IndataConfig(4)
            MyControl6.CTrackValue = Define.IndataConfig(5)
            ' References are set before the values that follow. Controls 27 to 31 get the
            ' frequency divided by 100, so a stored 5000 becomes 50.
            MyControl21.CTrackValue_init = Define.IndataConfig(Start_Add + 1)
            MyControl22.CTrackValue_init = Define.IndataConfig(Start_Add + 1)
            MyControl24.CTrackValue_init = Define.IndataConfig(Start_Add + 1)
            MyControl25.CTrackValue_init = Define.IndataConfig(Start_Add + 1)
            MyControl27.CTrackValue_init = Define.IndataConfig(Start_Add + 2) / 100
            MyControl28.CTrackValue_init = Define.IndataConfig(Start_Add + 2) / 100
            MyControl30.CTrackValue_init = Define.IndataConfig(Start_Add + 2) / 100
            MyControl31.CTrackValue_init = Define.IndataConfig(Start_Add + 2) / 100
            MyControl21.CTrackValue = Define.IndataConfig(Start_Add + 7)
            MyControl22.CTrackValue = Define.IndataConfig(Start_Add + 8)
            MyControl23.CTrackValue = Define.IndataConfig(Start_Add + 9)
            MyControl24.CTrackValue = Define.IndataConfig(Start_Add + 11)
            MyControl25.CTrackValue = Define.IndataConfig(Start_Add + 12)
            MyControl26.CTrackValue = Define.IndataConfig(Start_Add + 13)
            MyControl27.CTrackValue = Define.IndataConfig(Start_Add + 15)
            MyControl28.CTrackValue = Define.IndataConfig(Start_Add + 16)
            MyControl29.CTrackValue = Define.IndataConfig(Start_Add + 17)
            MyControl30.CTrackValue = Define.IndataConfig(Start_Add + 19)
            MyControl31.CTrackValue = Define.IndataConfig(Start_Add + 20)
            MyControl32.CTrackValue = Define.IndataConfig(Start_Add + 21)

            ' Checkboxes are set last. A change in Checked raises CheckedChanged, which enables or
            ' disables the matching panel.
            CheckBox21.Checked = Define.IndataConfig(Start_Add + 6) <> 0
            CheckBox22.Checked = Define.IndataConfig(Start_Add + 10) <> 0
            CheckBox23.Checked = Define.IndataConfig(Start_Add + 14) <> 0
            CheckBox24.Checked = Define.IndataConfig(Start_Add + 18) <> 0
        Catch ex As Exception
            MsgBox(Text & "   " & Common.Info(ParaSet.info_Text.读取配置数据错误))
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ReadValue index for index. CTrackValue_init is not stored because it is rebuilt from
    ''' indices 1 and 2.
    ''' </summary>
    Private Sub WriteValue()
        Try
            Define.IndataConfig(Start_Add + 0) = ComboBox1.SelectedIndex
            Define.IndataConfig(1) = MyControl1.CTrackValue
            Define.IndataConfig(2) = MyControl3.CTrackValue
            ' IIf returns an Object, so the stored value is the boxed 1 or 0 converted on
            ' assignment.
            Define.IndataConfig(3) = IIf(CheckBox1.Checked = True, 1, 0)
            Define.IndataConfig(4) = MyControl5.CTrackValue
            Define.IndataConfig(5) = MyControl6.CTrackValue
            Define.IndataConfig(Start_Add + 7) = MyControl21.CTrackValue
            Define.IndataConfig(Start_Add + 8) = MyControl22.CTrackValue
            Define.IndataConfig(Start_Add + 9) = MyControl23.CTrackValue
            Define.IndataConfig(Start_Add + 11) = MyControl24.CTrackValue
            Define.IndataConfig(Start_Add + 12) = MyControl25.CTrackValue
            Define.IndataConfig(Start_Add + 13) = MyControl26.CTrackValue
            Define.IndataConfig(Start_Add + 15) = MyControl27.CTrackValue
            Define.IndataConfig(Start_Add + 16) = MyControl28.CTrackValue
            Define.IndataConfig(Start_Add + 17) = MyControl29.CTrackValue
            Define.IndataConfig(Start_Add + 19) = MyControl30.CTrackValue
            Define.IndataConfig(Start_Add + 20) = MyControl31.CTrackValue
            Define.IndataConfig(Start_Add + 21) = MyControl32.CTrackValue

            Define.IndataConfig(Start_Add + 6) = IIf(CheckBox21.Checked = True, 1, 0)
            Define.IndataConfig(Start_Add + 10) = IIf(CheckBox22.Checked = True, 1, 0)
            Define.IndataConfig(Start_Add + 14) = IIf(CheckBox23.Checked = True, 1, 0)
            Define.IndataConfig(Start_Add + 18) = IIf(CheckBox24.Checked = True, 1, 0)
        Catch ex As Exception
            MsgBox(Text & "   " & Common.Info(ParaSet.info_Text.读取配置数据错误))
        End Try
    End Sub
    ''' <summary>
    ''' Replaces captions only when InitValue(1) is 1; otherwise the captions already on the
    ''' controls stay as they are.
    ''' </summary>
    Private Sub Language_Translate()
        If Define.InitValue(1) = 1 Then
            MyControl1.CName = "Rated Voltage"
            MyControl3.CName = "Rated Frequency"
            MyControl5.CName = "PT Primary"
            MyControl6.CName = "PT Secondary"
            MyControl21.CName = "SetVal"
            MyControl22.CName = "Return"
            MyControl23.CName = "Delay"
            MyControl24.CName = "SetVal"
            MyControl25.CName = "Return"
            MyControl26.CName = "Delay"
            MyControl27.CName = "SetVal"
            MyControl28.CName = "Return"
            MyControl29.CName = "Delay"
            MyControl30.CName = "SetVal"
            MyControl31.CName = "Return"
            MyControl32.CName = "Delay"

        End If
    End Sub
    ''' <summary>
    ''' A new rated voltage becomes the reference for the set value and return controls of the first
    ''' two groups. The delay controls 23 and 26 are left alone.
    ''' </summary>
    Private Sub MyControl1_myTrackBar1_ValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyControl1.myTrackBar1_ValueChange
        MyControl21.CTrackValue_init = MyControl1.CTrackValue
        MyControl22.CTrackValue_init = MyControl1.CTrackValue
        MyControl24.CTrackValue_init = MyControl1.CTrackValue
        MyControl25.CTrackValue_init = MyControl1.CTrackValue
    End Sub
    ''' <summary>
    ''' Rated frequency is scaled by 100, matching ReadValue, and feeds the set value and return
    ''' controls of the last two groups.
    ''' </summary>
    Private Sub MyControl3_myTrackBar1_ValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyControl3.myTrackBar1_ValueChange
        MyControl27.CTrackValue_init = MyControl3.CTrackValue / 100
        MyControl28.CTrackValue_init = MyControl3.CTrackValue / 100
        MyControl30.CTrackValue_init = MyControl3.CTrackValue / 100
        MyControl31.CTrackValue_init = MyControl3.CTrackValue / 100
    End Sub

#End Region
End Class
