''' <summary>
''' One row of tracked time: a program with the activity and task current at that time, its
''' seconds and when it was last used ('yyyy-MM-dd HH:mm:ss'). Holds the program-usage queries.
''' </summary>
<MapTo("tblUsage")> _
Public MustInherit Class UsageQueries
    Inherits CSObject(Of UsageQueries, Integer)
    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride Property ProgramID() As Integer
    Public MustOverride Property ActivityID() As Integer
    Public MustOverride Property TaskID() As Integer
    Public MustOverride Property TimeInSeconds() As Integer
    Public MustOverride Property TimeLastUsed() As String

    ''' <summary>One row of a usage query; each query fills the columns it selects.</summary>
    Public Class QueryResultUsage
        Public ID As Integer
        Public Name As String
        Public TimeInSeconds As Integer
        Public TimeLastUsed As Date
        Public TaskID As Integer
        Public ActivityID As Integer
    End Class

    ' Programs are grouped by name; @ProgramIDs is Nothing for all programs, else ",id,id," and
    ' keeps the programs whose names those ids have.
    Private Const UsageByProcessQuery As String =
        "SELECT MIN(p.ID) AS ID, p.Name AS Name, SUM(u.TimeInSeconds) AS TimeInSeconds, MAX(u.TimeLastUsed) AS TimeLastUsed " &
        "FROM tblUsage u JOIN tblProgramUsed p ON p.ID = u.ProgramID WHERE u.TimeLastUsed BETWEEN @Start AND @End " &
        "AND (@ProgramIDs IS NULL OR p.Name IN (SELECT Name FROM tblProgramUsed WHERE instr(@ProgramIDs, ',' || ID || ',') > 0)) " &
        "GROUP BY p.Name ORDER BY TimeInSeconds DESC, p.Name"

    Private Const DailyUsageForNameQuery As String =
        "SELECT date(u.TimeLastUsed) AS TimeLastUsed, SUM(u.TimeInSeconds) AS TimeInSeconds " &
        "FROM tblUsage u JOIN tblProgramUsed p ON p.ID = u.ProgramID WHERE p.Name = @Name AND u.TimeLastUsed BETWEEN @Start AND @End " &
        "GROUP BY date(u.TimeLastUsed) ORDER BY date(u.TimeLastUsed)"

    Public Function FindAllOnDateGroupedByProcess(ByVal day As Date, ByVal programIDs As Integer()) As QueryResultUsage()
        Return FindAllInDateRangeGroupedByProcess(day, day, programIDs)
    End Function

    ''' <summary>One row per program used from the first day to the last: id, name, seconds, last use.</summary>
    Public Function FindAllInDateRangeGroupedByProcess(ByVal dateStart As Date, ByVal dateEnd As Date, ByVal programIDs As Integer()) As QueryResultUsage()
        Dim idList As String = Nothing
        If programIDs IsNot Nothing Then idList = "," & AppHelpers.JoinIDs(programIDs, ",") & ","
        Return CSDatabase.RunQuery(Of QueryResultUsage)(UsageByProcessQuery, "@Start", AppHelpers.FormatStartDate(dateStart),
            "@End", AppHelpers.FormatEndDate(dateEnd), "@ProgramIDs", idList)
    End Function

    ''' <summary>The program's seconds on each day from the first day to the last.</summary>
    Public Function FindTotalTimeInDateRangeForName(ByVal dateStart As Date, ByVal dateEnd As Date, ByVal name As String) As QueryResultUsage()
        Return CSDatabase.RunQuery(Of QueryResultUsage)(DailyUsageForNameQuery, "@Name", name,
            "@Start", AppHelpers.FormatStartDate(dateStart), "@End", AppHelpers.FormatEndDate(dateEnd))
    End Function

End Class
