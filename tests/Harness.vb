Imports System.Diagnostics
Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's code on one UI thread with a message loop, as the program itself does.
''' </summary>
Module Ui
    Private Host As Control

    Public Sub Run(ByVal Action As System.Action)
        If Host Is Nothing Then
            Dim Ready As New ManualResetEvent(False)
            Dim T As New Thread(Sub()
                                    Host = New Control
                                    Dim Handle = Host.Handle
                                    Ready.Set()
                                    Application.Run()
                                End Sub)
            T.IsBackground = True
            T.SetApartmentState(ApartmentState.STA)
            T.Start()
            Ready.WaitOne()
        End If
        Dim Err As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            Action()
                        Catch ex As Exception
                            Err = ex
                        End Try
                    End Sub)
        If Err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Err).Throw()
    End Sub
End Module

''' <summary>
''' Answers the program's modal dialogs while a test runs: message boxes with Yes (or their
''' last button), the password dialog with Password, and clicks Cancel (Button1) when asked to.
''' </summary>
Module Dialogs
    Public Texts As New List(Of String)
    Public Password As String = ""
    Public ClickCancel As Boolean
    Private WithEvents Watch As System.Windows.Forms.Timer

    Public Sub Start()
        Texts.Clear() : Password = "" : ClickCancel = False
        If Watch Is Nothing Then Watch = New System.Windows.Forms.Timer With {.Interval = 50}
        Watch.Start()
    End Sub

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watch.Tick
        If ClickCancel AndAlso Global.HSM300.My.MyProject.Forms.FrmMain.Button1.Visible Then
            ClickCancel = False
            ' Clicked from the message loop, not from inside this tick, so that the tick can
            ' answer the box that the click opens.
            Dim Main = Global.HSM300.My.MyProject.Forms.FrmMain
            Main.BeginInvoke(New MethodInvoker(AddressOf Main.Button1.PerformClick))
        End If
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf Open Is InPW AndAlso Open.Visible Then
                CType(Open, InPW).TextBox1.Text = Password
                CType(Open, InPW).OK_Button.PerformClick()
            ElseIf Open.GetType().Name = "MessageBoxForm" AndAlso Open.Visible Then
                Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Dim Text As String = Open.GetType().GetField("msgbox_text", Flags).GetValue(Open)
                Dim Buttons As Button() = Open.GetType().GetField("buttons", Flags).GetValue(Open)
                Buttons = Buttons.Where(Function(b) b IsNot Nothing).ToArray()
                Texts.Add(Text)
                Dim Chosen = If(Buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes"), Buttons(Buttons.Length - 1))
                Chosen.PerformClick()
            End If
        Next
    End Sub
End Module

''' <summary>
''' The module stand-in from stubs/: a socat pty pair and modbus_slave.py on its far end.
''' </summary>
Module Device
    Public ReadOnly Root As String = FindRoot()
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "hsm300-tests-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Port As String = Path.Combine(Folder, "COM1")
    Public Writes As New List(Of String)
    Private Procs As New List(Of Process)

    Private Function FindRoot() As String
        Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(Dir, "stubs", "modbus_slave.py"))
            Dir = Path.GetDirectoryName(Dir.TrimEnd("/"c))
        Loop
        Return Dir
    End Function

    Private Function Spawn(ByVal FileName As String, ByVal Args As String) As Process
        Dim P As New Process With {.StartInfo = New ProcessStartInfo(FileName, Args) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}}
        AddHandler P.OutputDataReceived, Sub(s, e)
                                             If e.Data IsNot Nothing Then SyncLock Writes : Writes.Add(e.Data) : End SyncLock
                                         End Sub
        P.Start()
        P.BeginOutputReadLine()
        Procs.Add(P)
        Return P
    End Function

    ''' <summary>
    ''' Starts a fresh stand-in holding the REG=VALUE seeds, waiting until it serves.
    ''' </summary>
    Public Sub Start(ByVal ParamArray Seeds() As String)
        StopAll()
        Directory.CreateDirectory(Folder)
        File.Delete(Port) : File.Delete(Path.Combine(Folder, "module"))
        Spawn("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & Path.Combine(Folder, "module"))
        Dim Deadline = Now.AddSeconds(10)
        Do Until File.Exists(Path.Combine(Folder, "module")) And File.Exists(Port) Or Now > Deadline
            Thread.Sleep(50)
        Loop
        Spawn("/usr/bin/python3", String.Join(" ", {Path.Combine(Root, "stubs", "modbus_slave.py"), Path.Combine(Folder, "module"), "9600"}.Concat(Seeds)))
        Do Until Printed("module stand-in") Or Now > Deadline
            Thread.Sleep(50)
        Loop
        Thread.Sleep(500)
        SyncLock Writes : Writes.Clear() : End SyncLock
    End Sub

    Public Function Printed(ByVal Line As String) As Boolean
        SyncLock Writes
            Return Writes.Any(Function(w) w.StartsWith(Line))
        End SyncLock
    End Function

    Public Sub StopModule()
        Procs.Last().Kill()
        Procs.Last().WaitForExit(5000)
    End Sub

    Public Sub StopAll()
        For Each P In Procs
            Try
                If Not P.HasExited Then P.Kill() : P.WaitForExit(5000)
            Catch ex As InvalidOperationException
            End Try
        Next
        Procs.Clear()
    End Sub
End Module

''' <summary>
''' Puts the program in the state of a fresh start: the init file beside it, a new stand-in, no
''' forms, the step machine at 0, and the main window shown as the program shows it.
''' </summary>
Module Program
    Public ReadOnly Property Main As FrmMain
        Get
            Return Global.HSM300.My.MyProject.Forms.FrmMain
        End Get
    End Property

    Public Sub WriteInit(Optional ByVal Baud As String = "9600", Optional ByVal Lang As String = "0")
        File.WriteAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Init.ini"),
                           {"模块=HSM300", "语言=" & Lang, "端口=" & Device.Port, "波特率=" & Baud,
                            "技术员1=tech1", "技术员2=tech2", "工程师=engineer"}, Text.Encoding.UTF8)
    End Sub

    Public Sub Fresh(Optional ByVal Lang As String = "0", Optional ByVal Seeds() As String = Nothing)
        WriteInit(Lang:=Lang)
        Device.Start(If(Seeds, {"66=20"}))
        Ui.Run(Sub()
                   If COM.IsOpen Then COM.Close()
                   WorkNum = 0 : OperatePower = 0 : Tag_treeview = 0 : CancelFlag = 1 : RemoteContorlFlag = 1
                   ComCmd = New Cmd
                   Global.HSM300.My.MyProject.Forms.FrmMain = Nothing
                   Global.HSM300.My.MyProject.Forms.Frm_Gens = Nothing
                   Global.HSM300.My.MyProject.Forms.Frm_Bus = Nothing
                   Global.HSM300.My.MyProject.Forms.FrmMain.Show()
                   Global.HSM300.My.MyProject.Forms.FrmMain.TmrMain.Stop()
                   Dialogs.Start()
               End Sub)
    End Sub

    ''' <summary>
    ''' Runs HMC6_Main Count times, as that many ticks of TmrMain.
    ''' </summary>
    Public Sub Tick(Optional ByVal Count As Integer = 1)
        For i As Integer = 1 To Count
            Ui.Run(AddressOf HMC6_Main)
        Next
    End Sub
End Module
