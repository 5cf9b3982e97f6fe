' Shows per-program usage for a chosen time frame as a grid and a ZedGraph chart, and turns the
' same data into a printable report. The Load handler fills the time-frame list and default dates.
' Choosing a time frame calls LoadProcessUsage, which sets the date pickers and runs a
' UsageQueries lookup. It then hands the rows to one of two fill methods, which rebuild the grid
' and draw either a stacked bar or a line chart. The report button queries again for the selected
' frame, redraws the chart, passes its GraphPane to UsageReport and opens the generated file in a
' print preview. DatePanel.Enabled is shared state that decides whether date picker changes reload
' the data.
Imports ZedGraph
Imports System.Configuration

Public Class UsageReportForm

  ''' <summary>
  ''' Program IDs that filter every query in LoadProcessUsage and in the custom-range report; stays
  ''' Nothing when the parameterless constructor is used.
  ''' </summary>
  Private _programIDs As Int32()
  ''' <summary>
  ''' Scope chosen by the constructor; Selected_Programs when IDs are supplied, otherwise Default.
  ''' </summary>
  Private _mode As AppHelpers.ProgramScope

  Public Sub New(ByVal programIDList As Int32())
    ' A Nothing list is rejected before any state is set, with a localized parameter name and
    ' message.
    If programIDList Is Nothing Then
      Throw New ArgumentNullException(Language.From_LanguageFile_In_Middleware_ProcessList_for_Errors_and_Messages_ArgumentNullException, Language.From_LanguageFile_In_Middleware_ProcessList_for_Errors_and_Messages_ProgramIDsCannotBeNull)
    End If
    _programIDs = programIDList
    _mode = AppHelpers.ProgramScope.Selected_Programs
    ' This call is required by the designer.
    InitializeForm()
  End Sub

  Public Sub New()
    InitializeForm()
    ' Only the parameterless constructor reaches this, so _mode has never been assigned and holds
    ' the enum's zero value, which compares equal to Nothing and is replaced by Default.
    If _mode = Nothing Then
      _mode = AppHelpers.ProgramScope.[Default]
    End If
  End Sub

  Private Sub InitializeForm()
    ' The transparent back colour style is enabled before the designer controls are created.
    Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    Me.InitializeComponent()
  End Sub

#Region "Event Handlers"

  Private Sub UsageReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' No query runs here; rows only appear once the time-frame selection drives LoadProcessUsage.
    LoadNewProgramUsage(_mode, _programIDs)
    ' Clears the grid's initial selection so no row starts highlighted.
    Me.GridUsage.ClearSelection()
  End Sub

  ' Fills the time frame list and sets the default dates
  Private Sub LoadNewProgramUsage(ByVal mode As AppHelpers.ProgramScope, ByVal programIDs As Int32())
    Try
      AppHelpers.PopulateComboBox(Me.TimeFrame)
      ' Day is the initial time frame.
      Me.TimeFrame.SelectedItem = Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Day
      Dim now As DateTime = DateTime.Now
      Dim weekAgo As DateTime = now.AddDays(-7)
      ' The pickers start as a seven-day window ending now.
      Me.KryptonDateTimePicker1.Value = weekAgo
      Me.KryptonDateTimePicker2.Value = now
    Catch ex As Exception
      AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
    End Try
  End Sub

  Private Sub LoadProcessUsage(ByVal timeFrame As String, ByVal programIDs As Int32())
    Try
      ' A fresh GraphPane discards the previous chart's curves and titles before anything is
      ' redrawn.
      Me.GraphControl.GraphPane = New GraphPane()
      Dim processUsage As UsageQueries = Activa.CoolStorage.CSObject(Of UsageQueries).[New]()
      Dim usage As UsageQueries.QueryResultUsage() = Nothing
      Dim now As DateTime = DateTime.Now
      If timeFrame = Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Day Then
        ' The panel is disabled before the pickers are set, so ValidateDateRange, which only acts
        ' while the panel is enabled, does not start a second load from these value changes.
        Me.DatePanel.Enabled = False
        Me.KryptonDateTimePicker1.Value = now
        Me.KryptonDateTimePicker2.Value = now
        ' Day asks for usage on a single date and charts it as a stacked bar.
        usage = processUsage.FindAllOnDateGroupedByProcess(Me.KryptonDateTimePicker1.Value, _programIDs)
        FillGridWithUsageAndCreateStackedBarChart(usage, Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value)
      ElseIf timeFrame = Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Week Then
        Me.DatePanel.Enabled = False
        ' Week covers the last day, from now minus one day to now, and is drawn as a line chart.
        Me.KryptonDateTimePicker1.Value = now.AddDays(-1)
        Me.KryptonDateTimePicker2.Value = now
        usage = processUsage.FindAllInDateRangeGroupedByProcess(Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value, _programIDs)
        FillGridWithUsageAndCreateLineChart(usage, Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value)
      ElseIf timeFrame = Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Month Then
        Me.DatePanel.Enabled = False
        ' Month covers the last seven days, from now minus seven days to now, and is drawn as a
        ' line chart.
        Me.KryptonDateTimePicker1.Value = now.AddDays(-7)
        Me.KryptonDateTimePicker2.Value = now
        usage = processUsage.FindAllInDateRangeGroupedByProcess(Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value, _programIDs)
        FillGridWithUsageAndCreateLineChart(usage, Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value)
      ElseIf timeFrame = Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_BetweenSpecifiedDates Then
        ' The span is end minus start. For example, a start of 08:00 and an end of 20:00 on the
        ' same day gives 12 hours.
        Dim timeDifference As TimeSpan = Me.KryptonDateTimePicker2.Value.Subtract(Me.KryptonDateTimePicker1.Value)
        ' A span of -1 hour or less loads nothing and leaves the grid and chart as they were. A
        ' start only 30 minutes after the end gives -0.5 and still loads.
        If timeDifference.TotalHours <= -1 Then
        Else
          ' Enabling the panel lets later picker edits reload through ValidateDateRange.
          Me.DatePanel.Enabled = True
          usage = processUsage.FindAllInDateRangeGroupedByProcess(Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value, _programIDs)
          ' Spans up to 23 hours use the single-period bar chart. For example, 12 hours gives a
          ' bar chart and 30 hours gives a line chart.
          If timeDifference.TotalHours <= 23 Then
            FillGridWithUsageAndCreateStackedBarChart(usage, Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value)
          Else
            FillGridWithUsageAndCreateLineChart(usage, Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value)
          End If
        End If
      End If
    Catch ex As Exception
      AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
    End Try
  End Sub

  ' Used to dynamically set the UI for a single period display, with usage shown in minutes
  Private Sub FillGridWithUsageAndCreateStackedBarChart(ByVal usage As UsageQueries.QueryResultUsage(), ByVal start As DateTime, ByVal [end] As DateTime)
    Try
      Me.GridUsage.Rows.Clear()
      ' For Nothing or an empty result the grid stays cleared and the chart area is hidden.
      If usage IsNot Nothing AndAlso usage.Length > 0 Then
        ShowGraph()
        Dim chartSeries As List(Of UsageSeries) = New List(Of UsageSeries)()
        ' Every row goes into the grid, but only the first five rows in query order get a chart
        ' series. Eight rows therefore give eight grid rows and five series.
        Dim maxItems As Integer = 5
        Dim itemCount As Integer = 0
        For Each item As UsageQueries.QueryResultUsage In usage
          ' Seconds become minutes here; for example, 150 seconds gives 2.5.
          Dim timeDecimal As Decimal = ValueConverter.ToDecimal(item.TimeInSeconds / 60)
          ' Formatting with the localized pattern and parsing back rounds the minutes to the
          ' decimal places that pattern allows.
          Dim timeInMinutes As Double = Double.Parse(timeDecimal.ToString(Language.From_LanguageFile_In_Views_Process_Usage_for_DoublePlacesFormat))
          ' The fourth column holds the item ID, which GetIDsFromGrid later reads back for the
          ' reports.
          Me.GridUsage.Rows.Add(item.Name, timeInMinutes, item.TimeLastUsed, item.ID)

          If itemCount < maxItems Then
            ' Each charted item runs its own query for its total time between start and end,
            ' matched by name.
            Dim series As UsageSeries = New UsageSeries(Activa.CoolStorage.CSObject(Of UsageQueries).[New]().FindTotalTimeInDateRangeForName(start, [end], item.Name))
            series.SeriesName = item.Name
            chartSeries.Add(series)
            itemCount += 1
          End If
        Next
        Dim chart As UsageChart = New UsageChart(chartSeries, UsageChart.ViewType.Program_Usage)
        ' The chart is drawn with localized title and axis labels into the control's current pane.
        chart.Draw(Me.GraphControl, Language.From_LanguageFile_In_Views_Process_Usage_for_GraphProcessUsage, Language.From_LanguageFile_In_Views_Process_Usage_for_ProcessName, Language.From_LanguageFile_In_Views_Process_Usage_for_Count, UsageChart.ChartType.Stacked_BarChart)
        ' The chart is sized to the split container's second panel; AxisChange then recalculates
        ' the axis scales and Invalidate repaints.
        AppHelpers.ChartResize(Me.GraphControl, Me.KryptonSplitContainer1.Panel2.Height, KryptonSplitContainer1.Panel2.Width)
        Me.GraphControl.AxisChange()
        Me.GraphControl.Invalidate()
      Else
        HideGraph()
      End If
    Catch ex As Exception
      AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
    End Try
  End Sub

  Private Sub HideGraph()
    ' A zero splitter width and hidden graph and report button leave only the grid visible.
    KryptonSplitContainer1.SplitterWidth = 0
    Me.GraphControl.Hide()
    Me.KryptonButton2.Hide()
  End Sub

  Private Sub ShowGraph()
    KryptonSplitContainer1.SplitterWidth = 5
    Me.GraphControl.Show()
    Me.KryptonButton2.Show()
  End Sub

  ' Used to dynamically set the UI for a line chart based display
  Private Sub FillGridWithUsageAndCreateLineChart(ByVal usage As UsageQueries.QueryResultUsage(), ByVal start As DateTime, ByVal [end] As DateTime)
    Try
      Me.GridUsage.Rows.Clear()
      If usage IsNot Nothing AndAlso usage.Length > 0 Then
        ShowGraph()
        Dim chartSeries As List(Of UsageSeries) = New List(Of UsageSeries)()
        Dim maxItems As Integer = 5
        Dim itemCount As Integer = 0
        For Each item As UsageQueries.QueryResultUsage In usage
          ' Unlike the bar chart, the grid shows time as converted by ConvertToDHMS rather than as
          ' minutes.
          Me.GridUsage.Rows.Add(item.Name, AppHelpers.ConvertToDHMS(item.TimeInSeconds), item.TimeLastUsed, item.ID)
          If itemCount < maxItems Then
            Dim series As UsageSeries = New UsageSeries(Activa.CoolStorage.CSObject(Of UsageQueries).[New]().FindTotalTimeInDateRangeForName(start, [end], item.Name))
            series.SeriesName = item.Name
            chartSeries.Add(series)
            itemCount += 1
          End If
        Next
        Dim chart As UsageChart = New UsageChart(chartSeries, UsageChart.ViewType.Program_Usage)
        ' The line chart is drawn with empty title and axis labels.
        chart.Draw(Me.GraphControl, "", "", "", UsageChart.ChartType.Line_Chart)
        AppHelpers.ChartResize(Me.GraphControl, Me.KryptonSplitContainer1.Panel2.Height, KryptonSplitContainer1.Panel2.Width)
        Me.GraphControl.AxisChange()
        Me.GraphControl.Invalidate()
      Else
        HideGraph()
      End If
    Catch ex As Exception
      AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
    End Try
  End Sub
#End Region

#Region "General Reports"

  Private Sub DailyBarReport()
    Dim now As DateTime = DateTime.Now
    ' A fresh pane is created so the report gets only the chart drawn below.
    Me.GraphControl.GraphPane = New GraphPane()
    Dim reportFolder As String = AppHelpers.CreateReportFolder()
    Dim resource As String = AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings(Language.From_Resources_In_UI_StartsWith_Resource_Key_images_Folder_for_Print_Usage_In_Pie_Graph))

    Dim processUsage As UsageQueries = Activa.CoolStorage.CSObject(Of UsageQueries).[New]()
    ' IDs are read from the grid before FillGridWithUsageAndCreateStackedBarChart clears it, so
    ' this order matters. Start and end are both the current moment.
    Dim usage As UsageQueries.QueryResultUsage() = processUsage.FindAllInDateRangeGroupedByProcess(now, now, AppHelpers.GetIDsFromGrid(GridUsage))
    FillGridWithUsageAndCreateStackedBarChart(usage, now, now)

    ' The report is built from the pane just drawn, the same rows and a localized title; the image
    ' location comes from the app setting under the pie-graph resource key.
    Dim report As UsageReport = New UsageReport(GraphControl.GraphPane, usage, Language.From_LanguageFile_In_Views_Process_Usage_for_TodaysProcessUsage, reportFolder, resource)
    ' GenerateReport returns the path of the created file, which is then opened in a print
    ' preview. Exceptions here reach the catch in KryptonButton2_Click.
    Dim filePath As String = report.GenerateReport()
    AppHelpers.DisplayPrintPreviewDialog(filePath)
  End Sub

  Private Sub WeeklyLineReport()
    Dim now As DateTime = DateTime.Now
    Dim yesterday As DateTime = now.AddDays(-1)
    Me.GraphControl.GraphPane = New GraphPane()
    Dim reportFolder As String = AppHelpers.CreateReportFolder()
    Dim resource As String = AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings(Language.From_Resources_In_UI_StartsWith_Resource_Key_images_Folder_for_Print_Usage_In_Bar_Graph))

    Dim processUsage As UsageQueries = Activa.CoolStorage.CSObject(Of UsageQueries).[New]()
    ' Uses the same one-day window as the Week time frame in LoadProcessUsage.
    Dim usage As UsageQueries.QueryResultUsage() = processUsage.FindAllInDateRangeGroupedByProcess(yesterday, now, AppHelpers.GetIDsFromGrid(GridUsage))
    FillGridWithUsageAndCreateLineChart(usage, yesterday, now)

    Dim report As UsageReport = New UsageReport(GraphControl.GraphPane, usage, Language.From_LanguageFile_In_Views_Process_Usage_for_WeeklyProcessUsage, reportFolder, resource)
    Dim filePath As String = report.GenerateReport()
    AppHelpers.DisplayPrintPreviewDialog(filePath)
  End Sub

  Private Sub MonthlyLineReport()
    Dim now As DateTime = DateTime.Now
    Dim weekAgo As DateTime = now.AddDays(-7)
    Me.GraphControl.GraphPane = New GraphPane()
    Dim reportFolder As String = AppHelpers.CreateReportFolder()
    Dim resource As String = AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings(Language.From_Resources_In_UI_StartsWith_Resource_Key_images_Folder_for_Print_Usage_In_Bar_Graph))

    Dim processUsage As UsageQueries = Activa.CoolStorage.CSObject(Of UsageQueries).[New]()
    ' Uses the same seven-day window as the Month time frame in LoadProcessUsage.
    Dim usage As UsageQueries.QueryResultUsage() = processUsage.FindAllInDateRangeGroupedByProcess(weekAgo, now, AppHelpers.GetIDsFromGrid(GridUsage))
    FillGridWithUsageAndCreateLineChart(usage, weekAgo, now)

    Dim report As UsageReport = New UsageReport(GraphControl.GraphPane, usage, Language.From_LanguageFile_In_Views_Process_Usage_for_MonthlyProcessUsage, reportFolder, resource)
    Dim filePath As String = report.GenerateReport()
    AppHelpers.DisplayPrintPreviewDialog(filePath)
  End Sub

#End Region

#Region "Keep"
  Private Sub TimeFrame_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' A missing selection becomes an empty string, which matches no time frame, so nothing
      ' loads.
      LoadProcessUsage(ValueConverter.ToText(Me.TimeFrame.SelectedItem, String.Empty), _programIDs)
    Catch ex As Exception
      AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
    End Try
  End Sub

  Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' The report follows the selected time frame; any other value, including Between Specified
      ' Dates, falls to the custom-range branch.
      If ValueConverter.ToText(Me.TimeFrame.SelectedItem, String.Empty) = Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Day Then
        DailyBarReport()
      ElseIf ValueConverter.ToText(Me.TimeFrame.SelectedItem, String.Empty) = Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Week Then
        WeeklyLineReport()
      ElseIf ValueConverter.ToText(Me.TimeFrame.SelectedItem, String.Empty) = Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_Month Then
        MonthlyLineReport()
      Else
        ' This branch neither redraws nor replaces the pane, so the report uses whatever chart is
        ' currently shown.
        Dim reportFolder As String = AppHelpers.CreateReportFolder()
        Dim resource As String = AppHelpers.GetResourceLocation(ConfigurationManager.AppSettings(Language.From_Resources_In_UI_StartsWith_Resource_Key_images_Folder_for_Print_Usage_In_Bar_Graph))

        Dim processUsage As UsageQueries = Activa.CoolStorage.CSObject(Of UsageQueries).[New]()
        ' This query uses the _programIDs field rather than the IDs in the grid.
        Dim usage As UsageQueries.QueryResultUsage() = processUsage.FindAllInDateRangeGroupedByProcess(Me.KryptonDateTimePicker1.Value, Me.KryptonDateTimePicker2.Value, _programIDs)
        ' The title is formatted with both picker dates in short date form.
        Dim report As UsageReport = New UsageReport(GraphControl.GraphPane, usage, String.Format(Language.From_LanguageFile_In_Views_Process_Usage_for_BetweenBeginAndEndDatesProcessUsage, KryptonDateTimePicker1.Value.ToShortDateString(), KryptonDateTimePicker2.Value.ToShortDateString()), reportFolder, resource)
        Dim filePath As String = report.GenerateReport()
        AppHelpers.DisplayPrintPreviewDialog(filePath)
      End If
    Catch ex As Exception
      AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
    End Try
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Close()
  End Sub

  Private Sub KryptonDateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' Each picker passes its own warning text; the checks are otherwise the same.
      ValidateDateRange(Language.From_LanguageFile_In_Views_Process_Usage_for_FromDateAfterToDate)
    Catch ex As Exception
      AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
    End Try
  End Sub

  Private Sub KryptonDateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ValidateDateRange(Language.From_LanguageFile_In_Views_Process_Usage_for_ToDateBeforeFromDate)
    Catch ex As Exception
      AppHelpers.ManageExceptions(ex.Message, ex.StackTrace, AppHelpers.LogLevel.ERROR)
    End Try
  End Sub

  ' Reloads the usage for the chosen dates, or warns when the start date is after the end date
  Private Sub ValidateDateRange(ByVal message As String)
    ' While a preset time frame is active the panel is disabled, so programmatic picker changes
    ' are ignored here.
    If Me.DatePanel.Enabled Then
      ' Equal dates pass; only a start strictly after the end shows the tooltip on the first
      ' picker and skips the reload.
      If Me.KryptonDateTimePicker1.Value > Me.KryptonDateTimePicker2.Value Then
        AppHelpers.ShowTooltip(Me.KryptonDateTimePicker1, Language.From_LanguageFile_In_Views_Process_Usage_for_InvalidDateRange, message, 100, -10, 3000)
        Return
      End If
      ' The reload runs as the between-dates frame, which rebuilds the grid and chart for the new
      ' range.
      LoadProcessUsage(Language.From_LanguageFile_In_Views_Process_Usage_for_TimeFrame_BetweenSpecifiedDates, _programIDs)
    End If
  End Sub

  Private Sub UsageReportForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

  Private Sub GridUsage_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
#End Region

End Class
