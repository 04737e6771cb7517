''' <summary>
''' Checks that Works, run on the UI thread, reads the init file written with baud 19200, sets COM
''' to 19200 and two stop bits, checks only the fourth menu item and enables TmrMain.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub WorksReadsTheInitFileAndSetsUpThePortAndTimer()
        Program.WriteInit(Baud:="19200")
        Ui.Run(Sub()
                   ' Closing COM and clearing FrmMain makes Works start from a closed port and a
                   ' new form.
                   If COM.IsOpen Then COM.Close()
                   Global.HSM300.My.MyProject.Forms.FrmMain = Nothing
                   Works()
                   Dim Main = Global.HSM300.My.MyProject.Forms.FrmMain
                   Assert.Equal("HSM300", InitValue(0))
                   Assert.Equal(Device.Port, InitValue(2))
                   Assert.Equal(19200, COM.BaudRate)
                   Assert.Equal(IO.Ports.StopBits.Two, COM.StopBits)
                   Assert.Equal({False, False, False, True, False}, {Main.ToolStripMenuItem1.Checked, Main.ToolStripMenuItem2.Checked, Main.ToolStripMenuItem3.Checked, Main.ToolStripMenuItem4.Checked, Main.ToolStripMenuItem5.Checked})
                   Assert.True(Main.TmrMain.Enabled)
                   ' Stopping the timer keeps it from ticking after the test.
                   Main.TmrMain.Stop()
               End Sub)
    End Sub
End Class
