''' <summary>
''' The jobs of the program, run through FrmMain as a user runs them, with the stand-in module on
''' a serial pair.
''' </summary>
Public Class ProgramTests
    ''' <summary>
    ''' Looks up a message's text in the current language, so assertions on UI.Messages hold
    ''' whichever language is active.
    ''' </summary>
    Private Shared Function Text(ByVal message As ParaSet.info_Text) As String
        Return ParaSet.info_Text_C(message)
    End Function

    <Fact>
    Public Sub StartReadsSettingsAndChecksTheSavedBaudRate()
        ' With no link passed, the saved baud of 19200 must check the fourth baud item and set the
        ' port to that rate, and IndataConfig(1) must hold 230.
        UI.RunProgram(Sub(main)
                          Assert.True(main.ToolStripMenuItem4.Checked)
                          Assert.False(main.ToolStripMenuItem3.Checked)
                          Assert.Equal(19200, Define.COM.BaudRate)
                          Assert.True(main.TmrMain.Enabled)
                          Assert.Equal(230, Define.IndataConfig(1))
                          Assert.Equal("过压跳闸", Define.GetActionName(16))
                          Assert.IsType(Of HMP300.Frm_Output)(main.fr)
                      End Sub, baud:="19200")
    End Sub

    <Fact>
    Public Sub BaudAndPortChoicesApplyAndAreSaved()
        Using link As New ModuleLink(False)
            UI.RunProgram(Sub(main)
                              ' The second baud item stands for 4800, so clicking it must uncheck
                              ' the other four and store the rate under the HMP300 Setting key.
                              main.ToolStripMenuItem2.PerformClick()
                              Assert.Equal(4800, Define.COM.BaudRate)
                              Assert.Equal({False, True, False, False, False}, {main.ToolStripMenuItem1.Checked, main.ToolStripMenuItem2.Checked, main.ToolStripMenuItem3.Checked, main.ToolStripMenuItem4.Checked, main.ToolStripMenuItem5.Checked})
                              Assert.Equal("4800", GetSetting("HMP300", "Setting", "BaudRate"))

                              ' The port text is changed while the drop-down is open, and the
                              ' choice takes effect when it closes.
                              main.MenuPort.ShowDropDown()
                              main.ToolStripComboBoxPort.Text = link.App
                              main.MenuPort.HideDropDown()
                              Assert.True(Define.COM.IsOpen)
                              Assert.Equal(link.App, Define.COM.PortName)
                              Assert.Equal(link.App, GetSetting("HMP300", "Setting", "Port"))

                              main.MenuPort.ShowDropDown()
                              ' A port name that cannot be opened leaves the port closed and posts
                              ' the communication-failure message.
                              main.ToolStripComboBoxPort.Text = link.App & "-missing"
                              main.MenuPort.HideDropDown()
                              Assert.False(Define.COM.IsOpen)
                              Assert.Contains(Text(ParaSet.info_Text.通讯失败), UI.Messages)
                          End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub PollIdentifiesTheModuleAndReadsItsData()
        Using link As New ModuleLink(True, "5=123", "9003=77")
            UI.RunProgram(Sub(main)
                              ' Polling identifies the module: the title gains the HV name and the
                              ' module version, and ContorlType becomes &H12E.
                              Assert.Equal("HMP300-HV  V" & Define.MODULE_VERSION, main.Text)
                              Assert.Equal(&H12E, Define.ContorlType)
                              ' Register 5 from the module lands in RealTimeData(5).
                              UI.Pump(Function() Define.RealTimeData(5) = 123)
                              ' The calibration pages' tags also read 9000..9022.
                              Define.Tag_treeview = &H120000
                              ' With that tag set, register 9003 fills JZSJData(3), which is its
                              ' offset from 9000.
                              UI.Pump(Function() Define.JZSJData(3) = 77)
                          End Sub, link)
        End Using
    End Sub

    <Fact>
    Public Sub ReadShowsTheModulesConfigurationOnThePage()
        Using link As New ModuleLink(True, "1001=2200", "1400=27", "1401=1", "1412=110")
            UI.RunProgram(Sub(main)
                              ' The seeded registers map onto the page: 1400 to ComboBox2, 1401 to
                              ' ComboBox1, 1412 to the voltage limit, and 1001's 2200 to a 220.0
                              ' starting value.
                              main.MenuRead.PerformClick()
                              UI.Pump(Function() UI.Messages.Contains(Text(ParaSet.info_Text.读取配置完成)))
                              Dim page As HMP300.Frm_Output = main.fr
                              Assert.Equal(27, page.ComboBox2.SelectedIndex)
                              Assert.True(page.Panel1.Visible)
                              Assert.Equal(1, page.ComboBox1.SelectedIndex)
                              Assert.Equal(110, page.MyControl3.CTrackValue)
                              Assert.Equal(220.0, page.MyControl3.CTrackValue_init)
                              Assert.Equal("HMP300-HV模块", main.ToolStripTextBox4.Text)
                          End Sub, link)
        End Using
    End Sub

    <Fact>
    Public Sub WriteSendsOnlyChangedSettingsAndKeeps1300And1310Back()
        Using link As New ModuleLink(True, "74=12", "1406=3")
            UI.RunProgram(Sub(main)
                              main.MenuRead.PerformClick()
                              UI.Pump(Function() UI.Messages.Contains(Text(ParaSet.info_Text.读取配置完成)))
                              Dim page As HMP300.Frm_Output = main.fr
                              ' The module holds 3 at register 1406, so choosing 5 here makes 1406
                              ' the one changed page setting.
                              page.ComboBox4.SelectedIndex = 5
                              ' Setting IndataConfig(72) to 1 leads to a 1310 write in the second
                              ' pass, but in this first pass neither it nor IndataConfig(82)
                              ' yields any write beyond 1406.
                              Define.IndataConfig(72) = 1
                              Define.IndataConfig(82) = 1
                              main.MenuWrite.PerformClick()
                              ' Below 12 in RealTimeData(74), 1310 is left alone.
                              Define.RealTimeData(74) = 11
                              UI.Pump(Function() UI.Messages.Contains(Text(ParaSet.info_Text.模块配置写入完成)))
                              ' Writes() returns every write so far, so this run sent exactly one.
                              Assert.Equal({"register 1406=5"}, link.Writes())
                              Assert.False(main.ToolStripProgressBar1.Visible)
                              Assert.False(main.Button1.Visible)

                              UI.Messages.Clear()
                              ' Polling restores 12 from register 74, and 1406 already holds 5, so
                              ' only 1310 follows.
                              UI.Pump(Function() Define.RealTimeData(74) = 12)
                              Define.IndataConfig(72) = 1
                              main.MenuWrite.PerformClick()
                              UI.Pump(Function() UI.Messages.Contains(Text(ParaSet.info_Text.模块配置写入完成)))
                              Assert.Equal({"register 1406=5", "register 1310=1"}, link.Writes())

                              ' The module answers no reads at another address: the write stops
                              ' at the failed re-read and sends nothing against the old values.
                              UI.Messages.Clear()
                              Define.ModAddr = 2
                              page.ComboBox4.SelectedIndex = 6
                              main.MenuWrite.PerformClick()
                              UI.Pump(Function() UI.Messages.Contains(Text(ParaSet.info_Text.写入数据失败)))
                              Assert.Equal({Text(ParaSet.info_Text.写入数据失败)}, UI.Messages)
                              Assert.Equal(2, link.Writes().Length)
                              ' Button1 is hidden again after a failed write, just as after a
                              ' finished one.
                              Assert.False(main.Button1.Visible)
                          End Sub, link)
        End Using
    End Sub

    <Fact>
    Public Sub CancelStopsTheWrite()
        Using link As New ModuleLink(True)
            UI.RunProgram(Sub(main)
                              ' The defaults differ from the module's zeros in many settings.
                              UI.OnTick = Sub()
                                              ' Button1 is pressed on the first tick it is
                                              ' visible, which cancels the write under way.
                                              If main.Button1.Visible Then main.Button1.PerformClick()
                                          End Sub
                              main.MenuWrite.PerformClick()
                              UI.Pump(Function() UI.Messages.Contains(Text(ParaSet.info_Text.写入数据失败)))
                              ' The last setting that differs, index 111, is never reached.
                              Assert.DoesNotContain("register 1416=302", link.Writes())
                              ' Cancelling leaves CancelFlag at 1 rather than clearing it.
                              Assert.Equal(1, Define.CancelFlag)
                          End Sub, link)
        End Using
    End Sub

    <Fact>
    Public Sub LanguageChangesMessagesListsNamesAndThePage()
        UI.RunProgram(Sub(main)
                          Dim page As HMP300.Frm_Output = main.fr
                          Assert.Equal("功能配置", page.Label1.Text)
                          Assert.Equal("001 公共报警", page.ComboBox2.Items(1))
                          Assert.Equal("通讯失败!", Common.Info(ParaSet.info_Text.通讯失败))

                          main.MenuEnglish.PerformClick()
                          ' The page is fetched again from main.fr after the switch, so the checks
                          ' read whatever page the main form now hosts.
                          page = main.fr
                          Assert.Equal("Function", page.Label1.Text)
                          Assert.Equal("Volt.Max", page.MyControl3.CName)
                          Assert.Equal("001 Common Alarm", page.ComboBox2.Items(1))
                          Assert.Equal("The communication failure!", Common.Info(ParaSet.info_Text.通讯失败))
                          Assert.Equal("Over Volt Trip", Define.GetActionName(16))
                          Assert.Equal("Rated Voltage(V)", Define.GetName(1))
                          Assert.Equal("Outputs Setting", main.TreeView1.Nodes(0).Text)
                          ' The choice is stored as Language 1 under the same registry key as the
                          ' baud rate and port.
                          Assert.Equal("1", GetSetting("HMP300", "Setting", "Language"))
                      End Sub)
    End Sub

    <Fact>
    Public Sub RemoteControlWritesTheCoilOffThenOn()
        Using link As New ModuleLink(True)
            UI.RunProgram(Sub(main)
                              ' Each time RemoteControl is set to 3, one write goes out to coil 2:
                              ' the first writes 0 (off) and the second writes FF00, the Modbus on
                              ' value.
                              Define.ComCmd.RemoteControl = 3
                              UI.Pump(Function() link.Writes().Length = 1)
                              ' The second command is given only after the first write lands, so
                              ' each produces its own write.
                              Define.ComCmd.RemoteControl = 3
                              UI.Pump(Function() link.Writes().Length = 2)
                              Assert.Equal({"coil 2=0", "coil 2=FF00"}, link.Writes())
                          End Sub, link)
        End Using
    End Sub

    <Fact>
    Public Sub CalibrationWritesConsecutiveOrGivenRegisters()
        Using link As New ModuleLink(True)
            UI.RunProgram(Sub(main)
                              ' Without JZFlag, the buffer goes to consecutive registers from
                              ' WriteJZData: 11 to 2000 and 22 to 2001.
                              Define.JZDataBuf = {11, 22}
                              Define.ComCmd.WriteJZData = 2000
                              ' WorkNum is set last in each round, after the buffer and start
                              ' register it uses.
                              Define.WorkNum = 8
                              UI.Pump(Function() link.Writes().Length = 2)
                              ' With JZFlag set, each value goes to the start plus its JZAdress
                              ' entry: 33 to 2000+0 and 44 to 2000+5.
                              Define.JZFlag = True
                              Define.JZAdress = {0, 5}
                              Define.JZDataBuf = {33, 44}
                              Define.ComCmd.WriteJZData = 2000
                              Define.WorkNum = 8
                              UI.Pump(Function() link.Writes().Length = 4)
                              Assert.Equal({"register 2000=11", "register 2001=22", "register 2000=33", "register 2005=44"}, link.Writes())
                              ' JZFlag is cleared after the write, so the next write is
                              ' consecutive again unless the flag is set anew.
                              Assert.False(Define.JZFlag)
                          End Sub, link)
        End Using
    End Sub
End Class
