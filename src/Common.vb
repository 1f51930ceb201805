''' <summary>
''' Saved settings and the choice between the Chinese and English texts.
''' </summary>
Module Common
    Public Const AppName As String = "HMP300"
    Public Const SettingSection As String = "Setting"
    Public ReadOnly SettingKey() As String = {"Model", "Language", "Port", "BaudRate"}

    ''' <summary>
    ''' Fills InitValue(0..3) from the saved settings.
    ''' </summary>
    Public Sub ReadInitValue()
        Dim defaults() As String = {"", "0", "", "9600"}
        For i As Integer = 0 To 3
            Define.InitValue(i) = GetSetting(AppName, SettingSection, SettingKey(i), defaults(i))
        Next
    End Sub

    ''' <summary>
    ''' Saves InitValue(index) under its key.
    ''' </summary>
    Public Sub SaveInitValue(ByVal index As Integer)
        SaveSetting(AppName, SettingSection, SettingKey(index), Define.InitValue(index))
    End Sub

    Public Function Info(ByVal info_Text As ParaSet.info_Text) As String
        If Define.InitValue(1) = 1 Then Return ParaSet.info_Text_E(info_Text)
        Return ParaSet.info_Text_C(info_Text)
    End Function

    Public Sub AddComboItem(ByVal box As ComboBox, ByVal list_C() As String, ByVal list_E() As String)
        box.Items.Clear()
        If Define.InitValue(1) = 1 Then
            box.Items.AddRange(list_E)
        Else
            box.Items.AddRange(list_C)
        End If
    End Sub
End Module
