''' <summary>
''' HMC6_Main against the module stand-in: connect and poll, remote coil, calibration, version.
''' </summary>
Public Class PollTests
    Implements IDisposable

    ''' <summary>
    ''' Stops everything Device started after each test, so no running module carries over into the
    ''' next one.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Device.StopAll()
    End Sub

    <Fact>
    Public Sub TicksConnectPollAndReconnectWhenTheModuleStopsAnswering()
        ' Seeds are register=value pairs, so three ticks should connect with WorkNum at 2 and copy
        ' register 66 into RealTimeData and register 5 into both RealTimeData and BitData.
        Program.Fresh(Seeds:={"66=20", "5=1234", "1416=77"})
        Program.Tick(3)
        Assert.Equal(2, WorkNum)
        Assert.Equal(20, RealTimeData(66))
        Assert.Equal(1234, RealTimeData(5))
        Assert.Equal(1234, BitData(5))
        ' Clearing ModConfig(91) shows that the next tick reads it again from register 1416, which
        ' is seeded as 77.
        ModConfig(91) = 0
        Program.Tick()
        Assert.Equal(77, ModConfig(91))
        Ui.Run(Sub() Assert.Equal("HSM300V1.0.0", Global.HSM300.My.MyProject.Forms.FrmMain.Text))
        ' Once the module stops answering, one tick drops WorkNum to 0 and the following tick
        ' starts reconnecting at 1.
        Device.StopModule()
        Program.Tick()
        Assert.Equal(0, WorkNum)
        Program.Tick()
        Assert.Equal(1, WorkNum)
    End Sub

    <Fact>
    Public Sub RemoteControlWritesTheCoilOnThenOff()
        Program.Fresh()
        Program.Tick(3)
        ComCmd.RemoteControl = 5
        Program.Tick(2)
        Assert.True(Device.Printed("write coil 4 = 1"))
        Assert.Equal(0, ComCmd.RemoteControl)
        ' Resetting RemoteContorlFlag to 0 makes the next request write coil 4 off, after which
        ' the flag reads 1.
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = 5
        Program.Tick(2)
        Assert.True(Device.Printed("write coil 4 = 0"))
        Assert.Equal(0, ComCmd.RemoteControl)
        Assert.Equal(1, RemoteContorlFlag)
    End Sub

    <Fact>
    Public Sub CalibrationPollsFrom9000AndWritesOnlyTheEntriesNotMarkedFFFF()
        Program.Fresh(Seeds:={"66=20", "9000=11", "9048=22"})
        Tag_treeview = &H120000
        Program.Tick(3)
        Assert.Equal(11, JZSJData(0))
        Assert.Equal(22, JZSJData(48))
        OperatePower = 1
        ' FFFF entries are skipped, so only 7 and 9 are written, giving two writes, while slots 0
        ' and 2 keep 11 from the poll and 0.
        JZDataBuf = {&HFFFF, 7, &HFFFF, 9}
        ComCmd.WriteJZData = 9000
        WorkNum = 8
        Program.Tick()
        Assert.Equal(0UI, ComCmd.WriteJZData)
        Program.Tick()
        Assert.Equal({11, 7, 0, 9}, JZSJData.Take(4).Select(Function(v) CInt(v)).ToArray())
        Assert.Equal(2, Device.Writes.Count)
    End Sub

    <Fact>
    Public Sub VersionPageRefreshesModConfigFromThe1300Block()
        Program.Fresh(Seeds:={"66=20", "1300=7", "1310=9"})
        Program.Tick(3)
        ' One tick on the current page leaves the cleared entries at 0, and after Tag_treeview
        ' changes one tick reloads them from registers 1300 and 1310.
        ModConfig(64) = 0 : ModConfig(74) = 0
        Program.Tick()
        Assert.Equal(0, ModConfig(64))
        Tag_treeview = &H103000
        Program.Tick()
        Assert.Equal(7, ModConfig(64))
        Assert.Equal(9, ModConfig(74))
    End Sub

    <Fact>
    Public Sub ReadWriteDataFailsOnTimeoutAndOnAnExceptionReply()
        Program.Fresh()
        Program.Tick()
        Assert.True(ReadWriteData(0, 3, 66, 1, 0))
        ' Reading two registers at 9999 gets an exception reply, and after the module stops, the
        ' call with 6 fails on timeout.
        Assert.False(ReadWriteData(0, 3, 9999, 2, 0))
        Device.StopModule()
        Assert.False(ReadWriteData(0, 6, 1000, 1, 0))
    End Sub
End Class
