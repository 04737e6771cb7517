''' <summary>
''' A settings form that edits 22 consecutive IndataConfig slots starting at CONFIG_PY1. The slots
''' hold a combo-box index, four track values, a panel enable flag, and four groups, each an enable
''' flag followed by three track values. ReadValue copies the slots into the controls and WriteValue
''' copies them back. Loading reads, closing writes, and EnabledChanged reads or writes depending on
''' the shared ReadWriteFlag. Changes to MyControl1 and MyControl3 are pushed into the
''' CTrackValue_init of the group controls. InitValue(1) selects the item list and the English
''' labels.
''' </summary>
Public Class Frm_Gens
    ''' <summary>
    ''' Base of the block; every slot is addressed as an offset from 0 to 21, so offset 7, for
    ''' example, is CONFIG_PY1 + 7.
    ''' </summary>
    Dim Start_Add As Integer = CONFIG_PY1

    ''' <summary>
    ''' EnabledChanged fires on both enabling and disabling, but only the first change after
    ''' ReadWriteFlag is set acts on it: 1 reloads, 2 saves, and any other value does nothing.
    ''' </summary>
    Private Sub Frm_Gens_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If ReadWriteFlag = 1 Then
            ReadValue()

        ElseIf ReadWriteFlag = 2 Then
            WriteValue()
        End If
        ' Clearing the flag stops the next Enabled toggle from repeating the same read or write.
        ReadWriteFlag = 0
    End Sub

    Private Sub Frm_Gens_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing always saves, whatever ReadWriteFlag holds.
        WriteValue()
    End Sub

    Private Sub Frm_Gens_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first so that AddRange does not duplicate items if the form loads again.
        Me.ComboBox1.Items.Clear()
        ' If InitValue(1) is neither 0 nor 1, the list stays empty, so a stored index of 0 or more
        ' throws in ReadValue and the error message appears.
        If InitValue(1) = 0 Then
            ComboBox1.Text = MainsType_C(0)
            ComboBox1.Items.AddRange(MainsType_C)
        ElseIf InitValue(1) = 1 Then
            ComboBox1.Text = MainsType_E(0)
            ComboBox1.Items.AddRange(MainsType_E)
        End If
        Language_Translate()
        ' Runs after the list is filled because setting SelectedIndex needs the items to exist.
        ReadValue()
    End Sub

    Private Sub CheckBoxNum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, _
                                                                                CheckBox21.CheckedChanged, _
                                                                               CheckBox22.CheckedChanged, CheckBox23.CheckedChanged, CheckBox24.CheckedChanged

        Dim TempBox As CheckBox = CType(sender, CheckBox)
        ' Dispatch is by control Name, so renaming one of these check boxes silently drops its
        ' panel link.
        Select Case TempBox.Name
            Case "CheckBox1"
                Panel7.Enabled = TempBox.Checked
            Case "CheckBox21"
                Panel21.Enabled = TempBox.Checked
            Case "CheckBox22"
                Panel22.Enabled = TempBox.Checked
            Case "CheckBox23"
                Panel23.Enabled = TempBox.Checked
            Case "CheckBox24"
                Panel24.Enabled = TempBox.Checked
        End Select
    End Sub


    Private Sub ReadValue()
        Try
            ' The whole load shares one Try, so the first value that throws stops the load and
            ' every later control keeps its old value.
            ComboBox1.SelectedIndex = IndataConfig(Start_Add + 0)

            MyControl1.CTrackValue = IndataConfig(Start_Add + 1)
            MyControl3.CTrackValue = IndataConfig(Start_Add + 2)
            MyControl5.CTrackValue = IndataConfig(Start_Add + 4)
            MyControl6.CTrackValue = IndataConfig(Start_Add + 5)
            ' A nonzero slot converts to True and zero to False, and the CheckedChanged handler
            ' then enables or disables Panel7 to match.
            CheckBox1.Checked = IndataConfig(Start_Add + 3)

            ' Repeats the propagation done by the ValueChange handlers, taken directly from the
            ' stored slots; the Delay controls 23, 26, 29 and 32 get no init value.
            MyControl21.CTrackValue_init = IndataConfig(Start_Add + 1)
            MyControl22.CTrackValue_init = IndataConfig(Start_Add + 1)
            MyControl24.CTrackValue_init = IndataConfig(Start_Add + 1)
            MyControl25.CTrackValue_init = IndataConfig(Start_Add + 1)
            ' VB's / divides as floating point, so a stored 5025 becomes 50.25.
            MyControl27.CTrackValue_init = IndataConfig(Start_Add + 2) / 100
            MyControl28.CTrackValue_init = IndataConfig(Start_Add + 2) / 100
            MyControl30.CTrackValue_init = IndataConfig(Start_Add + 2) / 100
            MyControl31.CTrackValue_init = IndataConfig(Start_Add + 2) / 100

            MyControl21.CTrackValue = IndataConfig(Start_Add + 7)
            MyControl22.CTrackValue = IndataConfig(Start_Add + 8)
            MyControl23.CTrackValue = IndataConfig(Start_Add + 9)

            MyControl24.CTrackValue = IndataConfig(Start_Add + 11)
            MyControl25.CTrackValue = IndataConfig(Start_Add + 12)
            MyControl26.CTrackValue = IndataConfig(Start_Add + 13)

            MyControl27.CTrackValue = IndataConfig(Start_Add + 15)
            MyControl28.CTrackValue = IndataConfig(Start_Add + 16)
            MyControl29.CTrackValue = IndataConfig(Start_Add + 17)

            MyControl30.CTrackValue = IndataConfig(Start_Add + 19)
            MyControl31.CTrackValue = IndataConfig(Start_Add + 20)
            MyControl32.CTrackValue = IndataConfig(Start_Add + 21)


            ' Each group's enable flag sits just before its three values, at offsets 6, 10, 14 and
            ' 18.
            CheckBox21.Checked = IndataConfig(Start_Add + 6)
            CheckBox22.Checked = IndataConfig(Start_Add + 10)
            CheckBox23.Checked = IndataConfig(Start_Add + 14)
            CheckBox24.Checked = IndataConfig(Start_Add + 18)

        Catch ex As Exception
            MsgBox(Me.Text & "   " & Common.Info(info_Text.读取配置数据错误))
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' A value outside 0 to 65535, for example an index of -1, throws on the way to UInt16.
            ' That ends the save at that slot.
            IndataConfig(Start_Add + 0) = ComboBox1.SelectedIndex

            IndataConfig(Start_Add + 1) = MyControl1.CTrackValue
            IndataConfig(Start_Add + 2) = MyControl3.CTrackValue
            IndataConfig(Start_Add + 4) = MyControl5.CTrackValue
            IndataConfig(Start_Add + 5) = MyControl6.CTrackValue
            ' IIf maps the check state to 1 or 0 for storage; ReadValue turns it back into a
            ' Boolean.
            IndataConfig(Start_Add + 3) = IIf(CheckBox1.Checked, 1, 0)

            IndataConfig(Start_Add + 7) = MyControl21.CTrackValue
            IndataConfig(Start_Add + 8) = MyControl22.CTrackValue
            IndataConfig(Start_Add + 9) = MyControl23.CTrackValue

            IndataConfig(Start_Add + 11) = MyControl24.CTrackValue
            IndataConfig(Start_Add + 12) = MyControl25.CTrackValue
            IndataConfig(Start_Add + 13) = MyControl26.CTrackValue

            IndataConfig(Start_Add + 15) = MyControl27.CTrackValue
            IndataConfig(Start_Add + 16) = MyControl28.CTrackValue
            IndataConfig(Start_Add + 17) = MyControl29.CTrackValue

            IndataConfig(Start_Add + 19) = MyControl30.CTrackValue
            IndataConfig(Start_Add + 20) = MyControl31.CTrackValue
            IndataConfig(Start_Add + 21) = MyControl32.CTrackValue

            IndataConfig(Start_Add + 6) = IIf(CheckBox21.Checked, 1, 0)
            IndataConfig(Start_Add + 10) = IIf(CheckBox22.Checked, 1, 0)
            IndataConfig(Start_Add + 14) = IIf(CheckBox23.Checked, 1, 0)
            IndataConfig(Start_Add + 18) = IIf(CheckBox24.Checked, 1, 0)

        Catch ex As Exception
            ' Slots written before the failing one keep their new values, and the rest keep their
            ' old ones.
            MsgBox(Me.Text & "   " & Common.Info(info_Text.读取配置数据错误))
        End Try
    End Sub


    Private Sub Language_Translate()
        ' For any other value the designer's labels stay in place.
        If InitValue(1) = 1 Then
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

    Private Sub MyControl1_myTrackBar1_ValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyControl1.myTrackBar1_ValueChange

        ' Only the SetVal and Return controls of the first two groups follow MyControl1; their
        ' Delay controls do not.
        MyControl21.CTrackValue_init = MyControl1.CTrackValue
        MyControl22.CTrackValue_init = MyControl1.CTrackValue
        MyControl24.CTrackValue_init = MyControl1.CTrackValue
        MyControl25.CTrackValue_init = MyControl1.CTrackValue

    End Sub

    Private Sub MyControl3_myTrackBar1_ValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyControl3.myTrackBar1_ValueChange

        ' The value is scaled by 1/100 for the last two groups, so 5000 becomes 50.
        MyControl27.CTrackValue_init = MyControl3.CTrackValue / 100
        MyControl28.CTrackValue_init = MyControl3.CTrackValue / 100
        MyControl30.CTrackValue_init = MyControl3.CTrackValue / 100
        MyControl31.CTrackValue_init = MyControl3.CTrackValue / 100

    End Sub
End Class
