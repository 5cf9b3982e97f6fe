''' <summary>AppUpdater against a static server of the test's own, and AutoUpdateEXE.</summary>
Public Class UpdateTests
    Inherits UiTest

    ''' <summary>
    ''' These folders and the marker sit at fixed temp paths shared by every test here; Url uses
    ''' port 18026, the one Serve starts the server on.
    ''' </summary>
    Private ReadOnly Served As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "timeferret-served")).FullName
    Private ReadOnly Downloads As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "timeferret-downloads")).FullName
    Private ReadOnly Marker As String = Path.Combine(Path.GetTempPath(), "timeferret-update-ran")
    Private Const Url As String = "http://127.0.0.1:18026/"

    ''' <summary>
    ''' Clears the marker and earlier downloads, so a file left by a previous test cannot satisfy
    ''' MarkerAppears or the empty-folder check.
    ''' </summary>
    Public Sub New()
        File.Delete(Marker)
        For Each file As String In Directory.GetFiles(Downloads)
            IO.File.Delete(file)
        Next
    End Sub

    ''' <summary>A small exe that leaves the marker file when it runs.</summary>
    Private Sub WriteUpdateExe(fileName As String)
        ' Compiles a one-line C# program whose exe writes "ran" to the marker, which is how the
        ' tests see that an update ran; any compile error fails the test at once.
        Using compiler As New Microsoft.CSharp.CSharpCodeProvider()
            Dim result As CompilerResults = compiler.CompileAssemblyFromSource(New CompilerParameters() With {.GenerateExecutable = True, .OutputAssembly = fileName},
                "class Update { static void Main() { System.IO.File.WriteAllText(@""" & Marker & """, ""ran""); } }")
            Assert.Empty(result.Errors)
        End Using
    End Sub

    ''' <summary>
    ''' The version file holds one line, the version and the file name split by a bar. python3's
    ''' http.server serves the folder, StartServer waits until the port answers, and adding the
    ''' server to Helpers lets Dispose stop it.
    ''' </summary>
    Private Sub Serve(versionLine As String)
        File.WriteAllText(Path.Combine(Served, "AutoUpdate.txt"), versionLine)
        WriteUpdateExe(Path.Combine(Served, "update.exe"))
        Helpers.Add(StartServer(18026, "python3", "-m http.server 18026 --bind 127.0.0.1", Served))
    End Sub

    ''' <summary>
    ''' Polls up to 100 times at 100 ms, about ten seconds, because the exe runs as a separate
    ''' process.
    ''' </summary>
    Private Function MarkerAppears() As Boolean
        For attempt As Integer = 1 To 100
            If File.Exists(Marker) Then Return True
            Thread.Sleep(100)
        Next
        Return False
    End Function

    <Fact>
    Public Sub ANewerVersionIsDownloadedAndAutoUpdateExeRunsIt()
        Serve("9.9.9|update.exe")
        Dim updater As New AppUpdater(42)
        ' 9.9.9 is newer than 1.0.0, so the served version comes back.
        Assert.Equal("9.9.9", updater.CheckForUpdate(Url, "AutoUpdate.txt", "1.0.0"))

        ' The download completes asynchronously: OnAsyncComplete sets the event, and the test
        ' waits at most 30 seconds for it.
        Dim downloaded As New ManualResetEvent(False)
        AddHandler updater.OnAsyncComplete, Sub(sender, e) downloaded.Set()
        updater.UpdateIfNewer(Url, "AutoUpdate.txt", Downloads, "1.0.0")
        ' A client may subscribe to the progress only once the download runs.
        AddHandler updater.OnDownloadProgressChanged, AddressOf updater.HandleDownloadProgress
        Assert.True(downloaded.WaitOne(30000))
        ' The file lands in the download folder under the name taken from the version line.
        Assert.Equal(Path.Combine(Downloads, "update.exe"), updater.LocalFilePath)

        ' No process has this name, so nothing has to close first, yet the update exe must still
        ' run and leave the marker.
        AppUpdater.StartUpdaterProcess("tf-no-such-program", AppDomain.CurrentDomain.BaseDirectory, updater.LocalFilePath)
        Assert.True(MarkerAppears())
    End Sub

    <Fact>
    Public Sub AnOlderOrEqualVersionDownloadsNothingAndNoServerIsAnError()
        Serve("1.0.0|update.exe")
        Dim updater As New AppUpdater(42)
        ' When the served version is not newer, the current version passed in comes back: served
        ' 1.0.0 against current 1.0.1 returns 1.0.1.
        Assert.Equal("1.0.0", updater.CheckForUpdate(Url, "AutoUpdate.txt", "1.0.0"))
        Assert.Equal("1.0.1", updater.CheckForUpdate(Url, "AutoUpdate.txt", "1.0.1"))
        ' Nothing newer is served, so nothing is downloaded, LocalFilePath stays empty and no
        ' error is flagged.
        updater.UpdateIfNewer(Url, "AutoUpdate.txt", Downloads, "1.0.0")
        Assert.Equal("", updater.LocalFilePath)
        Assert.Empty(Directory.GetFiles(Downloads))
        Assert.False(updater.IsErrored)

        Dim unreachable As New AppUpdater(42)
        ' Nothing listens on port 18027, so the check returns an empty string, flags the error and
        ' keeps a message.
        Assert.Equal("", unreachable.CheckForUpdate("http://127.0.0.1:18027/", "AutoUpdate.txt", "1.0.0"))
        Assert.True(unreachable.IsErrored)
        Assert.StartsWith(EncodedStringTable.na, unreachable.LastErrorMessage)
    End Sub

    <Fact>
    Public Sub AutoUpdateExeClosesTheNamedProcessAndRunsTheUpdate()
        ' A copy of sleep named tfupdsleeper gives AutoUpdateEXE a process to find by that name;
        ' it would sleep 300 seconds, and Helpers lets Dispose kill it if it survives.
        Dim sleeper As String = Path.Combine(Path.GetTempPath(), "timeferret-bin", "tfupdsleeper")
        File.Copy("/bin/sleep", sleeper, True)
        Helpers.Add(Process.Start(sleeper, "300"))
        Dim update As String = Path.Combine(Downloads, "update.exe")
        WriteUpdateExe(update)

        ' AutoUpdateEXE runs under mono, given the name of the process to close and the path of
        ' the update to run.
        Using autoUpdate As Process = Process.Start("mono", String.Format("""{0}"" tfupdsleeper ""{1}""", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AutoUpdateEXE.exe"), update))
            Assert.True(autoUpdate.WaitForExit(30000))
        End Using
        ' Helpers(0) is the sleeper, which must end within five seconds, and the update must have
        ' left the marker.
        Assert.True(Helpers(0).WaitForExit(5000))
        Assert.True(File.Exists(Marker))
    End Sub

    <Fact>
    Public Sub AVersionIsNewerByItsMajorThenMinorThenRevision()
        ' Versions compare part by part as numbers, major first, then minor, then revision. So
        ' 1.2.10 is newer than 1.2.3, and an equal version is not newer.
        Assert.True(AppUpdater.IsNewerVersion("1.9.9", "2.0.0"))
        Assert.True(AppUpdater.IsNewerVersion("1.2.9", "1.3.0"))
        Assert.True(AppUpdater.IsNewerVersion("1.2.3", "1.2.4"))
        Assert.False(AppUpdater.IsNewerVersion("1.2.3", "1.2.3"))
        Assert.False(AppUpdater.IsNewerVersion("2.0.0", "1.9.9"))
        Assert.False(AppUpdater.IsNewerVersion("1.3.0", "1.2.9"))
        Assert.True(AppUpdater.IsNewerVersion("1.2.3", "1.2.10"))
    End Sub

End Class
