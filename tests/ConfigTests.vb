''' <summary>
''' Reading and writing the module's config from the main window, the pages and the password.
''' </summary>
Public Class ConfigTests
    Implements IDisposable

    ''' <summary>
    ''' In-range settings for the bus (1100) and genset (1000) blocks: the factory defaults, with
    ''' bus rated voltage 380 and genset over-voltage threshold 118.
    ''' </summary>
    Private Shared Function Seeds(ByVal Reg66 As Integer) As String()
        ' There are twenty-two values, one per register from each block's start, so the bus seeds
        ' fill 1100 to 1121 and the genset seeds fill 1000 to 1021.
        Dim Values() As Integer = {0, 400, 5000, 0, 100, 100, 1, 115, 113, 3, 1, 82, 84, 3, 1, 110, 104, 3, 1, 90, 96, 3}
        Dim Bus = Values.Select(Function(v, i) (1100 + i) & "=" & If(i = 1, 380, v))
        Dim Gens = Values.Select(Function(v, i) (1000 + i) & "=" & If(i = 7, 118, v))
        ' Register 66 is seeded last with Reg66. The write test passes 10 here and the other tests
        ' pass 20.
        Return Bus.Concat(Gens).Concat({"66=" & Reg66}).ToArray()
    End Function

    ''' <summary>
    ''' Connects, then asks for a read as the user does and runs the step that serves it.
    ''' </summary>
    Private Shared Sub ReadConfigFromWindow()
        Program.Tick(3)
        ' PerformClick blocks in the confirm box until the Dialogs timer answers Yes. That answer
        ' sets ComCmd.RConfig and WorkNum 4, and nothing is read until the next tick.
        Ui.Run(Sub() Main.ReadConfigButton.PerformClick())
        Program.Tick()
    End Sub

    Private Shared Sub WriteConfigFromWindow()
        ' The Yes answer sets ComCmd.WConfig and WorkNum 5; any password dialog that this step
        ' opens is filled with Dialogs.Password.
        Ui.Run(Sub() Main.WriteConfigButton.PerformClick())
        Program.Tick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Device.StopAll()
    End Sub

    <Fact>
    Public Sub ReadConfigShowsTheModulesValuesOnThePageAndFailureGivesItsMessage()
        Program.Fresh(Seeds:=Seeds(20))
        ReadConfigFromWindow()
        ' Indexes 29, 30 and 35 are expected to hold the values seeded at 1001, 1002 and 1007.
        Assert.Equal(400, ModConfig(29))
        Assert.Equal(5000, IndataConfig(30))
        Assert.Equal(118, IndataConfig(35))
        Ui.Run(Sub()
                   Dim Page As Frm_Gens = Main.fr
                   Assert.Equal("400V", Page.MyControl1.LblResult.Text)
                   Assert.Equal("50.00Hz", Page.MyControl3.LblResult.Text)
                   Assert.Equal("118% = 472V", Page.MyControl21.LblResult.Text)
                   Assert.True(Main.ToolStripLabel4.Visible)
               End Sub)
        ' Exactly two boxes appear: the confirmation and the completion notice.
        Assert.Equal({Info(info_Text.确定要读取配置吗), Info(info_Text.读取配置完成)}, Dialogs.Texts)
        Device.StopModule()
        Ui.Run(Sub() Main.ReadConfigButton.PerformClick())
        Program.Tick()
        Assert.Equal(Info(info_Text.读取数据失败), Dialogs.Texts.Last())
    End Sub

    <Fact>
    Public Sub PagesShowIndataConfigFollowRatedValuesAndSaveOnClose()
        Program.Fresh(Seeds:=Seeds(20))
        ReadConfigFromWindow()
        Ui.Run(Sub()
                   Dim Page As Frm_Gens = Main.fr
                   Page.MyControl1.CTrackValue = 200
                   ' The 118% result follows the rated voltage just set: 118 * 200 / 100 = 236.
                   Assert.Equal("118% = 236V", Page.MyControl21.LblResult.Text)
                   Page.MyControl3.CTrackValue = 6000
                   ' A raw 6000 is 60 Hz, just as 5000 showed as 50.00Hz, and 110% of 60 is 66.
                   Assert.Equal("110% = 66Hz", Page.MyControl27.LblResult.Text)
                   ' Selecting the bus node closes the genset page, which saves 200 into
                   ' IndataConfig, and it sets Tag_treeview from the node's Tag.
                   Main.TreeView1.SelectedNode = Main.TreeView1.Nodes(1)
                   Assert.Equal(200, IndataConfig(29))
                   Assert.Equal(&H102000, Tag_treeview)
                   Dim Bus As Frm_Bus = Main.fr
                   Assert.Equal("380V", Bus.MyControl1.LblResult.Text)
                   ' 99 lies outside the bar's raw range, and TrackBar refuses it with an
                   ' ArgumentException.
                   Assert.ThrowsAny(Of ArgumentException)(Sub() Bus.MyControl21.CTrackValue = 99)
               End Sub)
    End Sub

    <Fact>
    Public Sub WriteConfigAsksThePasswordAndWritesTheEditsButNotThe1400BlockBelow15()
        Program.Fresh(Seeds:=Seeds(10))
        ReadConfigFromWindow()
        Dialogs.Password = "engineer"
        Ui.Run(Sub() CType(Main.fr, Frm_Gens).MyControl21.CTrackValue = 117)
        ' This value is changed behind the pages. With register 66 at 10, this edit is expected
        ' not to be written.
        IndataConfig(80) += 1
        WriteConfigFromWindow()
        Assert.Equal(1, OperatePower)
        Assert.Equal({"write register 1007 = 117"}, Device.Writes)
        Assert.Equal(Info(info_Text.模块配置写入完成), Dialogs.Texts.Last())
        Ui.Run(Sub() Assert.False(Main.Button1.Visible))
    End Sub

    <Fact>
    Public Sub CancelStopsTheWriteBelow100()
        Program.Fresh(Seeds:=Seeds(20))
        ReadConfigFromWindow()
        ' OperatePower is set directly. If the password dialog opens, its empty entry leaves the
        ' level at 1.
        OperatePower = 1
        ' Twenty-eight edits give the write enough work for Cancel to land partway through it.
        For i As Integer = 0 To 27
            IndataConfig(i) += 1
        Next
        Dialogs.ClickCancel = True
        WriteConfigFromWindow()
        Assert.InRange(Device.Writes.Count, 0, 27)
        Ui.Run(Sub() Assert.InRange(Main.ToolStripProgressBar1.Value, 0, 99))
        Assert.Contains(Info(info_Text.确定要取消), Dialogs.Texts)
        Assert.Equal(Info(info_Text.写入数据失败), Dialogs.Texts.Last())
        Assert.Equal(1, CancelFlag)
    End Sub

    <Fact>
    Public Sub WrongPasswordWritesNothing()
        Program.Fresh(Seeds:=Seeds(20))
        ReadConfigFromWindow()
        IndataConfig(1) = 390
        Dialogs.Password = "wrong"
        WriteConfigFromWindow()
        ' "wrong" matches none of the stored passwords, so the level stays at the 0 that Fresh
        ' set.
        Assert.Equal(0, OperatePower)
        Assert.Empty(Device.Writes)
        Assert.Equal(Info(info_Text.密码错误或无权操作), Dialogs.Texts.Last())
    End Sub

    <Fact>
    Public Sub EachStoredPasswordGivesItsLevelAndAWrongOneKeepsIt()
        Program.Fresh()
        ' Order matters because the level carries over from one entry to the next, so the empty
        ' and unmatched entries expect the 3 left by tech2.
        For Each Entry In {Tuple.Create("engineer", 1), Tuple.Create("tech1", 2), Tuple.Create("tech2", 3), Tuple.Create("", 3), Tuple.Create("nobody", 3)}
            Dialogs.Password = Entry.Item1
            ' ShowDialog returns once the Dialogs timer types Password and clicks OK.
            Ui.Run(Sub() Global.HSM300.My.MyProject.Forms.InPW.ShowDialog())
            Assert.Equal(Entry.Item2, OperatePower)
        Next
    End Sub
End Class
