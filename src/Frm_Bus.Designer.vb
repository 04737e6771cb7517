<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Bus
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Bus))
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Pnl_Grop_4 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.MyControl32 = New HSM300.MyControl
        Me.MyControl31 = New HSM300.MyControl
        Me.MyControl30 = New HSM300.MyControl
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.Pnl_Grop_3 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.MyControl29 = New HSM300.MyControl
        Me.MyControl28 = New HSM300.MyControl
        Me.MyControl27 = New HSM300.MyControl
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.Pnl_Grop_2 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.MyControl26 = New HSM300.MyControl
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.MyControl25 = New HSM300.MyControl
        Me.MyControl24 = New HSM300.MyControl
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.Pnl_Grop_1 = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.MyControl23 = New HSM300.MyControl
        Me.MyControl22 = New HSM300.MyControl
        Me.MyControl21 = New HSM300.MyControl
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.MyControl3 = New HSM300.MyControl
        Me.MyControl1 = New HSM300.MyControl
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.MyControl6 = New HSM300.MyControl
        Me.MyControl5 = New HSM300.MyControl
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel8.SuspendLayout()
        Me.Pnl_Grop_4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Pnl_Grop_3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Pnl_Grop_2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Pnl_Grop_1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel8
        '
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Controls.Add(Me.Pnl_Grop_4)
        Me.Panel8.Controls.Add(Me.Pnl_Grop_3)
        Me.Panel8.Controls.Add(Me.Pnl_Grop_2)
        Me.Panel8.Controls.Add(Me.Pnl_Grop_1)
        Me.Panel8.Controls.Add(Me.Panel1)
        Me.Panel8.Name = "Panel8"
        '
        'Pnl_Grop_4
        '
        Me.Pnl_Grop_4.Controls.Add(Me.GroupBox4)
        resources.ApplyResources(Me.Pnl_Grop_4, "Pnl_Grop_4")
        Me.Pnl_Grop_4.Name = "Pnl_Grop_4"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel24)
        Me.GroupBox4.Controls.Add(Me.CheckBox24)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.Label4)
        Me.Panel24.Controls.Add(Me.MyControl32)
        Me.Panel24.Controls.Add(Me.MyControl31)
        Me.Panel24.Controls.Add(Me.MyControl30)
        Me.Panel24.Controls.Add(Me.ComboBox4)
        resources.ApplyResources(Me.Panel24, "Panel24")
        Me.Panel24.Name = "Panel24"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'MyControl32
        '
        Me.MyControl32.CName = "延时值"
        Me.MyControl32.CNTScale = 1
        Me.MyControl32.CNumIncrement = 1
        Me.MyControl32.CNumMax = 3600
        Me.MyControl32.CNumMin = 0
        Me.MyControl32.CNumPoint = 0
        Me.MyControl32.CNumRightMove = 0
        Me.MyControl32.CRange = "(0-3600)s"
        Me.MyControl32.CRangeRightMove = 5
        Me.MyControl32.CTrackBarRightMove = -18
        Me.MyControl32.CTrackValue = 0
        Me.MyControl32.CTrackValue_init = 0
        Me.MyControl32.CUnit = "s"
        Me.MyControl32.CUnit_init = "V"
        Me.MyControl32.CViewStyle = HSM300.MyControl.CVType.显示时间
        resources.ApplyResources(Me.MyControl32, "MyControl32")
        Me.MyControl32.Name = "MyControl32"
        '
        'MyControl31
        '
        Me.MyControl31.CName = "返回值"
        Me.MyControl31.CNTScale = 1
        Me.MyControl31.CNumIncrement = 1
        Me.MyControl31.CNumMax = 100
        Me.MyControl31.CNumMin = 80
        Me.MyControl31.CNumPoint = 0
        Me.MyControl31.CNumRightMove = 0
        Me.MyControl31.CRange = "(80-100)%"
        Me.MyControl31.CRangeRightMove = 5
        Me.MyControl31.CTrackBarRightMove = -18
        Me.MyControl31.CTrackValue = 80
        Me.MyControl31.CTrackValue_init = 0
        Me.MyControl31.CUnit = "%"
        Me.MyControl31.CUnit_init = "Hz"
        Me.MyControl31.CViewStyle = HSM300.MyControl.CVType.百分比显示
        resources.ApplyResources(Me.MyControl31, "MyControl31")
        Me.MyControl31.Name = "MyControl31"
        '
        'MyControl30
        '
        Me.MyControl30.CName = "阈值"
        Me.MyControl30.CNTScale = 1
        Me.MyControl30.CNumIncrement = 1
        Me.MyControl30.CNumMax = 100
        Me.MyControl30.CNumMin = 80
        Me.MyControl30.CNumPoint = 0
        Me.MyControl30.CNumRightMove = 0
        Me.MyControl30.CRange = "(80-100)%"
        Me.MyControl30.CRangeRightMove = 5
        Me.MyControl30.CTrackBarRightMove = -18
        Me.MyControl30.CTrackValue = 80
        Me.MyControl30.CTrackValue_init = 0
        Me.MyControl30.CUnit = "%"
        Me.MyControl30.CUnit_init = "Hz"
        Me.MyControl30.CViewStyle = HSM300.MyControl.CVType.百分比显示
        resources.ApplyResources(Me.MyControl30, "MyControl30")
        Me.MyControl30.Name = "MyControl30"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Name = "ComboBox4"
        '
        'CheckBox24
        '
        resources.ApplyResources(Me.CheckBox24, "CheckBox24")
        Me.CheckBox24.Checked = True
        Me.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox24.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'Pnl_Grop_3
        '
        Me.Pnl_Grop_3.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.Pnl_Grop_3, "Pnl_Grop_3")
        Me.Pnl_Grop_3.Name = "Pnl_Grop_3"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel23)
        Me.GroupBox3.Controls.Add(Me.CheckBox23)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.Label3)
        Me.Panel23.Controls.Add(Me.MyControl29)
        Me.Panel23.Controls.Add(Me.MyControl28)
        Me.Panel23.Controls.Add(Me.MyControl27)
        Me.Panel23.Controls.Add(Me.ComboBox3)
        resources.ApplyResources(Me.Panel23, "Panel23")
        Me.Panel23.Name = "Panel23"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'MyControl29
        '
        Me.MyControl29.CName = "延时值"
        Me.MyControl29.CNTScale = 1
        Me.MyControl29.CNumIncrement = 1
        Me.MyControl29.CNumMax = 3600
        Me.MyControl29.CNumMin = 0
        Me.MyControl29.CNumPoint = 0
        Me.MyControl29.CNumRightMove = 0
        Me.MyControl29.CRange = "(0-3600)s"
        Me.MyControl29.CRangeRightMove = 5
        Me.MyControl29.CTrackBarRightMove = -18
        Me.MyControl29.CTrackValue = 0
        Me.MyControl29.CTrackValue_init = 0
        Me.MyControl29.CUnit = "s"
        Me.MyControl29.CUnit_init = "V"
        Me.MyControl29.CViewStyle = HSM300.MyControl.CVType.显示时间
        resources.ApplyResources(Me.MyControl29, "MyControl29")
        Me.MyControl29.Name = "MyControl29"
        '
        'MyControl28
        '
        Me.MyControl28.CName = "返回值"
        Me.MyControl28.CNTScale = 1
        Me.MyControl28.CNumIncrement = 1
        Me.MyControl28.CNumMax = 120
        Me.MyControl28.CNumMin = 100
        Me.MyControl28.CNumPoint = 0
        Me.MyControl28.CNumRightMove = 0
        Me.MyControl28.CRange = "(100-120)%"
        Me.MyControl28.CRangeRightMove = 5
        Me.MyControl28.CTrackBarRightMove = -18
        Me.MyControl28.CTrackValue = 100
        Me.MyControl28.CTrackValue_init = 0
        Me.MyControl28.CUnit = "%"
        Me.MyControl28.CUnit_init = "Hz"
        Me.MyControl28.CViewStyle = HSM300.MyControl.CVType.百分比显示
        resources.ApplyResources(Me.MyControl28, "MyControl28")
        Me.MyControl28.Name = "MyControl28"
        '
        'MyControl27
        '
        Me.MyControl27.CName = "阈值"
        Me.MyControl27.CNTScale = 1
        Me.MyControl27.CNumIncrement = 1
        Me.MyControl27.CNumMax = 120
        Me.MyControl27.CNumMin = 100
        Me.MyControl27.CNumPoint = 0
        Me.MyControl27.CNumRightMove = 0
        Me.MyControl27.CRange = "(100-120)%"
        Me.MyControl27.CRangeRightMove = 5
        Me.MyControl27.CTrackBarRightMove = -18
        Me.MyControl27.CTrackValue = 100
        Me.MyControl27.CTrackValue_init = 0
        Me.MyControl27.CUnit = "%"
        Me.MyControl27.CUnit_init = "Hz"
        Me.MyControl27.CViewStyle = HSM300.MyControl.CVType.百分比显示
        resources.ApplyResources(Me.MyControl27, "MyControl27")
        Me.MyControl27.Name = "MyControl27"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Name = "ComboBox3"
        '
        'CheckBox23
        '
        resources.ApplyResources(Me.CheckBox23, "CheckBox23")
        Me.CheckBox23.Checked = True
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'Pnl_Grop_2
        '
        Me.Pnl_Grop_2.Controls.Add(Me.GroupBox2)
        resources.ApplyResources(Me.Pnl_Grop_2, "Pnl_Grop_2")
        Me.Pnl_Grop_2.Name = "Pnl_Grop_2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel22)
        Me.GroupBox2.Controls.Add(Me.CheckBox22)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.Label2)
        Me.Panel22.Controls.Add(Me.MyControl26)
        Me.Panel22.Controls.Add(Me.ComboBox2)
        Me.Panel22.Controls.Add(Me.MyControl25)
        Me.Panel22.Controls.Add(Me.MyControl24)
        resources.ApplyResources(Me.Panel22, "Panel22")
        Me.Panel22.Name = "Panel22"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'MyControl26
        '
        Me.MyControl26.CName = "延时值"
        Me.MyControl26.CNTScale = 1
        Me.MyControl26.CNumIncrement = 1
        Me.MyControl26.CNumMax = 3600
        Me.MyControl26.CNumMin = 0
        Me.MyControl26.CNumPoint = 0
        Me.MyControl26.CNumRightMove = 0
        Me.MyControl26.CRange = "(0-3600)s"
        Me.MyControl26.CRangeRightMove = 5
        Me.MyControl26.CTrackBarRightMove = -18
        Me.MyControl26.CTrackValue = 0
        Me.MyControl26.CTrackValue_init = 0
        Me.MyControl26.CUnit = "s"
        Me.MyControl26.CUnit_init = "V"
        Me.MyControl26.CViewStyle = HSM300.MyControl.CVType.显示时间
        resources.ApplyResources(Me.MyControl26, "MyControl26")
        Me.MyControl26.Name = "MyControl26"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Name = "ComboBox2"
        '
        'MyControl25
        '
        Me.MyControl25.CName = "返回值"
        Me.MyControl25.CNTScale = 1
        Me.MyControl25.CNumIncrement = 1
        Me.MyControl25.CNumMax = 100
        Me.MyControl25.CNumMin = 70
        Me.MyControl25.CNumPoint = 0
        Me.MyControl25.CNumRightMove = 0
        Me.MyControl25.CRange = "(70-100)%"
        Me.MyControl25.CRangeRightMove = 5
        Me.MyControl25.CTrackBarRightMove = -18
        Me.MyControl25.CTrackValue = 70
        Me.MyControl25.CTrackValue_init = 0
        Me.MyControl25.CUnit = "%"
        Me.MyControl25.CUnit_init = "V"
        Me.MyControl25.CViewStyle = HSM300.MyControl.CVType.百分比显示
        resources.ApplyResources(Me.MyControl25, "MyControl25")
        Me.MyControl25.Name = "MyControl25"
        '
        'MyControl24
        '
        Me.MyControl24.CName = "阈值"
        Me.MyControl24.CNTScale = 1
        Me.MyControl24.CNumIncrement = 1
        Me.MyControl24.CNumMax = 100
        Me.MyControl24.CNumMin = 70
        Me.MyControl24.CNumPoint = 0
        Me.MyControl24.CNumRightMove = 0
        Me.MyControl24.CRange = "(70-100)%"
        Me.MyControl24.CRangeRightMove = 5
        Me.MyControl24.CTrackBarRightMove = -18
        Me.MyControl24.CTrackValue = 70
        Me.MyControl24.CTrackValue_init = 0
        Me.MyControl24.CUnit = "%"
        Me.MyControl24.CUnit_init = "V"
        Me.MyControl24.CViewStyle = HSM300.MyControl.CVType.百分比显示
        resources.ApplyResources(Me.MyControl24, "MyControl24")
        Me.MyControl24.Name = "MyControl24"
        '
        'CheckBox22
        '
        resources.ApplyResources(Me.CheckBox22, "CheckBox22")
        Me.CheckBox22.Checked = True
        Me.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox22.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'Pnl_Grop_1
        '
        Me.Pnl_Grop_1.Controls.Add(Me.GroupBox5)
        resources.ApplyResources(Me.Pnl_Grop_1, "Pnl_Grop_1")
        Me.Pnl_Grop_1.Name = "Pnl_Grop_1"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Panel21)
        Me.GroupBox5.Controls.Add(Me.CheckBox21)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Label5)
        Me.Panel21.Controls.Add(Me.ComboBox5)
        Me.Panel21.Controls.Add(Me.MyControl23)
        Me.Panel21.Controls.Add(Me.MyControl22)
        Me.Panel21.Controls.Add(Me.MyControl21)
        resources.ApplyResources(Me.Panel21, "Panel21")
        Me.Panel21.Name = "Panel21"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Name = "ComboBox5"
        '
        'MyControl23
        '
        Me.MyControl23.CName = "延时值"
        Me.MyControl23.CNTScale = 1
        Me.MyControl23.CNumIncrement = 1
        Me.MyControl23.CNumMax = 3600
        Me.MyControl23.CNumMin = 0
        Me.MyControl23.CNumPoint = 0
        Me.MyControl23.CNumRightMove = 0
        Me.MyControl23.CRange = "(0-3600)s"
        Me.MyControl23.CRangeRightMove = 5
        Me.MyControl23.CTrackBarRightMove = -18
        Me.MyControl23.CTrackValue = 0
        Me.MyControl23.CTrackValue_init = 0
        Me.MyControl23.CUnit = "s"
        Me.MyControl23.CUnit_init = "V"
        Me.MyControl23.CViewStyle = HSM300.MyControl.CVType.显示时间
        resources.ApplyResources(Me.MyControl23, "MyControl23")
        Me.MyControl23.Name = "MyControl23"
        '
        'MyControl22
        '
        Me.MyControl22.CName = "返回值"
        Me.MyControl22.CNTScale = 1
        Me.MyControl22.CNumIncrement = 1
        Me.MyControl22.CNumMax = 120
        Me.MyControl22.CNumMin = 100
        Me.MyControl22.CNumPoint = 0
        Me.MyControl22.CNumRightMove = 0
        Me.MyControl22.CRange = "(100-120)%"
        Me.MyControl22.CRangeRightMove = 5
        Me.MyControl22.CTrackBarRightMove = -18
        Me.MyControl22.CTrackValue = 100
        Me.MyControl22.CTrackValue_init = 0
        Me.MyControl22.CUnit = "%"
        Me.MyControl22.CUnit_init = "V"
        Me.MyControl22.CViewStyle = HSM300.MyControl.CVType.百分比显示
        resources.ApplyResources(Me.MyControl22, "MyControl22")
        Me.MyControl22.Name = "MyControl22"
        '
        'MyControl21
        '
        Me.MyControl21.CName = "阈值"
        Me.MyControl21.CNTScale = 1
        Me.MyControl21.CNumIncrement = 1
        Me.MyControl21.CNumMax = 120
        Me.MyControl21.CNumMin = 100
        Me.MyControl21.CNumPoint = 0
        Me.MyControl21.CNumRightMove = 0
        Me.MyControl21.CRange = "(100-120)%"
        Me.MyControl21.CRangeRightMove = 5
        Me.MyControl21.CTrackBarRightMove = -18
        Me.MyControl21.CTrackValue = 100
        Me.MyControl21.CTrackValue_init = 0
        Me.MyControl21.CUnit = "%"
        Me.MyControl21.CUnit_init = "V"
        Me.MyControl21.CViewStyle = HSM300.MyControl.CVType.百分比显示
        resources.ApplyResources(Me.MyControl21, "MyControl21")
        Me.MyControl21.Name = "MyControl21"
        '
        'CheckBox21
        '
        resources.ApplyResources(Me.CheckBox21, "CheckBox21")
        Me.CheckBox21.Checked = True
        Me.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox21.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.MyControl3)
        Me.GroupBox6.Controls.Add(Me.MyControl1)
        Me.GroupBox6.Controls.Add(Me.ComboBox1)
        Me.GroupBox6.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'MyControl3
        '
        Me.MyControl3.CName = "母排额定频率"
        Me.MyControl3.CNTScale = 100
        Me.MyControl3.CNumIncrement = 0.01
        Me.MyControl3.CNumMax = 75
        Me.MyControl3.CNumMin = 10
        Me.MyControl3.CNumPoint = 2
        Me.MyControl3.CNumRightMove = 0
        Me.MyControl3.CRange = "(10.00-75.00)Hz"
        Me.MyControl3.CRangeRightMove = 0
        Me.MyControl3.CTrackBarRightMove = -18
        Me.MyControl3.CTrackValue = 1000
        Me.MyControl3.CTrackValue_init = 0
        Me.MyControl3.CUnit = "Hz"
        Me.MyControl3.CUnit_init = "CUnit_init"
        Me.MyControl3.CViewStyle = HSM300.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl3, "MyControl3")
        Me.MyControl3.Name = "MyControl3"
        '
        'MyControl1
        '
        Me.MyControl1.CName = "母排额定电压"
        Me.MyControl1.CNTScale = 1
        Me.MyControl1.CNumIncrement = 1
        Me.MyControl1.CNumMax = 30000
        Me.MyControl1.CNumMin = 30
        Me.MyControl1.CNumPoint = 0
        Me.MyControl1.CNumRightMove = 0
        Me.MyControl1.CRange = "(30-30000)V"
        Me.MyControl1.CRangeRightMove = 0
        Me.MyControl1.CTrackBarRightMove = -18
        Me.MyControl1.CTrackValue = 30
        Me.MyControl1.CTrackValue_init = 0
        Me.MyControl1.CUnit = "V"
        Me.MyControl1.CUnit_init = "CUnit_init"
        Me.MyControl1.CViewStyle = HSM300.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl1, "MyControl1")
        Me.MyControl1.Name = "MyControl1"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.MyControl6)
        Me.Panel7.Controls.Add(Me.MyControl5)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'MyControl6
        '
        Me.MyControl6.CName = "次级电压"
        Me.MyControl6.CNTScale = 1
        Me.MyControl6.CNumIncrement = 1
        Me.MyControl6.CNumMax = 1000
        Me.MyControl6.CNumMin = 30
        Me.MyControl6.CNumPoint = 0
        Me.MyControl6.CNumRightMove = 0
        Me.MyControl6.CRange = "(30-1000)V"
        Me.MyControl6.CRangeRightMove = 0
        Me.MyControl6.CTrackBarRightMove = -18
        Me.MyControl6.CTrackValue = 30
        Me.MyControl6.CTrackValue_init = 0
        Me.MyControl6.CUnit = "V"
        Me.MyControl6.CUnit_init = "CUnit_init"
        Me.MyControl6.CViewStyle = HSM300.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl6, "MyControl6")
        Me.MyControl6.Name = "MyControl6"
        '
        'MyControl5
        '
        Me.MyControl5.CName = "初级电压"
        Me.MyControl5.CNTScale = 1
        Me.MyControl5.CNumIncrement = 1
        Me.MyControl5.CNumMax = 30000
        Me.MyControl5.CNumMin = 30
        Me.MyControl5.CNumPoint = 0
        Me.MyControl5.CNumRightMove = 0
        Me.MyControl5.CRange = "(30-30000)V"
        Me.MyControl5.CRangeRightMove = 0
        Me.MyControl5.CTrackBarRightMove = -18
        Me.MyControl5.CTrackValue = 30
        Me.MyControl5.CTrackValue_init = 0
        Me.MyControl5.CUnit = "V"
        Me.MyControl5.CUnit_init = "CUnit_init"
        Me.MyControl5.CViewStyle = HSM300.MyControl.CVType.正常显示
        resources.ApplyResources(Me.MyControl5, "MyControl5")
        Me.MyControl5.Name = "MyControl5"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Frm_Bus
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel8)
        Me.Name = "Frm_Bus"
        Me.Panel8.ResumeLayout(False)
        Me.Pnl_Grop_4.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Pnl_Grop_3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Pnl_Grop_2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Pnl_Grop_1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Pnl_Grop_4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MyControl32 As HSM300.MyControl
    Friend WithEvents MyControl31 As HSM300.MyControl
    Friend WithEvents MyControl30 As HSM300.MyControl
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents Pnl_Grop_3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MyControl29 As HSM300.MyControl
    Friend WithEvents MyControl28 As HSM300.MyControl
    Friend WithEvents MyControl27 As HSM300.MyControl
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents Pnl_Grop_2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MyControl26 As HSM300.MyControl
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents MyControl25 As HSM300.MyControl
    Friend WithEvents MyControl24 As HSM300.MyControl
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents Pnl_Grop_1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents MyControl23 As HSM300.MyControl
    Friend WithEvents MyControl22 As HSM300.MyControl
    Friend WithEvents MyControl21 As HSM300.MyControl
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents MyControl3 As HSM300.MyControl
    Friend WithEvents MyControl1 As HSM300.MyControl
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents MyControl6 As HSM300.MyControl
    Friend WithEvents MyControl5 As HSM300.MyControl
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
