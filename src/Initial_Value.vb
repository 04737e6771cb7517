' Builds the lookup tables that a configuration and alarm display reads by index: alarm text in
' GetActionName, parameter labels in GetName, factory defaults in InitConfig, and a per-alarm code
' in ActionType. GetName and InitConfig share one index layout, a block at 0 followed by blocks at
' the offsets CONFIG_PY1 to CONFIG_PY4, so GetName(i) labels the value InitConfig(i) holds.
' GetActionName and ActionType both span slots 0 to 143. The two text routines pick Chinese or
' English from InitValue(1) when they run, so they must be called after that value is set and
' again whenever it changes; InitConfig_Init and HGM_Action_Init do not read it.
Option Strict Off
Option Explicit On

Module Initial_Value

    '报警信息初始化
    Sub AlarmName()
        Dim i As Integer
        Dim k As Integer
        ' AddNum is not assigned before the English branch's first block, so it starts at its
        ' Integer default of 0 there and that block lands in slots 0 to 15; from slot 32 on, each
        ' AddNum = AddNum + 16 steps one group of 16, ending with the block at 128 to 143, the
        ' last slot the ReDim to 143 allows.
        Dim AddNum As Integer


        '模拟量设置
        ReDim GetActionName(143)

        ' ReDim without Preserve replaces any earlier table, so each call starts from 144 empty
        ' slots (indices 0 to 143). InitValue(1) equal to 0 selects Chinese text and 1 selects
        ' English; any other value matches neither branch and leaves every slot as Nothing.
        If InitValue(1) = 0 Then    '中文显示
            ' Slots 0 to 31, the first two groups, get the reserved marker in Chinese mode; each
            ' pass writes one slot of each of the two groups.
            For i = 0 To 15
                GetActionName(0 + i) = "保留"
                GetActionName(16 + i) = "保留"
            Next i


            AddNum = 16
            For k = 0 To 15
                ' Each group g from 2 to 8 takes its text from the member name of the matching
                ' JianKong enum whose value is k, covering slots 16*g to 16*g+15; for example k =
                ' 3 writes slot 16*7+3 = 115 from JianKong7. Enum.GetName returns Nothing when an
                ' enum has no member with value k, so such a slot stays empty, and renaming an
                ' enum member changes the displayed text.
                GetActionName(AddNum * 2 + k) = System.Enum.GetName(GetType(JianKong2), k)
                GetActionName(AddNum * 3 + k) = System.Enum.GetName(GetType(JianKong3), k)
                GetActionName(AddNum * 4 + k) = System.Enum.GetName(GetType(JianKong4), k)
                GetActionName(AddNum * 5 + k) = System.Enum.GetName(GetType(JianKong5), k)
                GetActionName(AddNum * 6 + k) = System.Enum.GetName(GetType(JianKong6), k)
                GetActionName(AddNum * 7 + k) = System.Enum.GetName(GetType(JianKong7), k)
                GetActionName(AddNum * 8 + k) = System.Enum.GetName(GetType(JianKong8), k)
            Next k

        ElseIf InitValue(1) = 1 Then    '英文显示


            GetActionName(AddNum + 0) = "Reserved"
            GetActionName(AddNum + 1) = "Reserved"
            GetActionName(AddNum + 2) = "Reserved"
            GetActionName(AddNum + 3) = "Reserved"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "Reserved"
            GetActionName(AddNum + 8) = "Reserved"
            GetActionName(AddNum + 9) = "Reserved"
            GetActionName(AddNum + 10) = "Reserved"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"

            AddNum = 16
            GetActionName(AddNum + 0) = "Reserved"
            GetActionName(AddNum + 1) = "Reserved"
            GetActionName(AddNum + 2) = "Reserved"
            GetActionName(AddNum + 3) = "Reserved"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "Reserved"
            GetActionName(AddNum + 8) = "Reserved"
            GetActionName(AddNum + 9) = "Reserved"
            GetActionName(AddNum + 10) = "Reserved"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"

            AddNum = AddNum + 16
            ' Group 2, slots 32 to 47, holds the genset and bus voltage and frequency limit
            ' alarms. HGM_Action_Init gives exactly this range ActionType 2 while the groups
            ' around it get 5, so moving these texts to another group would separate them from
            ' that code.
            GetActionName(AddNum + 0) = "GENS Over Voltage"
            GetActionName(AddNum + 1) = "GENS Under Voltage"
            GetActionName(AddNum + 2) = "GENS Over Frequency"
            GetActionName(AddNum + 3) = "GENS Under Frequency"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "BUS Over Voltage"
            GetActionName(AddNum + 8) = "BUS Under Voltage"
            GetActionName(AddNum + 9) = "BUS Over Frequency"
            GetActionName(AddNum + 10) = "BUS Under Frequency"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"

            AddNum = AddNum + 16
            ' Group 3, slots 48 to 63; only slots 48 to 50 are named, for voltage, frequency and
            ' phase synchronising readiness.
            GetActionName(AddNum + 0) = "Voltage Sync Ready"
            GetActionName(AddNum + 1) = "Frequency Sync Ready"
            GetActionName(AddNum + 2) = "Phase Sync Ready"
            GetActionName(AddNum + 3) = "Reserved"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "Reserved"
            GetActionName(AddNum + 8) = "Reserved"
            GetActionName(AddNum + 9) = "Reserved"
            GetActionName(AddNum + 10) = "Reserved"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"

            AddNum = AddNum + 16
            ' Group 4, slots 64 to 79, is all reserved in English, while Chinese mode fills the
            ' same slots from JianKong4 member names, so the two languages can differ in which
            ' slots carry meaningful text.
            GetActionName(AddNum + 0) = "Reserved"
            GetActionName(AddNum + 1) = "Reserved"
            GetActionName(AddNum + 2) = "Reserved"
            GetActionName(AddNum + 3) = "Reserved"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "Reserved"
            GetActionName(AddNum + 8) = "Reserved"
            GetActionName(AddNum + 9) = "Reserved"
            GetActionName(AddNum + 10) = "Reserved"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"

            AddNum = AddNum + 16
            ' Group 5, slots 80 to 95; only slot 80 is named, for the inhibit-close input status.
            GetActionName(AddNum + 0) = "Inhibit Close Input Status"
            GetActionName(AddNum + 1) = "Reserved"
            GetActionName(AddNum + 2) = "Reserved"
            GetActionName(AddNum + 3) = "Reserved"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "Reserved"
            GetActionName(AddNum + 8) = "Reserved"
            GetActionName(AddNum + 9) = "Reserved"
            GetActionName(AddNum + 10) = "Reserved"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"


            ' Groups 6 to 8, slots 96 to 143, are all reserved in English mode, while Chinese mode
            ' takes their text from JianKong6 to JianKong8.
            AddNum = AddNum + 16
            GetActionName(AddNum + 0) = "Reserved"
            GetActionName(AddNum + 1) = "Reserved"
            GetActionName(AddNum + 2) = "Reserved"
            GetActionName(AddNum + 3) = "Reserved"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "Reserved"
            GetActionName(AddNum + 8) = "Reserved"
            GetActionName(AddNum + 9) = "Reserved"
            GetActionName(AddNum + 10) = "Reserved"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"

            AddNum = AddNum + 16
            GetActionName(AddNum + 0) = "Reserved"
            GetActionName(AddNum + 1) = "Reserved"
            GetActionName(AddNum + 2) = "Reserved"
            GetActionName(AddNum + 3) = "Reserved"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "Reserved"
            GetActionName(AddNum + 8) = "Reserved"
            GetActionName(AddNum + 9) = "Reserved"
            GetActionName(AddNum + 10) = "Reserved"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"

            ' Group 8 is the last group the 144-slot table holds; adding another group needs a
            ' larger ReDim here and in HGM_Action_Init, which sizes ActionType the same way.
            AddNum = AddNum + 16
            GetActionName(AddNum + 0) = "Reserved"
            GetActionName(AddNum + 1) = "Reserved"
            GetActionName(AddNum + 2) = "Reserved"
            GetActionName(AddNum + 3) = "Reserved"
            GetActionName(AddNum + 4) = "Reserved"
            GetActionName(AddNum + 5) = "Reserved"
            GetActionName(AddNum + 6) = "Reserved"
            GetActionName(AddNum + 7) = "Reserved"
            GetActionName(AddNum + 8) = "Reserved"
            GetActionName(AddNum + 9) = "Reserved"
            GetActionName(AddNum + 10) = "Reserved"
            GetActionName(AddNum + 11) = "Reserved"
            GetActionName(AddNum + 12) = "Reserved"
            GetActionName(AddNum + 13) = "Reserved"
            GetActionName(AddNum + 14) = "Reserved"
            GetActionName(AddNum + 15) = "Reserved"
        End If

    End Sub

    ''' <summary>
    ''' Fills GetName with parameter labels in the selected language, one label per InitConfig slot.
    ''' The array is rebuilt from scratch on each call with indices 0 to CONFIG_PYMAX - 1; slots a
    ''' branch does not write, or all slots when InitValue(1) is neither 0 nor 1, stay Nothing. Each
    ''' block must keep the same position and length as its counterpart in InitConfig_Init, or
    ''' labels and defaults fall out of step.
    ''' </summary>
    Sub Fun_Name_init()
        Dim AddNum As Integer


        '模拟量设置
        ReDim GetName(CONFIG_PYMAX - 1)

        If InitValue(1) = 0 Then    '中文显示

            ' AddNum has not been assigned yet and is 0, so this block fills slots 0 to 27: AC
            ' supply mode, rated voltage and frequency, the three voltage-transformer settings,
            ' then four alarm groups.
            GetName(AddNum + 0) = "交流供电模式"
            GetName(AddNum + 1) = "额定电压(V)"
            GetName(AddNum + 2) = "额定频率(Hz)"
            GetName(AddNum + 3) = "电压互感器使能"
            GetName(AddNum + 4) = "电压互感器初级电压(V)"
            GetName(AddNum + 5) = "电压互感器次级电压(V)"

            ' Each alarm takes four consecutive slots in the order enable, threshold percentage,
            ' return percentage, delay in seconds; over voltage starts at 6, under voltage at 10,
            ' over frequency at 14 and under frequency at 18.
            GetName(AddNum + 6) = "过压报警使能"
            GetName(AddNum + 7) = "过压报警阈值百分比"
            GetName(AddNum + 8) = "过压报警返回值百分比"
            GetName(AddNum + 9) = "过压报警延时(s)"
            GetName(AddNum + 10) = "欠压报警使能"
            GetName(AddNum + 11) = "欠压报警阈值百分比"
            GetName(AddNum + 12) = "欠压报警返回值百分比"
            GetName(AddNum + 13) = "欠压报警延时(s)"
            GetName(AddNum + 14) = "过频报警使能"
            GetName(AddNum + 15) = "过频报警阈值百分比"
            GetName(AddNum + 16) = "过频报警返回值百分比"
            GetName(AddNum + 17) = "过频报警延时(s)"
            GetName(AddNum + 18) = "欠频报警使能"
            GetName(AddNum + 19) = "欠频报警阈值百分比"
            GetName(AddNum + 20) = "欠频报警返回值百分比"
            GetName(AddNum + 21) = "欠频报警延时(s)"

            ' Slots 22 to 27 are reserved, padding the block to 28 entries.
            GetName(AddNum + 22) = "保留"
            GetName(AddNum + 23) = "保留"
            GetName(AddNum + 24) = "保留"
            GetName(AddNum + 25) = "保留"
            GetName(AddNum + 26) = "保留"
            GetName(AddNum + 27) = "保留"


            ' The block at CONFIG_PY1 repeats the same 28-slot layout, so offset k names the same
            ' parameter in both blocks; for example CONFIG_PY1 + 7 is the over-voltage threshold
            ' just as slot 7 is.
            AddNum = CONFIG_PY1
            GetName(AddNum + 0) = "交流供电模式"
            GetName(AddNum + 1) = "额定电压(V)"
            GetName(AddNum + 2) = "额定频率(Hz)"
            GetName(AddNum + 3) = "电压互感器使能"
            GetName(AddNum + 4) = "电压互感器初级电压(V)"
            GetName(AddNum + 5) = "电压互感器次级电压(V)"

            GetName(AddNum + 6) = "过压报警使能"
            GetName(AddNum + 7) = "过压报警阈值百分比"
            GetName(AddNum + 8) = "过压报警返回值百分比"
            GetName(AddNum + 9) = "过压报警延时(s)"
            GetName(AddNum + 10) = "欠压报警使能"
            GetName(AddNum + 11) = "欠压报警阈值百分比"
            GetName(AddNum + 12) = "欠压报警返回值百分比"
            GetName(AddNum + 13) = "欠压报警延时(s)"
            GetName(AddNum + 14) = "过频报警使能"
            GetName(AddNum + 15) = "过频报警阈值百分比"
            GetName(AddNum + 16) = "过频报警返回值百分比"
            GetName(AddNum + 17) = "过频报警延时(s)"
            GetName(AddNum + 18) = "欠频报警使能"
            GetName(AddNum + 19) = "欠频报警阈值百分比"
            GetName(AddNum + 20) = "欠频报警返回值百分比"
            GetName(AddNum + 21) = "欠频报警延时(s)"

            GetName(AddNum + 22) = "保留"
            GetName(AddNum + 23) = "保留"
            GetName(AddNum + 24) = "保留"
            GetName(AddNum + 25) = "保留"
            GetName(AddNum + 26) = "保留"
            GetName(AddNum + 27) = "保留"


            ' The CONFIG_PY2 block has eight slots, of which only slot 1, the module address, and
            ' slot 4, the communication stop-bit setting, are named.
            AddNum = CONFIG_PY2
            GetName(AddNum + 0) = "保留"
            GetName(AddNum + 1) = "模块地址"
            GetName(AddNum + 2) = "保留"
            GetName(AddNum + 3) = "保留"
            GetName(AddNum + 4) = "通信停止位设置"
            GetName(AddNum + 5) = "保留"
            GetName(AddNum + 6) = "保留"
            GetName(AddNum + 7) = "保留"

            ' The CONFIG_PY3 block has eleven slots with only slot 0 named; InitConfig_Init gives
            ' that slot a default of 10.
            AddNum = CONFIG_PY3
            GetName(AddNum + 0) = "Tp"
            GetName(AddNum + 1) = "保留"
            GetName(AddNum + 2) = "保留"
            GetName(AddNum + 3) = "保留"
            GetName(AddNum + 4) = "保留"
            GetName(AddNum + 5) = "保留"
            GetName(AddNum + 6) = "保留"
            GetName(AddNum + 7) = "保留"
            GetName(AddNum + 8) = "保留"
            GetName(AddNum + 9) = "保留"
            GetName(AddNum + 10) = "保留"


            ' The synchronising section runs from 75 to 91. 75 + 16 = 91 is the last index allowed
            ' by ReDim GetName(CONFIG_PYMAX - 1).
            AddNum = CONFIG_PY4
            ' Seventeen synchronising and speed-regulation labels, in the same order as the
            ' commented defaults at CONFIG_PY4 in InitConfig_Init.
            GetName(AddNum + 0) = "调速最大脉宽"
            GetName(AddNum + 1) = "调速间隔"
            GetName(AddNum + 2) = "调速脉宽增益"
            GetName(AddNum + 3) = "同步正频差"
            GetName(AddNum + 4) = "同步负频差"
            GetName(AddNum + 5) = "同步电压差"
            GetName(AddNum + 6) = "同步相角差"
            GetName(AddNum + 7) = "导前相角"
            GetName(AddNum + 8) = "无电合闸设置"
            GetName(AddNum + 9) = "BUS无电检测"
            GetName(AddNum + 10) = "发电侧无电检测设置"
            GetName(AddNum + 11) = "INH的功能设置"
            GetName(AddNum + 12) = "STATUS的功能设置"
            GetName(AddNum + 13) = "同步调节方式"
            GetName(AddNum + 14) = "禁止合闸有效时不调速"
            GetName(AddNum + 15) = "最小输出脉冲时间"
            GetName(AddNum + 16) = "开关闭合时间"

        ElseIf InitValue(1) = 1 Then    '英文显示

            ' AddNum is 0 here, because it is only set inside the other branch. These lines land
            ' in slots 0 to 27 of the genset section.
            GetName(AddNum + 0) = "AC System"
            ' English labels occupy the same slots as the Chinese ones, so a label added in one
            ' branch needs its twin at the same offset in the other; otherwise that slot is
            ' Nothing in one language.
            GetName(AddNum + 1) = "Rated Voltage(V)"
            GetName(AddNum + 2) = "Rated Frequency(Hz)"
            GetName(AddNum + 3) = "PT Fitted"
            GetName(AddNum + 4) = "PT Primary(V)"
            GetName(AddNum + 5) = "PT Secondary(V)"
            GetName(AddNum + 6) = "Over Voltage Enable "
            GetName(AddNum + 7) = "Over Voltage Value "
            GetName(AddNum + 8) = "Over Voltage Return Value "
            GetName(AddNum + 9) = "Over Voltage Delay(s)"
            GetName(AddNum + 10) = "Under Voltage Enable "
            GetName(AddNum + 11) = "Under Voltage Value "
            GetName(AddNum + 12) = "Under Voltage Return Value "
            GetName(AddNum + 13) = "Under Voltage Delay(s)"
            GetName(AddNum + 14) = "Over Frequency Enable "
            GetName(AddNum + 15) = "Over Frequency Value "
            GetName(AddNum + 16) = "Over Frequency Return Value "
            GetName(AddNum + 17) = "Over Frequency Delay(s)"
            GetName(AddNum + 18) = "Under Frequency Enable "
            GetName(AddNum + 19) = "Under Frequency Value "
            GetName(AddNum + 20) = "Under Frequency Return Value "
            GetName(AddNum + 21) = "Under Frequency Delay(s)"
            GetName(AddNum + 22) = "Reserved"
            GetName(AddNum + 23) = "Reserved"
            GetName(AddNum + 24) = "Reserved"
            GetName(AddNum + 25) = "Reserved"
            GetName(AddNum + 26) = "Reserved"
            GetName(AddNum + 27) = "Reserved"

            '------------------------------------------------------------------------------------
            'BUS 电压限制设置 
            AddNum = CONFIG_PY1
            GetName(AddNum + 0) = "AC System"
            GetName(AddNum + 1) = "Rated Voltage(V)"
            GetName(AddNum + 2) = "Rated Frequency(Hz)"
            GetName(AddNum + 3) = "PT Fitted Enable"
            GetName(AddNum + 4) = "PT Primary(V)"
            GetName(AddNum + 5) = "PT Secondary(V)"
            GetName(AddNum + 6) = "Over Voltage Enable "
            GetName(AddNum + 7) = "Over Voltage Value "
            GetName(AddNum + 8) = "Over Voltage Return Value "
            GetName(AddNum + 9) = "Over Voltage Delay(s)"
            GetName(AddNum + 10) = "Under Voltage Enable "
            GetName(AddNum + 11) = "Under Voltage Value "
            GetName(AddNum + 12) = "Under Voltage Return Value "
            GetName(AddNum + 13) = "Under Voltage Delay(s)"
            GetName(AddNum + 14) = "Over Frequency Enable "
            GetName(AddNum + 15) = "Over Frequency Value "
            GetName(AddNum + 16) = "Over Frequency Return Value "
            GetName(AddNum + 17) = "Over Frequency Delay(s)"
            GetName(AddNum + 18) = "Under Frequency Enable "
            GetName(AddNum + 19) = "Under Frequency Value "
            GetName(AddNum + 20) = "Under Frequency Return Value "
            GetName(AddNum + 21) = "Under Frequency Delay(s)"
            GetName(AddNum + 22) = "Reserved"
            GetName(AddNum + 23) = "Reserved"
            GetName(AddNum + 24) = "Reserved"
            GetName(AddNum + 25) = "Reserved"
            GetName(AddNum + 26) = "Reserved"
            GetName(AddNum + 27) = "Reserved"
            '------------------------------------------------------------------------------------
            AddNum = CONFIG_PY2
            ' Slave ID at CONFIG_PY2 + 1 and Stop Bit at CONFIG_PY2 + 4 sit where the Chinese
            ' module-address and stop-bit labels sit; their defaults are 1 and 0.
            GetName(AddNum + 0) = "Reserved"
            GetName(AddNum + 1) = "Slave ID"
            GetName(AddNum + 2) = "Reserved"
            GetName(AddNum + 3) = "Reserved"
            GetName(AddNum + 4) = "Stop Bit"
            GetName(AddNum + 5) = "Reserved"
            GetName(AddNum + 6) = "Reserved"
            GetName(AddNum + 7) = "Reserved"
            '------------------------------------------------------------------------------------
            AddNum = CONFIG_PY3
            GetName(AddNum + 0) = "Tp"
            GetName(AddNum + 1) = "Reserved"
            GetName(AddNum + 2) = "Reserved"
            GetName(AddNum + 3) = "Reserved"
            GetName(AddNum + 4) = "Reserved"
            GetName(AddNum + 5) = "Reserved"
            GetName(AddNum + 6) = "Reserved"
            GetName(AddNum + 7) = "Reserved"
            GetName(AddNum + 8) = "Reserved"
            GetName(AddNum + 9) = "Reserved"
            GetName(AddNum + 10) = "Reserved"

            AddNum = CONFIG_PY4
            ' Same 17 synchronising slots as the Chinese block, from the maximum pulse width at
            ' CONFIG_PY4 + 0 to Switch Closing Time at CONFIG_PY4 + 16.
            GetName(AddNum + 0) = "Max. Speed Regulation Pulse Width"
            GetName(AddNum + 1) = "Speed Regulation Interval"
            GetName(AddNum + 2) = "Speed Regulation Pulse Width Gain"
            GetName(AddNum + 3) = "Sync Positive Frequency Difference"
            GetName(AddNum + 4) = "Sync Negative Frequency Difference"
            GetName(AddNum + 5) = "Sync Voltage Difference"
            GetName(AddNum + 6) = "Sync Phase Difference"
            GetName(AddNum + 7) = "Leading Angle"
            GetName(AddNum + 8) = "Close When No Power"
            GetName(AddNum + 9) = "Bus No Power Detection Voltage Threshold"
            GetName(AddNum + 10) = "Genset No Power Detection Voltage Threshold"
            GetName(AddNum + 11) = "Function of INH"
            GetName(AddNum + 12) = "Function of STATUS"
            GetName(AddNum + 13) = "Sync Adjustment Mode"
            GetName(AddNum + 14) = "No speed regulation if Inhibit Close is active"
            GetName(AddNum + 15) = "Min. Speed Regulation Pulse Width"
            GetName(AddNum + 16) = "Switch Closing Time"
        End If

    End Sub


    ''' <summary>
    ''' Loads factory defaults into InitConfig at the same offsets GetName uses, whatever the
    ''' display language. ReDim without Preserve discards any values held before, so calling this
    ''' after a configuration has been loaded replaces it with these defaults.
    ''' </summary>
    Sub InitConfig_Init()

        Dim AddNum As Integer

        ReDim InitConfig(CONFIG_PYMAX - 1)

        '模拟量设置
        '------------------------------------------------------------------------------------
        AddNum = 0
        ' Block at 0: AC mode 0, rated voltage 400, rated frequency 5000, voltage transformer off
        ' (0) with primary and secondary both 100.
        InitConfig(AddNum + 0) = 0
        InitConfig(AddNum + 1) = 400
        InitConfig(AddNum + 2) = 5000
        InitConfig(AddNum + 3) = 0
        InitConfig(AddNum + 4) = 100
        InitConfig(AddNum + 5) = 100


        ' Each alarm group is enable, threshold, return value, delay, all enabled with 1 and
        ' delayed 3. Each return value lies back toward the middle from its threshold: over
        ' voltage trips at 115 and returns at 113, under voltage trips at 82 and returns at 84,
        ' over frequency 110 and 104, under frequency 90 and 96.
        InitConfig(AddNum + 6) = 1
        InitConfig(AddNum + 7) = 115
        InitConfig(AddNum + 8) = 113
        InitConfig(AddNum + 9) = 3
        InitConfig(AddNum + 10) = 1
        InitConfig(AddNum + 11) = 82
        InitConfig(AddNum + 12) = 84
        InitConfig(AddNum + 13) = 3
        InitConfig(AddNum + 14) = 1
        InitConfig(AddNum + 15) = 110
        InitConfig(AddNum + 16) = 104
        InitConfig(AddNum + 17) = 3
        InitConfig(AddNum + 18) = 1
        InitConfig(AddNum + 19) = 90
        InitConfig(AddNum + 20) = 96
        InitConfig(AddNum + 21) = 3

        InitConfig(AddNum + 22) = 0
        InitConfig(AddNum + 23) = 0
        InitConfig(AddNum + 24) = 0
        InitConfig(AddNum + 25) = 0
        InitConfig(AddNum + 26) = 0
        InitConfig(AddNum + 27) = 0

        ' The CONFIG_PY1 block starts with the same defaults as the block at 0, slot for slot,
        ' matching its identical label layout.
        AddNum = CONFIG_PY1
        InitConfig(AddNum + 0) = 0
        InitConfig(AddNum + 1) = 400
        InitConfig(AddNum + 2) = 5000
        InitConfig(AddNum + 3) = 0
        InitConfig(AddNum + 4) = 100
        InitConfig(AddNum + 5) = 100


        InitConfig(AddNum + 6) = 1
        InitConfig(AddNum + 7) = 115
        InitConfig(AddNum + 8) = 113
        InitConfig(AddNum + 9) = 3
        InitConfig(AddNum + 10) = 1
        InitConfig(AddNum + 11) = 82
        InitConfig(AddNum + 12) = 84
        InitConfig(AddNum + 13) = 3
        InitConfig(AddNum + 14) = 1
        InitConfig(AddNum + 15) = 110
        InitConfig(AddNum + 16) = 104
        InitConfig(AddNum + 17) = 3
        InitConfig(AddNum + 18) = 1
        InitConfig(AddNum + 19) = 90
        InitConfig(AddNum + 20) = 96
        InitConfig(AddNum + 21) = 3

        InitConfig(AddNum + 22) = 0
        InitConfig(AddNum + 23) = 0
        InitConfig(AddNum + 24) = 0
        InitConfig(AddNum + 25) = 0
        InitConfig(AddNum + 26) = 0
        InitConfig(AddNum + 27) = 0

        AddNum = CONFIG_PY2
        ' Only slot 1, the slave ID, is nonzero, defaulting to 1; the stop bit at slot 4 defaults
        ' to 0.
        InitConfig(AddNum + 0) = 0
        InitConfig(AddNum + 1) = 1
        InitConfig(AddNum + 2) = 0
        InitConfig(AddNum + 3) = 0
        InitConfig(AddNum + 4) = 0
        InitConfig(AddNum + 5) = 0
        InitConfig(AddNum + 6) = 0
        InitConfig(AddNum + 7) = 0

        AddNum = CONFIG_PY3
        ' Tp defaults to 10; the other ten slots of this block are zero.
        InitConfig(AddNum + 0) = 10
        InitConfig(AddNum + 1) = 0
        InitConfig(AddNum + 2) = 0
        InitConfig(AddNum + 3) = 0
        InitConfig(AddNum + 4) = 0
        InitConfig(AddNum + 5) = 0
        InitConfig(AddNum + 6) = 0
        InitConfig(AddNum + 7) = 0
        InitConfig(AddNum + 8) = 0
        InitConfig(AddNum + 9) = 0
        InitConfig(AddNum + 10) = 0

        AddNum = CONFIG_PY4
        InitConfig(AddNum + 0) = 500     'Max. Speed Regulation Pulse Width
        InitConfig(AddNum + 1) = 500      'Speed Regulation Interval
        InitConfig(AddNum + 2) = 100      'Speed Regulation Pulse/Width Gain
        ' The positive and negative frequency differences are separate settings and default to
        ' different widths, 20 against 10.
        InitConfig(AddNum + 3) = 20     'Sync Positive Frequency Difference
        InitConfig(AddNum + 4) = 10      'Sync Negative Frequency Difference
        InitConfig(AddNum + 5) = 3       'Sync Voltage Difference
        InitConfig(AddNum + 6) = 50       'Sync Phase Difference
        InitConfig(AddNum + 7) = 15       'Leading Angle
        ' Close When No Power defaults to 2 and both no-power detection thresholds default to 30;
        ' INH, STATUS, sync adjustment mode and the inhibit-close option all default to 0.
        InitConfig(AddNum + 8) = 2      'Close When No Power
        InitConfig(AddNum + 9) = 30      'Bus No Power Detection Voltage Threshold
        InitConfig(AddNum + 10) = 30      'Genset No Power Detection Voltage Threshold
        InitConfig(AddNum + 11) = 0     'Function of INH
        InitConfig(AddNum + 12) = 0      'Function of STATUS
        InitConfig(AddNum + 13) = 0      'Sync Adjustment Mode
        InitConfig(AddNum + 14) = 0     'No speed regulation if Inhibit Close is active
        InitConfig(AddNum + 15) = 1      'Min. Speed Regulation Pulse Width
        InitConfig(AddNum + 16) = 100      'Switch Closing Time

    End Sub

    ''' <summary>
    ''' Assigns one code per alarm slot in ActionType, index for index with the 144 slots of
    ''' GetActionName. Slots 0 to 15 are not written and keep the element type's default; group 2
    ''' (slots 32 to 47), which AlarmName fills with the voltage and frequency limit alarms, gets 2,
    ''' and slots 16 to 31 and 48 to 143 get 5. The ReDim discards any codes set before.
    ''' </summary>
    Sub HGM_Action_Init()
        ReDim ActionType(143)

        Dim i As Integer

        ' Slots 16 to 31 are a reserved text group in both languages but still get code 5, unlike
        ' slots 0 to 15.
        For i = 16 To 31
            ActionType(i) = 5
        Next i

        For i = 32 To 47
            ActionType(i) = 2
        Next i

        For i = 48 To 63
            ActionType(i) = 5
        Next i

        ' One loop covers groups 4 to 8 (slots 64 to 143) because all five get the same code;
        ' giving one of those groups a different code means splitting this range.
        For i = 64 To 143
            ActionType(i) = 5
        Next i

    End Sub

End Module
