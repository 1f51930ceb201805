''' <summary>
''' Drives the serial exchange with a module as a step machine. Works prepares buffers, port
''' settings and the baud-rate menu, then enables the main timer; each Module_Main call then
''' advances Define.WorkNum by one step. Steps 2 and 3 identify the module and poll its live data,
''' and the cycle stays on step 3 until a request is flagged in Define.ComCmd. ReadConfig and
''' WriteConfig move the 112-entry configuration, with ModConfig holding what the module reports and
''' IndataConfig what should be sent. A failed transfer sets WorkNum to 0, so the next call restarts
''' at step 1.
''' </summary>
Module MainF
    Sub Works()
        ' The bounds are inclusive: 112 configuration slots, 9 bit words, 23 memory words and 180
        ' real-time words, matching the counts Module_Main reads into them.
        ReDim Define.IndataConfig(111)
        ReDim Define.ModConfig(111)
        ReDim Define.BitData(8)
        ReDim Define.JZSJData(22)
        ReDim Define.GetName(111)
        ReDim Define.InitConfig(111)
        ReDim Define.RealTimeData(179)

        '读初始信息从注册表
        Common.ReadInitValue()
        '初始化配置项存储的信息
        Initial_Value.InitConfig_Init()
        '通道名称
        Initial_Value.AlarmName()


        ' Both arrays start as identical copies of the defaults, so WriteConfig, which sends only
        ' differing entries, has nothing pending until IndataConfig changes.
        Define.InitConfig.CopyTo(Define.IndataConfig, 0)
        Define.InitConfig.CopyTo(Define.ModConfig, 0)
        '将Modconfig[]的数据转换为界面上的配置数据
        Config_To_String(0)

        ' InitValue(3) holds the baud rate as text and is also matched below to tick one of five
        ' menu items; any other rate leaves every item unticked.
        Define.COM.BaudRate = CInt(Define.InitValue(3))
        Define.COM.DataBits = 8
        Define.COM.StopBits = IO.Ports.StopBits.One
        FrmMain.ToolStripMenuItem1.Checked = False
        FrmMain.ToolStripMenuItem2.Checked = False
        FrmMain.ToolStripMenuItem3.Checked = False
        FrmMain.ToolStripMenuItem4.Checked = False
        FrmMain.ToolStripMenuItem5.Checked = False
        Select Case Define.InitValue(3)
            Case "2400"
                FrmMain.ToolStripMenuItem1.Checked = True
            Case "4800"
                FrmMain.ToolStripMenuItem2.Checked = True
            Case "9600"
                FrmMain.ToolStripMenuItem3.Checked = True
            Case "19200"
                FrmMain.ToolStripMenuItem4.Checked = True
            Case "38400"
                FrmMain.ToolStripMenuItem5.Checked = True
        End Select

        ' The timer is enabled last, once buffers and port settings are in place.
        FrmMain.TmrMain.Enabled = True

    End Sub

    Sub String_To_IndataConfig()
        ''已转换
    End Sub

    Sub Config_To_String(Optional ByVal Config_flag As Byte = 0)
        '已转换
    End Sub
    Function ReadConfig() As Boolean
        ReadConfig = False
        ' While the port is held this returns False without contacting the module or showing a
        ' message.
        If Define.Com_Hold Then Exit Function
        Define.ReadWriteFlag = 1

        If ReadModConfig() = False Then
            MsgBox(Common.Info(ParaSet.info_Text.读取数据失败), MsgBoxStyle.Critical)
            Exit Function
        End If
        ' After a good read the module's values become the ModConfig baseline that WriteConfig
        ' compares against.
        Define.InData.CopyTo(Define.ModConfig, 0)
        Config_To_String(1)
        ReadConfig = True
    End Function

    Private Sub Config_string_addr_init()

    End Sub

    Function WriteConfig() As Boolean
        Dim i As Integer
        Dim address As UShort = 0
        Dim SkipFlag As Boolean = False
        Dim SucessFlag As Boolean = False

        WriteConfig = False

        If Define.Com_Hold Then Exit Function

        ' Writes happen only when InitValue(0) holds the model name that Module_Main steps 2 and 5
        ' set for control type &H12E; otherwise the loop is skipped and the result rests on the
        ' progress check below.
        If Define.InitValue(0) = "HMP300-HV" Then
            Config_string_addr_init()

            'write strings
            For i = 0 To 111
                ' An entry is sent only when the wanted value in IndataConfig differs from the
                ' module's value in ModConfig; a CancelFlag of 0 falls to the Else branch, which
                ' abandons the write and returns False.
                If (Define.ModConfig(i) <> Define.IndataConfig(i)) And (Define.CancelFlag <> 0) Then
                    ' Indexes map to register blocks: 0-21 to 1000-1021, 22-37 to 1100-1115, 38-71
                    ' to 1200-1233, 72-82 to 1300-1310, 83-94 to 1600-1611 and 95-111 to
                    ' 1400-1416; for example i = 40 gives 1200 + 40 - 38 = 1202.
                    If i < 22 Then
                        address = 1000 + i


                    ElseIf i < 38 Then
                        address = 1100 + i - 22


                    ElseIf i < 72 Then
                        address = 1200 + i - 38

                    ElseIf i < 83 Then
                        address = 1300 + i - 72

                        ' Within this block only i = 82 meets i >= 82, so that entry is skipped
                        ' while real-time word 74 is below 12.
                        If Define.RealTimeData(74) < 12 AndAlso i >= 82 Then
                            SkipFlag = True
                        End If
                        If i = 72 Then
                            '不能修改HMP300的通电标示，否则无法从模式0直接到模式3，
                            'HMP300-HV约定模式0和模式3都有效，因此跳过该写命令
                            SkipFlag = True

                        End If


                    ElseIf i < 95 Then
                        address = 1600 + i - 83


                    ElseIf i < 112 Then
                        address = 1400 + i - 95

                    Else
                        SkipFlag = True
                    End If

                    If SkipFlag = False Then
                        If ReadWriteData(0, 6, address, Define.IndataConfig(i), 0) = False Then
                            If MsgBox(Common.Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation) = MsgBoxResult.Retry Then
                                ' Stepping i back makes Next retry the same index; choosing Cancel
                                ' leaves the loop early, so the bar stays below 100 and the result
                                ' is False.
                                i = i - 1
                            Else
                                Exit For
                            End If
                        End If
                    Else
                        ' Clearing the flag limits each skip to a single index.
                        SkipFlag = False
                    End If
                Else
                    If Define.CancelFlag = 0 Then
                        SucessFlag = False
                        FrmMain.ToolStripProgressBar1.Visible = False
                        FrmMain.Button1.Visible = False
                        Exit Function
                    End If
                End If
                ' Progress runs from 30 at i = 0 to 100 at i = 111 (111 * 70 \ 111 = 70); * binds
                ' before \, so i = 55 gives 3850 \ 111 = 34, shown as 64.
                FrmMain.ToolStripProgressBar1.Value = 30 + i * 70 \ 111
            Next

        End If
        ' The loop sets 100 only after finishing index 111; leaving at 111 keeps the 99 from index
        ' 110.
        If FrmMain.ToolStripProgressBar1.Value = 100 Then

            SucessFlag = True
        End If
        FrmMain.ToolStripProgressBar1.Visible = False

        FrmMain.Button1.Visible = False
        Return SucessFlag
    End Function

    Public Sub Module_Main()
        ' A step that sets WorkNum to 2 makes the next call run step 3 again, and 0 makes it run
        ' step 1.
        Define.WorkNum = Define.WorkNum + 1

        Select Case Define.WorkNum
            ' Step 1 clears pending requests and sets the flags for reading live data and module
            ' identification.
            Case 1 '读实时信息
                Define.ComCmd.RConfig = False
                Define.ComCmd.WConfig = False
                Define.ComCmd.RData = True
                Define.ComCmd.RModeConfig = True
                Define.ComCmd.WriteJZData = 0
                Define.ComCmd.RemoteControl = 0
            Case 2
                If Define.ComCmd.RModeConfig = False Then Exit Sub
                '读模块信息
                If Not ReadWriteData(Define.ModAddr, 3, 1000, 1, 0) Then Define.WorkNum = 0 : Exit Sub

                '读运行状态
                If Not ReadWriteData(Define.ModAddr, 3, 1300, 1, 0) Then Define.WorkNum = 0 : Exit Sub
                ' InData(72) is the slot WriteConfig maps to address 1300, so the single word read
                ' there gives the control type; &H12E stores the model name that WriteConfig
                ' requires and retitles the window.
                Define.ContorlType = Define.InData(72)
                If Define.ContorlType = &H12E Then
                    Define.InitValue(0) = "HMP300-HV"
                    FrmMain.TreeLanguage()
                    FrmMain.Text = "HMP300-HV" & "  V" & Define.MODULE_VERSION
                End If
                If ReadModConfig() = False Then Define.WorkNum = 0 : Exit Sub

                Define.InData.CopyTo(Define.ModConfig, 0)
                Config_To_String(1)

            Case 3
                If Not ReadWriteData(Define.ModAddr, 3, 1300, 1, 0) Then Define.WorkNum = 0 : Exit Sub
                ' Refreshes entry 72 of IndataConfig from the module on every poll.
                Define.IndataConfig(72) = Define.InData(72)
                '读实时数据
                If Not ReadWriteData(Define.ModAddr, 3, 0, 180, 0) Then Define.WorkNum = 0 : Exit Sub

                ' The first 9 of the 180 words read from address 0 fill BitData, and all 180 fill
                ' RealTimeData.
                ReDim Preserve Define.BitData(8)
                For i = 0 To 8
                    Define.BitData(i) = Define.InData(i)
                Next i

                ReDim Preserve Define.RealTimeData(179)
                For i = 0 To 179
                    Define.RealTimeData(i) = Define.InData(i)
                Next i

                Define.GetModule = True

                ' Memory data at address 9000 is read only while the tree tag is &H120000 or
                ' &H124000.
                Select Case Define.Tag_treeview
                    Case &H120000, &H124000
                        '读记忆数据
                        If Not ReadWriteData(Define.ModAddr, 3, 9000, 23, 0) Then Define.WorkNum = 0 : Exit Sub
                        For i = 0 To 22
                            Define.JZSJData(i) = Define.InData(i)
                        Next
                End Select


                ' With no remote-control request the step returns to 2, so polling repeats;
                ' otherwise step 4 follows.
                If Define.WorkNum = 3 And Define.ComCmd.RemoteControl = 0 Then Define.WorkNum = 2

            Case 4
                '遥控
                If Define.ComCmd.RemoteControl = 0 Then
                    Define.WorkNum = 2 : Exit Sub
                End If
                ' The command is sent to address RemoteControl - 1 with value 0 while
                ' RemoteContorlFlag is 0, and &HFF00 once the flag has been set to 1 below.
                If Define.RemoteContorlFlag = 0 Then
                    If Not ReadWriteData(Define.ModAddr, 5, Define.ComCmd.RemoteControl - 1, 0, 0) Then Define.WorkNum = 0 : Exit Sub
                Else
                    If Not ReadWriteData(Define.ModAddr, 5, Define.ComCmd.RemoteControl - 1, &HFF00, 0) Then Define.WorkNum = 0 : Exit Sub
                End If
                Define.RemoteContorlFlag = &H1
                Define.ComCmd.RemoteControl = 0
                ' Without a configuration-read request polling resumes; otherwise step 5 follows.
                If Define.WorkNum = 4 And Define.ComCmd.RConfig = False Then
                    Define.WorkNum = 2
                End If
            Case 5
                '读配置
                If Define.ComCmd.RConfig = False Then
                    Define.WorkNum = 2
                    Exit Sub
                Else
                    Define.Display_Output_Costom = True

                    If Not ReadWriteData(Define.ModAddr, 3, 1300, 1, 0) Then Define.WorkNum = 0 : Exit Sub
                    Define.ContorlType = Define.InData(72)
                    If Define.ContorlType = &H12E Then
                        Define.InitValue(0) = "HMP300-HV"
                        FrmMain.TreeLanguage()
                        FrmMain.Text = "HMP300-HV" & "  V" & Define.MODULE_VERSION
                    End If


                    If ReadConfig() Then
                        FrmMain.ToolStripProgressBar1.Value = 100
                        FrmMain.ToolStripProgressBar1.Visible = False
                        FrmMain.ToolStripProgressBar1.Value = 0

                        ' Copying the same InData into IndataConfig makes both arrays equal, so a
                        ' later WriteConfig has nothing to send until values are edited.
                        Define.InData.CopyTo(Define.IndataConfig, 0)
                        Define.ReadWriteFlag = 1
                        FrmMain.fr.Enabled = False : FrmMain.fr.Enabled = True
                        FrmMain.TreeView1.Nodes(0).Expand()
                        FrmMain.TreeView1.SelectedNode = FrmMain.TreeView1.Nodes(0)

                        ' InitValue(1) equal to 1 selects English text; any other value selects
                        ' Chinese.
                        FrmMain.ToolStripLabel4.Text = IIf(Define.InitValue(1) = 1, "Current Module:", "当前模块：")
                        FrmMain.ToolStripLabel4.Visible = True
                        If Define.ContorlType = &H12E Then
                            FrmMain.ToolStripTextBox4.Text = IIf(Define.InitValue(1) = 1, "HMP300-HV Module", "HMP300-HV模块")
                        End If
                        FrmMain.ToolStripTextBox4.Visible = True

                        MsgBox(Common.Info(ParaSet.info_Text.读取配置完成), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Else
                        MsgBox(Common.Info(ParaSet.info_Text.读取数据失败), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    End If
                    Define.ComCmd.RConfig = False
                    Define.Display_Output_Costom = False
                    ' Step 6 follows only when a write is also requested; otherwise polling
                    ' resumes.
                    If Define.WorkNum = 5 And Define.ComCmd.WConfig = False Then Define.WorkNum = 2
                End If

            Case 6
                '写配置
                If Define.ComCmd.WConfig = False Then
                    Define.WorkNum = 2
                    Exit Sub
                End If
                ' The bar and Cancel button shown here are hidden again by WriteConfig, or by the
                ' branch below when the fresh read fails.
                FrmMain.ToolStripProgressBar1.Value = 0
                FrmMain.ToolStripProgressBar1.Visible = True
                FrmMain.Button1.Text = IIf(Define.InitValue(1) = 1, "Cancel", "取消")
                FrmMain.Button1.Visible = True

                Define.ReadWriteFlag = 2
                FrmMain.fr.Enabled = False : FrmMain.fr.Enabled = True

                String_To_IndataConfig()

                ' The module is re-read before writing so the comparison in WriteConfig is made
                ' against its current values. If that read fails, nothing is written.
                If ReadModConfig() = False Then
                    MsgBox(Common.Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Define.WorkNum = 0
                Else
                    Define.InData.CopyTo(Define.ModConfig, 0)
                    Config_To_String(1)
                End If

                ' WorkNum 0 here means the fresh read failed, so WriteConfig is skipped; after a
                ' successful write the module is read again so ModConfig holds its new values.
                If Define.WorkNum = 0 Then
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.Button1.Visible = False
                ElseIf WriteConfig() Then
                    If ReadModConfig() = False Then
                        MsgBox(Common.Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                        Define.WorkNum = 0
                    Else
                        Define.InData.CopyTo(Define.ModConfig, 0)
                        Config_To_String(1)
                    End If
                    MsgBox(Common.Info(ParaSet.info_Text.模块配置写入完成), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Else
                    MsgBox(Common.Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                End If

                ' Resetting CancelFlag to 1 keeps the next write from being treated as cancelled.
                Define.CancelFlag = 1

                Define.ComCmd.WConfig = False
                ' Without an event-log request polling resumes; otherwise the next call lands in
                ' Case Else and restarts at step 1.
                If Define.WorkNum = 6 And Define.ComCmd.ReadEventLog = False Then Define.WorkNum = 2

            Case 9
                '校准
                If Define.ComCmd.WriteJZData = 0 Then
                    Define.WorkNum = 2 : Exit Sub
                End If
                ' With JZFlag each buffer word goes to WriteJZData plus its own offset from
                ' JZAdress, which must be at least as long as JZDataBuf; without it the words go
                ' to consecutive addresses. Any failed write clears the request and restarts the
                ' cycle.
                If Define.JZFlag Then
                    For i As Integer = 0 To Define.JZDataBuf.Length - 1
                        If Not ReadWriteData(0, 6, Define.ComCmd.WriteJZData + Define.JZAdress(i), Define.JZDataBuf(i), 0) Then Define.WorkNum = 0 : Define.ComCmd.WriteJZData = 0 : Exit Sub
                    Next
                Else
                    For i As Integer = 0 To Define.JZDataBuf.Length - 1
                        If Not ReadWriteData(0, 6, Define.ComCmd.WriteJZData + i, Define.JZDataBuf(i), 0) Then Define.WorkNum = 0 : Define.ComCmd.WriteJZData = 0 : Exit Sub
                    Next
                End If
                Define.JZFlag = False
                Define.ComCmd.WriteJZData = 0
                If Define.WorkNum = 9 Then Define.WorkNum = 2

            Case Else
                ' Steps without a case of their own, such as 7 or 8, restart the cycle at step 1.
                Define.WorkNum = 1
        End Select

    End Sub

   
End Module
