''' <summary>
''' Builds the lookup tables the rest of the program reads from Define: names for 144 event slots,
''' names and default values for 112 parameter slots, and an action type for each event slot.
''' AlarmName and Fun_Name_init choose between Chinese and English text by Define.InitValue(1); for
''' any value other than 0 or 1 they write no text, so the arrays they just reallocated keep only
''' Nothing entries. GetActionName and ActionType share one index layout of nine 16-slot groups
''' (0–143), and GetName and InitConfig share another of parameter blocks starting at 0, 22, 38, 72,
''' 83 and 95 (0–111). Each Sub reallocates its array without Preserve, so calling one again
''' discards anything written there since. Define.InitValue must be set before the two naming Subs
''' run.
''' </summary>
Module Initial_Value

    Public Sub AlarmName()
        Dim a As Integer = 0

        ' The upper bound 143 gives 144 slots, nine groups of 16, which HGM_Action_Init mirrors
        ' with its own array of the same size.
        ReDim Define.GetActionName(143)

        ' Value 0 selects the Chinese branch: group 0 is written literally and groups 1–8 are
        ' filled from enum member names.
        If Define.InitValue(1) = 0 Then
            '公共报警
            Define.GetActionName(a + 0) = "公共报警"
            Define.GetActionName(a + 1) = "公共警告报警"
            Define.GetActionName(a + 2) = "公共跳闸报警"
            ' Slots 3–15 of the common group carry no event in either language.
            Define.GetActionName(a + 3) = "Reserved"
            Define.GetActionName(a + 4) = "Reserved"
            Define.GetActionName(a + 5) = "Reserved"
            Define.GetActionName(a + 6) = "Reserved"
            Define.GetActionName(a + 7) = "Reserved"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Reserved"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            ' Each pass fills the same offset in eight groups at once. For example, i = 5 writes
            ' slots 21, 37, 53 … 133 from value 5 of JianKong1 through JianKong8.
            Dim i As Integer
            For i = 0 To 15
                ' [Enum].GetName returns Nothing when the enum has no member with that numeric
                ' value, so any JianKong enum with fewer than 16 members or with gaps leaves
                ' Nothing in the matching slots.
                Define.GetActionName(16 + i) = [Enum].GetName(GetType(JianKong1), i)
                Define.GetActionName(32 + i) = [Enum].GetName(GetType(JianKong2), i)
                Define.GetActionName(48 + i) = [Enum].GetName(GetType(JianKong3), i)
                Define.GetActionName(64 + i) = [Enum].GetName(GetType(JianKong4), i)
                Define.GetActionName(80 + i) = [Enum].GetName(GetType(JianKong5), i)
                Define.GetActionName(96 + i) = [Enum].GetName(GetType(JianKong6), i)
                Define.GetActionName(112 + i) = [Enum].GetName(GetType(JianKong7), i)
                Define.GetActionName(128 + i) = [Enum].GetName(GetType(JianKong8), i)
            Next

        ElseIf Define.InitValue(1) = 1 Then
            '公共报警
            Define.GetActionName(a + 0) = "Common Alarm"
            Define.GetActionName(a + 1) = "Common Warn"
            Define.GetActionName(a + 2) = "Common Trip"
            Define.GetActionName(a + 3) = "Reserved"
            Define.GetActionName(a + 4) = "Reserved"
            Define.GetActionName(a + 5) = "Reserved"
            Define.GetActionName(a + 6) = "Reserved"
            Define.GetActionName(a + 7) = "Reserved"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Reserved"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            ' From here each group starts 16 slots after the last. a goes 16, 32, 48 … 128, and
            ' the last group's offset 15 lands on slot 143, the final index.
            a = 16

            '发电机跳闸动作
            Define.GetActionName(a + 0) = "Over Volt Trip"
            Define.GetActionName(a + 1) = "Under Volt Trip"
            Define.GetActionName(a + 2) = "Loss Of Phase Trip"
            Define.GetActionName(a + 3) = "Phase Sequence Wrong"
            Define.GetActionName(a + 4) = "Over Frequency Trip"
            Define.GetActionName(a + 5) = "Under Frequency Trip"
            Define.GetActionName(a + 6) = "Over Current"
            Define.GetActionName(a + 7) = "Differential Trip"
            Define.GetActionName(a + 8) = "Over Power Trip"
            Define.GetActionName(a + 9) = "Reserved"
            ' Offsets 9 and 11 are reserved, so the bit positions in this group are not packed.
            Define.GetActionName(a + 10) = "Reverse Power Trip"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            ' a = 32. HGM_Action_Init marks slots 32–47 with the warn action.
            a = a + 16

            '发电机警告动作
            Define.GetActionName(a + 0) = "Over Volt Warn"
            Define.GetActionName(a + 1) = "Under Volt Warn"
            Define.GetActionName(a + 2) = "Volt. THu Over Warn"
            Define.GetActionName(a + 3) = "Volt. THDu Over Warn"
            Define.GetActionName(a + 4) = "Over Frequency Warn"
            Define.GetActionName(a + 5) = "Under Frequency Warn"
            ' Positions in this group do not mirror the trip group. Here 6 is differential and 7
            ' is over current, while the trip group has them the other way round. Over power sits
            ' at 9 here, not 8, so offsets must not be copied between the two groups.
            Define.GetActionName(a + 6) = "Differential Warn"
            Define.GetActionName(a + 7) = "Over Current Warn"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Over Power Warn"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reverse Power Warn"
            Define.GetActionName(a + 12) = "Over Current Pre-alarm"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            a = a + 16

            ' Slots 48–63 are all reserved in English, while the Chinese branch takes this group's
            ' names from JianKong3.
            Define.GetActionName(a + 0) = "Reserved"
            Define.GetActionName(a + 1) = "Reserved"
            Define.GetActionName(a + 2) = "Reserved"
            Define.GetActionName(a + 3) = "Reserved"
            Define.GetActionName(a + 4) = "Reserved"
            Define.GetActionName(a + 5) = "Reserved"
            Define.GetActionName(a + 6) = "Reserved"
            Define.GetActionName(a + 7) = "Reserved"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Reserved"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            a = a + 16

            '开关事件
            Define.GetActionName(a + 0) = "Reserved"
            Define.GetActionName(a + 1) = "Reserved"
            Define.GetActionName(a + 2) = "Reserved"
            Define.GetActionName(a + 3) = "Reserved"
            Define.GetActionName(a + 4) = "Reserved"
            Define.GetActionName(a + 5) = "Reserved"
            Define.GetActionName(a + 6) = "Reserved"
            Define.GetActionName(a + 7) = "Reserved"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Reserved"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            a = a + 16

            '开入事件
            Define.GetActionName(a + 0) = "Input 1"
            Define.GetActionName(a + 1) = "Input 2"
            Define.GetActionName(a + 2) = "Reserved"
            Define.GetActionName(a + 3) = "Reserved"
            Define.GetActionName(a + 4) = "Reserved"
            Define.GetActionName(a + 5) = "Reserved"
            Define.GetActionName(a + 6) = "Reserved"
            Define.GetActionName(a + 7) = "Reserved"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Reserved"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            a = a + 16

            '市电模块开关量
            Define.GetActionName(a + 0) = "Reserved"
            Define.GetActionName(a + 1) = "Reserved"
            Define.GetActionName(a + 2) = "Reserved"
            Define.GetActionName(a + 3) = "Reserved"
            Define.GetActionName(a + 4) = "Reserved"
            Define.GetActionName(a + 5) = "Reserved"
            Define.GetActionName(a + 6) = "Reserved"
            Define.GetActionName(a + 7) = "Reserved"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Reserved"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            a = a + 16

            '开出事件
            Define.GetActionName(a + 0) = "Output 1"
            Define.GetActionName(a + 1) = "Output 2"
            Define.GetActionName(a + 2) = "Output 3"
            Define.GetActionName(a + 3) = "Output 4"
            Define.GetActionName(a + 4) = "Reserved"
            Define.GetActionName(a + 5) = "Reserved"
            Define.GetActionName(a + 6) = "Reserved"
            Define.GetActionName(a + 7) = "Reserved"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Reserved"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"

            a = a + 16

            ' a = 128. This group covers slots 128–143 and fills the array to its end.
            Define.GetActionName(a + 0) = "Reserved"
            Define.GetActionName(a + 1) = "Reserved"
            Define.GetActionName(a + 2) = "Reserved"
            Define.GetActionName(a + 3) = "Reserved"
            Define.GetActionName(a + 4) = "Reserved"
            Define.GetActionName(a + 5) = "Reserved"
            Define.GetActionName(a + 6) = "Reserved"
            Define.GetActionName(a + 7) = "Reserved"
            Define.GetActionName(a + 8) = "Reserved"
            Define.GetActionName(a + 9) = "Reserved"
            Define.GetActionName(a + 10) = "Reserved"
            Define.GetActionName(a + 11) = "Reserved"
            Define.GetActionName(a + 12) = "Reserved"
            Define.GetActionName(a + 13) = "Reserved"
            Define.GetActionName(a + 14) = "Reserved"
            Define.GetActionName(a + 15) = "Reserved"
        End If
    End Sub

    ''' <summary>
    ''' Names each parameter slot so that GetName(k) labels InitConfig(k). Only the text depends on
    ''' language; the indices are identical in both branches.
    ''' </summary>
    Public Sub Fun_Name_init()
        Dim a As Integer = 0
        ' 111 gives 112 slots (0–111), the same size InitConfig_Init allocates.
        ReDim Define.GetName(111)

        If Define.InitValue(1) = 0 Then

            a = 0
            Define.GetName(a + 0) = "交流供电模式"
            Define.GetName(a + 1) = "额定电压(V)"
            Define.GetName(a + 2) = "电压互感器使能"
            Define.GetName(a + 3) = "电压互感器初级电压(V)"
            Define.GetName(a + 4) = "电压互感器次级电压(V)"
            Define.GetName(a + 5) = "过压警告使能"
            Define.GetName(a + 6) = "过压警告阈值百分比"
            Define.GetName(a + 7) = "过压警告延时(s)"
            Define.GetName(a + 8) = "过压跳闸使能"
            Define.GetName(a + 9) = "过压跳闸阈值百分比"
            Define.GetName(a + 10) = "过压跳闸延时(s)"
            Define.GetName(a + 11) = "欠压警告使能"
            Define.GetName(a + 12) = "欠压警告阈值百分比"
            Define.GetName(a + 13) = "欠压警告延时(s)"
            Define.GetName(a + 14) = "欠压跳闸使能"
            Define.GetName(a + 15) = "欠压跳闸阈值百分比"
            Define.GetName(a + 16) = "欠压跳闸延时(s)"
            Define.GetName(a + 17) = "缺相监测使能"
            Define.GetName(a + 18) = "逆相序监测使能"
            Define.GetName(a + 19) = "欠压门限电压"
            Define.GetName(a + 20) = "带载电压"
            Define.GetName(a + 21) = "保留"

            ' Block starts are set outright rather than advanced by a fixed step because the
            ' blocks differ in size: voltage 0–21 has 22 slots, frequency 22–37 has 16, and the
            ' current and power block from 38 is longer.
            a = 22

            Define.GetName(a + 0) = "额定频率(Hz)"
            Define.GetName(a + 1) = "过频警告使能"
            Define.GetName(a + 2) = "过频警告阈值百分比"
            Define.GetName(a + 3) = "过频警告延时(s)"
            Define.GetName(a + 4) = "过频跳闸使能"
            Define.GetName(a + 5) = "过频跳闸阈值百分比"
            Define.GetName(a + 6) = "过频跳闸延时(s)"
            Define.GetName(a + 7) = "欠频警告使能"
            Define.GetName(a + 8) = "欠频警告阈值百分比"
            Define.GetName(a + 9) = "欠频警告延时(s)"
            Define.GetName(a + 10) = "欠频跳闸使能"
            Define.GetName(a + 11) = "欠频跳闸阈值百分比"
            Define.GetName(a + 12) = "欠频跳闸延时(s)"
            Define.GetName(a + 13) = "带载频率"
            Define.GetName(a + 14) = "频率门限"
            Define.GetName(a + 15) = "保留"

            ' 38 = 22 + 16, directly after the frequency block. Each protection here takes three
            ' slots (enable, value, delay), first warn and then trip.
            a = 38

            Define.GetName(a + 0) = "电流互感器变比"
            Define.GetName(a + 1) = "额定满载电流"
            Define.GetName(a + 2) = "额定功率"
            Define.GetName(a + 3) = "额定无功"
            Define.GetName(a + 4) = "保留"

            Define.GetName(a + 5) = "过流警告使能"
            Define.GetName(a + 6) = "过流警告值"
            Define.GetName(a + 7) = "过流警告延时"
            Define.GetName(a + 8) = "过流跳闸使能"
            Define.GetName(a + 9) = "过流跳闸值"
            Define.GetName(a + 10) = "过流跳闸延时"

            Define.GetName(a + 11) = "过功率警告使能"
            Define.GetName(a + 12) = "过功率警告值"
            Define.GetName(a + 13) = "过功率警告延时"
            Define.GetName(a + 14) = "过功率跳闸使能"
            Define.GetName(a + 15) = "过功率跳闸值"
            Define.GetName(a + 16) = "过功率跳闸延时"

            Define.GetName(a + 17) = "逆功率警告使能"
            Define.GetName(a + 18) = "逆功率警告值"
            Define.GetName(a + 19) = "逆功率警告延时"
            Define.GetName(a + 20) = "逆功率跳闸使能"
            Define.GetName(a + 21) = "逆功率跳闸值"
            Define.GetName(a + 22) = "逆功率跳闸延时"

            Define.GetName(a + 23) = "过流预报警使能"
            Define.GetName(a + 24) = "过流预报警值"
            Define.GetName(a + 25) = "过流预报警延时"
            Define.GetName(a + 26) = "保留"

            Define.GetName(a + 27) = "差动电流警告使能"
            Define.GetName(a + 28) = "差动电流警告值"
            Define.GetName(a + 29) = "差动电流警告延时"
            Define.GetName(a + 30) = "差动电流跳闸使能"
            Define.GetName(a + 31) = "差动电流跳闸值"
            Define.GetName(a + 32) = "差动电流跳闸延时"

            ' Module settings occupy 72–82. Offset 7 (slot 79) is written in neither branch, so
            ' its name stays Nothing after the ReDim.
            a = 72
            Define.GetName(a + 0) = "模块类型"
            Define.GetName(a + 1) = "模块地址"
            Define.GetName(a + 2) = "CANBUS通信波特率"
            ' Assignment order within a block does not matter; each index is written once, so a+4
            ' coming before a+3 changes nothing.
            Define.GetName(a + 4) = "语言选择"
            Define.GetName(a + 3) = "密码设置"
            Define.GetName(a + 5) = "合闸延时"
            Define.GetName(a + 6) = "功率数据发送使能"
            Define.GetName(a + 8) = "CANBUS通讯地址"
            Define.GetName(a + 9) = "保留"
            Define.GetName(a + 10) = "USB使能"

            ' Each input takes six slots: function, type, two reserved, action type and delay.
            ' Input n starts at 83 + 6·(n − 1), so input 2 starts at 89.
            a = 83
            Define.GetName(a + 0) = "输入口1功能配置"
            Define.GetName(a + 1) = "输入口1类型"
            Define.GetName(a + 2) = "保留2"
            Define.GetName(a + 3) = "保留3"
            Define.GetName(a + 4) = "输入口1动作类型"
            Define.GetName(a + 5) = "输入口1延时"

            Define.GetName(a + 6) = "输入口2功能配置"
            Define.GetName(a + 7) = "输入口2类型"
            Define.GetName(a + 8) = "保留8"
            Define.GetName(a + 9) = "保留9"
            Define.GetName(a + 10) = "输入口2动作类型"
            Define.GetName(a + 11) = "输入口2延时"

            a = 95

            ' Output i+1 starts at 95 + 6·i, so slots 95–98 and 101–104 get names. Offsets 4 and 5
            ' of each block, and slots 107–111, are not named here.
            Dim i As Integer
            For i = 0 To 1
                Define.GetName(a + 6 * i + 0) = "输出口" + (i + 1).ToString + "功能配置"
                Define.GetName(a + 6 * i + 1) = "输出口" + (i + 1).ToString + "输出延时"

                Define.GetName(a + 6 * i + 2) = "A列输出"
                Define.GetName(a + 6 * i + 3) = "B列输出"
            Next

        ElseIf Define.InitValue(1) = 1 Then
            'Ac system
            a = 0

            ' English labels use exactly the same indices as the Chinese branch above. A new
            ' parameter must be added to both branches and to InitConfig_Init at the same index.
            Define.GetName(a + 0) = "AC System"
            Define.GetName(a + 1) = "Rated Voltage(V)"
            Define.GetName(a + 2) = "PT Fitted Enable"
            Define.GetName(a + 3) = "PT Primary(V)"
            Define.GetName(a + 4) = "PT Secondary(V)"

            Define.GetName(a + 5) = "Over Voltage Warn Enable "
            Define.GetName(a + 6) = "Over Voltage Warn Value "
            Define.GetName(a + 7) = "Over Voltage Warn Delay(s)"

            Define.GetName(a + 8) = "Over Voltage Trip Enable "
            Define.GetName(a + 9) = "Over Voltage Trip Value "
            Define.GetName(a + 10) = "Over Voltage Trip Delay(s)"

            Define.GetName(a + 11) = "Under Voltage Warn Enable "
            Define.GetName(a + 12) = "Under Voltage Warn Value "
            Define.GetName(a + 13) = "Under Voltage Warn Delay(s)"

            Define.GetName(a + 14) = "Under Voltage Trip Enable "
            Define.GetName(a + 15) = "Under Voltage Trip Value "
            Define.GetName(a + 16) = "Under Voltage Trip Delay(s)"

            Define.GetName(a + 17) = "Loss of Phase Enable"
            Define.GetName(a + 18) = "Phase Sequence Wrong Enable"

            Define.GetName(a + 19) = "Under Volt. Threshold(%)"
            Define.GetName(a + 20) = "Load Voltage"
            Define.GetName(a + 21) = "Reserved"


            a = 22


            Define.GetName(a + 0) = "Rated Frequency(Hz)"

            Define.GetName(a + 1) = "Over Frequency Warn Enable "
            Define.GetName(a + 2) = "Over Frequency Warn Value "
            Define.GetName(a + 3) = "Over Frequency Warn Delay(s)"

            Define.GetName(a + 4) = "Over Frequency Trip Enable "
            Define.GetName(a + 5) = "Over Frequency Trip Value "
            Define.GetName(a + 6) = "Over Frequency Trip Delay(s)"

            Define.GetName(a + 7) = "Under Frequency Warn Enable "
            Define.GetName(a + 8) = "Under Frequency Warn Value "
            Define.GetName(a + 9) = "Under Frequency Warn Delay(s)"

            Define.GetName(a + 10) = "Under Frequency Trip Enable "
            Define.GetName(a + 11) = "Under Frequency Trip Value "
            Define.GetName(a + 12) = "Under Frequency Trip Delay(s)"

            Define.GetName(a + 13) = "Load Frequency"
            Define.GetName(a + 14) = "Under Freq. Threshold"
            Define.GetName(a + 15) = "Reserved"

            a = 38

            ' Slots 40–42 are written further down, after the over current entries. The block
            ' still ends up with the same indices as the Chinese branch.
            Define.GetName(a + 0) = "CT Primary(/5)"
            Define.GetName(a + 1) = "Full Load Rating(A)"


            Define.GetName(a + 5) = "Over Current Warn Enable"
            Define.GetName(a + 6) = "Over Current Warn Value"
            Define.GetName(a + 7) = "Over Current Warn Delay(s)"

            Define.GetName(a + 8) = "Over Current Trip Enable"
            Define.GetName(a + 9) = "Over Current Trip Value"
            Define.GetName(a + 10) = "Over Current Trip Delay(s)"

            Define.GetName(a + 3) = "Rated Reactive(kvar)"
            Define.GetName(a + 4) = "Reserved"
            Define.GetName(a + 2) = "Full kW Rating(kW)"

            Define.GetName(a + 11) = "Over Power Warn Enable"
            Define.GetName(a + 12) = "Over Power Warn Value"
            Define.GetName(a + 13) = "Over Power Warn Delay(s)"

            Define.GetName(a + 14) = "Over Power Trip Enable"
            Define.GetName(a + 15) = "Over Power Trip Value"
            Define.GetName(a + 16) = "Over Power Trip Delay(s)"

            Define.GetName(a + 17) = "Reverse Power Warn Enable"
            Define.GetName(a + 18) = "Reverse Power Warn Value"
            Define.GetName(a + 19) = "Reverse Power Warn Delay(s)"

            Define.GetName(a + 20) = "Reverse Power Trip Enable"
            Define.GetName(a + 21) = "Reverse Power Trip Value"
            Define.GetName(a + 22) = "Reverse Power Trip Delay(s)"

            Define.GetName(a + 23) = "Over Current Pre-alarm Enable"
            Define.GetName(a + 24) = "Over Current Pre-alarm Value"
            Define.GetName(a + 25) = "Over Current Pre-alarm Delay(s)"
            Define.GetName(a + 26) = "Reserved"

            Define.GetName(a + 27) = "Differential Warn"
            ' "Set Value" appears at both 66 and 69, so a lookup by label text cannot tell the
            ' differential warn and trip values apart.
            Define.GetName(a + 28) = "Set Value"
            Define.GetName(a + 29) = "Warn Delay"

            Define.GetName(a + 30) = "Differential Trip"
            Define.GetName(a + 31) = "Set Value"
            Define.GetName(a + 32) = "Trip Delay"

            a = 72

            ' As in the Chinese branch, the slots are assigned out of order. Slots 77 and 78 are
            ' labelled Reserved here, while the Chinese branch names them.
            Define.GetName(a + 2) = "CANBUS Baud Rate"
            Define.GetName(a + 4) = "Language Selection"
            Define.GetName(a + 3) = "Password"

            Define.GetName(a + 0) = "Module Type"
            Define.GetName(a + 1) = "Module Address"

            Define.GetName(a + 5) = "Reserved"
            Define.GetName(a + 6) = "Reserved"
            Define.GetName(a + 8) = "CANBUS Address"
            Define.GetName(a + 9) = "Reserved"
            Define.GetName(a + 10) = "USB Enable"


            a = 83

            ' Only the first slot of each input block gets a visible label in English; the other
            ' five offsets are overwritten with empty text.
            Define.GetName(a + 0) = "Input 1"
            Define.GetName(a + 1) = ""
            Define.GetName(a + 2) = ""
            Define.GetName(a + 3) = ""
            Define.GetName(a + 4) = ""
            Define.GetName(a + 5) = ""

            Define.GetName(a + 6) = "Input 2"
            Define.GetName(a + 7) = ""
            Define.GetName(a + 8) = ""
            Define.GetName(a + 9) = ""
            Define.GetName(a + 10) = ""
            Define.GetName(a + 11) = ""

            a = 95

            Dim i As Integer
            ' Same two-iteration layout as the Chinese loop: blocks at 95 and 101, offsets 0–3
            ' each.
            For i = 0 To 1
                Define.GetName(a + 6 * i + 0) = "Output " + (i + 1).ToString + " Config"
                Define.GetName(a + 6 * i + 1) = "Output " + (i + 1).ToString + " Delay"

                Define.GetName(a + 6 * i + 2) = "A Output"
                Define.GetName(a + 6 * i + 3) = "B Output"
            Next
        End If

    End Sub

    ''' <summary>
    ''' Loads the default value of every parameter slot, using the same 0–111 layout that
    ''' Fun_Name_init labels. It does not depend on Define.InitValue.
    ''' </summary>
    Public Sub InitConfig_Init()
        Dim a As Integer = 0
        ' Reallocating here throws away any values loaded or edited earlier, so calling this
        ' resets every parameter to its default.
        ReDim Define.InitConfig(111)

        'Ac system
        a = 0

        Define.InitConfig(a + 0) = 1
        Define.InitConfig(a + 1) = 230   ' Rated voltage
        Define.InitConfig(a + 2) = 0     ' PTs not fitted
        Define.InitConfig(a + 3) = 100   ' PT Primary
        Define.InitConfig(a + 4) = 100
        ' Over voltage
        Define.InitConfig(a + 5) = 1      ' Enable
        ' Over limits use a warn value below the trip value: 110 here against 120 at a+9, so the
        ' warn stage is reached first.
        Define.InitConfig(a + 6) = 110
        Define.InitConfig(a + 7) = 3     ' Delay 3s


        Define.InitConfig(a + 8) = 1      ' Enable
        Define.InitConfig(a + 9) = 120
        Define.InitConfig(a + 10) = 2     ' Delay 2s

        ' Under voltage
        Define.InitConfig(a + 11) = 1      ' Enable
        ' Under limits go the other way: warn 84 is above trip 80 at a+15, so falling values hit
        ' the warn stage before the trip stage.
        Define.InitConfig(a + 12) = 84
        Define.InitConfig(a + 13) = 3     ' Delay 3s

        Define.InitConfig(a + 14) = 1      ' Enable
        Define.InitConfig(a + 15) = 80
        Define.InitConfig(a + 16) = 2     ' Delay 2s

        ' Loss of phase
        Define.InitConfig(a + 17) = 0   ' Disabled
        Define.InitConfig(a + 18) = 0    ' Disabled

        ' Slots 19 and 20 carry the values for the thresholds that GetName labels as under voltage
        ' threshold and load voltage.
        Define.InitConfig(a + 19) = 60
        Define.InitConfig(a + 20) = 90
        Define.InitConfig(a + 21) = 0
        a = 22

        '过频警告
        Define.InitConfig(a + 0) = 500
        ' The frequency block repeats the voltage pattern of enable, value and delay per stage:
        ' warn 110 below trip 114 for over frequency, and warn 84 above trip 80 for under
        ' frequency.
        Define.InitConfig(a + 1) = 1     ' Enable
        Define.InitConfig(a + 2) = 110
        Define.InitConfig(a + 3) = 3     ' Delay 3s


        '过频跳闸
        Define.InitConfig(a + 4) = 1     ' Enable
        Define.InitConfig(a + 5) = 114
        Define.InitConfig(a + 6) = 2     ' Delay 2s

        '欠频警告
        Define.InitConfig(a + 7) = 1     ' Enable
        Define.InitConfig(a + 8) = 84
        Define.InitConfig(a + 9) = 3     ' Delay 3s
        '欠频跳闸
        Define.InitConfig(a + 10) = 1     ' Enable
        Define.InitConfig(a + 11) = 80
        Define.InitConfig(a + 12) = 2     ' Delay 2s
        Define.InitConfig(a + 13) = 90
        Define.InitConfig(a + 14) = 60
        Define.InitConfig(a + 15) = 0

        a = 38

        ' Slots 38–41 hold the ratings that GetName labels as CT ratio, full load current, rated
        ' power and rated reactive power.
        Define.InitConfig(a + 0) = 500
        Define.InitConfig(a + 1) = 500
        Define.InitConfig(a + 2) = 276
        Define.InitConfig(a + 3) = 200
        Define.InitConfig(a + 4) = 0

        '	Over Current 过流警告
        Define.InitConfig(a + 5) = 1   ' Enabled
        Define.InitConfig(a + 6) = 110
        ' The over current warn delay is 10 s, longer than the 3 s used by the other warn stages.
        Define.InitConfig(a + 7) = 10    ' Delay 10s
        ' 过流跳闸
        Define.InitConfig(a + 8) = 1    ' Enabled
        Define.InitConfig(a + 9) = 114
        Define.InitConfig(a + 10) = 2     ' Delay 2s

        ' Over power
        Define.InitConfig(a + 11) = 1    ' Enabled
        Define.InitConfig(a + 12) = 110
        Define.InitConfig(a + 13) = 3     ' Delay 3s

        Define.InitConfig(a + 14) = 1    ' Enabled
        Define.InitConfig(a + 15) = 114
        Define.InitConfig(a + 16) = 2     ' Delay 2s

        ' Reverse kW
        Define.InitConfig(a + 17) = 1     ' Enabled
        Define.InitConfig(a + 18) = 20
        Define.InitConfig(a + 19) = 3     ' Delay 3s

        Define.InitConfig(a + 20) = 1      ' Enabled
        Define.InitConfig(a + 21) = 30
        Define.InitConfig(a + 22) = 2     ' Delay 2s

        ' Over Current Pre-alarm
        Define.InitConfig(a + 23) = 1      ' Enabled
        ' The pre-alarm value 100 sits below the over current warn value 110 at a+6, so the
        ' pre-alarm comes before the warn stage.
        Define.InitConfig(a + 24) = 100
        Define.InitConfig(a + 25) = 3     ' Delay 3s
        Define.InitConfig(a + 26) = 0
        ' Differential current
        Define.InitConfig(a + 27) = 0
        Define.InitConfig(a + 28) = 10
        Define.InitConfig(a + 29) = 20


        Define.InitConfig(a + 30) = 0
        Define.InitConfig(a + 31) = 20
        Define.InitConfig(a + 32) = 10
        ' a+33 is slot 71, the last slot before the module block at 72. Neither naming branch
        ' gives it a label.
        Define.InitConfig(a + 33) = 5

        a = 72
        Define.InitConfig(a + 0) = 302
        Define.InitConfig(a + 1) = 1
        Define.InitConfig(a + 2) = 0
        Define.InitConfig(a + 4) = 0
        ' Slots 79 and 81 are not assigned here and keep the array's default value.
        Define.InitConfig(a + 3) = 318
        Define.InitConfig(a + 5) = 50
        Define.InitConfig(a + 6) = 0
        Define.InitConfig(a + 8) = 0
        Define.InitConfig(a + 10) = 1

        a = 83
        ' Both input blocks (83–88 and 89–94) default to all zeros except the delay at offset 5,
        ' which is 20.
        Define.InitConfig(a + 0) = 0
        Define.InitConfig(a + 1) = 0
        Define.InitConfig(a + 2) = 0
        Define.InitConfig(a + 3) = 0
        Define.InitConfig(a + 4) = 0
        Define.InitConfig(a + 5) = 20
        Define.InitConfig(a + 6) = 0
        Define.InitConfig(a + 7) = 0
        Define.InitConfig(a + 8) = 0
        Define.InitConfig(a + 9) = 0
        Define.InitConfig(a + 10) = 0
        Define.InitConfig(a + 11) = 20

        a = 95
        ' Output blocks are written one by one with the same 95 + 6·i addressing as the naming
        ' loop, so i = 1 covers 101–104.
        Dim i As Integer
        i = 0
        Define.InitConfig(a + 6 * i + 0) = 0
        Define.InitConfig(a + 6 * i + 1) = 0
        Define.InitConfig(a + 6 * i + 2) = 0
        Define.InitConfig(a + 6 * i + 3) = 0

        i = 1
        Define.InitConfig(a + 6 * i + 0) = 0
        Define.InitConfig(a + 6 * i + 1) = 0
        Define.InitConfig(a + 6 * i + 2) = 0
        Define.InitConfig(a + 6 * i + 3) = 0

        ' a+16 is slot 111, the last index of the 112-slot array.
        Define.InitConfig(a + 16) = 302

    End Sub

    ''' <summary>
    ''' Gives each of the 144 event slots an action type. The ranges follow the AlarmName groups:
    ''' common 0–15, generator trip 16–31, generator warn 32–47, and everything from 48 on.
    ''' </summary>
    Public Sub HGM_Action_Init()
        Dim i As Integer
        ' New String(143) {} creates 144 elements and replaces any earlier array. CStr of an enum
        ' member stores its numeric value as text, not its name.
        Define.ActionType = New String(143) {}

        i = 0
        Do While i <= 15
            Define.ActionType(i) = CStr(CommonAlarm_Action.Self_Recover)
            i = i + 1
        Loop
        ' Slot 16 is the first trip slot (Over Volt Trip in the English table), so trip events get
        ' Trip_Action.
        i = 16
        Do While i <= 31
            Define.ActionType(i) = CStr(Generator_Trip_Action.Trip_Action)
            i = i + 1
        Loop
        ' Slot 32 begins the warn group, and each warn event gets Warn_Action.
        i = 32
        Do While i <= 47
            Define.ActionType(i) = CStr(Generator_Warn_Action.Warn_Action)
            i = i + 1
        Loop
        ' All slots from 48 to 143, including the input and output event groups, fall back to
        ' Self_Recover, the same as the common group.
        i = 48
        Do While i <= 143
            Define.ActionType(i) = CStr(CommonAlarm_Action.Self_Recover)
            i = i + 1
        Loop
    End Sub
End Module
