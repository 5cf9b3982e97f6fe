''' <summary>Both report windows on usage rows of today, yesterday, 5 and 10 days ago.</summary>
Public Class UsageReportTests
    Inherits UiTest

    ''' <summary>
    ''' Taken once, so every usage row and the from-date picker share the same instant.
    ''' </summary>
    Private ReadOnly Today As DateTime = DateTime.Now
    ''' <summary>
    ''' Seven slots with index 0 unused, so ProgramIds(i) belongs to program i.
    ''' </summary>
    Private ReadOnly ProgramIds(6) As Integer

    ''' <summary>
    ''' Program i runs 60 * i seconds today, from 60 to 360. Program1 also gets 1000 s yesterday,
    ''' 2000 s five days ago and 4000 s ten days ago, so each wider time frame adds one more of its
    ''' rows.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        Dim records As ProgramUsedRecord = CSObject(Of ProgramUsedRecord).[New]()
        For i As Integer = 1 To 6
            ProgramIds(i) = records.FindOrCreate("program" & i, "", "")
            AddUsage(ProgramIds(i), -1, -1, 60 * i, Today)
        Next
        AddUsage(ProgramIds(1), -1, -1, 1000, Today.AddDays(-1))
        AddUsage(ProgramIds(1), -1, -1, 2000, Today.AddDays(-5))
        AddUsage(ProgramIds(1), -1, -1, 4000, Today.AddDays(-10))
    End Sub

    ''' <summary>The usage beside the name; the activity grids have a hidden ID column first.</summary>
    Private Shared Function Usage(grid As DataGridView, name As String, Optional nameColumn As Integer = 0) As Object
        ' Single throws unless exactly one row carries the name, so a missing or duplicated row
        ' fails the test here.
        Return grid.Rows.Cast(Of DataGridViewRow)().Single(Function(row) CStr(row.Cells(nameColumn).Value) = name).Cells(nameColumn + 1).Value
    End Function

    ''' <summary>A mouse click on the row's name, every row selected before it as after loading.</summary>
    Private Shared Sub CellClick(grid As DataGridView, rowIndex As Integer)
        ' Selecting every row first reproduces the grid just after loading.
        grid.SelectAll()
        ' Column 1 holds the name in the activity grids, and the click lands at the centre of that
        ' cell.
        Dim cell As Rectangle = grid.GetCellDisplayRectangle(1, rowIndex, False)
        Dim at As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
        ' The grid's mouse handlers are protected, so they are invoked by reflection, down then up
        ' as in a real click; Pump then lets the resulting events run.
        For Each handler As String In {"OnMouseDown", "OnMouseUp"}
            GetType(DataGridView).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {at})
        Next
        Pump()
    End Sub

    Private Function PrintedReport() As String
        ' Exactly one path must have been handed to the system to open, and it must lie in the
        ' report folder.
        Dim report As String = Opened().Single()
        Assert.Equal(AppHelpers.CreateReportFolder(), Path.GetDirectoryName(report))
        Dim html As String = File.ReadAllText(report)
        ' Takes the first image source: the 10 skips the characters of <img src=", and the path
        ' runs to the next quote.
        Dim graph As String = html.Substring(html.IndexOf("<img src=""") + 10).Split(""""c)(0)
        Assert.True(File.Exists(graph))
        ' Deleting the log lets the next print be counted on its own.
        File.Delete(OpenedLog)
        Return html
    End Function

    <Fact>
    Public Sub EachTimeFrameFillsTheGridAndChartsAtMostFivePrograms()
        Dim form As New UsageReportForm()
        form.Show()
        Pump()
        Dim grid As DataGridView = Field(Of DataGridView)(form, "GridUsage")
        Dim graph As ZedGraphControl = Field(Of ZedGraphControl)(form, "GraphControl")
        Dim frame As ComboBox = Field(Of ComboBox)(form, "TimeFrame")
        Dim fromDate As DateTimePicker = Field(Of DateTimePicker)(form, "KryptonDateTimePicker1")

        ' The default frame shows only today: six rows, with program1's 60 s shown as 1.0.
        Assert.Equal(6, grid.Rows.Count)
        Assert.Equal(1.0, Usage(grid, "program1"))
        ' Five curves are drawn, and the one left out is program1, the smallest of today's six.
        Assert.Equal(5, graph.GraphPane.CurveList.Count)
        Assert.DoesNotContain("program1", graph.GraphPane.CurveList.Select(Function(curve) curve.Label.Text))

        ' Each next frame reaches further back: 60 + 1000 = 1060 with yesterday, then 3060 once
        ' five days ago is included.
        frame.SelectedIndex = 1
        Assert.Equal(AppHelpers.ConvertToDHMS(1060), Usage(grid, "program1"))
        Assert.Equal(graph.ClientSize.Width, CInt(graph.GraphPane.Rect.Width))
        frame.SelectedIndex = 2
        Assert.Equal(AppHelpers.ConvertToDHMS(3060), Usage(grid, "program1"))
        ' The last frame uses the from date. From ten days ago, program1 sums 60 + 1000 + 2000 +
        ' 4000 = 7060, and the chart still stops at five curves.
        frame.SelectedIndex = 3
        fromDate.Value = Today.AddDays(-10)
        Assert.Equal(AppHelpers.ConvertToDHMS(7060), Usage(grid, "program1"))
        Assert.Equal(5, graph.GraphPane.CurveList.Count)

        ' A from date after today leaves the grid as it was, still 7060.
        fromDate.Value = Today.AddDays(1)
        Assert.Equal(AppHelpers.ConvertToDHMS(7060), Usage(grid, "program1"))
    End Sub

    <Fact>
    Public Sub PrintWritesTheReportWithItsGraphAndOpensIt()
        Dim form As New UsageReportForm()
        form.Show()
        Pump()
        ' KryptonButton2 prints, and PrintedReport checks the opened file and its graph image.
        Field(Of Button)(form, "KryptonButton2").PerformClick()
        Dim html As String = PrintedReport()
        Assert.Contains(Language.From_LanguageFile_In_Views_Process_Usage_for_TodaysProcessUsage, html)
        For i As Integer = 1 To 6
            Assert.Contains("<td>program" & i & "</td>", html)
        Next

        ' A report folder that is not there yet is created.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "timeferret-new-reports")
        ' Removed first, so the folder is missing before the report is generated.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        ' An empty pane and no rows still give a report file, written into the folder, which is
        ' created for it.
        Dim report As New UsageReport(New GraphPane(), {}, "Usage", folder, AppHelpers.GetResourceLocation("ReportTemplate.html"))
        Assert.Equal(folder, Path.GetDirectoryName(report.GenerateReport()))
    End Sub

    <Fact>
    Public Sub GivenProgramIdsOnlyThoseProgramsShowAndNoneLeftHidesTheChart()
        ' Only programs 2 and 5 are listed; program5, with 300 s today, comes before program2 with
        ' 120 s.
        Dim form As New UsageReportForm({ProgramIds(2), ProgramIds(5)})
        form.Show()
        Pump()
        Dim grid As DataGridView = Field(Of DataGridView)(form, "GridUsage")
        Assert.Equal({"program5", "program2"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(row) CStr(row.Cells(0).Value)).ToArray())
        Assert.True(Field(Of Control)(form, "GraphControl").Visible)
        ' The printed report stays limited to the given programs after the frame changes.
        Field(Of ComboBox)(form, "TimeFrame").SelectedIndex = 2
        Field(Of Button)(form, "KryptonButton2").PerformClick()
        Dim html As String = PrintedReport()
        Assert.Contains("<td>program5</td>", html)
        Assert.DoesNotContain("<td>program1</td>", html)

        ' Id 999 matches no program, so the grid has no rows and the chart and the print button
        ' are hidden.
        Dim empty As New UsageReportForm({999})
        empty.Show()
        Pump()
        Assert.Equal(0, Field(Of DataGridView)(empty, "GridUsage").Rows.Count)
        Assert.False(Field(Of Control)(empty, "GraphControl").Visible)
        Assert.False(Field(Of Control)(empty, "KryptonButton2").Visible)
    End Sub

    <Fact>
    Public Sub ActivityUsageShowsTheActivitiesAndTheTaskActivityShowsItsTasks()
        ' The fresh database already holds exactly one activity, whose tasks the second grid
        ' shows; Single fails if there is not exactly one.
        Dim taskActivity As Integer = Activity.List().Single().ID
        Dim coding As Activity = NewActivity("Coding")
        Dim review As TaskRecord = NewTask("Review"), plan As TaskRecord = NewTask("Plan")
        ' Review has 3600 s today and Plan 1800 s two days ago, both under the task activity;
        ' Coding has 7200 s three days ago and 900 s ten days ago.
        AddUsage(ProgramIds(1), taskActivity, review.TaskId, 3600, Today)
        AddUsage(ProgramIds(1), taskActivity, plan.TaskId, 1800, Today.AddDays(-2))
        AddUsage(ProgramIds(2), coding.ID, -1, 7200, Today.AddDays(-3))
        AddUsage(ProgramIds(2), coding.ID, -1, 900, Today.AddDays(-10))

        ' Values show in hours. Within the default week, Coding's 7200 s is 2.0 and its 900 s ten
        ' days back is left out; the task activity's 3600 + 1800 = 5400 s is 1.5.
        Dim form As New UsageReportForm2(AppHelpers.ProgramScope.Default)
        form.Show()
        Pump()
        Dim activities As DataGridView = Field(Of DataGridView)(form, "dgvTaskValueUsage")
        Dim tasks As DataGridView = Field(Of DataGridView)(form, "dgvTaskUsage")
        Dim graph As ZedGraphControl = Field(Of ZedGraphControl)(form, "zedGraphControl2")
        Assert.Equal(EncodedStringTable.WeekRange, Field(Of ComboBox)(form, "comboBoxRange").Text)
        Assert.Equal(2.0, Usage(activities, "Coding", 1))
        Assert.Equal(1.5, Usage(activities, EncodedStringTable.TaskRowName, 1))
        Assert.Equal(2, graph.GraphPane.CurveList.Count)

        ' Clicking the task activity's row shows the task grid with Plan at 0.5 and Review at 1,
        ' and the chart switches to one curve per task.
        CellClick(activities, activities.Rows.Cast(Of DataGridViewRow)().Single(Function(row) CStr(row.Cells(1).Value) = EncodedStringTable.TaskRowName).Index)
        Assert.True(tasks.Visible)
        Assert.Equal({"Plan:0.5", "Review:1"}, tasks.Rows.Cast(Of DataGridViewRow)().Select(Function(row) row.Cells(1).Value & ":" & row.Cells(2).Value).ToArray())
        Assert.Equal({"Plan", "Review"}, graph.GraphPane.CurveList.Select(Function(curve) curve.Label.Text).OrderBy(Function(name) name).ToArray())
        ' While tasks are shown, the report lists the tasks and not the activities.
        Field(Of Button)(form, "buttonPrint").PerformClick()
        Dim html As String = PrintedReport()
        Assert.Contains("<td>Review</td>", html)
        Assert.DoesNotContain("<td>Coding</td>", html)

        ' Clicking an ordinary activity hides the task grid, and the report lists activities
        ' again, without the task activity's row.
        CellClick(activities, activities.Rows.Cast(Of DataGridViewRow)().Single(Function(row) CStr(row.Cells(1).Value) = "Coding").Index)
        Assert.False(tasks.Visible)
        Field(Of Button)(form, "buttonPrint").PerformClick()
        html = PrintedReport()
        Assert.Contains("<td>Coding</td>", html)
        Assert.DoesNotContain("<td>" & EncodedStringTable.TaskRowName & "</td>", html)

        ' At range index 3, printing the task view puts this heading into the report.
        Field(Of ComboBox)(form, "comboBoxRange").SelectedIndex = 3
        CellClick(activities, activities.Rows.Cast(Of DataGridViewRow)().Single(Function(row) CStr(row.Cells(1).Value) = EncodedStringTable.TaskRowName).Index)
        Field(Of Button)(form, "buttonPrint").PerformClick()
        Assert.Contains(EncodedStringTable.ReportSheet4, PrintedReport())

        ' Range index 0 keeps only today, where only the task activity has a row (Review's 3600
        ' s), so the chart is a single bar spanning the control's width.
        Field(Of ComboBox)(form, "comboBoxRange").SelectedIndex = 0
        Assert.Equal(1, activities.Rows.Count)
        Assert.Equal(graph.ClientSize.Width, CInt(graph.GraphPane.Rect.Width))
        Assert.IsType(Of BarItem)(graph.GraphPane.CurveList.Single())
    End Sub

End Class
