''' <summary>
''' The main window: records the time of the program in front under the current activity and
''' task, lists the tracked programs and opens the activity dialog and the usage reports.
''' </summary>
Public Class MainForm

    Private Const UpdateFile As String = "AutoUpdate.txt"

    ' Any negative id means none chosen, as in ActivityTaskForm.
    Private m_ActivityId As Integer = -1
    Private m_TaskId As Integer = -1
    Private m_ActivityName As String = ""
    Private m_Usage As UsageQueries
    Private m_LastTick As DateTime

    ''' <summary>Opens the database file, running the shipped schema when the file is new.</summary>
    Public Shared Sub OpenDatabase(ByVal fileName As String)
        Dim isNew As Boolean = Not File.Exists(fileName)
        CSDatabase.Open(fileName)
        If isNew Then
            CSDatabase.GetScalar(File.ReadAllText(AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings("SchemaFile"))))
        End If
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            OpenDatabase(Path.Combine(AppHelpers.DataFolder(), ConfigurationManager.AppSettings("DatabaseFile")))
            Bounds = New Rectangle(Settings.Default.ScreenXLoc, Settings.Default.ScreenYLoc, Settings.Default.ScreenWidth, Settings.Default.ScreenHeight)
            LoadPrograms()
            If Settings.Default.IsAppRequestingUpdates AndAlso Settings.Default.NextVersionCheck <= DateTime.Today Then
                CheckForUpdate()
            End If
            m_LastTick = DateTime.Now
            trackTimer.Start()
        Catch ex As Exception
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
        End Try
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        trackTimer.Stop()
        Dim windowBounds As Rectangle = If(WindowState = FormWindowState.Normal, Bounds, RestoreBounds)
        Settings.Default.ScreenXLoc = windowBounds.X
        Settings.Default.ScreenYLoc = windowBounds.Y
        Settings.Default.ScreenWidth = windowBounds.Width
        Settings.Default.ScreenHeight = windowBounds.Height
        Settings.Default.Save()
    End Sub

    Private Sub LoadPrograms()
        lstPrograms.DataSource = Nothing
        lstPrograms.DisplayMember = EncodedStringTable.Name
        lstPrograms.ValueMember = EncodedStringTable.ID
        lstPrograms.DataSource = ProgramUsedRecord.List()
        lstPrograms.ClearSelected()
    End Sub

    ''' <summary>
    ''' Adds the whole seconds since the last tick to the usage row of the program in front; a
    ''' change of program, activity or task starts a new row.
    ''' </summary>
    Private Sub trackTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles trackTimer.Tick
        Try
            Dim seconds As Integer = CInt(Math.Floor((DateTime.Now - m_LastTick).TotalSeconds))
            m_LastTick = m_LastTick.AddSeconds(seconds)

            Dim window As IntPtr = WindowInfo.GetForegroundHandle()
            Dim processId As Integer = WindowInfo.GetProcessId(window)
            If window = IntPtr.Zero OrElse processId = 0 Then Return
            Dim program As Process = Process.GetProcessById(processId)
            Dim programId As Integer = CSObject(Of ProgramUsedRecord).[New]().FindOrCreate(program.ProcessName,
                WindowInfo.GetForegroundWindowTitle(), ExecutablePath(program))

            If m_Usage Is Nothing OrElse m_Usage.ProgramID <> programId OrElse m_Usage.ActivityID <> m_ActivityId OrElse m_Usage.TaskID <> m_TaskId Then
                m_Usage = UsageQueries.[New]()
                m_Usage.ProgramID = programId
                m_Usage.ActivityID = m_ActivityId
                m_Usage.TaskID = m_TaskId
                If Not CType(lstPrograms.DataSource, CSList(Of ProgramUsedRecord)).Any(Function(p) p.ID = programId) Then LoadPrograms()
            End If
            m_Usage.TimeInSeconds += seconds
            m_Usage.TimeLastUsed = m_LastTick.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            m_Usage.Save()
            kprlblCurrent.Text = program.ProcessName & If(m_ActivityName = "", "", " - " & m_ActivityName)
        Catch ex As Exception
            trackTimer.Stop()
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
            trackTimer.Start()
        End Try
    End Sub

    Private Shared Function ExecutablePath(ByVal program As Process) As String
        Try
            Return program.MainModule.FileName
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub kprbtnActivity_Click(ByVal sender As Object, ByVal e As EventArgs) Handles kprbtnActivity.Click
        Try
            Using dialog As New ActivityTaskForm(m_ActivityId, m_TaskId)
                dialog.ShowDialog(Me)
                m_ActivityId = dialog.ActivityId
                m_TaskId = dialog.TaskId
            End Using
            Dim current As Activity = Activity.Read(m_ActivityId)
            m_ActivityName = If(current Is Nothing, "", current.Name)
        Catch ex As Exception
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
        End Try
    End Sub

    Private Sub kprbtnProgramUsage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles kprbtnProgramUsage.Click
        Dim ids As Integer() = lstPrograms.SelectedItems.Cast(Of ProgramUsedRecord)().Select(Function(p) p.ID).ToArray()
        Dim report As UsageReportForm = If(ids.Length = 0, New UsageReportForm(), New UsageReportForm(ids))
        report.Show()
    End Sub

    Private Sub kprbtnActivityUsage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles kprbtnActivityUsage.Click
        Dim report As New UsageReportForm2(AppHelpers.ProgramScope.Default)
        report.Show()
    End Sub

    Private Sub MainForm_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        If WindowState = FormWindowState.Minimized AndAlso Settings.Default.HideWhenMinimized AndAlso Not trayIcon.Visible Then
            trayIcon.Visible = True
            Hide()
        End If
    End Sub

    Private Sub trayIcon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles trayIcon.Click
        Show()
        WindowState = FormWindowState.Normal
        trayIcon.Visible = False
    End Sub

    ''' <summary>
    ''' Asks the update server for a newer version; on the user's yes it is downloaded and handed
    ''' to AutoUpdateEXE, and the program exits.
    ''' </summary>
    Private Sub CheckForUpdate()
        Dim updater As New AppUpdater(Settings.Default.RunID)
        Dim newVersion As String = updater.CheckForUpdate(Settings.Default.WebsiteURL, UpdateFile, Application.ProductVersion)
        If Not updater.IsErrored AndAlso newVersion <> "" AndAlso newVersion <> Application.ProductVersion Then
            Settings.Default.NewVersion = newVersion
            If MessageBox.Show(String.Format("Version {0} of {1} is available. Download and install it now?", newVersion, Application.ProductName),
                               Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                AddHandler updater.OnDownloadProgressChanged, AddressOf updater.HandleDownloadProgress
                AddHandler updater.OnAsyncComplete, Sub(source, args) UpdateDownloaded(updater, args)
                updater.UpdateIfNewer(Settings.Default.WebsiteURL, UpdateFile, Path.GetTempPath(), Application.ProductVersion)
            End If
        End If
        Settings.Default.NextVersionCheck = DateTime.Today.AddDays(1)
        Settings.Default.Save()
    End Sub

    Private Sub UpdateDownloaded(ByVal updater As AppUpdater, ByVal e As AsyncCompletedEventArgs)
        If e.Error IsNot Nothing OrElse e.Cancelled Then Return
        AppUpdater.StartUpdaterProcess(Process.GetCurrentProcess().ProcessName, Application.StartupPath, updater.LocalFilePath)
        BeginInvoke(New MethodInvoker(AddressOf Application.Exit))
    End Sub

End Class
