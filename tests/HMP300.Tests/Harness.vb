<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's code on one thread of its own, as its message loop would, closing each
''' message box it shows and keeping its text.
''' </summary>
Public Module UI
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    Private Watcher As Windows.Forms.Timer
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Runs on each tick of the watcher, also while the program waits for the module.
    ''' </summary>
    Public OnTick As Action

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             If Watcher Is Nothing Then
                                 Watcher = New Windows.Forms.Timer With {.Interval = 50}
                                 AddHandler Watcher.Tick, AddressOf Watch
                                 Watcher.Start()
                             End If
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                f.Close()
            End If
        Next
        If OnTick IsNot Nothing Then OnTick()
    End Sub

    ''' <summary>
    ''' Lets the program run (its timer polls the module) until the condition holds.
    ''' </summary>
    Public Sub Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If watch.Elapsed.TotalSeconds > seconds Then Throw New TimeoutException("condition not met")
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>
    ''' Starts the program as a user does (saved settings, then FrmMain shown, whose Load runs
    ''' Works), runs the body with it and closes it again. With a module link, the body starts once
    ''' the program has identified the module.
    ''' </summary>
    Public Sub RunProgram(ByVal body As Action(Of HMP300.FrmMain), Optional ByVal link As ModuleLink = Nothing, Optional ByVal baud As String = "9600")
        Run(Sub()
                SaveSetting("HMP300", "Setting", "Port", If(link Is Nothing, "", link.App))
                SaveSetting("HMP300", "Setting", "Language", "0")
                SaveSetting("HMP300", "Setting", "BaudRate", baud)
                Messages.Clear()
                OnTick = Nothing
                Dim main As HMP300.FrmMain = HMP300.My.MyProject.Forms.FrmMain
                Try
                    main.Show()
                    If link IsNot Nothing Then Pump(Function() Define.InitValue(0) = "HMP300-HV")
                    body(main)
                Finally
                    main.Close()
                    Define.COM.Close()
                    Define.WorkNum = 0
                    Define.ComCmd = Nothing
                    Define.InitValue(0) = ""
                    Define.Tag_treeview = 0
                    Define.RemoteContorlFlag = 0
                    Define.ModAddr = 1
                End Try
            End Sub)
    End Sub
End Module

''' <summary>
''' A serial pair made by socat, with the stand-in module on its far end when asked; the lines
''' that the stand-in prints are kept.
''' </summary>
Public Class ModuleLink
    Implements IDisposable
    Public ReadOnly App As String
    Public ReadOnly Far As String
    Public ReadOnly Output As New List(Of String)
    Private ReadOnly Socat As Process
    Private ReadOnly Stub As Process

    Public Sub New(ByVal withModule As Boolean, ParamArray ByVal registers() As String)
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "hmp300-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        App = folder & "/app"
        Far = folder & "/module"
        Socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & App & " pty,raw,echo=0,link=" & Far) With {.UseShellExecute = False})
        WaitFor(Function() IO.File.Exists(Far))
        If Not withModule Then Exit Sub
        Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ModuleStub.exe")
        Stub = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & Far & " " & String.Join(" ", registers)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler Stub.OutputDataReceived, Sub(s, e)
                                                 If e.Data IsNot Nothing Then SyncLock Output : Output.Add(e.Data) : End SyncLock
                                             End Sub
        Stub.BeginOutputReadLine()
        WaitFor(Function() Lines().Any(Function(l) l.StartsWith("module ready")))
    End Sub

    Public Function Lines() As String()
        SyncLock Output
            Return Output.ToArray()
        End SyncLock
    End Function

    ''' <summary>
    ''' The registers and coils that the module was told to write, as "register=value".
    ''' </summary>
    Public Function Writes() As String()
        Return Lines().Where(Function(l) l.StartsWith("write ")).Select(Function(l) l.Substring(6).Replace(" = ", "=")).ToArray()
    End Function

    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition() OrElse watch.Elapsed.TotalSeconds > 20
            Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In {Stub, Socat}
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
        Next
    End Sub
End Class
