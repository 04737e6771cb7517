' Holds the program's shared state as module-level globals: the serial port, receive and
' configuration word arrays, request flags, the step counter and the offsets that split the
' configuration array into register blocks. HMC6MainF sizes the arrays in Works and then reads and
' writes these fields on every step of HMC6_Main, so a field here can change between two calls.
' The enums name bit positions and action kinds and carry no behaviour of their own.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Module Define
    ''' <summary>
    ''' Members count up from 0, so 总数 equals 6, the number of members before it, and can size
    ''' arrays indexed by Action.
    ''' </summary>
    Public Enum Action As Byte
        跳闸停机
        跳闸
        警告
        闭锁
        指示
        无作用
        总数
    End Enum
    ''' <summary>
    ''' Alarm words 2 to 8: member k names bit k, in the order AlarmName's English branch gives.
    ''' </summary>
    Public Enum JianKong2
        发电过压
        发电欠压
        发电过频
        发电欠频
        保留4
        保留5
        保留6
        母排过压
        母排欠压
        母排过频
        母排欠频
        保留11
        保留12
        保留13
        保留14
        保留15
    End Enum
    Public Enum JianKong3
        电压同步就绪
        频率同步就绪
        相位同步就绪
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
    End Enum
    Public Enum JianKong4
        保留0
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
    End Enum
    Public Enum JianKong5
        禁止合闸输入口状态
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
    End Enum
    Public Enum JianKong6
        保留0
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
    End Enum
    Public Enum JianKong7
        保留0
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
    End Enum
    Public Enum JianKong8
        保留0
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
    End Enum
    Public ToolStripTB4 As Boolean
    Public Curve_Type As Byte
    Public Curve_Caption As String
    Public Curve_CommBox As System.Windows.Forms.ComboBox
    Public ReadWriteFlag As Byte
    Public Const Mode_Version As UInt16 = 10
    Public Enum Language
        简体中文
        英文
        其它
    End Enum
    ''' <summary>
    ''' Works sets this port to the baud rate in InitValue(3), 8 data bits and two stop bits.
    ''' </summary>
    Public COM As New System.IO.Ports.SerialPort()
    Public CRCL As Byte
    Public CRCH As Byte
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 88 bytes, and the four tables below are
    ''' 1024x24, 246x12, 512x24 and 512x12 bytes.
    ''' </summary>
    Public LCD_Buffer(87) As Byte
    Public Hzk(1023, 23) As Byte
    Public Ezk(245, 11) As Byte
    Public Tzk(511, 23) As Byte
    Public Qzk(511, 11) As Byte
    Public LcdBackColor As New System.Drawing.SolidBrush(System.Drawing.Color.GreenYellow)
    Public LcdFontColor As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
    ''' <summary>
    ''' HMC6_Main and ReadConfig copy words out of this buffer right after each successful read.
    ''' </summary>
    Public InData() As UInt16
    Public ModAddr As Byte
    Public Tmr_Rxd_Flag As Boolean
    Public Com_Hold As Boolean
    Public Com_Err As Boolean
    Public ComData_Err As Boolean
    ''' <summary>
    ''' These seven entries name the seven InitValue slots; HMC6MainF uses slot 0 as the module
    ''' name, slot 1 = 1 to pick English text and slot 3 as the baud rate.
    ''' </summary>
    Public InitStr() As String = {"模块", "语言", "端口", "波特率", "技术员1", "技术员2", "工程师"}
    Public InitValue(6) As String
    Public OperatePW(1, 1) As String
    ''' <summary>
    ''' When this is 0, the next remote-control step writes coil value 0 instead of &amp;HFF00;
    ''' HMC6_Main sets it back to 1 after each command.
    ''' </summary>
    Public RemoteContorlFlag As Byte = 1
    ''' <summary>
    ''' A value of 0 makes WriteConfig stop and return False; HMC6_Main restores 1 after each write
    ''' attempt.
    ''' </summary>
    Public CancelFlag As Byte = 1
    Public SpeedFlag As Boolean = True
    Public ByteNum As String = ""
    Public Wi As Short = 0
    Public Si As Short = 0
    Public Oi As Short = 0
    Public Qi As Short = 0
    Public WriteZiKuFlag As Boolean = True
    Public Display_Str As Boolean = False
    Public Display_Output_Costom As Boolean = False
    Public OtherStrWord, OtherStrAsc, LabelStrWord, MenuString As String
    Public OtherStrWordUcode, OtherStrAscUcode, LabelStrWordUcode As String
    Public StrWordUcode, StrWord As String
    Public JZSJData() As UInt16
    Public JZDataBuf() As UInt16
    ''' <summary>
    ''' This is the step counter of HMC6_Main, which increments it on entry.
    ''' </summary>
    Public WorkNum As Byte
    Public DelayDisplayTime As Byte
    ''' <summary>
    ''' This value picks the extra block read in step 3: &amp;H103000 rereads the 1300 block and
    ''' &amp;H120000 reads the block at 9000 into JZSJData.
    ''' </summary>
    Public Tag_treeview As Integer
    Public GetName() As String
    Public GetActionName() As String
    Public GetValue() As String
    Public ZK_Num_HZ, ZK_Num_OHZ, ZK_Num_OASC, ZK_Num_Label As Integer '字库个数
    Public EventLog(,) As String
    ''' <summary>
    ''' These are pending requests for HMC6_Main; RemoteControl holds the coil number plus 1 and
    ''' WriteJZData keeps its start register in the low 16 bits, and 0 in either means no request.
    ''' </summary>
    Structure Cmd
        Public RConfig As Boolean
        Public WConfig As Boolean
        Public RemoteControl As Byte
        Public RData As Boolean
        Public RModeConfig As Boolean
        Public ClrEventLog As Boolean
        Public ReadEventLog As Boolean
        Public ReadAlarmOrEventLog As Boolean
        Public ReadJZData As Boolean
        Public WriteJZData As UInt32
    End Structure
    Public ComCmd As Cmd
