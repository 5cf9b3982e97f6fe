Imports ZedGraph

''' <summary>
''' Draws each UsageSeries as one curve or one bar set on a ZedGraphControl pane, coloured from a
''' fixed palette.
''' </summary>
Public Class UsageChart
    Dim viewmode As ViewType
    Dim mainlist As List(Of UsageSeries)
    Sub New(ByVal graphDataList As List(Of UsageSeries), ByVal selectedViewType As ViewType)
        mainlist = graphDataList
    End Sub
    Enum ChartType
        Unknown
        Line_Chart
        Stacked_BarChart
    End Enum
    Enum ViewType
        Unknown
        Program_Usage
        Activity_Usage
        Task_Usage
    End Enum
    ''' <summary>
    ''' Unknown, or any other value, leaves the graph untouched.
    ''' </summary>
    Sub Draw(ByRef graph As ZedGraphControl, ByVal title As String, ByVal xAxisName As String, ByVal yAxisName As String, ByVal selectedChartType As ChartType)
        If selectedChartType = ChartType.Line_Chart Then
            DrawLineChart(graph, title, xAxisName, yAxisName)
        ElseIf selectedChartType = ChartType.Stacked_BarChart Then
            DrawStackedBarChart(graph, title, xAxisName, yAxisName)
        End If
    End Sub
    Private Sub DrawLineChart(ByRef graph As ZedGraph.ZedGraphControl, ByVal title As String, ByVal xAxisName As String, ByVal yAxisName As String)
        ' The pane is styled first, then the series are added. Nothing here clears existing
        ' curves, so drawing twice on the same control adds a second set.
        SetupPane(graph, title, xAxisName, yAxisName)
        AddLineCurves(graph, mainlist)
    End Sub
    Private Sub DrawStackedBarChart(ByRef graph As ZedGraph.ZedGraphControl, ByVal title As String, ByVal xAxisName As String, ByVal yAxisName As String)
        SetupPane(graph, title, xAxisName, yAxisName)
        AddStackedBars(graph, mainlist)
    End Sub
    Private Sub SetupPane(ByRef graph As ZedGraph.ZedGraphControl, ByVal title As String, ByVal xAxisName As String, ByVal yAxisName As String)
        graph.GraphPane.Title.Text = title
        graph.GraphPane.Title.FontSpec.Size = 12
        graph.GraphPane.XAxis.Title.Text = xAxisName
        graph.GraphPane.YAxis.Title.Text = yAxisName
        Dim myBkColor1 As Color = Color.FromArgb(99, 108, 135)
        Dim myFontColor As Color = Color.FromArgb(238, 243, 250)
        graph.GraphPane.Fill = New Fill(myBkColor1)
        ' Both gradient colours are the same, so the chart area gets a solid fill.
        graph.GraphPane.Chart.Fill = New Fill(myBkColor1, myBkColor1, 45.0F)
        graph.GraphPane.Legend.Fill.IsVisible = False
        graph.GraphPane.Legend.Border.IsVisible = False
        graph.GraphPane.Legend.FontSpec.FontColor = myFontColor
        graph.GraphPane.XAxis.Title.FontSpec.FontColor = myFontColor
        graph.GraphPane.YAxis.Title.FontSpec.FontColor = myFontColor
        graph.GraphPane.Title.FontSpec.FontColor = myFontColor
        graph.GraphPane.Border.IsVisible = False
    End Sub
    Private Sub AddLineCurves(ByRef graph As ZedGraph.ZedGraphControl, ByVal seriesList As List(Of UsageSeries))
        Dim myColor As Integer = 0
        Dim myColors As List(Of Color) = GetColorPalette()
        Dim myCurve As LineItem
        ' Colours are picked by series position. The palette has ten entries, so an eleventh
        ' series raises ArgumentOutOfRangeException.
        For Each item As UsageSeries In seriesList
            myCurve = graph.GraphPane.AddCurve(item.SeriesName, item.Points, myColors(myColor), SymbolType.Circle)
            myCurve.Line.Width = 2
            myCurve.Line.IsAntiAlias = True
            myCurve.Symbol.Fill = New Fill(myColors(myColor))
            myColor += 1
        Next
        graph.GraphPane.XAxis.Type = AxisType.Date
        graph.GraphPane.XAxis.Scale.Format = EncodedStringTable.ᣊᙃ
        graph.GraphPane.XAxis.MajorGrid.IsVisible = True
        graph.GraphPane.YAxis.Scale.Align = AlignP.Inside
    End Sub
    Private Sub AddStackedBars(ByRef graph As ZedGraph.ZedGraphControl, ByVal seriesList As List(Of UsageSeries))
        Dim myColor As Integer = 0
        Dim myColors As List(Of Color) = GetColorPalette()
        Dim myBar As BarItem
        For Each item As UsageSeries In seriesList
            myBar = graph.GraphPane.AddBar(item.SeriesName, item.Points, myColors(myColor))
            ' The gradient runs from the series colour through white and back at 90 degrees, which
            ' lightens the middle of each bar.
            myBar.Bar.Fill = New Fill(myColors(myColor), Color.White, myColors(myColor), 90)
            myColor += 1
        Next
        With graph.GraphPane
            ' Bars rise from the X axis, and each series stacks on those added before it at the
            ' same date.
            .BarSettings.Base = BarBase.X
            .BarSettings.Type = BarType.Stack
            .XAxis.Type = AxisType.Date
            .XAxis.Scale.Format = EncodedStringTable.ᣘᙃ
            .XAxis.MajorGrid.IsVisible = True
            .YAxis.Scale.Align = AlignP.Inside
            ' Labels are built from the bars already on the pane, so this must run after every
            ' AddBar call. True centres the labels in the bars.
            BarItem.CreateBarLabels(graph.GraphPane, True, EncodedStringTable.ᣎᙃ)
        End With
    End Sub
    ''' <summary>
    ''' A fresh list on every call, so line and bar charts always give the first series the same
    ''' colour.
    ''' </summary>
    Private Function GetColorPalette() As List(Of Color)
        Dim retList As New List(Of Color)
        retList.Add(Color.LightGreen)
        retList.Add(Color.LightSalmon)
        retList.Add(Color.LightSkyBlue)
        retList.Add(Color.Tan)
        retList.Add(Color.LightSteelBlue)
        retList.Add(Color.Coral)
        retList.Add(Color.Aqua)
        retList.Add(Color.Fuchsia)
        retList.Add(Color.Tan)
        retList.Add(Color.LightGreen)
        Return retList
    End Function
End Class
