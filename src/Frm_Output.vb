''' <summary>
''' Shows and edits one block of sixteen entries of the shared Define.IndataConfig array, beginning
''' at Start_Add: six per output for two outputs, then four limit values. ReadValue copies the array
''' into the combo boxes and MyControl fields, and WriteValue copies them back using the same index
''' mapping. Load fills the lists and then reads; EnabledChanged reads or writes according to
''' Define.ReadWriteFlag; closing always writes. The selection handler on the two output combos
''' shows or hides their panels and GroupBox4.
''' </summary>
Public Class Frm_Output
#Region "变量定义"
    Dim Display_Over As Boolean = False '显示结束标志
    ''' <summary>
    ''' First array index of this form's block. Output 1 uses 95 to 100, output 2 uses 101 to 106,
    ''' and the limits use 107 to 110.
    ''' </summary>
    Dim Start_Add As Integer = 95  '起始地址
#End Region

#Region "窗体调用时，子窗体数据初始化，写入数据后调用"
    Private Sub Frm_Output_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Flag 1 refreshes the controls from the array, and flag 2 stores the controls into it.
        ' Any other value does nothing.
        If Define.ReadWriteFlag = 1 Then
            ReadValue()
        ElseIf Define.ReadWriteFlag = 2 Then
            WriteValue()
        End If
        ' Cleared after every enable change, so a later enable toggle does nothing unless the flag
        ' is set again.
        Define.ReadWriteFlag = 0
    End Sub
#End Region

#Region "窗体关闭时"
    Private Sub Frm_Output_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves edits into the array so that they survive closing the form.
        WriteValue()
    End Sub
#End Region

#Region "名称变换"
    Private Sub Language_Translate()
        ' InitValue(1) = 0 selects the Chinese captions. Any other value gives English.
        If Define.InitValue(1) = 0 Then
            GroupBox1.Text = "输出口设置"
            MyControl3.CName = "电压上限值"
            MyControl4.CName = "电压下限值"
            MyControl5.CName = "频率上限值"
            MyControl6.CName = "频率下限值"
        Else
            GroupBox1.Text = "Outputs Setting"
            MyControl3.CName = "Volt.Max"
            MyControl4.CName = "Volt.Min"
            MyControl5.CName = "Freq.Max"
            MyControl6.CName = "Freq.Min"
        End If
    End Sub
#End Region

#Region "窗口初始化"
    Private Sub Frm_Output_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Define.Display_Str = False
        ' The lists must be filled before ReadValue sets SelectedIndex, because an index beyond
        ' the item count throws. ComboBox2 and ComboBox4 share one list, and ComboBox1 and
        ' ComboBox3 share another.
        Common.AddComboItem(ComboBox2, ParaSet.Output_C, ParaSet.Output_E)
        Common.AddComboItem(ComboBox4, ParaSet.Output_C, ParaSet.Output_E)
        Common.AddComboItem(ComboBox1, ParaSet.OutputAv_C, ParaSet.OutputAv_E)
        Common.AddComboItem(ComboBox3, ParaSet.OutputAv_C, ParaSet.OutputAv_E)

        Common.AddComboItem(ComboBox5, ParaSet.Output_Alarm_List_C, ParaSet.Output_Alarm_List_E)
        Common.AddComboItem(ComboBox6, ParaSet.Output_Alarm_List_C, ParaSet.Output_Alarm_List_E)
        Common.AddComboItem(ComboBox7, ParaSet.Output_Alarm_List_C, ParaSet.Output_Alarm_List_E)
        Common.AddComboItem(ComboBox8, ParaSet.Output_Alarm_List_C, ParaSet.Output_Alarm_List_E)
        Common.AddComboItem(ComboBox9, ParaSet.Output_Alarm_List_C, ParaSet.Output_Alarm_List_E)
        Common.AddComboItem(ComboBox10, ParaSet.Output_Alarm_List_C, ParaSet.Output_Alarm_List_E)
        Common.AddComboItem(ComboBox11, ParaSet.Output_Alarm_List_C, ParaSet.Output_Alarm_List_E)
        Common.AddComboItem(ComboBox12, ParaSet.Output_Alarm_List_C, ParaSet.Output_Alarm_List_E)
        Language_Translate()
        ReadValue()
        ' Becomes True only once the lists, captions and values are all in place.
        Display_Over = True
    End Sub
#End Region

