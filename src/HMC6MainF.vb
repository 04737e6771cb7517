' Drives serial communication with one module through a step machine. Works sizes the shared
' arrays, loads settings and strings, seeds both config buffers with the same defaults, sets up
' the port and baud-rate menu ticks, and lastly enables FrmMain.TmrMain. HMC6_Main runs one step
' per call: it opens the port, reads the module config, then keeps polling real-time data. Remote
' control, config read, config write and block writes run as extra steps when ComCmd requests
' them. A failed transfer sets WorkNum to 0, so the next call starts again by reopening the port.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Module HMC6MainF
    '*****************************************************************************
    '* 主函数，程序从这里开始跳转
    '*
    Public Sub Works()
        ' ReDim bounds are inclusive, so each config array gets CONFIG_PYMAX (92) words,
        ' RealTimeData 96, JZSJData 49 and BitData 9.
        ReDim IndataConfig(CONFIG_PYMAX - 1) : ReDim ModConfig(CONFIG_PYMAX - 1) : ReDim BitData(8)
        ReDim RealTimeData(RealData_PY1 - 1) : ReDim JZSJData(JZ_PY4 - 1)
        ReDim GetName(CONFIG_PYMAX - 1)
        ReDim InitConfig(CONFIG_PYMAX - 1)
        ' This must come before the port setup below, which reads the baud rate from InitValue(3).
        ReadInitValue()
        ReadWords()
        InitConfig_Init()
        AlarmName()
        ' Starting both buffers from the same defaults means WriteConfig sees no differences until
        ' one side changes.
        InitConfig.CopyTo(IndataConfig, 0) : InitConfig.CopyTo(ModConfig, 0)
        Config_To_String()
        ' Under Option Strict Off the stored text is converted to a number here, and text that is
        ' not numeric throws InvalidCastException.
        COM.BaudRate = InitValue(3)
        COM.DataBits = 8
        COM.StopBits = StopBits.Two
        FrmMain.ToolStripMenuItem1.Checked = False
        FrmMain.ToolStripMenuItem2.Checked = False
        FrmMain.ToolStripMenuItem3.Checked = False
        FrmMain.ToolStripMenuItem4.Checked = False
        FrmMain.ToolStripMenuItem5.Checked = False
        ' All five items are cleared first, so a rate other than these five leaves none ticked.
        Select Case InitValue(3)
            Case "2400"
                FrmMain.ToolStripMenuItem1.Checked = True
            Case "4800"
                FrmMain.ToolStripMenuItem2.Checked = True
            Case "9600"
                FrmMain.ToolStripMenuItem3.Checked = True
            Case "19200"
                FrmMain.ToolStripMenuItem4.Checked = True
            Case "38400"
                FrmMain.ToolStripMenuItem5.Checked = True
        End Select
        FrmMain.TmrMain.Enabled = True
    End Sub
    Public Sub String_To_IndataConfig()
    End Sub
    Public Sub Config_To_String(Optional ByVal Config_flag As Byte = 0)
    End Sub
    ''' <summary>
    ''' Returns False without touching the port when Com_Hold is set; on success ModConfig holds the
    ''' words just read. InData must not be longer than ModConfig, or CopyTo throws.
    ''' </summary>
    Public Function ReadConfig() As Boolean
        ReadConfig = False
        If Com_Hold = True Then Exit Function
        ReadWriteFlag = 1
        If ReadModConfig() = False Then MsgBox(Info(ParaSet.info_Text.读取数据失败), MsgBoxStyle.Critical Xor MsgBoxStyle.OkOnly, Nothing) : Exit Function
        InData.CopyTo(ModConfig, 0)
        Config_To_String(1)
        ReadConfig = True
    End Function
    Private Sub Config_string_addr_init()
    End Sub
    ''' <summary>
    ''' Sends only the configuration words where IndataConfig differs from ModConfig, one function 6
    ''' write each, and only when InitValue(0) names the HSM300 module. The result comes from the
    ''' progress bar, which reaches 100 only after the last index, so an early exit or a cancel
    ''' yields False.
    ''' </summary>
    Public Function WriteConfig() As Boolean
        Dim Config_Data As UInt16 = 0, ReWrite As Boolean = False
        Dim i As Integer
        WriteConfig = False
        If Com_Hold = True Then Exit Function
        If InitValue(0) = SCM101_STR Then
            Config_string_addr_init()
            For i = 0 To CONFIG_PYMAX - 1
                ' CancelFlag is checked at every index, so once it is 0 the next index reached
                ' ends the method with False.
                If (ModConfig(i) <> IndataConfig(i)) And CancelFlag <> 0 Then
                    If i < CONFIG_PY1 Then
                        Config_Data = 1100 + i
                    ElseIf i < CONFIG_PY2 Then
                        Config_Data = 1000 + i - CONFIG_PY1
                    ElseIf i < CONFIG_PY3 Then
                        Config_Data = 1200 + i - CONFIG_PY2
                    ElseIf i < CONFIG_PY4 Then
                        Config_Data = 1300 + i - CONFIG_PY3
                    ElseIf i < CONFIG_PY5 Then
                        ' Values in the 1400 block are skipped while RealTimeData(66) is below 15;
                        ' for example, a value of 14 skips index 80, which is register 1405.
                        If RealTimeData(66) < 15 Then ReWrite = True
                        Config_Data = 1400 + i - CONFIG_PY4
                    Else
                        ReWrite = True
                    End If
                    If ReWrite = False Then
                        If ReadWriteData(0, 6, Config_Data, IndataConfig(i), 0) = False Then
                            If MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.Critical Xor MsgBoxStyle.Question Xor MsgBoxStyle.RetryCancel, Nothing) = MsgBoxResult.Retry Then
                                ' Stepping back one makes Next land on the same index, so Retry
                                ' repeats that write.
                                i -= 1
                            Else
                                Exit For
                            End If
                        End If
                    Else
                        ' ReWrite is cleared so that one skipped index does not skip the writes
                        ' after it.
                        ReWrite = False
                    End If
                ElseIf CancelFlag = 0 Then
                    WriteConfig = False
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.Button1.Visible = False
                    Exit Function
                End If
                ' Integer division maps index 0..91 to 30..100; for example, i=45 gives
                ' 30+3150\91=64, and only i=91 gives 100.
                FrmMain.ToolStripProgressBar1.Value = 30 + (i * 70) \ 91
            Next i
        Else
        End If
        If FrmMain.ToolStripProgressBar1.Value = 100 Then WriteConfig = True
        FrmMain.ToolStripProgressBar1.Visible = False
        FrmMain.Button1.Visible = False
    End Function
    Public Sub HMC6_Main()
        ' The counter is incremented before dispatch, so a step that stores 2 makes the next call
        ' run step 3, and storing 0 makes it run step 1.
        WorkNum += 1
        '----[1]---操作定义----------------------------------------------------
        Select Case WorkNum
        ' Step 1 clears pending requests and asks for a module-config read; if the port is marked
        ' faulty or fails to open, WorkNum goes back to 0 and step 1 is retried on the next call.
        Case 1
            ComCmd.RConfig = False
            ComCmd.WConfig = False
            ComCmd.RData = True
            ComCmd.RModeConfig = True
            ComCmd.WriteJZData = 0
            ComCmd.RemoteControl = 0
            If Com_Err = False Then        '检查串口状态
                If OpenCom() = False Then WorkNum = 0 : Exit Sub
            Else
                WorkNum = 0 : Exit Sub
            End If
        Case 2
            If ComCmd.RModeConfig = False Then
                Exit Select
            End If
            ' This is a function 3 read of one register at &H42 (66), stored in RealTimeData(66),
            ' which WriteConfig checks before writing the 1400 block.
            If ReadWriteData(ModAddr, 3, &H42, 1, 0) = False Then WorkNum = 0 : Exit Sub
            RealTimeData(66) = InData(0)
            ContorlType = SCM101_TYPE
            ' On failure WorkNum is 0, so after this step finishes the next call reopens the port
            ' at step 1.
            If ReadModConfig() = False Then
                WorkNum = 0
            Else
                InData.CopyTo(ModConfig, 0)
                Config_To_String(1)
            End If
            InitValue(0) = SCM101_STR
        Case 3
            If ContorlType = SCM101_TYPE Then
                ' Polls RealData_PY1 (96) registers from address 0; the first 9 go into a new
                ' BitData array and all 96 go into RealTimeData.
                If ReadWriteData(ModAddr, 3, 0, RealData_PY1, 0) = False Then WorkNum = 0 : Exit Sub
                BitData = New UInt16(8) {}
                For i As Integer = 0 To 8
                    BitData(i) = InData(i)
                Next
                For i As Integer = 0 To RealData_PY1 - 1
                    RealTimeData(i) = InData(i)
                Next
                FrmMain.Text = "HSM300V" & Application.ProductVersion
                ' The count 17 equals CONFIG_PYMAX - CONFIG_PY4, which is the length of the 1400
                ' block in ModConfig.
                If ReadWriteData(ModAddr, 3, 1400, 17, 0) = False Then WorkNum = 0 : Exit Sub
                For i As Integer = 0 To CONFIG_PYMAX - CONFIG_PY4 - 1
                    ModConfig(CONFIG_PY4 + i) = InData(CONFIG_PY4 + i)
                Next
            End If

            ' This is the extra read for the page selected in Tag_treeview; each branch jumps to
            ' PageReadDone unless the type is SCM101_TYPE, and &H110000 reads nothing more.
            Select Case Tag_treeview
                Case &H103000 '版本信息
                    If ContorlType <> SCM101_TYPE Then GoTo PageReadDone
                    ' 11 equals CONFIG_PY4 - CONFIG_PY3, so this refreshes the 1300 block in place.
                    If ReadWriteData(ModAddr, 3, 1300, 11, 0) = False Then WorkNum = 0 : Exit Sub
                    For i As Integer = 0 To 10
                        ModConfig(CONFIG_PY3 + i) = InData(CONFIG_PY3 + i)
                    Next
                Case &H110000 '历史记录查看
                    If ContorlType <> SCM101_TYPE Then GoTo PageReadDone
                Case &H120000 '系统调整
                    If ContorlType <> SCM101_TYPE Then GoTo PageReadDone
                    If ContorlType = SCM101_TYPE Then
                        ' Reads JZ_PY4 (49) registers from 9000 into JZSJData.
                        If ReadWriteData(ModAddr, 3, 9000, JZ_PY4, 0) = False Then WorkNum = 0 : Exit Sub
                        For i As Integer = 0 To JZ_PY4 - 1
                            JZSJData(i) = InData(i)
                        Next
                    End If
                Case Else
            End Select
