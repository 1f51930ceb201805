''' <summary>
''' The default tables and the alarm names that Initial_Value builds.
''' </summary>
Public Class TableTests
    <Fact>
    Public Sub DefaultConfigurationAndActions()
        Initial_Value.InitConfig_Init()
        ' InitConfig holds 112 defaults, indexes 0 to 111, and the last one, 302, is the value the
        ' cancel test watches for at register 1416.
        Assert.Equal(112, Define.InitConfig.Length)
        Assert.Equal({1, 230, 0, 100}, Define.InitConfig.Take(4))
        Assert.Equal(500, Define.InitConfig(22))
        Assert.Equal(302, Define.InitConfig(72))
        Assert.Equal(302, Define.InitConfig(111))

        Initial_Value.HGM_Action_Init()
        ' ActionType entries are digit strings and are compared as text.
        Assert.Equal("4", Define.ActionType(0))
        Assert.Equal("2", Define.ActionType(31))
        Assert.Equal("0", Define.ActionType(32))
        Assert.Equal("4", Define.ActionType(143))
    End Sub

    <Fact>
    Public Sub ChineseAlarmNamesLeaveReservedSlotsEmpty()
        ' Setting InitValue(1) to "0" selects the Chinese names before AlarmName builds them.
        Define.InitValue(1) = "0"
        Initial_Value.AlarmName()
        Assert.Equal("公共报警", Define.GetActionName(0))
        Assert.Equal("逆功率跳闸", Define.GetActionName(26))
        ' Slot 25 stays Nothing, so callers of GetActionName must allow a null name.
        Assert.Null(Define.GetActionName(25))
        Assert.Equal("过流预报警", Define.GetActionName(44))
        Assert.Equal("保留", Define.GetActionName(48))
        Assert.Equal("输入口2", Define.GetActionName(81))
        Assert.Equal("输出口4", Define.GetActionName(115))
    End Sub
End Class
