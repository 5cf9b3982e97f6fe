''' <summary>
''' Runs MainForm against real X windows and local servers. Two client windows take turns in front
''' while the form's ticks record seconds per program and activity. The window bounds round-trip
''' through Settings. The buttons open the report forms and ActivityTaskForm with the current
''' choice, and a due update check reads a served version file. Timings are asserted as ranges
''' because each focus switch is followed by a fixed pump.
''' </summary>
Public Class MainFormTests
    Inherits UiTest

    ''' <summary>Starts an X client of the test's own, titled so that it can be focused.</summary>
    Private Sub StartClient(program As String, title As String)
        ' The title is a single argument, so xmessage shows tracked as its message text and Focus
        ' can match the title exactly with ^ and $.
        Helpers.Add(Process.Start(program, "-title " & title & " tracked"))
    End Sub

    Private Shared Sub Focus(title As String)
        ' --sync makes xdotool wait until the window exists and has focus, and WaitForExit holds
        ' the test until then.
        Process.Start("xdotool", "search --sync --name ^" & title & "$ windowfocus --sync").WaitForExit()
    End Sub

    <Fact>
    Public Sub TicksRecordTheProgramInFrontAndTheActivityChosenInTheDialog()
        FreshDatabase()
        Dim coding As Activity = NewActivity("Coding")
        ' A renamed copy of xmessage gives a second program name, so the two windows are recorded
        ' as different programs.
        Dim copy As String = Path.Combine(Path.GetTempPath(), "timeferret-bin", "tfclient2")
        File.Copy("/usr/bin/xmessage", copy, True)
        Process.Start("chmod", "+x " & copy).WaitForExit()
        StartClient("xmessage", "tf-first")
        StartClient(copy, "tf-second")
        Focus("tf-first")
        Dim form As New MainForm()
        form.Show()
        ' About 3.5 s with the first client in front, then 2.5 s with the second before the
        ' activity is chosen and 2.5 s after it. The ranges below bound these times.
        Pump(3500)
        Focus("tf-second")
        Pump(2500)
        AnswerModal(AddressOf Field(Of Button)(form, "kprbtnActivity").PerformClick,
                    Sub(dialog)
                        CType(dialog, ActivityTaskForm).kprcbActivity.SelectedValue = coding.ID
                        CType(dialog, ActivityTaskForm).kprbtnOK.PerformClick()
                    End Sub)
        Focus("tf-second")
        Pump(2500)
        Assert.Equal("tfclient2 - Coding", Field(Of Control)(form, "kprlblCurrent").Text)
        form.Close()

        Dim rows = UsageQueries.List().Select(Function(row) New With {.Name = ProgramUsedRecord.Read(row.ProgramID).Name, row.ActivityID, row.TaskID, row.TimeInSeconds}).ToList()
        Dim seconds = Function(name As String, activityId As Integer) rows.Where(Function(row) row.Name = name AndAlso row.ActivityID = activityId).Sum(Function(row) row.TimeInSeconds)
        ' Rows are summed by program name and activity. The first client never gets Coding because
        ' it was not in front after the choice, and no row has a task.
        Assert.InRange(seconds("xmessage", -1), 2, 4)
        Assert.InRange(seconds("tfclient2", -1), 1, 3)
        Assert.InRange(seconds("tfclient2", coding.ID), 1, 3)
        Assert.Equal(0, seconds("xmessage", coding.ID))
        Assert.All(rows, Sub(row) Assert.Equal(-1, row.TaskID))
    End Sub

    <Fact>
    Public Sub TheWindowComesBackWhereItWasClosed()
        FreshDatabase()
        Settings.Default.ScreenXLoc = 30
        Settings.Default.ScreenYLoc = 40
        Settings.Default.ScreenWidth = 500
        Settings.Default.ScreenHeight = 400
        Dim form As New MainForm()
        form.Show()
        Pump()
        Assert.Equal(New Rectangle(30, 40, 500, 400), form.Bounds)

        form.Bounds = New Rectangle(60, 70, 520, 380)
        Pump()
        ' Closing stores the new bounds, and Reload drops the in-memory values, so the second form
        ' shows only what was saved.
        form.Close()
        Settings.Default.Reload()
        Dim again As New MainForm()
        again.Show()
        Pump()
        Assert.Equal(New Rectangle(60, 70, 520, 380), again.Bounds)
    End Sub

    <Fact>
    Public Sub TheButtonsOpenTheReportsAndTheActivityDialogWithTheCurrentChoice()
        FreshDatabase()
        Dim records As ProgramUsedRecord = CSObject(Of ProgramUsedRecord).[New]()
        records.FindOrCreate("editor", "", "")
        Dim mail As Integer = records.FindOrCreate("mail", "", "")
        Dim form As New MainForm()
        form.Show()
        Pump()
        Dim programUsage As Button = Field(Of Button)(form, "kprbtnProgramUsage")

        programUsage.PerformClick()
        ' With nothing selected, the usage report gets Nothing, meaning all programs. With list
        ' row 1 selected, it gets only that program's id.
        Assert.Null(Field(Of Integer())(Application.OpenForms.OfType(Of UsageReportForm)().Single(), "_programIDs"))
        Application.OpenForms.OfType(Of UsageReportForm)().Single().Close()
        Field(Of ListBox)(form, "lstPrograms").SelectedIndex = 1
        programUsage.PerformClick()
        Assert.Equal({mail}, Field(Of Integer())(Application.OpenForms.OfType(Of UsageReportForm)().Single(), "_programIDs"))

        Field(Of Button)(form, "kprbtnActivityUsage").PerformClick()
        Assert.Equal(AppHelpers.ProgramScope.Default, Field(Of AppHelpers.ProgramScope)(Application.OpenForms.OfType(Of UsageReportForm2)().Single(), "programViewType"))

        Dim taskActivity As Integer = Activity.List().Single().ID
        Dim review As TaskRecord = NewTask("Review")
        Dim openedWith As New List(Of Integer)
        Dim chooseReview As Action(Of Form) =
            Sub(dialog)
                Dim activityTask As ActivityTaskForm = CType(dialog, ActivityTaskForm)
                ' The dialog opens twice, first with -1 and -1, then with the activity and task
                ' chosen the first time.
                openedWith.AddRange({Field(Of Integer)(activityTask, "m_ActivityId"), Field(Of Integer)(activityTask, "m_TaskId")})
                activityTask.kprcbActivity.SelectedValue = taskActivity
                activityTask.kprcbTask.SelectedValue = review.TaskId
                activityTask.kprbtnOK.PerformClick()
            End Sub
        Dim activityButton As Button = Field(Of Button)(form, "kprbtnActivity")
        AnswerModal(AddressOf activityButton.PerformClick, chooseReview)
        AnswerModal(AddressOf activityButton.PerformClick, chooseReview)
        Assert.Equal({-1, -1, taskActivity, review.TaskId}, openedWith.ToArray())
    End Sub

    <Fact>
    Public Sub ADueUpdateCheckAsksAboutTheNewerVersionAndMovesTheNextCheckOn()
        FreshDatabase()
        Dim served As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "timeferret-served-start")).FullName
        ' The check is due since yesterday, so showing the form asks about 9.9.9 in a box titled
        ' with the application name. Closing that box stores the version, moves the check to
        ' tomorrow and downloads nothing.
        File.WriteAllText(Path.Combine(served, "AutoUpdate.txt"), "9.9.9|TimeFerretSetup.exe")
        Helpers.Add(StartServer(18026, "python3", "-m http.server 18026 --bind 127.0.0.1", served))
        Settings.Default.IsAppRequestingUpdates = True
        Settings.Default.NextVersionCheck = DateTime.Today.AddDays(-1)
        Settings.Default.WebsiteURL = "http://127.0.0.1:18026/"
        File.Delete(Path.Combine(Path.GetTempPath(), "TimeFerretSetup.exe"))

        Dim form As New MainForm()
        Assert.Equal("TimeFerret", AnswerModal(AddressOf form.Show, Sub(question) question.Close()))

        Assert.Equal("9.9.9", Settings.Default.NewVersion)
        Assert.Equal(DateTime.Today.AddDays(1), Settings.Default.NextVersionCheck)
        Assert.False(File.Exists(Path.Combine(Path.GetTempPath(), "TimeFerretSetup.exe")))
    End Sub

End Class