PageReadDone:
            ' Staying at 3 lets the next call run step 4 for a pending remote command; otherwise
            ' setting 2 makes it poll step 3 again.
            If WorkNum = 3 And ComCmd.RemoteControl = 0 Then WorkNum = 2
        Case 4
            If ComCmd.RemoteControl = 0 Then WorkNum = 2 : Exit Sub
            If RemoteContorlFlag = 0 Then
                ' Function 5 writes coil RemoteControl - 1 (for example, 3 gives coil 2), using
                ' &HFF00 for on and 0 for off; the flag is reset afterwards, so an off value
                ' applies to one command only.
                If ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, 0, 0) = False Then WorkNum = 0 : Exit Sub
            Else
                If ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, &HFF00, 0) = False Then WorkNum = 0 : Exit Sub
            End If
            RemoteContorlFlag = 1
            ComCmd.RemoteControl = 0

            ' Each later step ends the same way: it stays on its own number only if the next
            ' request flag is set, and otherwise returns to polling.
            If WorkNum = 4 And ComCmd.RConfig = False Then WorkNum = 2 : Exit Sub
        Case 5
            If ComCmd.RConfig = False Then WorkNum = 2 : Exit Sub
            Display_Output_Costom = True
            ContorlType = SCM101_TYPE '先尝试读取配置新版本，按设备版本读取
            If ReadConfig() = True Then '配置读取成功
                FrmMain.ToolStripProgressBar1.Value = 100
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.ToolStripProgressBar1.Value = 0
                ' Copying the fresh read into IndataConfig as well makes both buffers equal, so a
                ' later WriteConfig sends nothing unless IndataConfig is changed first.
                InData.CopyTo(IndataConfig, 0)
                ReadWriteFlag = 1
                FrmMain.fr.Enabled = False
                FrmMain.fr.Enabled = True
                ' Under Option Strict Off the stored text is compared with 1, and a match picks
                ' the English labels.
                FrmMain.ToolStripLabel4.Text = IIf(InitValue(1) = 1, "Current Module:", "当前模块：")
                FrmMain.ToolStripLabel4.Visible = True
                If ContorlType = SCM101_TYPE Then '根据读取配置判断模块型号
                    FrmMain.ToolStripTextBox4.Text = IIf(InitValue(1) = 1, "HSM300Module", "HSM300模块")
                    ' When the stored module name differs, this menu item is ticked and clicked so
                    ' that its Click handler runs.
                    If InitValue(0) <> SCM101_STR Then
                        FrmMain.SCM101MenuItem.Checked = True : FrmMain.RPU560MenuItem.Checked = False
                        FrmMain.SCM101MenuItem.PerformClick()
                    End If
                    InitValue(0) = SCM101_STR
                Else
                    FrmMain.ToolStripTextBox4.Text = IIf(InitValue(1) = 1, "RPU560Module", "RPU560模块")
                    If InitValue(0) <> "RPU560" Then
                        FrmMain.SCM101MenuItem.Checked = False : FrmMain.RPU560MenuItem.Checked = True
                        FrmMain.RPU560MenuItem.PerformClick()
                    End If
                    InitValue(0) = "RPU560"
                End If
                ToolStripTB4 = True
                FrmMain.ToolStripTextBox4.Visible = True
                MsgBox(Info(ParaSet.info_Text.读取配置完成), MsgBoxStyle.OkOnly Xor MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            Else
                MsgBox(Info(ParaSet.info_Text.读取数据失败), MsgBoxStyle.OkOnly Xor MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
            End If
            ComCmd.RConfig = False
            Display_Output_Costom = False
            If WorkNum = 5 And ComCmd.WConfig = False Then WorkNum = 2 : Exit Sub
        Case 6
            If ComCmd.WConfig = False Then WorkNum = 2 : Exit Sub
            ' OperatePower 0 or 3 first shows InPW, and only 1, 2, 4 or 5 after that lets the
            ' write go ahead.
            If OperatePower = 0 Or OperatePower = 3 Then
                InPW.ShowDialog()
            End If
            If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then    '操作密码正确或无权操作
                FrmMain.ToolStripProgressBar1.Value = 0
                FrmMain.ToolStripProgressBar1.Visible = True
                FrmMain.Button1.Text = IIf(InitValue(1) = 1, "Cancel", "取消")
                FrmMain.Button1.Visible = True
                ReadWriteFlag = 2
                FrmMain.fr.Enabled = False
                FrmMain.fr.Enabled = True
                String_To_IndataConfig()
                ' The device config is reread right before writing, so WriteConfig compares
                ' against current device values; a failed reread cancels the write.
                ComCmd.RModeConfig = True
                If ReadModConfig() = False Then
                    ' Setting CancelFlag to 0 makes WriteConfig return False at its first index.
                    WorkNum = 0 : CancelFlag = 0
                Else
                    InData.CopyTo(ModConfig, 0)
                    Config_To_String(1)
                End If
                If WriteConfig() = True Then
                    ReadWriteFlag = 1
                    FrmMain.fr.Enabled = False
                    FrmMain.fr.Enabled = True
                    MsgBox(Info(ParaSet.info_Text.模块配置写入完成), MsgBoxStyle.OkOnly Xor MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                Else
                    MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly Xor MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                End If
            Else
                MsgBox(Info(ParaSet.info_Text.密码错误或无权操作), MsgBoxStyle.OkOnly Xor MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.Button1.Visible = False
                FrmMain.ToolStripProgressBar1.Value = 0
            End If
            ' CancelFlag is restored so the next write is not cancelled by this one.
            CancelFlag = 1
            ComCmd.WConfig = False
            ' With an event-log request the step stays at 6, so the next call becomes 7, which has
            ' no case and falls to Case Else.
            If WorkNum = 6 And ComCmd.ReadEventLog = False Then WorkNum = 2 : Exit Sub
        Case 9
            If ComCmd.WriteJZData = 0 Then WorkNum = 2 : Exit Sub
            ' Step 9 uses a different rule: 0 or 2 shows InPW, and then 1, 3, 4 or 5 may write.
            If OperatePower = 0 Or OperatePower = 2 Then
                InPW.ShowDialog()
            End If
            If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then    '权限
                For i As Integer = 0 To JZDataBuf.Length - 1
                    ' &HFFFF marks an entry that is not written. The register is the low 16 bits
                    ' of WriteJZData plus i, e.g. 9000 + 3 = 9003, and a sum above 65535 throws
                    ' OverflowException.
                    If JZDataBuf(i) <> &HFFFF Then
                        ' A failed write drops the whole request, so the rest of JZDataBuf is not
                        ' written and the port is reopened at step 1.
                        If ReadWriteData(0, 6, (ComCmd.WriteJZData And &HFFFF) + i, JZDataBuf(i), 0) = False Then WorkNum = 0 : ComCmd.WriteJZData = 0 : Exit Sub
                    End If
                Next
            End If
            ' The request is cleared after success and also when permission is refused, so it does
            ' not run again.
            ComCmd.WriteJZData = 0
            If WorkNum = 9 Then WorkNum = 2 : Exit Sub
        ' Any step number without a case sets 1, so the next call runs step 2.
        Case Else
            WorkNum = 1
        End Select
    End Sub
End Module