#Region "读数据"
    Private Sub ReadValue()
        Try
            ' The offset is +0 for output 1 and +6 for output 2. Within each output, slot 0 is
            ' ComboBox2/4, slot 1 is ComboBox1/3, and slots 2 to 5 are the four alarm combos. For
            ' example, ComboBox4 reads 95 + 6 + 0 = 101.
            ComboBox1.SelectedIndex = Define.IndataConfig(Start_Add + 0 + 1)
            ' Setting these indexes raises SelectedIndexChanged, so the panel and GroupBox4
            ' visibility follow the stored values.
            ComboBox2.SelectedIndex = Define.IndataConfig(Start_Add + 0 + 0)
            ComboBox3.SelectedIndex = Define.IndataConfig(Start_Add + 6 + 1)
            ComboBox4.SelectedIndex = Define.IndataConfig(Start_Add + 6 + 0)

            ComboBox5.SelectedIndex = Define.IndataConfig(Start_Add + 0 + 2)
            ComboBox6.SelectedIndex = Define.IndataConfig(Start_Add + 0 + 3)
            ComboBox7.SelectedIndex = Define.IndataConfig(Start_Add + 0 + 4)
            ComboBox8.SelectedIndex = Define.IndataConfig(Start_Add + 0 + 5)

            ComboBox9.SelectedIndex = Define.IndataConfig(Start_Add + 6 + 2)
            ComboBox10.SelectedIndex = Define.IndataConfig(Start_Add + 6 + 3)
            ComboBox11.SelectedIndex = Define.IndataConfig(Start_Add + 6 + 4)
            ComboBox12.SelectedIndex = Define.IndataConfig(Start_Add + 6 + 5)

            MyControl3.CTrackValue = Define.IndataConfig(Start_Add + 12)
            MyControl4.CTrackValue = Define.IndataConfig(Start_Add + 13)
            MyControl5.CTrackValue = Define.IndataConfig(Start_Add + 14)
            MyControl6.CTrackValue = Define.IndataConfig(Start_Add + 15)

            ' The reference text is array value / 10 to one decimal. For example, 2205 gives
            ' "220.5". The voltage pair uses entry 1, and the frequency pair uses entry 22.
            MyControl3.CTrackValue_init = Format(Define.IndataConfig(1) / 10, "0.0")
            MyControl4.CTrackValue_init = Format(Define.IndataConfig(1) / 10, "0.0")
            MyControl5.CTrackValue_init = Format(Define.IndataConfig(22) / 10, "0.0")
            MyControl6.CTrackValue_init = Format(Define.IndataConfig(22) / 10, "0.0")

        Catch ex As Exception
            ' The first failing assignment stops the rest. Controls set before it keep their new
            ' values.
            MsgBox(Me.Text & "   " & Common.Info(ParaSet.info_Text.读取配置数据错误))
        End Try
    End Sub
#End Region

#Region "写数据"
    Public Sub WriteValue()
        Try
            ' The index mapping must stay identical to ReadValue, or values would land in the
            ' wrong slots.
            Define.IndataConfig(Start_Add + 0 + 1) = ComboBox1.SelectedIndex
            Define.IndataConfig(Start_Add + 0 + 0) = ComboBox2.SelectedIndex
            Define.IndataConfig(Start_Add + 6 + 1) = ComboBox3.SelectedIndex
            Define.IndataConfig(Start_Add + 6 + 0) = ComboBox4.SelectedIndex

            Define.IndataConfig(Start_Add + 0 + 2) = ComboBox5.SelectedIndex
            Define.IndataConfig(Start_Add + 0 + 3) = ComboBox6.SelectedIndex
            Define.IndataConfig(Start_Add + 0 + 4) = ComboBox7.SelectedIndex
            Define.IndataConfig(Start_Add + 0 + 5) = ComboBox8.SelectedIndex

            Define.IndataConfig(Start_Add + 6 + 2) = ComboBox9.SelectedIndex
            Define.IndataConfig(Start_Add + 6 + 3) = ComboBox10.SelectedIndex
            Define.IndataConfig(Start_Add + 6 + 4) = ComboBox11.SelectedIndex
            Define.IndataConfig(Start_Add + 6 + 5) = ComboBox12.SelectedIndex

            Define.IndataConfig(Start_Add + 12) = MyControl3.CTrackValue
            Define.IndataConfig(Start_Add + 13) = MyControl4.CTrackValue
            Define.IndataConfig(Start_Add + 14) = MyControl5.CTrackValue
            Define.IndataConfig(Start_Add + 15) = MyControl6.CTrackValue

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "输出口告警越限选择"

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged, ComboBox4.SelectedIndexChanged
        Dim a As ComboBox
        a = sender
        ' Index 27 shows only the panel belonging to the combo that changed: Panel1 for ComboBox2,
        ' Panel2 for ComboBox4.
        If a.SelectedIndex = 27 Then
            Select Case a.Name
                Case "ComboBox2"
                    Panel1.Visible = True
                Case "ComboBox4"
                    Panel2.Visible = True
            End Select
        Else
            Select Case a.Name
                Case "ComboBox2"
                    Panel1.Visible = False
                Case "ComboBox4"
                    Panel2.Visible = False
            End Select

        End If
        ' Both combos are checked on every change. GroupBox4 is enabled while either combo is at
        ' 33, and it is disabled only when neither is.
        If (ComboBox2.SelectedIndex = 33 Or ComboBox4.SelectedIndex = 33) Then
            GroupBox4.Enabled = True
        Else
            GroupBox4.Enabled = False
        End If
    End Sub
#End Region


End Class
