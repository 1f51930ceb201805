''' <summary>
''' Holds the fixed display text for the generator settings, status, alarm and calibration screens
''' as public module-level string arrays. Most arrays come in Chinese (_C) and English (_E) pairs
''' whose entries line up by index, so one stored numeric code picks the matching label in either
''' language. The position of an entry is its meaning, so reordering or inserting an entry shifts
''' every later label. The info_Text enum names the positions in info_Text_C and info_Text_E. Curve
''' and Points hold coordinate data, and the WTS and OPS arrays are sized here but start empty.
''' </summary>
Module ParaSet
    '主发电参数设置
    '总电压
    Public MainsType_C() As String = {"三相四线(3P4W)", "三相三线(3P3W)", "两相三线(2P3W)", "单相两线(1P2W)"}
    ''' <summary>
    ''' Each _C array and its _E partner hold the same choices in the same order. For example, index
    ''' 1 is three-phase three-wire in both lists, so adding an entry to only one list puts the two
    ''' languages out of step.
    ''' </summary>
    Public MainsType_E() As String = {"3 phase,4 wire(3P4W)", "3 phase,3 wire(3P3W)", "2 phase,3 wire(2P3W)", "Single phase,2 wire(1P2W)"}
    '报警列表
    Public AlarmType_C() As String = {"闭锁", "警告", "跳闸", "跳闸停机"}
    ''' <summary>
    ''' Severity labels in rising order, from Block (0) to Trip and Shutdown (3).
    ''' </summary>
    Public AlarmType_E() As String = {"Block", "Warn", "Trip", "Trip and Shutdown"}
    ''' <summary>
    ''' Action uses a different order from AlarmType: Warn is 0 here but 1 in AlarmType, and Block
    ''' is 3 here but 0 there, so an index from one list must not be looked up in the other.
    ''' </summary>
    Public Action_C() As String = {"警告", "跳闸停机", "跳闸", "闭锁", "指示"}
    Public Action_E() As String = {"Warn", "Trip Stop", "Trip", "Block", "Indication"}
    '直流5A CT1A  
    Public Transform_C() As String = {"1", "5"}
    ''' <summary>
    ''' The digits are the same in both languages: setting index 0 means a 1 A CT secondary and
    ''' index 1 means 5 A.
    ''' </summary>
    Public Transform_E() As String = {"1", "5"}
    '上电开机模式
    Public ShangDianModule_C() As String = {"半自动模式", "自动模式", "手动模式"}
    Public ShangDianModule_E() As String = {"Semi Auto Mode", "Auto Mode", "Manuel Mode"}
    '集中开机模式
    Public KaiJiModule_C() As String = {"线性开机", "循环开机", "值班时间开机"}
    Public KaiJiModule_E() As String = {"Linear Start", "Cycle Start", "Duty Time Start"}
    '语言 0中文 1英文
    Public Language_C() As String = {"简体中文", "英文"}
    Public Language_E() As String = {"Chinese", "English"}
    '通讯 0:2400 1:4800 2:9600 3:19200 4:38400
    Public Com_C() As String = {"2400", "4800", "9600", "19200", "38400"}
    '通讯2 停止位
    Public ComStopBit_C() As String = {"2", "1"}
    '过流延时类型 0 定时限延时 1 反时限延时
    Public DelayType_C() As String = {"定时限延时", "反时限延时"}
    Public DelayType_E() As String = {"Definite Time Delay", "Inverse Time Delay"}
    '输入配置
    Public Input_C() As String = {"00 不使用", "01 保留", "02 报警复位", "03 频率电压保护允许", "04 保留", "05 报警应答", "06 轴发合闸反馈", "07 主发运行反馈", "08 保留", "09 保留", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留", "16 保留", "17 保留", "18 保留", "19 保留", "20 保留"}
    ''' <summary>
    ''' Each entry starts with its own two-digit code, which equals its index, so "06 Shaft Close
    ''' Input" sits at index 6. The 21 entries cover codes 00 to 20, and the Reserved slots keep the
    ''' later codes in place.
    ''' </summary>
    Public Input_E() As String = {"00 Not Used", "01 Reserved", "02 Reset Alarm", "03 Freq. Volt. Alarm En.", "04 Reserved", "05 Alarm Ack.", "06 Shaft Close Input", "07 Main Generator Run", "08 Reserved", "09 Reserved", "10 Reserved", "11 Reserved", "12 Reserved", "13 Reserved", "14 Reserved", "15 Reserved", "16 Reserved", "17 Reserved", "18 Reserved", "19 Reserved", "20 Reserved"}

    ''' <summary>
    ''' Index 0 means the input acts when closed, and index 1 when open.
    ''' </summary>
    Public InputAv_C() As String = {"闭合有效", "断开有效"}
    Public InputAv_E() As String = {"Close Activate", "Open Activate"}
    ''' <summary>
    ''' Inputs have only two actions, warn (0) and trip (1), numbered independently of the Action
    ''' list.
    ''' </summary>
    Public InputAction_C() As String = {"警告", "跳闸"}
    Public InputAction_E() As String = {"Warnin", "Trip"}
    ''' <summary>
    ''' Four windows in which an input is checked, relative to the generator breaker: before closing
    ''' (0), after closing (1), always (2) and never (3).
    ''' </summary>
    Public InputRanage_C() As String = {"发电合闸前", "发电合闸后", "一直有效", "无效"}
    Public InputRanage_E() As String = {"Before Closed", "After Closed", "Always", "Never"}
    ''' <summary>
    ''' Index 0 is a normally open output and index 1 normally closed; the English labels are
    ''' shorter forms of the same two choices.
    ''' </summary>
    Public OutputAv_C() As String = {"常开输出", "常闭输出"}
    Public OutputAv_E() As String = {"Open", "Close"}
    ''' <summary>
    ''' Output function list with 34 entries, codes 000 to 033, each prefixed by its index. The line
    ''' continuations only split the literal and do not change any position.
    ''' </summary>
    Public Output_C() As String = {"000 不使用", "001 公共报警", "002 公共警告报警", "003 公共跳闸报警", "004 过压跳闸报警", "005 欠压跳闸报警", "006 缺相跳闸报警", "007 逆相序跳闸报警", "008 过频跳闸报警", "009 欠频跳闸报警", "010 过流跳闸报警", _
                                   "011 过流预报警", "012 过功率跳闸报警", "013 保留", "014 逆功率跳闸报警", "015 过压警告", "016 欠压警告报警", "017 允许带载输出", "018 输入口1有效", "019 过频警告报警", "020 欠频警告报警", "021 输入口2有效", "022 过流报警", _
                                   "023 差动保护警告", "024 过功率警告", "025 差动保护跳闸", "026 逆功率警告", "027 自定义输出", "028 模块正常输出", "029 无电输出", "030 无电+缺相输出", "031 启用备用机组", "032 轴发开关分闸", "033 合闸输出"}
    Public Output_E() As String = {"000 Not Used", "001 Common Alarm", "002 Common Warn Alarm", "003 Common Trip Alarm", "004 Over Voltage Trip", "005 Under Voltage Trip", "006 Loss of Phase Trip", "007 Phase Sequence Wrong", "008 Over Freq Trip", "009 Under Freq Trip", "010 Over Current Trip", _
                                   "011 Current Pre-alarm", "012 Over Power Trip", "013 Reserved", "014 Reverse Power Trip", "015 Over Voltage Warn", "016 Under Voltage Warn", "017 Allowable Load", "018 Input 1 Active", "019 Over Freq Warn", "020 Under Freq Warn", "021 Input 2 Active", "022 Over Current Warn", "023 Differential Warn", "024 Over Power Warn", _
                                      "025 Differential Trip", "026 Reverse Power Warn", "027 Custom Output", "028 Module Normal", "029 No Power Gen", "030 Gen Fault(V)", "031 Start Spare Gen.", "032 Shaft Switch Open", "033 Closing Output"}
    ''' <summary>
    ''' Index 0 closes the contact when the condition is inactive, and index 1 when it is active.
    ''' </summary>
    Public Av_C() As String = {"无效时闭合", "有效时闭合"}
    Public Av_E() As String = {"Invalid", "Valid"}
    ''' <summary>
    ''' 25 entries, codes 00 to 24, with warnings first (00 to 06) followed by trips and other
    ''' events. The order differs from Output_C, so an alarm code here is not an output function
    ''' code.
    ''' </summary>
    Public Output_Alarm_List_C() As String = {"00 过压警告报警", "01 欠压警告报警", "02 过频警告报警", "03 欠频警告报警", "04 过功率警告", "05 过流警告", "06 逆功率警告", "07 逆相序跳闸报警", "08 过压跳闸报警", "09 欠压跳闸报警", _
                                               "10 过频跳闸报警", "11 欠频跳闸报警", "12 过功率跳闸报警", "13 过流跳闸报警", "14 逆功率跳闸报警", "15 缺相跳闸报警", "16 过流预报警", "17 差动保护警告", "18 差动保护跳闸", "19 输入口1有效", "20 输入口2有效" _
                                               , "21 保留", "22 保留", "23 保留", "24 保留"}
    Public Output_Alarm_List_E() As String = {"00 Over Volt Warn", "01 Under Volt Warn", "02 Over Frequency Warn", "03 Under Frequency Warn", "04 Over Power Warn", "05 Over Current Warn", "06 Reverse Power Warn", "07 Phase Sequence Wrong", "08 Over Volt Trip", "09 Under Volt Trip",
                                               "10 Over Frequency Trip", "11 Under Frequency Trip", "12 Over Power Trip", "13 Over Current Trip", "14 Reverse Power Trip", "15 Loss Of Phase Trip", "16 Current Pre-alarm", "17 Differential Warn", "18 Differential Trip", "19 Input1 Active", "20 Input2 Active" _
                                               , "21 Reserved", "22 Reserved", "23 Reserved", "24 Reserved"}
    '设置界面显示
    Public info_Text_C() As String = {"通讯失败!", "读取数据失败!", "写入数据失败!", "文件类型错误!", "打开文件时出错!", "提示", "警告", "错误", "读取配置完成!", "模块配置写入完成!", "通讯故障", "已连接", "此次操作将会从模块中彻底删除所" & vbNewLine & "有的事件日志,你确信这样做吗?", "字符不存在,请选用其它字符!", "误差太大,不能写入!", _
                            " 警 告 报 警 ", " 停 机 报 警 ", " 跳 闸 报 警 ", "关于", "同样的设置已经存在输入口", "确认将配置写入模块?非专业人员请勿操作!", "清除记录失败", "清除记录成功", "读取配置数据错误", "初始化配置文件不存在,请与厂家联系!", "修改", "的默认配置后再重新起动!", "初始化错误", "保存", "文件保存成功!", _
                            "文件不存在", "缺少字库文件,请与厂家联系!", "保存记录成功", "没有要保存的内容", "此次操作将新建模块,你确信这样做吗?", "密码输入不一致!", "密码错误或无权操作!", "跳闸报警", "字库不正确,请与厂家联系!", "确定要取消?", "读记录成功", "读记录失败", "开停机事件", "停机报警", "跳闸停机报警", "网络检测失败!", _
                            " 分 闸 报 警 ", "输入显示内容,如：温度高警告", "输入站点信息,如：北城区2号机组.", "你确信要退出吗?", "输入传感器名称,如：温度传感器2", "已经打开此程序!", "打印完毕!", "打印发生错误!", "用户自定标签中存在以下新的字符,您可以通过USB连接后写入，或者您选择其它字符代替", "(自定义)", "闭锁报警", "请选择正确的模块型号", "通讯已连接是否读取配置", "配置与模块型号不匹配!"}
    ''' <summary>
    ''' Messages matched position for position with info_Text_C, including the vbNewLine breaks that
    ''' split long prompts over several lines.
    ''' </summary>
    Public info_Text_E() As String = {"The communication failure!", "Read data failure!", "The download data failure!", "Document type mistake!", "Open the document come amiss!", "Info", "Warn", "Error", "The data reads to complete!", "The data writes in to complete!", "COM Err", "COM OK", "This time operation will from delete all " & vbNewLine & "clearance logs thoroughly in the module, " & vbNewLine & "do you make sure to do like this?", "Character does not exist, please choose other characters!", "The error is too big so it can not write!", _
                            " WARN ", " SHUTDOWN ", " TRIP ", "About", "The options of the same hases already exist to input.", _
                             "You make sure config to write in the module? " & vbNewLine & "The not professional personnel pleases not the operation!", "Clear eventLog failure!", "Clear eventLog complete!", "Read config data failure!", "The config docunment doesn't exist,please contact the manufacturer!", "After Modify", "Default config restart!", "Initialize err", "Save", "Save complete!", _
                            "The document doesn't exist", "The GB document doesn't exist,please contact the manufacturer!", "Save eventLog complete", "Nothing to save!", "This operation will make new module,do you make sure to do like this?", "Two input anticoincidence!", "The password err or no power to operate!", "Trip Alarm", "The fonts err,please contact the manufacturer!", "Are you make sure to cancel?", "Read event log complete!", "Read event log failure!", "Start Stop", "Shutdowm Alarm", "Electrical trip alarm", "Network detect is failed!", _
                             " ELRCTRICAL TRIP NOT SHUTDOWN", "Input display string as:High Tempreture Warn.", "Input description as:North Urban Area Generator Set Two.", "Do you make sure to exit the software?", "Input config sensor name as:Tempreture2.", "A previous instance of this application is already opened!", "Print Success!", "Print Error!", "User defined labels of the following new characters, you can write " & vbNewLine & "through USB connection, or you choose another character instead of.", "(Custom)", "Block", "Please select the module model", "Communication has been connected." & vbNewLine & "Read the configuration or not?", "Configuration doesn't match module model!"}
    ''' <summary>
    ''' Names each position in info_Text_C and info_Text_E, numbered from 0 in declaration order: 60
    ''' members for 60 strings. For example, 已连接 is 11, so info_Text_E(info_Text.已连接) gives "COM
    ''' OK", and 未连接 is 10, which gives "通讯故障" or "COM Err". A new member needs a string at the same
    ''' position in both arrays.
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
        跳闸报警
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
        跳闸小报警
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
        请选择正确的控制器型号
        通讯已连接是否读取配置
        配置与模块型号不匹配
    End Enum
    '问询
    Structure Points
        ''' <summary>
        ''' Two 16-bit signed coordinates, each limited to -32768 through 32767.
        ''' </summary>
        Dim X As Short
        Dim Y As Short
    End Structure
    '曲线
    Structure Curve
        ''' <summary>
        ''' An array of Point, a different type from the Points structure above; it is Nothing until
        ''' it is created with a size.
        ''' </summary>
        Dim Points() As Point
    End Structure
    '实时曲线配置
    Public DisCurve As Curve
    '工作状态0063
    Public EngState_C() As String = {"待机", "起动输出", "起动等待", "带载稳定", "等待带载", "瞬态故障", "正常运行", "停机等待"}
    ''' <summary>
    ''' The work-state value is used as the index into EngState_C or EngState_E.
    ''' </summary>
    Public EngState_E() As String = {"Standby", "Crank", "Crank Wait", "Loading Stable", "Wait For Load", "Transient Fault", "Running Normal", "Wait For Stop", "Stop Idle", "ETS Hold", "Wait For Stop", "Stop Failure"}
    '遥控指令0064
    Public RemoteStartState_C() As String = {"无", "开机", "停机"}
    ''' <summary>
    ''' Remote command value 0 means none, 1 means start and 2 means stop.
    ''' </summary>
    Public RemoteStartState_E() As String = {"No", "Start", "Stop"}
    '工作状态0065
    Public PowerState_C() As String = {"正常", "异常"}
    ''' <summary>
    ''' 0 is normal and 1 is abnormal; the trailing space in "Normal " is part of the displayed
    ''' text.
    ''' </summary>
    Public PowerState_E() As String = {"Normal ", "Abnormal"}
    '机组当前状态0066
    '集中开机当前运行模块
    Public Start_Mode_State_C() As String = {"半自动模式", "自动模式", "手动模式"}
    ''' <summary>
    ''' The same three choices in the same order as ShangDianModule_C and ShangDianModule_E, so one
    ''' mode index reads the same in either pair.
    ''' </summary>
    Public Start_Mode_State_E() As String = {"Semi Auto Mode", "Auto Mode", "Manuel Mode"}
    Public Start_Stop_State_C() As String = {"开机延时", "开机等待延时", "停机延时"}
    Public Start_Stop_State_E() As String = {"Start Delay", "Start Wait", "Stop Delay"}
    ''' <summary>
    ''' Eight breaker steps: indices 0 to 3 run the closing sequence up to closed, and indices 4 to
    ''' 7 run the opening sequence up to opened.
    ''' </summary>
    Public ATSState_C() As String = {"等待合闸", "合闸延时", "等待合闸输入", "已合闸", "等待分闸", "分闸延时", "等待分闸输入", "已分闸"}
    Public ATSState_E() As String = {"Wait For Close", "Closing", "Wait For Closed", "Closed", "Wait For Opened", "Opening", "Wait For Opened", "Opened"}
    '开关输出
    Public Key_Output_C() As String = {"0 不使用", "1 起动按键", "2 停机按键", "3 复位按键", "4 消音按键", "5 机旁模式按键", "6 遥控模式按键"}
    ''' <summary>
    ''' Seven key functions, codes 0 to 6, each prefixed to its label.
    ''' </summary>
    Public Key_Output_E() As String = {"0 No Used", "1 Start Key", "2 Stop Key", "3 Closed Key", "4 Silencer Key", "5 Locale Mode Key", "6 Remote Mode Key"}
    ''' <summary>
    ''' An upper bound of 3 gives four slots, 0 to 3, each Nothing until assigned.
    ''' </summary>
    Public WTS_C(3) As String
    Public WTS_E(3) As String
    ''' <summary>
    ''' An upper bound of 7 gives eight slots, 0 to 7, each Nothing until assigned.
    ''' </summary>
    Public OPS_C(7) As String
    Public OPS_E(7) As String
    '自定义指示灯
    Public LED_C() As String = {"红灯", "绿灯", "黄灯"}
    ''' <summary>
    ''' Custom LED colour index: 0 red, 1 green, 2 yellow.
    ''' </summary>
    Public LED_E() As String = {"Red LED", "Green LED", "Yellow LED"}
    '总线CAN
    Public SPN_C() As String = {"1", "2", "3", "4"}
    ''' <summary>
    ''' Bus rates by index, in the order 250, 500, 125 and 50 kbps, which is not sorted, so index 2
    ''' means 125 kbps. The text needs no translation, so there is a single list.
    ''' </summary>
    Public MSC() As String = {"250kbps", "500kbps", "125kbps", "50kbps"}
    ''' <summary>
    ''' Block is 2 and Trip is 3 here, unlike in AlarmType, where Block is 0.
    ''' </summary>
    Public MSC_ERR_C() As String = {"无动作", "警告", "闭锁", "跳闸"}
    Public MSC_ERR_E() As String = {"None", "Warn", "Block", "Trip"}
    Public GOV_C() As String = {"内部继电器", "内部模拟量"}
    Public GOV_E() As String = {"Internal Relays", "Internal Analogue"}
    ''' <summary>
    ''' Index 0 turns the adjustment off; 1 adjusts to rated frequency and 2 to the center point.
    ''' </summary>
    Public GOV_ADJ_C() As String = {"不使用", "调整额定频率", "调整中心点"}
    Public GOV_ADJ_E() As String = {"No Used", "Adjust to Rated Frequency", "Adjust to Center Point"}
    ''' <summary>
    ''' Unlike GOV_C, this list starts with a not-used entry, so internal relays is index 1 here but
    ''' index 0 in GOV_C.
    ''' </summary>
    Public AVR_C() As String = {"不使用", "内部继电器", "内部模拟量"}
    Public AVR_E() As String = {"No Used", "Internal Relays", "Internal Analogue"}
    Public AVR_ADJ_C() As String = {"不使用", "调整额定电压", "调整中心点"}
    Public AVR_ADJ_E() As String = {"No Used", "Adjust to Rated Voltage", "Adjust to Center Point"}
    '//----------------------------------------------------------
    '参数校准第一界面
    '//----------------------------------------------------------
    Public CFJZ_C() As String = {"总有功功率", "总无功功率", "总视在功率", "基波无功功率", "总有功功率", "总有功功率"}
    ''' <summary>
    ''' Labels are reached by position. Indices 0, 4 and 5 all read Active Power, so a text search
    ''' such as Array.IndexOf returns 0 for all three.
    ''' </summary>
    Public CFJZ_E() As String = {"Active Power", "Reactive Power", "Apparent Power", "Fundamental kvar", "Active Power", "Active Power"}
    '参数校准第二界面
    Public CF3_E() As String = {"CF3", "ZX_LP_SEL"}
    Public CF4_E() As String = {"CF4", "EVENT", "DREADY"}
    ''' <summary>
    ''' Five current choices, from 0.5 A at index 0 to 7 A at index 4.
    ''' </summary>
    Public CurrentSelect_E() As String = {"0.5A", "1A", "3A", "5A", "7A"}

    ''' <summary>
    ''' 22 read-back labels. ReadJZ_C at the same index gives the Chinese label, and the last two
    ''' entries are the accumulated time and the required time.
    ''' </summary>
    Public ReadJZ_E() As String = {"PGA_gain", "AIRMS", "BIRMS", "CIRMS", "NIRMS", "AVRMS", "BVRMS", "CVRMS", _
                                      "AIFRMS", "BIFRMS", "CIFRMS", "AVFRMS", "BVFRMS", "CVFRMS", _
                                     "AWATTHR", "BWATTHR", "CWATTHR", "AVARHR", "BVARHR", "CVARHR", "Time(s)", "Time Required"}
    Public ReadJZ_C() As String = {"PGA_gain", "A相电流增益", "B相电流增益", "C相电流增益", "零线电流增益", "A相电压增益", "B相电压增益", "C相电压增益", _
                                      "A相基于滤波器的电流有效值", "B相基于滤波器的电流有效值", "C相基于滤波器的电流有效值", "A相基于滤波器的电压有效值", "B相基于滤波器的电压有效值", "C相基于滤波器的电压有效值", _
                                       "A相累计总有功电能", "B相累计总有功电能", "C相累计总有功电能", "A相累计总无功电能", "B相累计总无功电能", "C相累计总无功电能", "累计时间", "所需时间"}
    ''' <summary>
    ''' 28 write labels. Index 0 is a flag, and every other entry matches WriteJZ_E name for name.
    ''' </summary>
    Public WriteJZ_C() As String = {"校准标志", "PGA_GAIN", "AIGAIN", "BIGAIN", "CIGAIN", "NIGAIN", "AIRMSOS", "BIRMSOS", "CIRMSOS", "NIRMSOS", "AVGAIN", "BVGAIN", _
                                      "CVGAIN", "AVRMSOS", "BVRMSOS", "CVRMSOS", "APHCALO", "BPHCALO", _
                                      "CPHCALO", "APGAIN", "BPGAIN", "CPGAIN", "AWATTOS", "BWATTOS", _
                                      "CWATTOS", "AVAROS", "BVAROS", "CVAROS"}
    Public WriteJZ_E() As String = {"Marker Bit", "PGA_GAIN", "AIGAIN", "BIGAIN", "CIGAIN", "NIGAIN", "AIRMSOS", "BIRMSOS", "CIRMSOS", "NIRMSOS", "AVGAIN", "BVGAIN", _
                                      "CVGAIN", "AVRMSOS", "BVRMSOS", "CVRMSOS", "APHCALO", "BPHCALO", _
                                      "CPHCALO", "APGAIN", "BPGAIN", "CPGAIN", "AWATTOS", "BWATTOS", _
                                      "CWATTOS", "AVAROS", "BVAROS", "CVAROS"}
    ''' <summary>
    ''' The value at index 2 is 4, not 3, so the index and the gain differ: index 0 gives 1, index 1
    ''' gives 2 and index 2 gives 4.
    ''' </summary>
    Public PGA_GAIN_C() As String = {"1", "2", "4"}
    ''' <summary>
    ''' Index 0 selects 50 Hz and index 1 selects 60 Hz.
    ''' </summary>
    Public JZ_Freq_C() As String = {"50Hz", "60Hz"}
End Module
