' Chinese names of the named alarm slots, one enum a group of 16 (see Initial_Value.AlarmName).
' A member's value is its slot; reserved slots have no member.

'发电机跳闸动作
Public Enum JianKong1
    过压跳闸 = 0
    欠压跳闸 = 1
    缺相跳闸 = 2
    逆相序 = 3
    过频跳闸 = 4
    欠频跳闸 = 5
    过流 = 6
    差动保护跳闸 = 7
    过功率跳闸 = 8
    逆功率跳闸 = 10
End Enum

'发电机警告动作
Public Enum JianKong2
    过压警告 = 0
    欠压警告 = 1
    电压THu超限警告 = 2
    电压THDu超限警告 = 3
    过频警告 = 4
    欠频警告 = 5
    差动保护警告 = 6
    过流警告 = 7
    过功率警告 = 9
    逆功率警告 = 11
    过流预报警 = 12
End Enum

Public Enum JianKong3
    保留 = 0
End Enum

'开关事件
Public Enum JianKong4
    保留 = 0
End Enum

'开入事件
Public Enum JianKong5
    输入口1 = 0
    输入口2 = 1
End Enum

'市电模块开关量
Public Enum JianKong6
    保留 = 0
End Enum

'开出事件
Public Enum JianKong7
    输出口1 = 0
    输出口2 = 1
    输出口3 = 2
    输出口4 = 3
End Enum

Public Enum JianKong8
    保留 = 0
End Enum

' Alarm actions, valued as positions in ParaSet.Action_C/E.
Public Enum CommonAlarm_Action
    Self_Recover = 4
End Enum

Public Enum Generator_Trip_Action
    Trip_Action = 2
End Enum

Public Enum Generator_Warn_Action
    Warn_Action = 0
End Enum
