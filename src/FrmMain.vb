''' <summary>
''' Main window: menus, the read/write commands, the page tree and the page on show (fr).
''' </summary>
Public Class FrmMain
    ''' <summary>
    ''' The page on show; the genset page from the start, so it is never Nothing.
    ''' </summary>
    Public fr As Form = Frm_Gens

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Works()
        Language_Translate()
        ShowPage(fr)
    End Sub

    ''' <summary>
    ''' One step of HMC6_Main a tick. The timer stops meanwhile, because the message boxes and the
    ''' password dialog that HMC6_Main shows would otherwise run it again inside itself.
    ''' </summary>
    Private Sub TmrMain_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrMain.Tick
        TmrMain.Stop()
        HMC6_Main()
        TmrMain.Start()
    End Sub

    Private Sub ShowPage(ByVal Page As Form)
        fr = Page
        fr.TopLevel = False
        fr.FormBorderStyle = FormBorderStyle.None
        Panel1.Controls.Add(fr)
        fr.Show()
    End Sub

    ''' <summary>
    ''' Closing the page on show saves its edits; the chosen node's Tag tells HMC6_Main what to poll.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        fr.Close()
        Tag_treeview = e.Node.Tag
        If e.Node.Index = 1 Then ShowPage(Frm_Bus) Else ShowPage(Frm_Gens)
    End Sub

    Private Sub ReadConfigButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadConfigButton.Click
        If MsgBox(Info(info_Text.确定要读取配置吗), MsgBoxStyle.YesNo Xor MsgBoxStyle.Question, Info(info_Text.提示)) = MsgBoxResult.Yes Then
            ComCmd.RConfig = True : WorkNum = 4
        End If
    End Sub

    Private Sub WriteConfigButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WriteConfigButton.Click
        If MsgBox(Info(info_Text.确认将配置写入模块_非专业人员请勿操作), MsgBoxStyle.YesNo Xor MsgBoxStyle.Question, Info(info_Text.提示)) = MsgBoxResult.Yes Then
            ComCmd.WConfig = True : WorkNum = 5
        End If
    End Sub

    ''' <summary>
    ''' Cancel during a write: WriteConfig stops at the next index.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MsgBox(Info(info_Text.确定要取消), MsgBoxStyle.YesNo Xor MsgBoxStyle.Question, Info(info_Text.提示)) = MsgBoxResult.Yes Then CancelFlag = 0
    End Sub

    Private Sub BaudMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click, ToolStripMenuItem2.Click, ToolStripMenuItem3.Click, ToolStripMenuItem4.Click, ToolStripMenuItem5.Click
        For Each Item As ToolStripMenuItem In BaudMenu.DropDownItems
            Item.Checked = Item Is sender
        Next
        InitValue(3) = sender.Text
        COM.BaudRate = InitValue(3)
    End Sub

    Private Sub ModuleMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCM101MenuItem.Click, RPU560MenuItem.Click
        SCM101MenuItem.Checked = sender Is SCM101MenuItem
        RPU560MenuItem.Checked = sender Is RPU560MenuItem
        InitValue(0) = IIf(sender Is SCM101MenuItem, SCM101_STR, "RPU560")
    End Sub

    Private Sub Language_Translate()
        If InitValue(1) = 1 Then
            BaudMenu.Text = "Baud Rate"
            ModuleMenu.Text = "Module"
            ReadConfigButton.Text = "Read Config"
            WriteConfigButton.Text = "Write Config"
            TreeView1.Nodes(0).Text = "Genset Settings"
            TreeView1.Nodes(1).Text = "Bus Settings"
        End If
    End Sub
End Class
