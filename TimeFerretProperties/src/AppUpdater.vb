Imports System.ComponentModel
Imports System.Net

Public Class AppUpdater
    Private _downloader As WebClient
    Private _runID As Integer

    'For passing along back to client apps
    Private _IsErrored As Boolean
    Private _ErrorMsg As String = ""
    Private _LocalDownloadedFilePath As String = ""

    Public Event OnAsyncComplete As AsyncCompleteHandler
    Public Event OnDownloadProgressChanged As DownloadProgressHandler

    Public Sub New(runID As Integer)
        _runID = runID
    End Sub

    'Do this each time you use it
    Private Function GetRunIDURLPart() As String
        Dim fullURL As String = ""
        If (_runID > 0) Then
            fullURL = EncodedStringTable.my & _runID
        End If

        Return fullURL
    End Function

    'Reads a text file on the web server, usually the update file
    Public Function ReadRemoteText(fileURL As String) As String
        Dim allText As String = ""
        fileURL = fileURL & GetRunIDURLPart()

        Try
            Using client As New WebClient
                client.Proxy.Credentials = CredentialCache.DefaultCredentials
                Using reader As System.IO.StreamReader = New System.IO.StreamReader(client.OpenRead(fileURL))
                    allText = reader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            _ErrorMsg = EncodedStringTable.na & ex.Message
            _IsErrored = True
        End Try

        Return allText
    End Function

    'Returns whether or not the new version number is greater than the old version number.
    Public Shared Function IsNewerVersion(oldVersion As String, newVersion As String) As Boolean
        Dim result As Boolean = False

        Dim newVersionArray As String() = newVersion.Split(New Char() {"."c})
        Dim newMajor As Integer = Convert.ToInt32(newVersionArray(0))
        Dim newMinor As Integer = Convert.ToInt32(newVersionArray(1))
        Dim newRevision As Integer = Convert.ToInt32(newVersionArray(2))

        Dim oldVersionArray As String() = oldVersion.Split(New Char() {"."c})
        Dim oldMajor As Integer = Convert.ToInt32(oldVersionArray(0))
        Dim oldMinor As Integer = Convert.ToInt32(oldVersionArray(1))
        Dim oldRevision As Integer = Convert.ToInt32(oldVersionArray(2))

        If (newMajor > oldMajor) OrElse _
            (newMajor = oldMajor AndAlso newMinor > oldMinor) OrElse _
            (newMajor = oldMajor AndAlso newMinor = oldMinor AndAlso newRevision > oldRevision) Then
            result = True
        End If
        Return result
    End Function

    'The AutoUpdate.txt file format should have one line like so (as an example):
    '2.0.9.0
    'This is a quick and easy way to know whether you should download from a URL.
    'Returns the current version if no newer version is found.
    Public Function CheckForUpdate(updateURL As String, updateFile As String, currentVersion As String) As String
        Dim result As String = ""
        Try
            Dim updatedVersion As String = ReadRemoteText(updateURL & updateFile)
            If Not String.IsNullOrEmpty(updatedVersion) Then
                Dim updateVersionArray As String() = updatedVersion.Split(New Char() {"|"c})
                If updateVersionArray.Length > 0 Then
                    If IsNewerVersion(currentVersion, updateVersionArray(0)) = True Then
                        result = updateVersionArray(0)
                    Else
                        result = currentVersion
                    End If
                End If
            End If
        Catch ex As Exception
            _ErrorMsg = EncodedStringTable.nc & ex.Message
            _IsErrored = True
        End Try
        Return result
    End Function

    Public Sub StartDownloadAsync(targetPath As String, localPath As String, fileToDownload As String)
        _downloader = New WebClient
        _downloader.Proxy.Credentials = CredentialCache.DefaultCredentials
        Dim downloadFilePath As String = IO.Path.Combine(localPath, fileToDownload)
        If (IO.File.Exists(downloadFilePath)) Then
            System.IO.File.Delete(downloadFilePath)
        End If
        _LocalDownloadedFilePath = downloadFilePath

        AddHandler _downloader.DownloadFileCompleted, Sub(sender, e) RaiseEvent OnAsyncComplete(sender, e)
        AddHandler _downloader.DownloadProgressChanged, Sub(sender, e) RaiseEvent OnDownloadProgressChanged(sender, e)
        Dim fileURI As New Uri(targetPath & fileToDownload & GetRunIDURLPart())
        _downloader.DownloadFileAsync(fileURI, downloadFilePath)
    End Sub

    'This method must be called to cancel an async download.
    Public Sub CancelDownload()
        If _downloader IsNot Nothing Then
            ' Yes, a download is in progress, so use the CancelAsync method to cancel.
            _downloader.CancelAsync()
        End If
    End Sub

    Public Sub HandleAsyncComplete(sender As Object, e As AsyncCompletedEventArgs)
        Console.WriteLine(String.Concat(EncodedStringTable.ne, e.UserState))
    End Sub

    Public Sub HandleDownloadProgress(sender As Object, e As DownloadProgressChangedEventArgs)

        Console.WriteLine(EncodedStringTable.nf, e.UserState, e.BytesReceived, _
            e.TotalBytesToReceive, e.ProgressPercentage)
    End Sub

    'Synchronous file download
    Private Function DownloadFileSync(ByVal URL As String, ByVal targetPath As String _
                              , ByVal filename As String) As String
        Dim wc As New WebClient
        wc.Proxy.Credentials = CredentialCache.DefaultCredentials
        Dim FileDest As String = targetPath & EncodedStringTable.nh & filename
        If System.IO.File.Exists(FileDest) Then
            System.IO.File.Delete(FileDest)
        End If
        wc.DownloadFile(URL & filename, FileDest)
        If (System.IO.File.Exists(FileDest)) Then
            Return FileDest
        Else
            Return ""
        End If
    End Function 'DownloadFileSync

    Public Sub UpdateIfNewer(updateURL As String, updateFile As String, targetFolder As String, currentVersion As String)
        Try
            Dim updatedVersion As String = ReadRemoteText(updateURL & updateFile)
            If Not String.IsNullOrEmpty(updatedVersion) Then
                Dim updateArray As String() = updatedVersion.Split(New Char() {"|"c})
                If IsNewerVersion(currentVersion, updateArray(0)) = True Then
                    StartDownloadAsync(updateURL, targetFolder, updateArray(1))
                End If
            End If
        Catch ex As Exception
            _ErrorMsg = EncodedStringTable.nj & ex.Message
            _IsErrored = True
        End Try
    End Sub

    Public Shared Sub StartUpdaterProcess(appProcessName As String, autoUpdatePath As String, localDownloadedFilePath As String)
        Dim autoUpdateExe As New System.Diagnostics.Process
        autoUpdateExe.StartInfo.FileName = System.IO.Path.Combine(autoUpdatePath, EncodedStringTable.nl)
        autoUpdateExe.StartInfo.Arguments = appProcessName & EncodedStringTable.nn & localDownloadedFilePath & EncodedStringTable.np
        autoUpdateExe.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        autoUpdateExe.Start()
    End Sub

    Public Property IsErrored() As Boolean
        Get
            Return _IsErrored
        End Get
        Set(ByVal value As Boolean)
            _IsErrored = value
        End Set
    End Property

    Public Property LastErrorMessage() As String
        Get
            Return _ErrorMsg
        End Get
        Set(ByVal value As String)
            _ErrorMsg = value
        End Set
    End Property


    Public Property LocalFilePath() As String
        Get
            Return _LocalDownloadedFilePath
        End Get
        Set(ByVal value As String)
            _LocalDownloadedFilePath = value
        End Set
    End Property

    Public Delegate Sub AsyncCompleteHandler(myObject As Object, e As AsyncCompletedEventArgs)
    Public Delegate Sub DownloadProgressHandler(myObject As Object, e As DownloadProgressChangedEventArgs)
End Class
