''' <summary>
''' The baud and module menus, and the English texts with 语言=1.
''' </summary>
Public Class MenuTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Device.StopAll()
    End Sub

    <Fact>
    Public Sub BaudAndModuleItemsSetTheirValueAndTickThemselvesAlone()
        Program.Fresh()
        Program.Tick(3)
        Ui.Run(Sub()
                   ' Item 4's text is 19200, and the handler copies it into InitValue(3) and
                   ' COM.BaudRate.
                   Main.ToolStripMenuItem4.PerformClick()
                   Assert.Equal(19200, COM.BaudRate)
                   Assert.Equal("19200", InitValue(3))
                   ' Only the clicked baud item stays checked.
                   Assert.Equal({False, False, False, True, False}, {Main.ToolStripMenuItem1.Checked, Main.ToolStripMenuItem2.Checked, Main.ToolStripMenuItem3.Checked, Main.ToolStripMenuItem4.Checked, Main.ToolStripMenuItem5.Checked})
                   ' The two module items exclude each other and write InitValue(0).
                   Main.RPU560MenuItem.PerformClick()
                   Assert.Equal("RPU560", InitValue(0))
                   Assert.False(Main.SCM101MenuItem.Checked)
                   Main.SCM101MenuItem.PerformClick()
                   Assert.Equal(SCM101_STR, InitValue(0))
                   Assert.False(Main.RPU560MenuItem.Checked)
               End Sub)
        Program.Tick()
        ' A fourth tick, run after the menu changes, is expected to leave WorkNum at 2.
        Assert.Equal(2, WorkNum)
    End Sub

    <Fact>
    Public Sub EnglishInitGivesEnglishWindowPageAndMessages()
        ' 语言=1 makes InitValue(1) equal 1, which switches Info and the window's texts to English.
        Program.Fresh(Lang:="1")
        Ui.Run(Sub()
                   Assert.Equal("Read Config", Main.ReadConfigButton.Text)
                   Assert.Equal("Bus Settings", Main.TreeView1.Nodes(1).Text)
                   Assert.Equal("Rated Voltage", CType(Main.fr, Frm_Gens).MyControl1.CName)
                   Assert.Equal(MainsType_E(0), CType(Main.fr, Frm_Gens).ComboBox1.Text)
                   Assert.Equal("AC System", GetName(0))
                   Main.ReadConfigButton.PerformClick()
               End Sub)
        ' Only the English confirmation appears: no tick runs after the click, so no completion
        ' box follows.
        Assert.Equal({"You make sure read the configuration?"}, Dialogs.Texts)
    End Sub
End Class
