Imports ZedGraph

Public Class UsageSeries
    Public Points As PointPairList
    Public SeriesName As String

    Sub New(usageList As UsageQueries.QueryResultUsage())

        LoadArray(usageList)
    End Sub

    Private Sub LoadArray(usageList As UsageQueries.QueryResultUsage())

        Points = New PointPairList

        For Each usage As UsageQueries.QueryResultUsage In usageList
            Points.Add(New PointPair(usage.TimeLastUsed.ToOADate(), AppHelpers.GetHoursFromSeconds(usage.TimeInSeconds)))
        Next
    End Sub
End Class
