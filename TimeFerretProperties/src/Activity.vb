Imports Activa.CoolStorage

''' <summary>
''' Mapped to tblActivity through CoolStorage, with an Integer key.
''' </summary>
<MapToAttribute("tblActivity")> _
Public MustInherit Class Activity
    Inherits Activa.CoolStorage.CSObject(Of Activity, Integer)
    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride Property Name() As String

    ''' <summary>
    ''' Values come back as plain Object, so callers must convert each id themselves. Both dates
    ''' pass through AppHelpers before they are bound.
    ''' </summary>
    Public Function GetActivityIdsInRange(ByVal dateStart As Date, ByVal dateEnd As Date) As Object()
        Dim queryText As String = EncodedStringTable.pv
        ' The query parameters follow the query text as alternating name and value pairs.
        Return CSDatabase.GetScalarList(Of Object)(queryText, EncodedStringTable.ᣒᙃ, AppHelpers.FormatStartDate(dateStart), EncodedStringTable.ᣔᙃ, AppHelpers.FormatEndDate(dateEnd))
    End Function

    ''' <summary>
    ''' Gets the usage data of the given activity between the given dates
    ''' </summary>
    ''' <returns>
    ''' Returns an array of QueryResultUsage objects
    ''' </returns>
    Public Function GetUsageForActivity(ByVal dateStart As Date, ByVal dateEnd As Date, ByVal activityID As Integer) As UsageQueries.QueryResultUsage()
        ' The dates are bound as formatted strings with a suffix appended, not as Date values. The
        ' start and end use separate format and suffix entries.
        Dim startText As String = dateStart.ToString(EncodedStringTable.ᣖᙃ) + EncodedStringTable.ᣀᙃ
        Dim endText As String = dateEnd.ToString(EncodedStringTable.ᣚᙃ) + EncodedStringTable.ᣙᙃ
        Dim queryText As String = EncodedStringTable.ᣞᙃ
        Return CSDatabase.RunQuery(Of UsageQueries.QueryResultUsage)(queryText, EncodedStringTable.ᣠᙃ, activityID, EncodedStringTable.ᣢᙃ, startText, EncodedStringTable.ᣤᙃ, endText)
    End Function

    ''' <summary>
    ''' Grabs all activities used within the specified dates
    ''' </summary>
    ''' <param name="dateStart">The exact date to start looking for used activities</param>
    ''' <param name="dateEnd">The exact date to stop looking for used activities</param>
    ''' <returns>An array of QueryResultUsage objects containing the usage of each activity</returns>
    Public Function GetUsageByDateRange(ByVal dateStart As Date, ByVal dateEnd As Date) As UsageQueries.QueryResultUsage()
        Dim startText As String = dateStart.ToString(EncodedStringTable.ᣦᙃ) + EncodedStringTable.ᣨᙃ
        Dim endText As String = dateEnd.ToString(EncodedStringTable.ᣪᙃ) + EncodedStringTable.ᣬᙃ
        Dim queryText As String = EncodedStringTable.ᣮᙃ
        Return CSDatabase.RunQuery(Of UsageQueries.QueryResultUsage)(queryText, EncodedStringTable.ᣰᙃ, startText, EncodedStringTable.ᣲᙃ, endText)
    End Function

    ''' <summary>
    ''' These query methods use no instance state, so any Activity instance can run them.
    ''' </summary>
    Public Function GetUsageForActivities(ByVal dateStart As Date, ByVal dateEnd As Date, ByVal activityIDList() As Integer) As UsageQueries.QueryResultUsage()

        Dim idFilter As String = AppHelpers.JoinIDs(activityIDList, EncodedStringTable.ᤂᙃ)
        ' When JoinIDs returns an empty string, the prefix is skipped and the query runs with no id
        ' filter between its two fragments.
        If idFilter.Length > 0 Then idFilter = EncodedStringTable.ᤄᙃ & idFilter

        Dim startText As String = dateStart.ToString(EncodedStringTable.ᤆᙃ) & EncodedStringTable.ᤈᙃ
        Dim endText As String = dateEnd.ToString(EncodedStringTable.ᤊᙃ) & EncodedStringTable.ᤘᙃ

        ' The id filter becomes part of the query text itself, while only the two dates are bound
        ' as parameters.
        Dim queryText As String = EncodedStringTable.ᤎᙃ & idFilter & EncodedStringTable.px
        Return CSDatabase.RunQuery(Of UsageQueries.QueryResultUsage)(queryText, EncodedStringTable.ᤒᙃ, startText, EncodedStringTable.ᤔᙃ, endText)
    End Function
End Class
