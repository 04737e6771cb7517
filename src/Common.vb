Option Strict Off
Option Explicit On
Imports System.IO.Ports
''' <summary>
''' Shared helpers: message texts, the init file, and the Modbus RTU link to the module on COM.
''' </summary>
Module Common
    ''' <summary>
    ''' Message text in the language of InitValue(1): 1 gives English, anything else Chinese.
    ''' </summary>
    Public Function Info(ByVal info_Text As ParaSet.info_Text) As String
        If InitValue(1) = 1 Then Return info_Text_E(info_Text)
        Return info_Text_C(info_Text)
    End Function

    ''' <summary>
    ''' Reads Init.ini beside the program, UTF-8 lines InitStr(i)=value, into InitValue(i). Without
    ''' the file the program cannot run, so it says so and ends.
    ''' </summary>
    Public Sub ReadInitValue()
        Dim Path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Init.ini")
        If Not IO.File.Exists(Path) Then
            MsgBox(Info(info_Text.初始化配置文件不存在_请与厂家联系), MsgBoxStyle.Critical, Nothing)
            End
        End If
        For Each Line As String In IO.File.ReadAllLines(Path, Text.Encoding.UTF8)
            Dim Pos As Integer = Line.IndexOf("="c)
            If Pos < 0 Then Continue For
            Dim i As Integer = Array.IndexOf(InitStr, Line.Substring(0, Pos).Trim())
            If i >= 0 Then InitValue(i) = Line.Substring(Pos + 1).Trim()
        Next
    End Sub

    ''' <summary>
    ''' Fills GetName in the chosen language.
    ''' </summary>
    Public Sub ReadWords()
        Fun_Name_init()
    End Sub

    ''' <summary>
    ''' Opens COM on the port named by InitValue(2). False, silently, when it cannot: the next
    ''' call tries again.
    ''' </summary>
    Public Function OpenCom() As Boolean
        If COM.IsOpen Then Return True
        Try
            COM.PortName = InitValue(2)
            COM.Open()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' CRC-16 of Buf(0 To Count - 1) (polynomial &amp;HA001, start &amp;HFFFF), left in CRCL and CRCH.
    ''' </summary>
    Private Sub CRC16(ByVal Buf() As Byte, ByVal Count As Integer)
        Dim Crc As Integer = &HFFFF
        For i As Integer = 0 To Count - 1
            Crc = Crc Xor Buf(i)
            For j As Integer = 1 To 8
                If (Crc And 1) <> 0 Then Crc = (Crc >> 1) Xor &HA001 Else Crc >>= 1
            Next
        Next
        CRCL = Crc And &HFF
        CRCH = Crc >> 8
    End Sub

    ''' <summary>
    ''' One Modbus RTU transaction on COM. Data is the register count for function 3 and the value
    ''' for functions 5 and 6. Mode is 0 at every call: a single plain transaction. Function 3
    ''' leaves the values in InData: a read inside a config block lands at that block's slots of
    ''' the config image, any other read from index 0.
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal Fun As Byte, ByVal Reg As UInt16, ByVal Data As UInt16, ByVal Mode As Byte) As Boolean
        Dim Frame() As Byte = {Addr, Fun, Reg >> 8, Reg And &HFF, Data >> 8, Data And &HFF, 0, 0}
        CRC16(Frame, 6)
        Frame(6) = CRCL : Frame(7) = CRCH
        Dim Expect As Integer = IIf(Fun = 3, 5 + Data * 2, 8)
        Dim Reply(Expect - 1) As Byte, Count As Integer = 0
        Try
            COM.DiscardInBuffer()
            COM.Write(Frame, 0, 8)
            Dim Deadline As Date = Now.AddMilliseconds(500 + Expect * 11000 \ COM.BaudRate)
            Do While Count < Expect
                If COM.BytesToRead > 0 Then
                    Count += COM.Read(Reply, Count, Math.Min(COM.BytesToRead, Expect - Count))
                    ' An exception reply is 5 bytes long.
                    If Count >= 5 AndAlso Reply(1) = (Fun Or &H80) Then Return False
                ElseIf Now > Deadline Then
                    Return False
                Else
                    Application.DoEvents()
                    Threading.Thread.Sleep(1)
                End If
            Loop
        Catch ex As Exception
            Return False
        End Try
        CRC16(Reply, Expect - 2)
        If Reply(Expect - 2) <> CRCL Or Reply(Expect - 1) <> CRCH Or Reply(1) <> Fun Then Return False
        If Fun <> 3 Then
            For i As Integer = 1 To 5
                If Reply(i) <> Frame(i) Then Return False
            Next
            Return True
        End If
        If Reply(2) <> Data * 2 Then Return False
        Dim Slot As Integer = -1
        For Each Block As Integer() In {New Integer() {1100, 0, CONFIG_PY1}, New Integer() {1000, CONFIG_PY1, CONFIG_PY2},
                                       New Integer() {1200, CONFIG_PY2, CONFIG_PY3}, New Integer() {1300, CONFIG_PY3, CONFIG_PY4},
                                       New Integer() {1400, CONFIG_PY4, CONFIG_PY5}}
            If Reg >= Block(0) And Reg + Data <= Block(0) + Block(2) - Block(1) Then Slot = Block(1) + Reg - Block(0)
        Next
        If Slot < 0 Then
            ReDim InData(Data - 1)
            Slot = 0
        ElseIf InData Is Nothing OrElse InData.Length <> CONFIG_PYMAX Then
            ReDim Preserve InData(CONFIG_PYMAX - 1)
        End If
        For i As Integer = 0 To Data - 1
            InData(Slot + i) = CUShort(Reply(3 + i * 2)) << 8 Or Reply(4 + i * 2)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Reads the five config blocks from ModAddr, leaving InData as the 92-value config image.
    ''' </summary>
    Public Function ReadModConfig() As Boolean
        ReDim InData(CONFIG_PYMAX - 1)
        Return ReadWriteData(ModAddr, 3, 1100, CONFIG_PY1, 0) AndAlso
               ReadWriteData(ModAddr, 3, 1000, CONFIG_PY2 - CONFIG_PY1, 0) AndAlso
               ReadWriteData(ModAddr, 3, 1200, CONFIG_PY3 - CONFIG_PY2, 0) AndAlso
               ReadWriteData(ModAddr, 3, 1300, CONFIG_PY4 - CONFIG_PY3, 0) AndAlso
               ReadWriteData(ModAddr, 3, 1400, CONFIG_PY5 - CONFIG_PY4, 0)
    End Function
End Module
