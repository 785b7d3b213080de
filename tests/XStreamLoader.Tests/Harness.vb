Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports X_StreamLoader

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one thread that owns every window, as the program's message loop does,
''' answers the dialogs that the program opens as a user would, and writes the outside programs
''' (engine, youtube-dl, browser) as small scripts that log their arguments.
''' </summary>
Public Module Harness

    ''' <summary>The program folder: the test runner runs from here under the program's name.</summary>
    Public ReadOnly Folder As String = Application.StartupPath
    ''' <summary>The texts of the message boxes answered since the window opened.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>What the next file or folder dialog picks.</summary>
    Public ChosenPath As String
    ''' <summary>Answers No instead of Yes to the next questions.</summary>
    Public AnswerNo As Boolean

    Private ui As Control

    ''' <summary>The program's My.Settings.</summary>
    Friend ReadOnly Property Settings As Global.X_StreamLoader.My.MySettings
        Get
            Return Global.X_StreamLoader.My.Settings
        End Get
    End Property

    Public Sub OnUi(body As Action)
        If ui Is Nothing Then StartUiThread()
        Dim failure As Exception = Nothing
        ui.Invoke(New MethodInvoker(Sub()
                                        Try
                                            body()
                                        Catch ex As Exception
                                            failure = ex
                                        End Try
                                    End Sub))
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub StartUiThread()
        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(Sub()
                                     ui = New Control()
                                     ui.CreateControl()
                                     Dim answering As New Windows.Forms.Timer With {.Interval = 100}
                                     AddHandler answering.Tick, AddressOf AnswerDialogs
                                     answering.Start()
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        ready.WaitOne()
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Select Case open.GetType().Name
                Case "MessageBoxForm"
                    Messages.Add(CStr(Field(open, "msgbox_text")))
                    Dim buttons As MessageBoxButtons = CType(Field(open, "msgbox_buttons"), MessageBoxButtons)
                    If buttons = MessageBoxButtons.YesNo Then
                        open.DialogResult = If(AnswerNo, DialogResult.No, DialogResult.Yes)
                    Else
                        open.DialogResult = DialogResult.OK
                    End If
                Case "DialogForm"
                    Dim dialog As Object = Field(open, "owner")
                    If TypeOf dialog Is FolderBrowserDialog Then
                        DirectCast(dialog, FolderBrowserDialog).SelectedPath = ChosenPath
                        open.DialogResult = DialogResult.OK
                    Else
                        DirectCast(Field(dialog, "fileNameComboBox"), ComboBox).Text = ChosenPath
                        DirectCast(Field(dialog, "openSaveButton"), Button).PerformClick()
                    End If
            End Select
        Next
    End Sub

    Private Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        Do
            Dim found As FieldInfo = type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If found IsNot Nothing Then Return found.GetValue(target)
            type = type.BaseType
        Loop
    End Function

    ''' <summary>Pumps the window's messages until the condition holds or the time is up.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Calls one of the form's private event handlers, as its control would.</summary>
    Public Sub Raise(form As Form1, handler As String, Optional e As EventArgs = Nothing, Optional sender As Object = Nothing)
        Dim method As MethodInfo = GetType(Form1).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        method.Invoke(form, New Object() {If(sender, form), If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>The program's config.ini as it stands.</summary>
    Public Function ConfigIni() As String
        Return File.ReadAllText(Path.Combine(Folder, "config.ini"))
    End Function

    ''' <summary>
    ''' Writes an outside program that logs its arguments to NAME.args (on one line, or a line
    ''' each) and prints them; one that keeps running does so until it is ended.
    ''' </summary>
    Public Function Tool(name As String, Optional keepsRunning As Boolean = False, Optional lineEach As Boolean = False) As String
        Dim toolPath As String = Path.Combine(Folder, "tools", name)
        Directory.CreateDirectory(Path.GetDirectoryName(toolPath))
        File.Delete(toolPath & ".args")
        File.WriteAllText(toolPath, "#!/bin/sh" & vbLf & "printf '%s\n' ""$" & If(lineEach, "@", "*") & """ >> ""$0.args""" & vbLf & "echo ""$*""" & vbLf &
                          If(keepsRunning, "exec sleep 60" & vbLf, ""))
        Process.Start("chmod", "+x """ & toolPath & """").WaitForExit()
        Return toolPath
    End Function

    ''' <summary>The arguments the tool was started with, once it has been.</summary>
    Public Function ToolArgs(name As String) As String
        Dim argsFile As String = Path.Combine(Folder, "tools", name & ".args")
        WaitFor(Function() File.Exists(argsFile))
        Return If(File.Exists(argsFile), File.ReadAllText(argsFile).Trim(), "")
    End Function

    ''' <summary>
    ''' Starts the program's window afresh as a user would find it: default settings, no favourites, config.ini
    ''' with the language and the engine, browser, youtube-dl and record paths, and xstreamloaderrc.
    ''' </summary>
    Private Function OpenForm(Optional language As String = "english") As Form1
        File.Delete(Path.Combine(Folder, "favorites.txt"))
        File.Delete(Path.Combine(Folder, "favorites_games.txt"))
        File.Delete(Path.Combine(Folder, "dl-urls.txt"))
        AnswerNo = False
        Directory.CreateDirectory(Path.Combine(Folder, "records"))
        File.WriteAllText(Path.Combine(Folder, "config.ini"),
                          "[language]" & vbCrLf & "language=" & language & vbCrLf &
                          "[Livestreamer]" & vbCrLf & "livestreamer=" & Tool("streamlink") & vbCrLf &
                          "[Browser]" & vbCrLf & "browser=" & Tool("browser") & vbCrLf &
                          "[Youtube-DL]" & vbCrLf & "youtube-dl=" & Tool("youtube-dl") & vbCrLf &
                          "[RecordPath]" & vbCrLf & "path=" & Path.Combine(Folder, "records") & "/" & vbCrLf)
        File.WriteAllText(Path.Combine(Folder, "xstreamloaderrc"), "player=" & Tool("player") & vbCrLf & "rtmpdump=" & Tool("rtmpdump") & vbCrLf)
        Return Reopen()
    End Function

    ''' <summary>Starts the program's window again from the files the last one left.</summary>
    Private Function Reopen() As Form1
        Settings.Reload()
        Messages.Clear()
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Runs a test's steps on a window opened afresh, or again from the files the last one left,
    ''' and closes it afterwards.
    ''' </summary>
    Public Sub WithForm(steps As Action(Of Form1), Optional language As String = "english", Optional reopen As Boolean = False)
        OnUi(Sub()
                 Dim form As Form1 = If(reopen, Harness.Reopen(), OpenForm(language))
                 Try
                     steps(form)
                 Finally
                     CloseForm(form)
                 End Try
             End Sub)
    End Sub

    ''' <summary>Closes the window and the command shell it opened.</summary>
    Private Sub CloseForm(form As Form1)
        Dim shell As Process = CType(GetType(Form1).GetProperty("RecordProcess", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), Process)
        shell.CancelOutputRead()
        If Not shell.HasExited Then shell.Kill()
        form.Close()
        form.Dispose()
    End Sub

End Module
