''' <summary>The record classes' queries, on usage rows across three days and outside them.</summary>
Public Class RecordQueryTests
    Inherits UiTest

    ''' <summary>
    ''' Day2 falls late in the evening and Outside one second past midnight three days later, so the
    ''' date bounds of each query decide whether these rows count.
    ''' </summary>
    Private ReadOnly Day1 As New DateTime(2026, 3, 1, 9, 0, 0)
    Private ReadOnly Day2 As New DateTime(2026, 3, 2, 23, 30, 0)
    Private ReadOnly Outside As New DateTime(2026, 3, 5, 0, 0, 1)
    Private Coding, Mail As Activity
    Private Review, Plan As TaskRecord

    ''' <summary>
    ''' Coding holds 100 s without a task and 200 s under Review on Day1, then 300 s under Review on
    ''' Day2. Mail holds 400 s on Day2 and 800 s on Outside, both under Plan, so every query has
    ''' rows inside and outside its bounds.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        Coding = NewActivity("Coding")
        Mail = NewActivity("Mail")
        Review = NewTask("Review")
        Plan = NewTask("Plan")
        ' Task -1 marks a row without a task; the task queries below leave its 100 s out, so
        ' Review totals 200 + 300 = 500.
        AddUsage(91, Coding.ID, -1, 100, Day1)
        AddUsage(91, Coding.ID, Review.TaskId, 200, Day1)
        AddUsage(92, Coding.ID, Review.TaskId, 300, Day2)
        AddUsage(92, Mail.ID, Plan.TaskId, 400, Day2)
        AddUsage(92, Mail.ID, Plan.TaskId, 800, Outside)
    End Sub

    ''' <summary>
    ''' Flattens each row to name, seconds and the date part of TimeLastUsed, so one assertion
    ''' checks all three at once.
    ''' </summary>
    Private Shared Function Summary(rows As UsageQueries.QueryResultUsage()) As String()
        Return rows.Select(Function(r) String.Format("{0}:{1}:{2:yyyy-MM-dd}", r.Name, r.TimeInSeconds, r.TimeLastUsed)).ToArray()
    End Function

    <Fact>
    Public Sub ActivityQueriesKeepTheRowsOfTheDaysAndActivitiesAsked()
        Dim query As Activity = Activity.[New]()
        ' Ids come back from SQLite as Long, hence the boxed CLng values.
        Assert.Equal({CObj(CLng(Coding.ID)), CLng(Mail.ID)}, query.GetActivityIdsInRange(Day1, Day2))
        ' Day1 to Day1 keeps only Coding, because Mail's first row is on Day2.
        Assert.Equal({CObj(CLng(Coding.ID))}, query.GetActivityIdsInRange(Day1, Day1))

        ' One row per day for Coding: 100 + 200 = 300 on March 1 and 300 on March 2, each dated at
        ' midnight; Coding has nothing on Outside.
        Dim perDay As UsageQueries.QueryResultUsage() = query.GetUsageForActivity(Day1, Outside, Coding.ID)
        Assert.Equal({300, 300}, perDay.Select(Function(r) r.TimeInSeconds).ToArray())
        Assert.Equal({Day1.Date, Day2.Date}, perDay.Select(Function(r) r.TimeLastUsed).ToArray())

        ' Coding sums 100 + 200 + 300 = 600 and Mail 400; the 23:30 rows count though the range
        ' ends at Day2, while Mail's Outside row does not.
        Assert.Equal({"Coding:600:2026-03-02", "Mail:400:2026-03-02"}, Summary(query.GetUsageByDateRange(Day1, Day2)))
        ' From Day2 to Outside, Mail sums 400 + 800 = 1200, with March 5 as its last use.
        Assert.Equal({"Mail:1200:2026-03-05"}, Summary(query.GetUsageForActivities(Day2, Outside, {Mail.ID})))
        Assert.Equal({"Coding:600:2026-03-02", "Mail:400:2026-03-02"}, Summary(query.GetUsageForActivities(Day1, Day2, {Coding.ID, Mail.ID})))
        ' An empty id list filters nothing and gives the same rows as the plain date-range query.
        Assert.Equal(Summary(query.GetUsageByDateRange(Day1, Day2)), Summary(query.GetUsageForActivities(Day1, Day2, New Integer() {})))
        ' Mail comes second, after Coding, and its ActivityID is filled as well as its name.
        Assert.Equal(Mail.ID, query.GetUsageByDateRange(Day1, Day2)(1).ActivityID)
    End Sub

    <Fact>
    Public Sub TaskQueriesKeepTheRowsOfTheDaysActivityAndTaskAsked()
        Dim query As TaskRecord = TaskRecord.[New]()
        ' Review comes before Plan, and the row with task -1 adds no id, so Day1 to Day1 yields
        ' only Review.
        Assert.Equal({CObj(CLng(Review.TaskId)), CLng(Plan.TaskId)}, query.GetScalarValuesBetween(Day1, Day2))
        Assert.Equal({CObj(CLng(Review.TaskId))}, query.GetScalarValuesBetween(Day1, Day1))
        ' Plan has 400 and Review 200 + 300 = 500, with Plan listed first.
        Assert.Equal({"Plan:400:2026-03-02", "Review:500:2026-03-02"}, Summary(query.GetUsageBetween(Day1, Day2)))

        ' Only Coding's rows count: Review has 500, and Coding's 100 s without a task is left out.
        Dim codingTasks As UsageQueries.QueryResultUsage() = query.GetActivityUsageBetween(Day1, Day2, Coding.ID)
        Assert.Equal({"Review:500:2026-03-02"}, Summary(codingTasks))
        Assert.Equal(Review.TaskId, codingTasks(0).TaskID)

        ' One row per day: Plan's 400 on March 2 and its 800 on March 5.
        Assert.Equal({400, 800}, query.GetTaskUsageBetween(Day1, Outside, Plan.TaskId).Select(Function(r) r.TimeInSeconds).ToArray())
        ' Coding under Review gives 200 on March 1 and 300 on March 2; Mail never ran under
        ' Review, so that pair yields nothing.
        Assert.Equal({200, 300}, query.GetActivityTaskUsageBetween(Day1, Outside, Coding.ID, Review.TaskId).Select(Function(r) r.TimeInSeconds).ToArray())
        Assert.Empty(query.GetActivityTaskUsageBetween(Day1, Outside, Mail.ID, Review.TaskId))
    End Sub

    <Fact>
    Public Sub ProgramsAreFoundByNameAndTitleAndDeletedOnlyWhenUnused()
        Dim programs As ProgramUsedRecord = CSObject(Of ProgramUsedRecord).[New]()
        ' A program is matched by name and title together: the same pair returns the same id,
        ' while a new title creates a new id that keeps the given location.
        Dim editor As Integer = programs.FindOrCreate("editor", "notes.txt", "/usr/bin/editor")
        Assert.Equal(editor, programs.FindOrCreate("editor", "notes.txt", "/usr/bin/editor"))
        Dim other As Integer = programs.FindOrCreate("editor", "todo.txt", "/usr/bin/editor")
        Assert.NotEqual(editor, other)
        Assert.Equal("/usr/bin/editor", ProgramUsedRecord.Read(other).Location)

        ' A usage row points at editor, so editor survives DeleteProgram; other has no usage, so
        ' it is removed and Read gives Nothing.
        AddUsage(editor, -1, -1, 5, Day1)
        programs.DeleteProgram(editor)
        programs.DeleteProgram(other)
        Assert.NotNull(ProgramUsedRecord.Read(editor))
        Assert.Null(ProgramUsedRecord.Read(other))
    End Sub

End Class
