''' <summary>
''' Shared state of the program: the configuration tables, the serial port, the pending commands
''' and the step counter of MainF.Module_Main.
''' </summary>
Module Define
    Public Const MODULE_VERSION As String = "1.0"

    '配置数据：界面编辑值、模块读出值、默认值、通讯接收缓冲
    Public IndataConfig() As Integer
    Public ModConfig() As Integer
    Public InitConfig() As Integer
    Public InData() As Integer
    '实时数据
    Public RealTimeData() As Integer
    Public BitData() As Integer
    '校准数据
    Public JZSJData() As Integer
    Public JZDataBuf() As Integer
    Public JZAdress() As Integer
    Public JZFlag As Boolean

    '名称表
    Public GetName() As String
    Public GetActionName() As String
    Public ActionType() As String
    ''' <summary>
    ''' 0 model, 1 language (0 Chinese, 1 English), 2 port name, 3 baud rate.
    ''' </summary>
    Public InitValue(3) As String

    Public COM As New IO.Ports.SerialPort

    Structure Command
        Dim RConfig As Boolean
        Dim WConfig As Boolean
        Dim RData As Boolean
        Dim RModeConfig As Boolean
        Dim ReadEventLog As Boolean
        Dim WriteJZData As UShort
        Dim RemoteControl As UShort
    End Structure
    Public ComCmd As Command

    Public WorkNum As Byte
    ''' <summary>
    ''' 1 reloads the page from IndataConfig, 2 saves the page into it.
    ''' </summary>
    Public ReadWriteFlag As Byte
    ''' <summary>
    ''' 0 cancels the write in progress.
    ''' </summary>
    Public CancelFlag As Byte = 1
    Public Com_Hold As Boolean
    Public GetModule As Boolean
    Public Display_Output_Costom As Boolean
    Public Display_Str As Boolean
    Public ModAddr As Byte = 1
    Public ContorlType As Integer
    Public Tag_treeview As Integer
    Public RemoteContorlFlag As Integer
End Module