#Region "SCM101"
    ''' <summary>
    ''' ModConfig holds what was read from the device and IndataConfig what should be written;
    ''' WriteConfig sends every index where the two differ.
    ''' </summary>
    Public InitConfig() As UInt16
    Public IndataConfig() As UInt16
    Public ModConfig() As UInt16
    Public RealTimeData() As UInt16
    Public BitData() As UInt16
    ''' <summary>
    ''' WriteConfig maps these index ranges to register blocks: 0-27 to 1100+, 28-55 to 1000+, 56-63
    ''' to 1200+, 64-74 to 1300+ and 75-91 to 1400+, e.g. index 30 becomes register 1002.
    ''' </summary>
    Public Const CONFIG_PY1 As Integer = 28
    Public Const CONFIG_PY2 As Integer = 56
    Public Const CONFIG_PY3 As Integer = 64
    Public Const CONFIG_PY4 As Integer = 75
    Public Const CONFIG_PY5 As Integer = 92
    Public Const CONFIG_PYMAX As Integer = 92
    Public Const SCM101_TYPE As Integer = 101
    Public Const SCM101_STR As String = "HSM300"
#End Region
#Region "HSM"
    Public Const JZ_PY1 As Integer = 49
    Public Const JZ_PY2 As Integer = 49
    Public Const JZ_PY3 As Integer = 49
    Public Const JZ_PY4 As Integer = 49
    ''' <summary>
    ''' Step 3 polls this many registers from address 0, and it is also the length of RealTimeData.
    ''' </summary>
    Public Const RealData_PY1 As Integer = 96

#End Region
    ''' <summary>
    ''' Step 6 shows InPW for 0 or 3 and then accepts 1, 2, 4 or 5; step 9 shows it for 0 or 2 and
    ''' accepts 1, 3, 4 or 5.
    ''' </summary>
    Public OperatePower As Byte
    Public CloseForm As String
    Public USB_Com As Boolean
    Public YzCode As Byte
    Public KeyName As String
    Public ContorlType As UInt16
    Public ActionType() As String
    Public SensorIndex As Byte
    Public InputIndex As Byte
    Public ReturnFlag As Boolean
    Public LanguageNameStr As String
    Public LanguagePath As String
    Public WriteChinese As Boolean
    Public WriteOther As Boolean
    Public Output_Frm_Num As Byte
    Public Input_Frm_Num As Byte
    Public Realay_define_Num As Byte
    Public Sensor_Frm_Num As Byte
    Public Bat_Frm_Num As Byte
    Public Sensor_Addr As UInt32
    Public Sensor_Addr1 As UInt32
    Public WStrWordUcodeFlag As Boolean
End Module
