' Builds a usage report window: a range combo box sets the start and end pickers, an activity grid
' is filled for that span, and a ZedGraph chart shows up to five selected rows as series.
' Selecting exactly one row whose name matches TaskRowName drills down into a second grid of tasks
' and charts those instead. The visibility of that task grid is the shared state telling the print
' button which report to build. Print output is a UsageReport built from the chart pane currently
' drawn, so the chart must be loaded before printing.
Imports System.Configuration
Imports Activa.CoolStorage
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class UsageReportForm2
    ''' <summary>
    ''' Set by the constructor before InitializeComponent runs, then handed to the Load overload by
    ''' the Load event handler.
    ''' </summary>
    Private programViewType As AppHelpers.ProgramScope

    Public Sub New(ByVal programViewType As AppHelpers.ProgramScope)
        Me.programViewType = programViewType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Wraps the real load so any exception is logged through ManageExceptions instead of escaping
    ''' the Load event.
    ''' </summary>
    Private Sub UsageReportForm2_Load(ByVal sender As Object, ByVal e As EventArgs)
        Try
            UsageReportForm2_Load(Me.programViewType)
        Catch ex As Exception
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
        End Try
    End Sub

    Private Sub UsageReportForm2_Load(ByVal type As AppHelpers.ProgramScope)
        ' The combo box must be filled first so that index 2 exists; setting SelectedIndex then
        ' raises SelectedIndexChanged, if wired, which loads the grid and chart for that range.
        AppHelpers.PopulateComboBox(Me.comboBoxRange)

        Me.comboBoxRange.SelectedIndex = 2

        ' Selects every activity row so the first chart can pick its series from the whole grid.
        Me.dgvTaskValueUsage.SelectAll()
    End Sub

    ''' <summary>
    ''' Drill-down entry: shows the task grid, fills it, selects all of its rows, then charts them
    ''' through the three-argument overload with activityID -1.
    ''' </summary>
    Private Sub LoadLineChart(ByVal taskID As Int32, ByVal rangeType As String)
        Me.dgvTaskUsage.Visible = True

        LoadDataGridView(taskID, -1, rangeType)

        ' Must come after the grid is filled, because the chart builds its series from
        ' dgvTaskUsage.SelectedRows.
        Me.dgvTaskUsage.SelectAll()

        LoadLineChart(taskID, -1, rangeType)
    End Sub

    Private Sub LoadDataGridView(ByVal taskID As Int32, ByVal activityID As Int32, ByVal rangeType As String)
        ' Updates the pickers from the range name before they are read for the query.
        SetDateBasedOnValue(rangeType)

        Dim queryResults As UsageQueries.QueryResultUsage()
        ' A fresh TaskRecord is only the receiver for the usage queries below.
        Dim usageInfo As TaskRecord = CSObject(Of TaskRecord).[New]()
        ' An activityID above -1 narrows the query to one activity within the task; -1 asks for
        ' the whole task.
        If activityID > -1 Then
            queryResults = usageInfo.GetActivityTaskUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], taskID, activityID)
        Else
            queryResults = usageInfo.GetActivityUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], taskID)
        End If

        If queryResults IsNot Nothing Then
            ' Rows are only cleared and written when activityID is -1, which is what every caller
            ' in this form passes. A null result leaves the grid as it was.
            If activityID = -1 Then
                Me.dgvTaskUsage.Rows.Clear()
            End If
            For Each row As UsageQueries.QueryResultUsage In queryResults
                If activityID = -1 Then

                    ' Each row holds ID, name and hours converted from TimeInSeconds by
                    ' GetHoursFromSeconds.
                    Me.dgvTaskUsage.Rows.Add(row.TaskID, row.Name, AppHelpers.GetHoursFromSeconds(row.TimeInSeconds))
                End If
            Next
        End If
    End Sub

    Private Sub LoadLineChart(ByVal taskID As Int32, ByVal activityID As Int32, ByVal rangeType As String)
        ' A new GraphPane discards the curves and titles of the previous chart before drawing
        ' again.
        Me.zedGraphControl2.GraphPane = New ZedGraph.GraphPane

        Dim queryResults As UsageQueries.QueryResultUsage()
        Dim usageInfo As TaskRecord = CSObject(Of TaskRecord).[New]()

        If activityID > -1 Then
            queryResults = usageInfo.GetActivityTaskUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], taskID, activityID)
        Else
            queryResults = usageInfo.GetActivityUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], taskID)
        End If

        ' The query result here only gates drawing; the series themselves come from the selected
        ' grid rows below.
        If queryResults IsNot Nothing Then
            Dim graphingData As New List(Of UsageSeries)()
            Dim maximumRows As Int32 = 5
            Dim rows As Int32 = 0

            ' Only the first five selected rows in SelectedRows order become series. With seven
            ' selected, rows stops at 5 and the last two are skipped while the loop runs on.
            For Each row As DataGridViewRow In Me.dgvTaskUsage.SelectedRows
                If rows < maximumRows Then
                    ' Each series is queried anew for the task and the ID held in that row's task
                    ' ID column.
                    Dim currentLineChartData As New UsageSeries(CSObject(Of TaskRecord).[New]().GetActivityTaskUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], taskID, ValueConverter.ToInt32(row.Cells(EncodedStringTable.TaskIdColumn).Value)))
                    currentLineChartData.SeriesName = ValueConverter.ToText(row.Cells(EncodedStringTable.TaskNameColumn).Value)
                    graphingData.Add(currentLineChartData)
                    rows += 1
                End If
            Next

            Dim chartingEngine As New UsageChart(graphingData, UsageChart.ViewType.Task_Usage)
            chartingEngine.Draw(Me.zedGraphControl2, EncodedStringTable.TaskValueLabel, EncodedStringTable.TaskUsageLabel, EncodedStringTable.TaskChartTitle, UsageChart.ChartType.Line_Chart)

            ' Sizes the chart to the splitter's second panel; AxisChange then rescales the axes to
            ' the new data, and Invalidate repaints the control.
            AppHelpers.ChartResize(Me.zedGraphControl2, Me.splitContainer1.Panel2.Height, Me.splitContainer1.Panel2.Width)

            Me.zedGraphControl2.AxisChange()
            Me.zedGraphControl2.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Fills the top-level activity grid for the chosen range; a null result leaves the existing
    ''' rows in place.
    ''' </summary>
    Private Sub LoadActivityDataGridView(ByVal rangeType As String)
        SetDateBasedOnValue(rangeType)

        Dim queryResults As UsageQueries.QueryResultUsage()
        Dim usageInfo As Activity = CSObject(Of Activity).[New]()

        queryResults = usageInfo.GetUsageByDateRange(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value])

        If queryResults IsNot Nothing Then
            Me.dgvTaskValueUsage.Rows.Clear()
            For Each row As UsageQueries.QueryResultUsage In queryResults

                Me.dgvTaskValueUsage.Rows.Add(row.ActivityID, row.Name, AppHelpers.GetHoursFromSeconds(row.TimeInSeconds))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Charts up to five selected activity rows, mirroring the task chart but reading
    ''' dgvTaskValueUsage and its activity columns.
    ''' </summary>
    Private Sub LoadActivityLineChart(ByVal rangeType As String)
        Me.zedGraphControl2.GraphPane = New ZedGraph.GraphPane
        Dim graphingData As New List(Of UsageSeries)()
        Dim maximumRows As Int32 = 5
        Dim rows As Int32 = 0
        Dim currentLineChartData As UsageSeries

        For Each row As DataGridViewRow In Me.dgvTaskValueUsage.SelectedRows
            If rows < maximumRows Then
                currentLineChartData = New UsageSeries(CSObject(Of Activity).[New]().GetUsageForActivity(dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], ValueConverter.ToInt32(row.Cells.Item(EncodedStringTable.ActivityIdColumn).Value)))
                ' The empty-string argument is passed to ToText alongside the cell value.
                currentLineChartData.SeriesName = ValueConverter.ToText(row.Cells.Item(EncodedStringTable.ActivityNameColumn).Value, "")
                graphingData.Add(currentLineChartData)
                rows += 1
            End If
        Next
        ' With no selected rows the chart and print button are hidden, yet the empty series list
        ' is still drawn onto the new pane below.
        If graphingData.Count = 0 Then
            HideChart()
        Else
            ShowChart()
        End If

        Dim chartingEngine As New UsageChart(graphingData, UsageChart.ViewType.Activity_Usage)
        ' The DataGridRange name picks a stacked bar chart; any other range name, including
        ' CustomRangeChart, draws a line chart.
        If rangeType = EncodedStringTable.DataGridRange Then
            chartingEngine.Draw(Me.zedGraphControl2, EncodedStringTable.GridActivityValueLabel, EncodedStringTable.GridActivityChartTitle, EncodedStringTable.GridActivityChartXLabel, UsageChart.ChartType.Stacked_BarChart)
        Else
            chartingEngine.Draw(Me.zedGraphControl2, EncodedStringTable.LineActivityValueLabel, EncodedStringTable.LineActivityChartTitle, EncodedStringTable.LineActivityChartXLabel, UsageChart.ChartType.Line_Chart)
        End If
        AppHelpers.ChartResize(Me.zedGraphControl2, Me.splitContainer1.Panel2.Height, Me.splitContainer1.Panel2.Width)

        Me.zedGraphControl2.AxisChange()
        Me.zedGraphControl2.Invalidate()
    End Sub

    Private Sub HideChart()
        ' A zero splitter width removes the visible divider while the chart is hidden; ShowChart
        ' restores it to 5.
        Me.splitContainer1.SplitterWidth = 0
        Me.zedGraphControl2.Hide()
        Me.buttonPrint.Hide()
    End Sub

    Private Sub ShowChart()
        Me.splitContainer1.SplitterWidth = 5
        Me.zedGraphControl2.Show()
        Me.buttonPrint.Show()
    End Sub

    ''' <summary>
    ''' Preset ranges disable panel1 before touching the pickers. PickerValue_Changed reloads only
    ''' while panel1 is enabled, so these programmatic picker changes do not set off a second
    ''' reload.
    ''' </summary>
    Private Sub SetDateBasedOnValue(ByVal rangeName As String)
        Dim datetimePickerValue As DateTime = DateTime.Now
        ' Start and end are both set to the current moment for this range name.
        If rangeName = EncodedStringTable.AllRange Then
            Me.panel1.Enabled = False
            Me.dateTimePickerStart.[Value] = datetimePickerValue
            Me.dateTimePickerEnd.[Value] = datetimePickerValue
        ElseIf rangeName = EncodedStringTable.TodayRange Then
            Me.panel1.Enabled = False
            ' A 24-hour window ending now, not a span from midnight: the start is exactly one day
            ' before the current time.
            Me.dateTimePickerStart.[Value] = datetimePickerValue.AddDays(-1)
            Me.dateTimePickerEnd.[Value] = datetimePickerValue
        ElseIf rangeName = EncodedStringTable.WeekRange Then
            Me.panel1.Enabled = False
            ' Likewise the week range is the seven days up to this moment.
            Me.dateTimePickerStart.[Value] = datetimePickerValue.AddDays(-7)
            Me.dateTimePickerEnd.[Value] = datetimePickerValue
        ElseIf rangeName = EncodedStringTable.CustomRange Then
            ' Custom only enables the picker panel and keeps whatever dates are already set; a
            ' name matching no branch changes nothing.
            Me.panel1.Enabled = True
        End If
    End Sub

    Private Sub comboBoxRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' The selected item text is the range name used both to set dates and to choose the
            ' chart type.
            Me.LoadActivityDataGridView(ValueConverter.ToText(Me.comboBoxRange.SelectedItem))
            ' Selecting all rows before charting makes the new chart cover the first five
            ' activities.
            Me.dgvTaskValueUsage.SelectAll()
            Me.LoadActivityLineChart(ValueConverter.ToText(Me.comboBoxRange.SelectedItem))
        Catch ex As Exception
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
        End Try
    End Sub

    Private Sub dateTimePickerStart_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Both pickers route to the same reload; the picker name and label arguments are
            ' passed through to PickerValue_Changed.
            PickerValue_Changed(EncodedStringTable.StartPickerChanged, Me.kryptonLabel1)
        Catch ex As Exception
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
        End Try
    End Sub

    Private Sub dateTimePickerEnd_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            PickerValue_Changed(EncodedStringTable.EndPickerChanged, Me.kryptonLabel1)
        Catch ex As Exception
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
        End Try
    End Sub

    Private Sub PickerValue_Changed(ByVal currentPicker As String, ByVal label As KryptonLabel)
        ' Reloads only in custom mode and only for an ordered span. If start is later than end,
        ' nothing reloads and the previous grid and chart remain.
        If Me.panel1.Enabled = True Then
            If Me.dateTimePickerStart.[Value] <= Me.dateTimePickerEnd.[Value] Then
                Me.LoadActivityDataGridView(EncodedStringTable.CustomRangeGrid)
                Me.dgvTaskValueUsage.SelectAll()
                Me.LoadActivityLineChart(EncodedStringTable.CustomRangeChart)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Redraws the task chart from whatever task rows are now selected, keyed by the task row still
    ''' selected in the activity grid.
    ''' </summary>
    Private Sub dgvTaskUsage_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        If Me.dgvTaskValueUsage.SelectedRows.Count = 0 Then
            Return
        End If

        If Me.dgvTaskUsage.SelectedRows.Count = 0 Then
            Return
        End If

        Dim selectedTaskRow As DataGridViewRow = Me.dgvTaskValueUsage.SelectedRows.Item(0)
        ' The ID comes from cell 0 of the first selected activity row, with -1 passed to ToInt32
        ' as the fallback.
        Dim taskID As Int32 = ValueConverter.ToInt32(selectedTaskRow.Cells.Item(0).Value, -1)

        LoadLineChart(taskID, -1, Me.comboBoxRange.Text)
    End Sub

    Private Sub dgvTaskValueUsage_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        ' No activity selected: the task grid is emptied and hidden, and the activity chart
        ' redraws, which hides the chart since it has no series.
        If Me.dgvTaskValueUsage.SelectedRows.Count = 0 Then
            Me.dgvTaskUsage.Rows.Clear()
            Me.dgvTaskUsage.Visible = False
            LoadActivityLineChart(Me.comboBoxRange.Text)
            Return
        End If

        If Me.dgvTaskValueUsage.SelectedRows.Count = 1 Then
            Dim selectedTaskRow As DataGridViewRow = Me.dgvTaskValueUsage.SelectedRows.Item(0)

            ' Exactly one selection whose name cell equals TaskRowName drills down into its tasks;
            ' any other single row falls back to the activity chart.
            If selectedTaskRow.Cells.Item(1).Value.ToString() = EncodedStringTable.TaskRowName Then
                LoadLineChart(ValueConverter.ToInt32(selectedTaskRow.Cells.Item(0).Value), Me.comboBoxRange.Text)
            Else
                Me.dgvTaskUsage.Rows.Clear()
                Me.dgvTaskUsage.Visible = False
                LoadActivityLineChart(Me.comboBoxRange.Text)
            End If
        ElseIf Me.dgvTaskValueUsage.SelectedRows.Count > 1 Then
            Me.dgvTaskUsage.Rows.Clear()
            Me.dgvTaskUsage.Visible = False
            LoadActivityLineChart(Me.comboBoxRange.Text)
        End If
    End Sub

    ''' <summary>
    ''' Task reports are produced only when exactly one ID is selected in the activity grid; zero or
    ''' several IDs print nothing.
    ''' </summary>
    Private Sub PrintTaskUsageForRange1()
        Dim selectedIDs As Int32() = AppHelpers.GetSelectedValueUsage(Me.dgvTaskValueUsage, EncodedStringTable.TaskIdColumnPrint1)

        If selectedIDs.Length = 1 Then
            PrintReportForRange1(CSObject(Of TaskRecord).[New]().GetActivityUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], selectedIDs(0)))
        End If
    End Sub

    ''' <summary>
    ''' The activity report takes every selected ID, so it can cover several activities at once.
    ''' </summary>
    Private Sub PrintActivityUsageForRange1()
        PrintReportForRange1(CSObject(Of Activity).[New]().GetUsageForActivities(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], AppHelpers.GetSelectedValueUsage(Me.dgvTaskValueUsage, EncodedStringTable.ActivityIdColumnPrint1)))
    End Sub

    ''' <summary>
    ''' Builds the report from the chart pane as currently drawn, the query results, a sheet name
    ''' and a template path read from app settings; GenerateReport returns the file that is then
    ''' previewed.
    ''' </summary>
    Private Sub PrintReportForRange1(ByVal queryResults As UsageQueries.QueryResultUsage())
        Dim reportFolder As String = AppHelpers.CreateReportFolder()
        Dim templatePath As String = AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings(EncodedStringTable.ReportPathKey1))
        Dim report As New UsageReport(Me.zedGraphControl2.GraphPane, queryResults, EncodedStringTable.ReportSheet1, reportFolder, templatePath)
        Dim fileName As String = report.GenerateReport()

        AppHelpers.DisplayPrintPreviewDialog(fileName)
    End Sub

    ''' <summary>
    ''' Same as range 1 but with range 2's column key; PrintReportForRange2 uses its own settings
    ''' key and sheet.
    ''' </summary>
    Private Sub PrintTaskUsageForRange2()
        Dim selectedIDs As Int32() = AppHelpers.GetSelectedValueUsage(Me.dgvTaskValueUsage, EncodedStringTable.TaskIdColumnPrint2)

        If selectedIDs.Length = 1 Then
            PrintReportForRange2(CSObject(Of TaskRecord).[New]().GetActivityUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], selectedIDs(0)))
        End If
    End Sub

    Private Sub PrintActivityUsageForRange2()
        PrintReportForRange2(CSObject(Of Activity).[New]().GetUsageForActivities(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], AppHelpers.GetSelectedValueUsage(Me.dgvTaskValueUsage, EncodedStringTable.ActivityIdColumnPrint2)))
    End Sub

    Private Sub PrintReportForRange2(ByVal queryResults As UsageQueries.QueryResultUsage())
        Dim reportFolder As String = AppHelpers.CreateReportFolder()
        Dim templatePath As String = AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings(EncodedStringTable.ReportPathKey2))
        Dim report As New UsageReport(Me.zedGraphControl2.GraphPane, queryResults, EncodedStringTable.ReportSheet2, reportFolder, templatePath)
        Dim fileName As String = report.GenerateReport()

        AppHelpers.DisplayPrintPreviewDialog(fileName)
    End Sub

    ''' <summary>
    ''' Range 3 variant of the task report, again limited to a single selected ID.
    ''' </summary>
    Private Sub PrintTaskUsageForRange3()
        Dim selectedIDs As Int32() = AppHelpers.GetSelectedValueUsage(Me.dgvTaskValueUsage, EncodedStringTable.TaskIdColumnPrint3)

        If selectedIDs.Length = 1 Then
            PrintReportForRange3(CSObject(Of TaskRecord).[New]().GetActivityUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], selectedIDs(0)))
        End If
    End Sub

    Private Sub PrintActivityUsageForRange3()
        PrintReportForRange3(CSObject(Of Activity).[New]().GetUsageForActivities(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], AppHelpers.GetSelectedValueUsage(Me.dgvTaskValueUsage, EncodedStringTable.ActivityIdColumnPrint3)))
    End Sub

    Private Sub PrintReportForRange3(ByVal queryResults As UsageQueries.QueryResultUsage())
        Dim reportFolder As String = AppHelpers.CreateReportFolder()
        Dim templatePath As String = AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings(EncodedStringTable.ReportPathKey3))
        Dim report As New UsageReport(Me.zedGraphControl2.GraphPane, queryResults, EncodedStringTable.ReportSheet3, reportFolder, templatePath)
        Dim fileName As String = report.GenerateReport()

        AppHelpers.DisplayPrintPreviewDialog(fileName)
    End Sub

    ''' <summary>
    ''' Range 4 variant, with the same single-ID rule.
    ''' </summary>
    Private Sub PrintTaskUsageForRange4()
        Dim selectedIDs As Int32() = AppHelpers.GetSelectedValueUsage(Me.dgvTaskValueUsage, EncodedStringTable.TaskIdColumnPrint4)

        If selectedIDs.Length = 1 Then
            PrintReportForRange4(CSObject(Of TaskRecord).[New]().GetActivityUsageBetween(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], selectedIDs(0)))
        End If
    End Sub

    Private Sub PrintActivityUsageForRange4()
        Dim selectedIDs As Int32() = AppHelpers.GetSelectedValueUsage(Me.dgvTaskValueUsage, EncodedStringTable.ActivityIdColumnPrint4)
        PrintReportForRange4(CSObject(Of Activity).[New]().GetUsageForActivities(Me.dateTimePickerStart.[Value], Me.dateTimePickerEnd.[Value], selectedIDs))
    End Sub

    Private Sub PrintReportForRange4(ByVal queryResults As UsageQueries.QueryResultUsage())
        Dim reportFolder As String = AppHelpers.CreateReportFolder()
        Dim templatePath As String = AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings(EncodedStringTable.ReportPathKey4))
        Dim report As New UsageReport(Me.zedGraphControl2.GraphPane, queryResults, EncodedStringTable.ReportSheet4, reportFolder, templatePath)
        Dim fileName As String = report.GenerateReport()

        AppHelpers.DisplayPrintPreviewDialog(fileName)
    End Sub

    ''' <summary>
    ''' The range text picks one of four report layouts, and the visibility of the task grid picks
    ''' task versus activity data. Text matching none of the four names prints nothing.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If Me.comboBoxRange.Text = EncodedStringTable.RangeName1 Then
                ' The task grid is visible only after a drill-down, so visibility stands in for
                ' which view the chart is showing.
                If Me.dgvTaskUsage.Visible Then
                    PrintTaskUsageForRange1()
                Else
                    PrintActivityUsageForRange1()
                End If
            ElseIf Me.comboBoxRange.Text = EncodedStringTable.RangeName2 Then
                If Me.dgvTaskUsage.Visible Then
                    PrintTaskUsageForRange2()
                Else
                    PrintActivityUsageForRange2()
                End If
            ElseIf Me.comboBoxRange.Text = EncodedStringTable.RangeName3 Then
                If Me.dgvTaskUsage.Visible Then
                    PrintTaskUsageForRange3()
                Else
                    PrintActivityUsageForRange3()
                End If
            ElseIf Me.comboBoxRange.Text = EncodedStringTable.RangeName4 Then
                If Me.dgvTaskUsage.Visible Then
                    PrintTaskUsageForRange4()
                Else
                    PrintActivityUsageForRange4()
                End If
            End If
        Catch ex As Exception
            AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
End Class
