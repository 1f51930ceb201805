Public Class FrmMain
    ''' <summary>
    ''' The page shown beside the tree, hosted in Panel1. It is opened at start, so it is never
    ''' Nothing once the form has loaded.
    ''' </summary>
    Public fr As Form

#Region "窗口初始化"
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainF.Works()
        TreeLanguage()
        OpenPort()
        ShowPage()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
    End Sub

    Private Sub TmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMain.Tick
        ' The timer stands still while a step runs, so a step that waits for the module or shows
        ' a message is never entered twice.
        TmrMain.Enabled = False
        MainF.Module_Main()
        TmrMain.Enabled = True
    End Sub
#End Region

#Region "页面与语言"
    ''' <summary>
    ''' Opens the output settings page again in the chosen language. Closing the old page saves its
    ''' values into IndataConfig, and the new page loads them.
    ''' </summary>
    Public Sub ShowPage()
        If fr IsNot Nothing Then fr.Close()
        fr = New Frm_Output
        LanguageHelper.SetLanguage(IIf(Define.InitValue(1) = 1, "en", "zh-CN"), fr)
        fr.TopLevel = False
        fr.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        fr.Dock = DockStyle.Fill
        Panel1.Controls.Add(fr)
        fr.Show()
    End Sub

    Public Sub TreeLanguage()
        Dim en As Boolean = (Define.InitValue(1) = 1)
        TreeView1.Nodes(0).Text = IIf(en, "Outputs Setting", "输出口设置")
        MenuPort.Text = IIf(en, "Port", "通讯端口")
        MenuBaud.Text = IIf(en, "Baud Rate", "波特率")
        MenuRead.Text = IIf(en, "Read Config", "读取配置")
        MenuWrite.Text = IIf(en, "Write Config", "写入配置")
        MenuLanguage.Text = IIf(en, "Language", "语言")
        MenuChinese.Text = IIf(en, ParaSet.Language_E(0), ParaSet.Language_C(0))
        MenuEnglish.Text = IIf(en, ParaSet.Language_E(1), ParaSet.Language_C(1))
        MenuChinese.Checked = Not en
        MenuEnglish.Checked = en
    End Sub

    Private Sub MenuLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuChinese.Click, MenuEnglish.Click
        Define.InitValue(1) = IIf(sender Is MenuEnglish, "1", "0")
        Common.SaveInitValue(1)
        Initial_Value.AlarmName()
        Initial_Value.Fun_Name_init()
        TreeLanguage()
        ShowPage()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Define.Tag_treeview = e.Node.Tag
    End Sub
#End Region

#Region "通讯设置"
    ''' <summary>
    ''' Closes the port and opens it on the name in InitValue(2), if there is one.
    ''' </summary>
    Public Sub OpenPort()
        If Define.COM.IsOpen Then Define.COM.Close()
        ToolStripComboBoxPort.Text = Define.InitValue(2)
        If Define.InitValue(2) = "" Then Exit Sub
        Try
            Define.COM.PortName = Define.InitValue(2)
            Define.COM.Open()
        Catch ex As Exception
            MsgBox(Common.Info(ParaSet.info_Text.通讯失败), MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub MenuPort_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPort.DropDownOpening
        Dim name As String = ToolStripComboBoxPort.Text
        ToolStripComboBoxPort.Items.Clear()
        ToolStripComboBoxPort.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        ToolStripComboBoxPort.Text = name
    End Sub

    ''' <summary>
    ''' The port is taken when the menu closes: a name chosen from the list, or typed, such as a
    ''' pseudo-terminal that the list does not show.
    ''' </summary>
    Private Sub MenuPort_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuPort.DropDownClosed
        Dim name As String = ToolStripComboBoxPort.Text.Trim
        If name = Define.InitValue(2) And (Define.COM.IsOpen Or name = "") Then Exit Sub
        Define.InitValue(2) = name
        Common.SaveInitValue(2)
        OpenPort()
    End Sub

    Private Sub Baud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click, ToolStripMenuItem2.Click, ToolStripMenuItem3.Click, ToolStripMenuItem4.Click, ToolStripMenuItem5.Click
        Define.InitValue(3) = sender.Text
        Common.SaveInitValue(3)
        Define.COM.BaudRate = CInt(Define.InitValue(3))
        For Each item As ToolStripMenuItem In MenuBaud.DropDownItems
            item.Checked = item Is sender
        Next
    End Sub
#End Region

#Region "读写配置"
    Private Sub MenuRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRead.Click
        ' The next tick runs step 5 of Module_Main.
        Define.ComCmd.RConfig = True
        Define.WorkNum = 4
    End Sub

    Private Sub MenuWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuWrite.Click
        ' The next tick runs step 6 of Module_Main.
        Define.ComCmd.WConfig = True
        Define.WorkNum = 5
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' WriteConfig stops at its next index.
        Define.CancelFlag = 0
    End Sub
#End Region
End Class
