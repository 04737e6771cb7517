''' <summary>
''' Holds the fixed display text for a configuration tool as public arrays shared across the
''' program. Most option lists come as a pair, with the _C array in Chinese and the _E array in
''' English, of equal length and order, so one stored index picks the same option in either
''' language. The info_Text enum numbers the message strings, and its value is the index into
''' info_Text_C or info_Text_E. The module also declares point and curve structures and one shared
''' curve field, DisCurve. The pairs stay usable only while entries are added or removed at the same
''' position in both arrays.
''' </summary>
Module ParaSet

    ''' <summary>
    ''' Index 0 is three-phase three-wire in both languages. The order does not follow phase count,
    ''' so index 1 is single phase and index 2 is 3P4W.
    ''' </summary>
    Public MainsType_C() As String = {"三相三线(3P3W)", "单相(1P2W)", "三相四线(3P4W)", "两相三线(2P3W)"}
    Public MainsType_E() As String = {"3 phase,3 wire(3P3W)", "Single phase,2 wire(1P2W)", "3 phase,4 wire(3P4W)", "2 phase,3 wire(2P3W)"}

    ''' <summary>
    ''' Four severities, ordered Block, Warn, Trip, Trip and Shutdown.
    ''' </summary>
    Public AlarmType_C() As String = {"闭锁", "警告", "跳闸", "跳闸停机"}
    Public AlarmType_E() As String = {"Block", "Warn", "Trip", "Trip and Shutdown"}

    ''' <summary>
    ''' The five actions are in a different order from AlarmType: index 0 here is Warn, but index 0
    ''' in AlarmType is Block. An index from one list cannot be reused in the other.
    ''' </summary>
    Public Action_C() As String = {"警告", "跳闸停机", "跳闸", "闭锁", "指示"}
    Public Action_E() As String = {"Warn", "Trip Stop", "Trip", "Block", "Indication"}

    ''' <summary>
    ''' Index 0 is semi-auto mode. These texts and their order match Start_Mode_State further down.
    ''' </summary>
    Public ShangDianModule_C() As String = {"半自动模式", "自动模式", "手动模式"}
    Public ShangDianModule_E() As String = {"Semi Auto Mode", "Auto Mode", "Manuel Mode"}

    Public KaiJiModule_C() As String = {"线性开机", "循环开机", "值班时间开机"}
    Public KaiJiModule_E() As String = {"Linear Start", "Cycle Start", "Duty Time Start"}

    ''' <summary>
    ''' Index 2 stands for a language other than the two the module provides text for.
    ''' </summary>
    Public Language_C() As String = {"简体中文", "英文", "其他"}
    Public Language_E() As String = {"Chinese", "English", "Other"}

    ''' <summary>
    ''' Baud rates kept as text, with no English array because the digits read the same. They run in
    ''' ascending order, so index 2 is "9600".
    ''' </summary>
    Public Com_C() As String = {"2400", "4800", "9600", "19200", "38400"}

    ''' <summary>
    ''' The index is not the stop-bit count: index 0 shows "2" and index 1 shows "1".
    ''' </summary>
    Public ComStopBit_C() As String = {"2", "1"}

    Public DelayType_C() As String = {"定时限延时", "反时限延时"}
    Public DelayType_E() As String = {"Unchange", "Multiply"}


    ''' <summary>
    ''' Dead-line closing choices: index 0 closes when the bus side has no power, 1 when the genset
    ''' side has none, and 2 when either side has none.
    ''' </summary>
    Public NoVoltage_C() As String = {"母排侧无电直接合闸", "发电侧无电直接合闸", "一侧有电，任意一侧无电直接合闸"}
    Public NoVoltage_E() As String = {"Direct Close if Bus No Power", "Direct Close if Genset No Power", "Direct Close if Either Bus or Genset No Power"}

    Public INH_C() As String = {"禁止合闸", "同步开始"}
    Public INH_E() As String = {"Inhibit Close", "Sync Start"}

    Public STATUS_C() As String = {"合闸状态输出", "预合闸输出"}
    Public STATUS_E() As String = {"Close Status Output", "PreClose Output"}

    Public ParameterSource_C() As String = {"原电位器调速方式", "新的调速方式"}
    Public ParameterSource_E() As String = {"Original Potentiometer Speed Control Method", "New Speed Control Method"}

    ''' <summary>
    ''' 51 entries. Each one starts with its own two-digit index, so the text at index 19 begins
    ''' "19". Indices 34 to 50 are reserved, so a new function takes a reserved slot in both arrays
    ''' and keeps every existing number in place.
    ''' </summary>
    Public Input_C() As String = {"00 未使用", "01 用户自定义", "02 升速输入", "03 降速输入", "04 升压输入", _
                                "05 降压输入", "06 重载询问1", "07 重载反馈1", "08 重载询问2", "09 重载反馈2", _
                                "10 重载询问3", "11 重载反馈3", "12 机组故障输入", "13 报警禁止", "14 报警静音", _
                                "15 报警复位", "16 报警应答", "17 灯测试", "18 轻载有效", "19 固定功率模式输入", _
                                "20 循环开机模式输入", "21 线性开机模式输入", "22 值班时间开机模式输入", "23 自动模式输入", "24 半自动模式输入", _
                                "25 远程合闸控制", "26 远程分闸控制", "27 远程开机控制", "28 远程停机控制", "29 安全模式输入", _
                                "30 备车完毕", "31 遥控模式输入", "32 分闸输入", "33 外部调整使能", "34 保留", _
                                "35 保留", "36 保留", "37 保留", "38 保留", "39 保留", _
                                "40 保留", "41 保留", "42 保留", "43 保留", "44 保留", _
                                "45 保留", "46 保留", "47 保留", "48 保留", "49 保留", _
                                "50 保留"}

    ''' <summary>
    ''' Mirrors Input_C entry for entry and must keep the same 51-element count and prefixes.
    ''' </summary>
    Public Input_E() As String = {"00 Not Used", "01 User Configured", "02 Speed Raise Input", "03 Speed Drop Input", "04 Volt Raise Input", _
                                "05 Volt Drop Input", "06 HC 1 Inquirer", "07 HC 1 Feedback", "08 HC 2 Inquirer", "09 HC 2 Feedback", _
                                "10 HC 3 Inquirer", "11 HC 3 Feedback", "12 Gens Fault", "13 Alarm Inhibit", "14 Alarm Mute", _
                                "15 Alarm Reset", "16 Alarm Ack", "17 Lamp Test", "18 Light Load Input", "19 Constant power IN", _
                                "20 Cycle Start", "21 Linear Start", "22 Duty Time Start", "23 Auto Mode Input", "24 Semi Auto Mode ", _
                                "25 Remote Closing", "26 Remote Opening", "27 Remote Start", "28 Remote Stop", "29 Safe Mode", _
                                "30 Ready Ok", "31 Remote Mode Input", "32 Opened Input", "33 Extern Adjust Enable", "34 Reserved", _
                                "35 Reserved", "36 Reserved", "37 Reserved", "38 Reserved", "39 Reserved", _
                                "40 Reserved", "41 Reserved", "42 Reserved", "43 Reserved", "44 Reserved", _
                                "45 Reserved", "46 Reserved", "47 Reserved", "48 Reserved", "49 Reserved", _
                                "50 Reserved"}

    ''' <summary>
    ''' Index 0 means the input is active when closed, and 1 means it is active when open.
    ''' </summary>
    Public InputAv_C() As String = {"闭合有效", "断开有效"}
    Public InputAv_E() As String = {"Close Activate", "Open Activate"}

    ''' <summary>
    ''' When an input is acted on: before the breaker closes, after it closes, always, or never.
    ''' </summary>
    Public InputRanage_C() As String = {"发电合闸前", "发电合闸后", "一直有效", "无效"}
    Public InputRanage_E() As String = {"Before Closed", "After Closed", "Always", "Never"}

    Public OutputAv_C() As String = {"常开输出", "常闭输出"}
    Public OutputAv_E() As String = {"Open", "Close"}

    ''' <summary>
    ''' 101 entries with three-digit prefixes equal to their index. Entries 016 to 021 report input
    ''' ports 1 to 6, and 022 to 025 and 076 to 100 are reserved.
    ''' </summary>
    Public Output_C() As String = {"000 未使用", "001 升速输出", "002 降速输出", "003 升压输出", "004 降压输出", _
                                "005 合闸输出", "006 分闸输出", "007 发电正常输出", "008 公共报警", "009 公共警告报警", _
                                "010 公共跳闸报警", "011 公共跳闸停机报警", "012 起动输出", "013 停机输出", "014 电源电压过高", _
                                "015 电源电压过低", "016 输入口1有效", "017 输入口2有效", "018 输入口3有效", "019 输入口4有效", _
                                "020 输入口5有效", "021 输入口6有效", "022 保留", "023 保留", "024 保留", _
                                "025 保留", "026 发电过频1报警", "027 发电过频2报警", "028 发电过频3报警", "029 发电过压1报警", _
                                "030 发电过压2报警", "031 发电欠频1报警", "032 发电欠频2报警", "033 发电欠频3报警", "034 发电欠压1报警", _
                                "035 发电欠压2报警", "036 发电欠压3报警", "037 发电缺相", "038 发电逆相序报警", "039 母排过频报警1", _
                                "040 母排过频报警2", "041 母排过频报警3", "042 母排欠频报警1", "043 母排欠频报警2", "044 母排欠频报警3", _
                                "045 母排过压报警1", "046 母排过压报警2", "047 母排过压报警3", "048 母排欠压报警1", "049 母排欠压报警2", _
                                "050 母排欠压报警3", "051 过功率1报警", "052 过功率2报警", "053 逆功率1报警", "054 逆功率2报警", _
                                "055 过流1报警", "056 过流2报警", "057 过流3报警", "058 过流4报警", "059 同步失败输出", _
                                "060 合闸失败输出", "061 分闸失败输出", "062 发电带载指示", "063 重载1应答", "064 重载2应答", _
                                "065 重载3应答", "066 机组起动失败输出", "067 手动模式输出", "068 半自动模式输出", "069 自动模式输出", _
                                "070 轻载有效输出", "071 非重要负载1脱扣输出", "072 非重要负载2脱扣输出", "073 非重要负载3脱扣输出", "074 发动机故障", _
                                "075 机组起动成功输出", "076 保留", "077 保留", "078 保留", "079 保留", _
                                "080 保留", "081 保留", "082 保留", "083 保留", "084 保留", _
                                "085 保留", "086 保留", "087 保留", "088 保留", "089 保留", _
                                "090 保留", "091 保留", "092 保留", "093 保留", "094 保留", _
                                "095 保留", "096 保留", "097 保留", "098 保留", "099 保留", "100 保留"}

    ''' <summary>
    ''' English mirror of Output_C with the same 101 indices and prefixes.
    ''' </summary>
    Public Output_E() As String = {"000 Not Used", "001 Speed Raise Output", "002 Speed Drop Output", "003 Volt Raise Output", "004 Volt Drop Output", _
                                "005 Close Gen Output", "006 Open Gen Output", "007 Generator OK", "008 Common Alarm", "009 Common Warning", _
                                "010 Common Trip", "011 Common Trip and Stop", "012 Engine Start", "013 Engine Stop", "014 Power Supply High", _
                                "015 Power Supply Low", "016 Input 1 Active", "017 Input 2 Active", "018 Input 3 Active", "019 Input 4 Active", _
                                "020 Input 5 Active", "021 Input 6 Active", "022 Reserved", "023 Reserved", "024 Reserved", _
                                "025 Reserved", "026 Gen Over Freq 1", "027 Gen Over Freq 2", "028 Gen Over Freq 3", "029 Gen Over Volt 1", _
                                "030 Gen Over Volt 2", "031 Gen Under Freq 1", "032 Gen Under Freq 2", "033 Gen Under Freq 3", "034 Gen Under Volt 1", _
                                "035 Gen Under Volt 2", "036 Gen Under Volt 3", "037 Gen Loss Of Phase", "038 Gen PhaseSeq Wrong", "039 Bus Over Freq 1", _
                                "040 Bus Over Freq 2", "041 Bus Over Freq 3", "042 Bus Under Freq 1", "043 Bus Under Freq 2", "044 Bus Under Freq 3", _
                                "045 Bus Over Volt 1", "046 Bus Over Volt 2", "047 Bus Over Volt 3", "048 Bus Under Volt 1", "049 Bus Under Volt 2", _
                                "050 Bus Under Volt 3", "051 Over Power 1", "052 Over Power 2", "053 Reverse Power 1", "054 Reverse Power 2", _
                                "055 Over Current 1", "056 Over Current 2", "057 Over Current 3", "058 Over Current 4", "059 Fail to Sync", _
                                "060 Fail to Close", "061 Fail to Open", "062 Generator Load", "063 HC1 ACK Output", "064 HC2 ACK Output", _
                                "065 HC3 ACK Output", "066 Failure To Start", "067 Manual Mode", "068 Semi Mode", "069 Auto Mode", _
                                "070 Light Load", "071 Not Important 1 Trip", "072 Not Important 2 Trip", "073 Not Important 3 Trip", "074 Engine Fault", _
                                "075 GENS Start Success", "076 Reserved", "077 Reserved", "078 Reserved", "079 Reserved", _
                                "080 Reserved", "081 Reserved", "082 Reserved", "083 Reserved", "084 Reserved", _
                                "085 Reserved", "086 Reserved", "087 Reserved", "088 Reserved", "089 Reserved", _
                                "090 Reserved", "091 Reserved", "092 Reserved", "093 Reserved", "094 Reserved", _
                                "095 Reserved", "096 Reserved", "097 Reserved", "098 Reserved", "099 Reserved", "100 Reserved"}

    ''' <summary>
    ''' Two states for a contact: closed when inactive (0) or closed when active (1).
    ''' </summary>
    Public Av_C() As String = {"无效时闭合", "有效时闭合"}
    Public Av_E() As String = {"Invalid", "Valid"}

    ''' <summary>
    ''' The members have no explicit values, so VB numbers them 0, 1, 2… in declaration order, from
    ''' 0 to 57. A member's value is the index of its text, so 提示 = 5 selects info_Text_C(5) "提示" or
    ''' info_Text_E(5) "Info". Inserting a member moves every later value, so its string must go in
    ''' at the same position in both arrays.
    ''' </summary>
    Public Enum info_Text
        通讯失败
        读取数据失败
        写入数据失败
        文件类型错误
        打开文件时出错
        提示
        警告
        错误
        读取配置完成
        模块配置写入完成
        未连接
        已连接
        清除记录提示
        字符不存在_请选用其它字符
        误差太大_不能写入
        警告报警
        停机报警
        跳闸停机
        关于
        同样的设置已经存在输入口
        确认将配置写入模块_非专业人员请勿操作
        清除记录失败
        清除记录成功
        读取配置数据错误
        初始化配置文件不存在_请与厂家联系
        修改
        的默认配置后再重新起动
        初始化错误
        保存
        文件保存成功
        文件不存在
        缺少字库文件_请与厂家联系
        保存记录成功
        没有要保存的内容
        新建
        密码输入不一致
        密码错误或无权操作
        跳闸报警
        字库不正确_请与厂家联系
        确定要取消
        读记录成功
        读记录失败
        开停机事件
        停机报警事件
        跳闸停机报警
        网络检测失败
        分闸报警
        输入显示内容
        输入站点信息
        退出
        输入传感器名称
        是否打开此应用程序
        打印完毕
        打印发生错误
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        自定义
        闭锁报警
        确定要读取配置吗
    End Enum


    ''' <summary>
    ''' 58 strings in enum order. The wording need not repeat the member name: 未连接 (10) shows 通讯故障.
    ''' Entry 12 joins two pieces with vbNewLine but is one element.
    ''' </summary>
    Public info_Text_C() As String = {"通讯失败!", "读取数据失败!", "写入数据失败!", "文件类型错误!", "打开文件时出错!", "提示", _
                                      "警告", "错误", "读取配置完成!", "模块配置写入完成!", "通讯故障", "已连接", _
                                      "此次操作将会从模块中彻底删除所" & vbNewLine & "有的事件日志,你确信这样做吗?", _
                                      "字符不存在,请选用其它字符!", "误差太大,不能写入!", " 警 告 报 警 ", " 停 机 报 警 ", " 跳 闸 停 机 ", "关于", _
                                      "同样的设置已经存在输入口", "确认将配置写入模块?非专业人员请勿操作!", "清除记录失败", "清除记录成功", _
                                      "读取配置数据错误", "初始化配置文件不存在,请与厂家联系!", "修改", "的默认配置后再重新起动!", _
                                      "初始化错误", "保存", "文件保存成功!", "文件不存在", "缺少字库文件,请与厂家联系!", _
                                      "保存记录成功", "没有要保存的内容", "此次操作将新建模块,你确信这样做吗?", "密码输入不一致!", "密码错误或无权操作!", _
                                      "跳闸报警", "字库不正确,请与厂家联系!", "确定要取消?", "读记录成功", "读记录失败", _
                                      "开停机事件", "停机报警", "跳闸停机报警", "网络检测失败!", " 分 闸 报 警 ", _
                                      "输入显示内容,如：温度高警告", "输入站点信息,如：北城区2号机组.", "你确信要退出吗?", "输入传感器名称,如：温度传感器2", "已经打开此程序!", _
                                      "打印完毕!", "打印发生错误!", "用户自定标签中存在以下新的字符,您可以通过USB连接后写入，或者您选择其它字符代替", "(自定义)", "闭锁报警", _
                                      "确定要读取配置吗?"}

    ''' <summary>
    ''' Same 58 positions as info_Text_C, so 10 is "COM Err" and 11 is "COM OK". Strings joined with
    ''' &amp; count as a single element, which keeps the indices in step.
    ''' </summary>
    Public info_Text_E() As String = {"The communication failure!", "Read data failure!", "The download data failure!", "Document type mistake!", "Open the document come amiss!", "Info", _
                                      "Warn", "Error", "The data reads to complete!", "The data writes in to complete!", "COM Err", "COM OK", _
                                      "This time operation will from delete all " & vbNewLine & "clearance logs thoroughly in the module, " & vbNewLine & "do you make sure to do like this?", _
                                      "Character does not exist, please choose other characters!", "The error is too big so it can not write!", " WARNING ", " SHUTDOWN ", " ELRCTRICAL TRIP ", "About", _
                                      "The options of the same hases already exist to input.", "You make sure config to write in the module? " & vbNewLine & "The not professional personnel pleases not the operation!", "Clear eventLog failure!", "Clear eventLog complete!", _
                                      "Read config data failure!", "The config docunment doesn't exist,please contact the manufacturer!", "After Modify", "Default config restart!", _
                                      "Initialize err", "Save", "Save complete!", "The document doesn't exist", "The GB document doesn't exist,please contact the manufacturer!", _
                                      "Save eventLog complete", "Nothing to save!", "This operation will make new module,do you make sure to do like this?", "Two input anticoincidence!", "The password err or no power to operate!", _
                                      "Trip Alarm", "The fonts err,please contact the manufacturer!", "Are you make sure to cancel?", "Read event log complete!", "Read event log failure!", _
                                      "Start Stop", "Shutdowm Alarm", "Electrical trip alarm", "Network detect is failed!", " ELRCTRICAL TRIP NOT SHUTDOWN", _
                                      "Input display string as:High Tempreture Warn.", "Input description as:North Urban Area Generator Set Two.", "Do you make sure to exit the software?", "Input config sensor name as:Tempreture2.", "A previous instance of this application is already opened!", _
                                      "Print Success!", "Print Error!", "User defined labels of the following new characters, you can write " & vbNewLine & "through USB connection, or you choose another character instead of.", "(Custom)", "Block", _
                                      "You make sure read the configuration?"}


    ''' <summary>
    ''' A coordinate pair using Int16 fields, so each value stays within -32768 to 32767.
    ''' </summary>
    Public Structure Points
        Public X As Int16
        Public Y As Int16
    End Structure

    Public Structure Curve
        ''' <summary>
        ''' Despite the field name, this array holds System.Drawing.Point values with Integer
        ''' coordinates, not the Points structure above.
        ''' </summary>
        Public Points() As System.Drawing.Point
    End Structure

    ''' <summary>
    ''' Shared by every user of the module. Its Points array is Nothing until some code assigns it,
    ''' so readers need that assignment done first.
    ''' </summary>
    Public DisCurve As Curve


    ''' <summary>
    ''' Twelve engine states. Indices 7 and 10 carry the same text, so searching the array by text
    ''' with IndexOf returns 7.
    ''' </summary>
    Public EngState_C() As String = {"待机", "起动输出", "起动等待", "带载稳定", "等待带载", "瞬态故障", "正常运行", "停机等待", "停机怠速", "得电停机保持", "停机等待", "停机失败"}
    Public EngState_E() As String = {"Standby", "Crank", "Crank Wait", "Loading Stable", "Wait For Load", "Transient Fault", "Running Normal", "Wait For Stop", "Stop Idle", "ETS Hold", "Wait For Stop", "Stop Failure"}
    Public RemoteStartState_C() As String = {"无", "开机", "停机"}
    Public RemoteStartState_E() As String = {"No", "Start", "Stop"}
    ''' <summary>
    ''' The English "Normal " keeps a trailing space, which matters when the text is compared.
    ''' </summary>
    Public PowerState_C() As String = {"正常", "异常"}
    Public PowerState_E() As String = {"Normal ", "Abnormal"}
    Public Start_Mode_State_C() As String = {"半自动模式", "自动模式", "手动模式"}
    Public Start_Mode_State_E() As String = {"Semi Auto Mode", "Auto Mode", "Manuel Mode"}
    Public Start_Stop_State_C() As String = {"开机延时", "开机等待延时", "停机延时"}
    Public Start_Stop_State_E() As String = {"Start Delay", "Start Wait", "Stop Delay"}
    ''' <summary>
    ''' Indices 0 to 3 are the closing steps and 4 to 7 the matching opening steps (wait, delay,
    ''' wait for input, done), so adding 4 to a closing step gives its opening counterpart.
    ''' </summary>
    Public ATSState_C() As String = {"等待合闸", "合闸延时", "等待合闸输入", "已合闸", "等待分闸", "分闸延时", "等待分闸输入", "已分闸"}
    Public ATSState_E() As String = {"Wait For Close", "Closing", "Wait For Closed", "Closed", "Wait For Open", "Opening", "Wait For Opened", "Opened"}
    ''' <summary>
    ''' Seven entries, each starting with its index digit, from 0 "not used" to 6.
    ''' </summary>
    Public Key_Output_C() As String = {"0 不使用", "1 起动按键", "2 停机按键", "3 复位按键", "4 消音按键", "5 机旁模式按键", "6 遥控模式按键"}
    Public Key_Output_E() As String = {"0 No Used", "1 Start Key", "2 Stop Key", "3 Reset Key", "4 Silencer Key", "5 Locale Mode Key", "6 Remote Mode Key"}

    ''' <summary>
    ''' VB gives the upper bound here, so WTS_C(3) has four elements (0 to 3). Each one is Nothing
    ''' until code fills it.
    ''' </summary>
    Public WTS_C(3) As String
    Public WTS_E(3) As String
    ''' <summary>
    ''' Upper bound 7 gives eight elements, indices 0 to 7, empty until filled.
    ''' </summary>
    Public OPS_C(7) As String
    Public OPS_E(7) As String
    Public LED_C() As String = {"红灯", "绿灯", "黄灯"}
    Public LED_E() As String = {"Red LED", "Green LED", "Yellow LED"}

    ''' <summary>
    ''' The digits 1 to 4 sit at indices 0 to 3, so the shown number is the index plus 1.
    ''' </summary>
    Public SPN_C() As String = {"1", "2", "3", "4"}
    ''' <summary>
    ''' One array serves both languages because the rate texts need no translation.
    ''' </summary>
    Public MSC() As String = {"125kbps", "250kbps", "375kbps"}
    ''' <summary>
    ''' Index 0 here means no action, unlike AlarmType, where index 0 is Block.
    ''' </summary>
    Public MSC_ERR_C() As String = {"无动作", "警告", "闭锁", "跳闸"}
    Public MSC_ERR_E() As String = {"None", "Warn", "Block", "Trip"}
    ''' <summary>
    ''' Two entries with no "not used" option, so internal relays is index 0.
    ''' </summary>
    Public GOV_C() As String = {"内部继电器", "内部模拟量"}
    Public GOV_E() As String = {"Internal Relays", "Internal Analogue"}
    Public GOV_ADJ_C() As String = {"不使用", "调整额定频率", "调整中心点"}
    Public GOV_ADJ_E() As String = {"No Used", "Adjust to Rated Frequency", "Adjust to Center Point"}
    ''' <summary>
    ''' "No Used" takes index 0, so internal relays is index 1 here but index 0 in GOV. The two
    ''' lists cannot share an index.
    ''' </summary>
    Public AVR_C() As String = {"不使用", "内部继电器", "内部模拟量"}
    Public AVR_E() As String = {"No Used", "Internal Relays", "Internal Analogue"}
    ''' <summary>
    ''' Same layout as GOV_ADJ, with index 0 not used and index 2 adjusting to the center point.
    ''' </summary>
    Public AVR_ADJ_C() As String = {"不使用", "调整额定电压", "调整中心点"}
    Public AVR_ADJ_E() As String = {"No Used", "Adjust to Rated Voltage", "Adjust to Center Point"}
End Module
