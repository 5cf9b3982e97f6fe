Imports Activa.CoolStorage

''' <summary>
''' CoolStorage builds the concrete subclass at runtime, so the class stays MustInherit and mapped
''' properties stay MustOverride.
''' </summary>
<MapTo("tblTask")> _
Public MustInherit Class TaskRecord
    Inherits CSObject(Of TaskRecord, Integer)

    ''' <summary>
    ''' The key of the CSObject(Of TaskRecord, Integer) base, mapped to the ID column and read-only.
    ''' </summary>
    <MapTo("ID")> _
    Public MustOverride ReadOnly Property TaskId() As Integer
	Public MustOverride Property Name() As String

#Region " Queries "

    ''' <summary>
    ''' Results come back as plain Object values, so callers must convert each one to the type they
    ''' expect.
    ''' </summary>
    Public Function GetScalarValuesBetween(ByVal dateStart As Date, ByVal dateEnd As Date) As Object()
		Dim sqlQuery As String = EncodedStringTable.TaskIdsBetweenQuery
		Dim result As Object() = CSDatabase.GetScalarList(Of Object)(sqlQuery, _
												EncodedStringTable.TaskIdsStartParam, AppHelpers.FormatStartDate(dateStart), _
												EncodedStringTable.TaskIdsEndParam, AppHelpers.FormatEndDate(dateEnd))
		Return result
    End Function

	Public Function GetUsageBetween(ByVal dateStart As Date, ByVal dateEnd As Date) As UsageQueries.QueryResultUsage()
		Dim sqlQuery As String = EncodedStringTable.TaskUsageQuery

		Return CSDatabase.RunQuery(Of UsageQueries.QueryResultUsage)(sqlQuery, _
											 EncodedStringTable.TaskUsageStartParam, AppHelpers.FormatStartDate(dateStart), _
											 EncodedStringTable.TaskUsageEndParam, AppHelpers.FormatEndDate(dateEnd))
	End Function

	Public Function GetActivityUsageBetween(ByVal dateStart As Date, ByVal dateEnd As Date, ByVal activityID As Integer) As UsageQueries.QueryResultUsage()
		' Each bound is a date format plus a suffix; these query strings and the parameter names
		' must change together.
		Dim startText As String = dateStart.ToString(EncodedStringTable.ActivityUsageStartFormat) & EncodedStringTable.ActivityUsageStartSuffix
		Dim endText As String = dateEnd.ToString(EncodedStringTable.ActivityUsageEndFormat) & EncodedStringTable.ActivityUsageEndSuffix
		Dim sqlQuery As String = EncodedStringTable.ActivityUsageQuery

		Return CSDatabase.RunQuery(Of UsageQueries.QueryResultUsage)(sqlQuery, _
											 EncodedStringTable.ActivityUsageActivityParam, activityID, _
											 EncodedStringTable.ActivityUsageStartParam, startText, _
											 EncodedStringTable.ActivityUsageEndParam, endText)
	End Function

	Public Function GetTaskUsageBetween(ByVal dateStart As Date, ByVal dateEnd As Date, ByVal task As Integer) As UsageQueries.QueryResultUsage()
		Dim startText As String = dateStart.ToString(EncodedStringTable.SingleTaskUsageStartFormat) & EncodedStringTable.SingleTaskUsageStartSuffix
		Dim endText As String = dateEnd.ToString(EncodedStringTable.SingleTaskUsageEndFormat) & EncodedStringTable.SingleTaskUsageEndSuffix
		Dim sqlQuery As String = EncodedStringTable.SingleTaskUsageQuery

		Return CSDatabase.RunQuery(Of UsageQueries.QueryResultUsage)(sqlQuery, _
											 EncodedStringTable.SingleTaskUsageStartParam, startText, _
											 EncodedStringTable.SingleTaskUsageEndParam, endText, _
											 EncodedStringTable.SingleTaskUsageTaskParam, task)
	End Function

	Public Function GetActivityTaskUsageBetween(ByVal dateStart As Date, ByVal dateEnd As Date, ByVal activityID As Integer, ByVal taskID As Integer) As UsageQueries.QueryResultUsage()
		Dim startText As String = dateStart.ToString(EncodedStringTable.ActivityTaskUsageStartFormat) & EncodedStringTable.ActivityTaskUsageStartSuffix
		Dim endText As String = dateEnd.ToString(EncodedStringTable.ActivityTaskUsageEndFormat) & EncodedStringTable.ActivityTaskUsageEndSuffix
		Dim sqlQuery As String = EncodedStringTable.ActivityTaskUsageQuery

		' Parameters bind by name, so each name must match a placeholder in
		' ActivityTaskUsageQuery; their order here does not matter.
		Dim parameters As New CSParameterCollection
		parameters.Add(EncodedStringTable.ActivityTaskUsageActivityParam, activityID)
		parameters.Add(EncodedStringTable.ActivityTaskUsageStartParam, startText)
		parameters.Add(EncodedStringTable.ActivityTaskUsageEndParam, endText)
		parameters.Add(EncodedStringTable.ActivityTaskUsageTaskParam, taskID)

		Return CSDatabase.RunQuery(Of UsageQueries.QueryResultUsage)(sqlQuery, parameters)
	End Function

#End Region

End Class
