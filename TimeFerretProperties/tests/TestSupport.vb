<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Shared steps of the tests: a fresh database, the form's controls, and dialogs.</summary>
Public Module TestSupport

    ''' <summary>Opens a new database the way the main window does, at the path App.config names.</summary>
    Public Function FreshDatabase() As String
        Dim fileName As String = Path.Combine(AppHelpers.DataFolder(), Configuration.ConfigurationManager.AppSettings("DatabaseFile"))
        CSDatabase.Open(Path.GetTempFileName())
        File.Delete(fileName)
        MainForm.OpenDatabase(fileName)
        Return fileName
    End Function

    ''' <summary>A private field of a form, such as one of its controls.</summary>
    Public Function Field(Of T)(owner As Object, name As String) As T
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Return CType(If(owner.GetType().GetField(name, flags), owner.GetType().GetField("_" & name, flags)).GetValue(owner), T)
    End Function

    ''' <summary>Clicks a control that has no PerformClick, such as a link label.</summary>
    Public Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Adds a usage row as the main window writes them.</summary>
    Public Function AddUsage(programId As Integer, activityId As Integer, taskId As Integer, seconds As Integer, lastUsed As DateTime) As UsageQueries
        Dim usage As UsageQueries = UsageQueries.[New]()
        usage.ProgramID = programId
        usage.ActivityID = activityId
        usage.TaskID = taskId
        usage.TimeInSeconds = seconds
        usage.TimeLastUsed = lastUsed.ToString("yyyy-MM-dd HH:mm:ss")
        usage.Save()
        Return usage
    End Function

    Public Function NewActivity(name As String) As Activity
        Dim item As Activity = Activity.[New]()
        item.Name = name
        item.Save()
        Return item
    End Function

    Public Function NewTask(name As String) As TaskRecord
        Dim item As TaskRecord = TaskRecord.[New]()
        item.Name = name
        item.Save()
        Return item
    End Function

    ''' <summary>Lets the forms handle their pending messages for a while.</summary>
    Public Sub Pump(Optional milliseconds As Integer = 200)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    ''' <summary>
    ''' Runs the action, which opens a modal window, and answers that window with respond once
    ''' it shows. Returns the window's caption.
    ''' </summary>
    Public Function AnswerModal(action As Action, respond As Action(Of Form), Optional maxSeconds As Integer = 30) As String
        Dim before As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Dim caption As String = Nothing
        Dim started As DateTime = DateTime.Now
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim shown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not before.Contains(f) AndAlso f.Visible AndAlso f.Modal)
                If shown IsNot Nothing Then
                    timer.Stop()
                    caption = shown.Text
                    respond(shown)
                ElseIf (DateTime.Now - started).TotalSeconds > maxSeconds Then
                    timer.Stop()
                End If
            End Sub
        timer.Start()
        action()
        timer.Stop()
        timer.Dispose()
        Return caption
    End Function
End Module

''' <summary>
''' Base of the tests: error dialogs and update checks off unless a test turns them on, and a
''' stand-in for xdg-open on PATH that records what the program hands to the system to open.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected Shared ReadOnly OpenedLog As String = Path.Combine(Path.GetTempPath(), "timeferret-opened.log")

    ''' <summary>Processes the test started (servers, X clients); ended when the test ends.</summary>
    Protected ReadOnly Helpers As New List(Of Process)

    Shared Sub New()
        WindowsFormsSynchronizationContext.AutoInstall = False
        Dim bin As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "timeferret-bin")).FullName
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & OpenedLog & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Protected Sub New()
        Settings.Default.Reset()
        Settings.Default.IsBugReportingEnabled = False
        Settings.Default.IsAppRequestingUpdates = False
        File.Delete(OpenedLog)
    End Sub

    ''' <summary>What was handed to the system to open, waiting a little for the expected count.</summary>
    Protected Function Opened(Optional expected As Integer = 1) As String()
        For attempt As Integer = 1 To 50
            If File.Exists(OpenedLog) AndAlso File.ReadAllLines(OpenedLog).Length >= expected Then Exit For
            Pump(100)
        Next
        Return If(File.Exists(OpenedLog), File.ReadAllLines(OpenedLog), New String() {})
    End Function

    ''' <summary>The repository's folder, for the stand-ins in stubs/.</summary>
    Protected Shared Function RepositoryPath(ParamArray parts As String()) As String
        Return Path.GetFullPath(Path.Combine({AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."}.Concat(parts).ToArray()))
    End Function

    ''' <summary>Starts a helper process of the test's own and waits until its port answers.</summary>
    Protected Shared Function StartServer(port As Integer, fileName As String, arguments As String, Optional folder As String = Nothing) As Process
        Dim server As Process = Process.Start(New ProcessStartInfo(fileName, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .WorkingDirectory = If(folder, Path.GetTempPath())})
        For attempt As Integer = 1 To 100
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                    Return server
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return server
    End Function

    ''' <summary>What the program appended to its error log while the action ran.</summary>
    Protected Shared Function LoggedDuring(action As Action) As String
        Dim log As String = Path.Combine(AppHelpers.DataFolder(), "error.log")
        File.AppendAllText(log, "")
        Dim logged As Integer = CInt(New FileInfo(log).Length)
        action()
        Return File.ReadAllText(log).Substring(logged)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each helper As Process In Helpers
            If Not helper.HasExited Then helper.Kill()
            helper.WaitForExit()
        Next
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            form.Dispose()
        Next
    End Sub
End Class
