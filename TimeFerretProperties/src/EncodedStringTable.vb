''' <summary>
''' The program's strings, each worked out from what its callers need: query texts and the
''' parameter names passed beside them, control and column names, messages and formats.
''' </summary>
Public NotInheritable Class EncodedStringTable

    ' The four time frames, in the order PopulateComboBox fills both report forms.
    Private Const FrameToday As String = "Today"
    ''' <summary>
    ''' Each frame text serves as both the item the combo shows and, through the UsageReportForm2
    ''' aliases further down, the text a chosen item is compared with. Renaming a frame here
    ''' therefore changes both sides at once.
    ''' </summary>
    Private Const FrameSinceYesterday As String = "Since yesterday"
    Private Const FrameLastWeek As String = "Last 7 days"
    Private Const FrameBetweenDates As String = "Between dates"
    ''' <summary>
    ''' The array's order is the combo's index order: index 0 is the first frame and index 3 the
    ''' custom range. ReadOnly fixes only the reference, so the elements can still be reassigned,
    ''' and any form filled after such a change would show it.
    ''' </summary>
    Friend Shared ReadOnly TimeFrames As String() = {FrameToday, FrameSinceYesterday, FrameLastWeek, FrameBetweenDates}

    ' The one activity that leads to tasks; the schema inserts it.
    Private Const TaskActivity As String = "Task"

    ' Dates as the usage rows store them.
    Private Const DayFormat As String = "yyyy-MM-dd"
    ''' <summary>
    ''' DayStart and DayEnd begin with a space so they can follow a day written with DayFormat. For
    ''' example, "yyyy-MM-dd" then " 00:00:00" gives "yyyy-MM-dd 00:00:00", the same text
    ''' FormatStartDate builds.
    ''' </summary>
    Private Const DayStart As String = " 00:00:00"
    ''' <summary>
    ''' BETWEEN includes both bounds, so a range whose start and end fall on the same day covers
    ''' that day from its first to its last whole second.
    ''' </summary>
    Private Const DayEnd As String = " 23:59:59"

    ' Program: the trial licence's name and the licence status texts.
    Public Shared ReadOnly ᡒ As String = "TimeFerret Trial"
    ''' <summary>
    ''' ReservedUserName near the end of the class is set from this same field, so both always hold
    ''' the same text.
    ''' </summary>
    Public Shared ReadOnly ᡔ As String = "Trial"
    ''' <summary>
    ''' ᡔ, ᡖ and ᡚ hold equal text but are separate fields, so giving one of them new text leaves
    ''' the other two unchanged.
    ''' </summary>
    Public Shared ReadOnly ᡖ As String = "Trial"
    Public Shared ReadOnly ᡚ As String = "Trial"
    ''' <summary>
    ''' This holds the same text as RegisteredTitle further down, but the two are separate fields.
    ''' </summary>
    Public Shared ReadOnly ᡀ As String = "Registered"

    ' License
    Public Shared ReadOnly NameNullMessage As String = "The licence name must not be Nothing."
    ''' <summary>
    ''' Each message is followed by the parameter name it belongs to. Those names are written
    ''' without the leading @ that the query placeholder names below carry.
    ''' </summary>
    Public Shared ReadOnly NameParamName As String = "name"
    Public Shared ReadOnly KeyNullMessage As String = "The licence key must not be Nothing."
    Public Shared ReadOnly KeyParamName As String = "key"
    ''' <summary>
    ''' Company, product and version have empty-text messages, while name and key have Nothing
    ''' messages.
    ''' </summary>
    Public Shared ReadOnly CompanyNameEmptyMessage As String = "The company name must not be empty."
    Public Shared ReadOnly CompanyNameParamName As String = "companyName"
    Public Shared ReadOnly ProductNameEmptyMessage As String = "The product name must not be empty."
    Public Shared ReadOnly ProductNameParamName As String = "productName"
    Public Shared ReadOnly VersionEmptyMessage As String = "The version must not be empty."
    Public Shared ReadOnly VersionParamName As String = "version"

    ' WindowInfo
    Public Shared ReadOnly cj As String = ChrW(0)
    Public Shared ReadOnly ch As String = ""

    ' ProgramUsedRecord
    Public Shared ReadOnly cl As String = "SELECT COUNT(*) FROM tblUsage WHERE ProgramID = @ProgramID"
    ''' <summary>
    ''' cm must match the placeholder in cl exactly, @ included, because the name passed with the
    ''' value has to match the query text.
    ''' </summary>
    Public Shared ReadOnly cm As String = "@ProgramID"
    ''' <summary>
    ''' co is a filter with no WHERE keyword that selects by both Name and AppTitle. cq and cs name
    ''' its two placeholders.
    ''' </summary>
    Public Shared ReadOnly co As String = "Name = @Name AND AppTitle = @AppTitle"
    Public Shared ReadOnly cq As String = "@Name"
    Public Shared ReadOnly cs As String = "@AppTitle"

    ' ValueConverter.CleanString: characters, strings and SQL fragments that are removed.
    Public Shared ReadOnly cu As String = "[\^\$\*\+\?\{\}\[\]\\\|\(\)<>""'`]"
    ''' <summary>
    ''' The + makes a whole run count as one match, so a carriage return, line feed and tab in a row
    ''' form a single match three characters long.
    ''' </summary>
    Public Shared ReadOnly cw As String = "[\r\n\t]+"
    ''' <summary>
    ''' The \b marks make the six keywords match only as whole words, so "update" matches and
    ''' "updated" does not. The pattern on its own is case sensitive, so "DROP" matches only when
    ''' the caller passes a case-insensitive option.
    ''' </summary>
    Public Shared ReadOnly cy As String = "(--|;|/\*|\*/|\bxp_\w*|\b(drop|delete|insert|update|exec|union)\b)"

    ' UsageReport: file names, the template's tags and the usage table's HTML.
    Public Shared ReadOnly da As String = "UsageReport_"
    ''' <summary>
    ''' da is a prefix and ᠾ an extension with its dot, so a report file name is built as the
    ''' prefix, a middle part, then ".html". dq gives the image its extension the same way.
    ''' </summary>
    Public Shared ReadOnly ᠾ As String = ".html"
    Public Shared ReadOnly dq As String = ".png"
    ''' <summary>
    ''' Each tag must appear in the template exactly as written here, braces included, to be found.
    ''' </summary>
    Public Shared ReadOnly dd As String = "{{REPORT_TITLE}}"
    Public Shared ReadOnly df As String = "{{GRAPH_IMAGE}}"
    Public Shared ReadOnly ᡎ As String = "{{USAGE_TABLE}}"
    ''' <summary>
    ''' The doubled quotes are how VB writes one quote inside a string literal, so the text holds
    ''' class="usage" in ordinary quotes.
    ''' </summary>
    Public Shared ReadOnly dh As String = "<table class=""usage"">"
    Public Shared ReadOnly di As String = "<thead>"
    Public Shared ReadOnly dk As String = "<tr>"
    ''' <summary>
    ''' The three header cells come in the order Name, Last used, Hours, and every data row has to
    ''' give its cells in that same order.
    ''' </summary>
    Public Shared ReadOnly dm As String = "<th>Name</th>"
    Public Shared ReadOnly dp As String = "<th>Last used</th>"
    Public Shared ReadOnly ᠠ As String = "<th>Hours</th>"
    Public Shared ReadOnly ᠢ As String = "</tr>"
    Public Shared ReadOnly ᠤ As String = "</thead>"
    Public Shared ReadOnly ᠦ As String = "<tbody>"
    ''' <summary>
    ''' Environment.NewLine is "\r\n" on Windows and "\n" on Unix, so the report's line endings
    ''' follow the machine that builds it.
    ''' </summary>
    Public Shared ReadOnly ᠨ As String = Environment.NewLine
    ''' <summary>
    ''' ᠪ holds the same text as dk. Likewise ᠰ equals ᠬ and ᠲ equals ᠮ, so header and body parts
    ''' can use separate fields.
    ''' </summary>
    Public Shared ReadOnly ᠪ As String = "<tr>"
    Public Shared ReadOnly ᠬ As String = "<td>"
    Public Shared ReadOnly ᠮ As String = "</td>"
    Public Shared ReadOnly ᠰ As String = "<td>"
    Public Shared ReadOnly ᠲ As String = "</td>"
    ''' <summary>
    ''' The hours cell is the only cell whose tag carries a class attribute.
    ''' </summary>
    Public Shared ReadOnly ᡂ As String = "<td class=""hours"">"
    ''' <summary>
    ''' This composite format always gives two decimals, so 1.5 becomes "1.50" and 12 becomes
    ''' "12.00". The decimal mark follows the culture String.Format uses, which is the current one
    ''' unless another is passed.
    ''' </summary>
    Public Shared ReadOnly ᡄ As String = "{0:0.00}"
    Public Shared ReadOnly ᡆ As String = "</td>"
    ''' <summary>
    ''' ᡈ is the only tag that carries its own line break, so each data row ends its own line.
    ''' </summary>
    Public Shared ReadOnly ᡈ As String = "</tr>" & Environment.NewLine
    Public Shared ReadOnly ᡊ As String = "</tbody>"
    Public Shared ReadOnly ᡘ As String = "</table>"

    ' UsageChart: date axis formats and bar labels.
    Public Shared ReadOnly ᣊᙃ As String = "dd-MMM"
    ''' <summary>
    ''' dd gives the day of the month as two digits and MMM gives the culture's short month name, so
    ''' day 5 becomes "05", a hyphen, then that name.
    ''' </summary>
    Public Shared ReadOnly ᣘᙃ As String = "dd-MMM"
    ''' <summary>
    ''' This is a plain numeric format for ToString, not a composite one, so it has no {0}. For
    ''' example, 0.5 gives "0.50".
    ''' </summary>
    Public Shared ReadOnly ᣎᙃ As String = "0.00"

    ' AppUpdater
    Public Shared ReadOnly my As String = "?runid="
    ''' <summary>
    ''' The leading "?" makes the run ID the URL's first query parameter. Any further parameter
    ''' would have to follow with "&amp;".
    ''' </summary>
    Public Shared ReadOnly na As String = "Could not read the update file: "
    ''' <summary>
    ''' Each message prefix ends with ": " so the error text can be appended straight after it.
    ''' </summary>
    Public Shared ReadOnly nc As String = "Could not check for an update: "
    Public Shared ReadOnly nj As String = "Could not download the update: "
    Public Shared ReadOnly ne As String = "Update downloaded: "
    ''' <summary>
    ''' The four arguments fill in turn: a name, the bytes received, the total bytes and a percent.
    ''' For example, "setup", 512, 2048 and 25 give "setup: 512 of 2048 bytes, 25%".
    ''' </summary>
    Public Shared ReadOnly nf As String = "{0}: {1} of {2} bytes, {3}%"
    ''' <summary>
    ''' DirectorySeparatorChar is a Char and becomes a one-character string on assignment: "\" on
    ''' Windows and "/" on Unix.
    ''' </summary>
    Public Shared ReadOnly nh As String = Path.DirectorySeparatorChar
    Public Shared ReadOnly nl As String = "AutoUpdateEXE.exe"
    ''' <summary>
    ''' Joined as nn, a text, then np, these give a space followed by the text in double quotes, so
    ''' a path containing spaces stays one argument.
    ''' </summary>
    Public Shared ReadOnly nn As String = " """
    Public Shared ReadOnly np As String = """"

    ' Activity: activity ids used in a range.
    Public Shared ReadOnly pv As String = "SELECT DISTINCT ActivityID FROM tblUsage WHERE TimeLastUsed BETWEEN @Start AND @End ORDER BY ActivityID"
    ''' <summary>
    ''' Every query has its own placeholder fields even where the text repeats, so one field can
    ''' change without touching another query.
    ''' </summary>
    Public Shared ReadOnly ᣒᙃ As String = "@Start"
    Public Shared ReadOnly ᣔᙃ As String = "@End"
    ' Activity: one activity's seconds per day.
    Public Shared ReadOnly ᣖᙃ As String = DayFormat
    Public Shared ReadOnly ᣀᙃ As String = DayStart
    Public Shared ReadOnly ᣚᙃ As String = DayFormat
    Public Shared ReadOnly ᣙᙃ As String = DayEnd
    ''' <summary>
    ''' date() drops the time of day, so GROUP BY makes one row per day. A day with no usage has no
    ''' row, so a seven-day range can return fewer than seven rows.
    ''' </summary>
    Public Shared ReadOnly ᣞᙃ As String = "SELECT ActivityID, date(TimeLastUsed) AS TimeLastUsed, SUM(TimeInSeconds) AS TimeInSeconds FROM tblUsage " &
        "WHERE ActivityID = @ActivityID AND TimeLastUsed BETWEEN @Start AND @End GROUP BY date(TimeLastUsed) ORDER BY date(TimeLastUsed)"
    Public Shared ReadOnly ᣠᙃ As String = "@ActivityID"
    Public Shared ReadOnly ᣢᙃ As String = "@Start"
    Public Shared ReadOnly ᣤᙃ As String = "@End"
    ' Activity: every activity's total in a range.
    Public Shared ReadOnly ᣦᙃ As String = DayFormat
    Public Shared ReadOnly ᣨᙃ As String = DayStart
    Public Shared ReadOnly ᣪᙃ As String = DayFormat
    Public Shared ReadOnly ᣬᙃ As String = DayEnd
    ''' <summary>
    ''' The inner JOIN leaves out usage rows whose ActivityID has no row in tblActivity. MAX gives
    ''' the latest use in the range.
    ''' </summary>
    Public Shared ReadOnly ᣮᙃ As String = "SELECT a.ID AS ActivityID, a.Name AS Name, SUM(u.TimeInSeconds) AS TimeInSeconds, MAX(u.TimeLastUsed) AS TimeLastUsed " &
        "FROM tblUsage u JOIN tblActivity a ON a.ID = u.ActivityID WHERE u.TimeLastUsed BETWEEN @Start AND @End GROUP BY a.ID, a.Name ORDER BY a.Name"
    Public Shared ReadOnly ᣰᙃ As String = "@Start"
    Public Shared ReadOnly ᣲᙃ As String = "@End"
    ' Activity: the totals of the given activities; the id filter joins the ids with OR.
    Public Shared ReadOnly ᤂᙃ As String = " OR u.ActivityID = "
    Public Shared ReadOnly ᤄᙃ As String = " WHERE u.ActivityID = "
    Public Shared ReadOnly ᤆᙃ As String = DayFormat
    Public Shared ReadOnly ᤈᙃ As String = DayStart
    Public Shared ReadOnly ᤊᙃ As String = DayFormat
    Public Shared ReadOnly ᤘᙃ As String = DayEnd
    ''' <summary>
    ''' The date range sits in the ON clause and the query ends without a WHERE, so the id filter
    ''' can follow directly and px closes it.
    ''' </summary>
    Public Shared ReadOnly ᤎᙃ As String = "SELECT a.ID AS ActivityID, a.Name AS Name, SUM(u.TimeInSeconds) AS TimeInSeconds, MAX(u.TimeLastUsed) AS TimeLastUsed " &
        "FROM tblUsage u JOIN tblActivity a ON a.ID = u.ActivityID AND u.TimeLastUsed BETWEEN @Start AND @End"
    ''' <summary>
    ''' px starts with a space so it can come straight after an id.
    ''' </summary>
    Public Shared ReadOnly px As String = " GROUP BY a.ID, a.Name ORDER BY a.Name"
    Public Shared ReadOnly ᤒᙃ As String = "@Start"
    Public Shared ReadOnly ᤔᙃ As String = "@End"

    ' TaskRecord
    Public Shared ReadOnly TaskIdsBetweenQuery As String = "SELECT DISTINCT TaskID FROM tblUsage WHERE TaskID > -1 AND TimeLastUsed BETWEEN @Start AND @End ORDER BY TaskID"
    Public Shared ReadOnly TaskIdsStartParam As String = "@Start"
    Public Shared ReadOnly TaskIdsEndParam As String = "@End"
    ''' <summary>
    ''' The JOIN with tblTask drops usage rows whose TaskID matches no task, which includes -1.
    ''' </summary>
    Public Shared ReadOnly TaskUsageQuery As String = "SELECT t.ID AS TaskID, t.Name AS Name, SUM(u.TimeInSeconds) AS TimeInSeconds, MAX(u.TimeLastUsed) AS TimeLastUsed " &
        "FROM tblUsage u JOIN tblTask t ON t.ID = u.TaskID WHERE u.TimeLastUsed BETWEEN @Start AND @End GROUP BY t.ID, t.Name ORDER BY t.Name"
    Public Shared ReadOnly TaskUsageStartParam As String = "@Start"
    Public Shared ReadOnly TaskUsageEndParam As String = "@End"
    Public Shared ReadOnly ActivityUsageStartFormat As String = DayFormat
    Public Shared ReadOnly ActivityUsageStartSuffix As String = DayStart
    Public Shared ReadOnly ActivityUsageEndFormat As String = DayFormat
    Public Shared ReadOnly ActivityUsageEndSuffix As String = DayEnd
    ''' <summary>
    ''' u.ActivityID is not in the GROUP BY. The WHERE fixes a single activity, though, so every
    ''' group holds the same ActivityID.
    ''' </summary>
    Public Shared ReadOnly ActivityUsageQuery As String = "SELECT t.ID AS TaskID, u.ActivityID AS ActivityID, t.Name AS Name, SUM(u.TimeInSeconds) AS TimeInSeconds, MAX(u.TimeLastUsed) AS TimeLastUsed " &
        "FROM tblUsage u JOIN tblTask t ON t.ID = u.TaskID WHERE u.ActivityID = @ActivityID AND u.TimeLastUsed BETWEEN @Start AND @End GROUP BY t.ID, t.Name ORDER BY t.Name"
    Public Shared ReadOnly ActivityUsageActivityParam As String = "@ActivityID"
    Public Shared ReadOnly ActivityUsageStartParam As String = "@Start"
    Public Shared ReadOnly ActivityUsageEndParam As String = "@End"
    Public Shared ReadOnly SingleTaskUsageStartFormat As String = DayFormat
    Public Shared ReadOnly SingleTaskUsageStartSuffix As String = DayStart
    Public Shared ReadOnly SingleTaskUsageEndFormat As String = DayFormat
    Public Shared ReadOnly SingleTaskUsageEndSuffix As String = DayEnd
    ''' <summary>
    ''' This has the same per-day shape as the activity query above, with one row per day for one
    ''' task.
    ''' </summary>
    Public Shared ReadOnly SingleTaskUsageQuery As String = "SELECT TaskID, date(TimeLastUsed) AS TimeLastUsed, SUM(TimeInSeconds) AS TimeInSeconds FROM tblUsage " &
        "WHERE TaskID = @TaskID AND TimeLastUsed BETWEEN @Start AND @End GROUP BY date(TimeLastUsed) ORDER BY date(TimeLastUsed)"
    Public Shared ReadOnly SingleTaskUsageStartParam As String = "@Start"
    Public Shared ReadOnly SingleTaskUsageEndParam As String = "@End"
    Public Shared ReadOnly SingleTaskUsageTaskParam As String = "@TaskID"
    Public Shared ReadOnly ActivityTaskUsageStartFormat As String = DayFormat
    Public Shared ReadOnly ActivityTaskUsageStartSuffix As String = DayStart
    Public Shared ReadOnly ActivityTaskUsageEndFormat As String = DayFormat
    Public Shared ReadOnly ActivityTaskUsageEndSuffix As String = DayEnd
    ''' <summary>
    ''' Rows must match both the activity and the task, so each day's total covers only that pair.
    ''' </summary>
    Public Shared ReadOnly ActivityTaskUsageQuery As String = "SELECT ActivityID, TaskID, date(TimeLastUsed) AS TimeLastUsed, SUM(TimeInSeconds) AS TimeInSeconds FROM tblUsage " &
        "WHERE ActivityID = @ActivityID AND TaskID = @TaskID AND TimeLastUsed BETWEEN @Start AND @End GROUP BY date(TimeLastUsed) ORDER BY date(TimeLastUsed)"
    Public Shared ReadOnly ActivityTaskUsageActivityParam As String = "@ActivityID"
    Public Shared ReadOnly ActivityTaskUsageStartParam As String = "@Start"
    Public Shared ReadOnly ActivityTaskUsageEndParam As String = "@End"
    Public Shared ReadOnly ActivityTaskUsageTaskParam As String = "@TaskID"

    ' ActivityTaskForm: binding members, lookups and messages.
    Public Shared ReadOnly Name As String = "Name"
    Public Shared ReadOnly ID As String = "ID"
    Public Shared ReadOnly TaskDisplayMember As String = "Name"
    Public Shared ReadOnly TaskValueMember As String = "TaskId"
    ''' <summary>
    ''' Despite its name this is a filter text passed to ReadFirst with ColumnName and the value.
    ''' TableNameActivity and TaskNameFilter hold the same text.
    ''' </summary>
    Public Shared ReadOnly TableNameTasks As String = "Name = @Name"
    Public Shared ReadOnly ColumnName As String = "@Name"
    Public Shared ReadOnly TableNameActivity As String = "Name = @Name"
    Public Shared ReadOnly ActivityNameParameter As String = "@Name"
    Public Shared ReadOnly TaskNameFilter As String = "Name = @Name"
    Public Shared ReadOnly TaskNameParameter As String = "@Name"
    ''' <summary>
    ''' Both fields take their text from TaskActivity, so the OK-click test and the
    ''' SelectedIndexChanged test always agree. Since both compare it with the combo text, it has to
    ''' equal the activity name stored in the database.
    ''' </summary>
    Public Shared ReadOnly NewActivity As String = TaskActivity
    Public Shared ReadOnly NewActivityEntry As String = TaskActivity
    ''' <summary>
    ''' Type.GetType needs the assembly part for a type outside the calling assembly and mscorlib.
    ''' If that assembly can't be loaded, GetType returns Nothing, no control matches, and ShowPanel
    ''' sends no panel back.
    ''' </summary>
    Public Shared ReadOnly CustomControlsKryptonPanel As String = "ComponentFactory.Krypton.Toolkit.KryptonPanel, ComponentFactory.Krypton.Toolkit"
    Public Shared ReadOnly TasknameAlreadyUsedTitle As String = "Task exists"
    ''' <summary>
    ''' The message begins with a space because it is appended after the user's text, e.g. "Coding
    ''' is already a task. Choose it in the list."
    ''' </summary>
    Public Shared ReadOnly TasknameAlreadyUsed As String = " is already a task. Choose it in the list."
    Public Shared ReadOnly ActivityExistsTitle As String = "Activity exists"
    Public Shared ReadOnly ActivityAlreadyExists As String = " is already an activity."
    Public Shared ReadOnly TaskExistsTitle As String = "Task exists"
    Public Shared ReadOnly TaskAlreadyExists As String = " is already a task."

    ' ActivityTaskForm designer
    Public Shared ReadOnly FormIconKey As String = "$this.Icon"
    Public Shared ReadOnly FormName As String = "ActivityTaskForm"
    Public Shared ReadOnly FormText As String = "Activity"
    ''' <summary>
    ''' The name fields hold the same text as the control names ActivityTaskForm uses, e.g.
    ''' kppnlSetup and kprcbActivity.
    ''' </summary>
    Public Shared ReadOnly SetupPanelName As String = "kppnlSetup"
    ''' <summary>
    ''' Each ...Text field and its ...ValuesText partner hold the same text.
    ''' </summary>
    Public Shared ReadOnly SetupLabelName As String = "KryptonLabel2"
    Public Shared ReadOnly SetupLabelText As String = "Activity"
    Public Shared ReadOnly SetupLabelValuesText As String = "Activity"
    Public Shared ReadOnly ActivityLabelName As String = "kprlblActivity"
    Public Shared ReadOnly ActivityLabelText As String = "What are you working on?"
    Public Shared ReadOnly ActivityLabelValuesText As String = "What are you working on?"
    Public Shared ReadOnly ActivityComboName As String = "kprcbActivity"
    Public Shared ReadOnly ChangeActivitiesLinkName As String = "kprbtnChangeActivities"
    Public Shared ReadOnly ChangeActivitiesLinkText As String = "Edit"
    Public Shared ReadOnly ChangeActivitiesLinkValuesText As String = "Edit"
    Public Shared ReadOnly OkButtonName As String = "kprbtnOK"
    Public Shared ReadOnly OkButtonText As String = "OK"
    Public Shared ReadOnly OkButtonValuesText As String = "OK"
    Public Shared ReadOnly NewTaskGroupName As String = "gbNewTask"
    Public Shared ReadOnly GroupLabelName As String = "KryptonLabel1"
    Public Shared ReadOnly GroupLabelText As String = "Choose a task, or type a new one"
    Public Shared ReadOnly GroupLabelValuesText As String = "Choose a task, or type a new one"
    Public Shared ReadOnly GroupHeaderLabelName As String = "KryptonLabel3"
    Public Shared ReadOnly GroupHeaderLabelText As String = "Task"
    Public Shared ReadOnly GroupHeaderLabelValuesText As String = "Task"
    Public Shared ReadOnly TaskComboName As String = "kprcbTask"
    Public Shared ReadOnly ChangeTaskLinkName As String = "kprbtnChangeTask"
    Public Shared ReadOnly ChangeTaskLinkText As String = "Edit"
    Public Shared ReadOnly ChangeTaskLinkValuesText As String = "Edit"
    Public Shared ReadOnly TasknameLabelName As String = "kprlblTaskname"
    Public Shared ReadOnly TasknameLabelText As String = "New task:"
    Public Shared ReadOnly TasknameLabelValuesText As String = "New task:"
    Public Shared ReadOnly TasknameTextBoxName As String = "kprtxtbxTaskname"
    Public Shared ReadOnly TaskPanelName As String = "kppnlTask"
    Public Shared ReadOnly NewTaskLabelName As String = "kprlblTaskNew"
    Public Shared ReadOnly NewTaskLabelText As String = "New task:"
    Public Shared ReadOnly NewTaskLabelValuesText As String = "New task:"
    Public Shared ReadOnly NewTaskTextBoxName As String = "kprtxtbxNewTask"
    Public Shared ReadOnly AddTaskButtonName As String = "kprbtnAddTask"
    Public Shared ReadOnly AddTaskButtonText As String = "Add"
    Public Shared ReadOnly AddTaskButtonValuesText As String = "Add"
    Public Shared ReadOnly DeleteTaskButtonName As String = "kprbtnDeleteTask"
    Public Shared ReadOnly DeleteTaskButtonText As String = "Delete"
    Public Shared ReadOnly DeleteTaskButtonValuesText As String = "Delete"
    Public Shared ReadOnly TaskCancelButtonName As String = "kprlblTaskCancel"
    Public Shared ReadOnly TaskCancelButtonText As String = "Back"
    Public Shared ReadOnly TaskCancelButtonValuesText As String = "Back"
    Public Shared ReadOnly TaskGridName As String = "kpdgvTask"
    ''' <summary>
    ''' Both grids head their ID column "ID". Column 0 holds the ID, as the form's cell handlers
    ''' expect.
    ''' </summary>
    Public Shared ReadOnly TaskIdColumnHeader As String = "ID"
    Public Shared ReadOnly TaskIdColumnName As String = "TaskIDColumn"
    Public Shared ReadOnly TaskColumnHeader As String = "Task"
    Public Shared ReadOnly TaskColumnName As String = "TaskColumn"
    Public Shared ReadOnly ActivityPanelName As String = "kppnlActivity"
    Public Shared ReadOnly NewActivityLabelName As String = "kprlblActivityNew"
    Public Shared ReadOnly NewActivityLabelText As String = "New activity:"
    Public Shared ReadOnly NewActivityLabelValuesText As String = "New activity:"
    Public Shared ReadOnly NewActivityTextBoxName As String = "kprtxtbxNewActivity"
    Public Shared ReadOnly AddActivityButtonName As String = "kprbtnAddActivity"
    Public Shared ReadOnly AddActivityButtonText As String = "Add"
    Public Shared ReadOnly AddActivityButtonValuesText As String = "Add"
    Public Shared ReadOnly DeleteActivityButtonName As String = "kprbtnDeleteActivity"
    Public Shared ReadOnly DeleteActivityButtonText As String = "Delete"
    Public Shared ReadOnly DeleteActivityButtonValuesText As String = "Delete"
    Public Shared ReadOnly ActivityCancelButtonName As String = "kprlblActivityCancel"
    Public Shared ReadOnly ActivityCancelButtonText As String = "Back"
    Public Shared ReadOnly ActivityCancelButtonValuesText As String = "Back"
    Public Shared ReadOnly ActivityGridName As String = "kpdgvActivity"
    Public Shared ReadOnly ActivityIdColumnHeader As String = "ID"
    Public Shared ReadOnly ActivityIdColumnName As String = "ActivityIDColumn"
    Public Shared ReadOnly ActivityColumnHeader As String = "Activity"
    Public Shared ReadOnly ActivityColumnName As String = "ActivityColumn"
    ''' <summary>
    ''' All three fonts name the same family. The Font constructor falls back to Microsoft Sans
    ''' Serif when a family is not installed.
    ''' </summary>
    Public Shared ReadOnly LabelLongTextFont As String = "Segoe UI"
    Public Shared ReadOnly LabelNormalLongTextFont As String = "Segoe UI"
    Public Shared ReadOnly LabelShortTextFont As String = "Segoe UI"

    ' UsageReportForm2: range names, grid columns, chart labels, report settings.
    Public Shared ReadOnly AllRange As String = FrameToday
    Public Shared ReadOnly TodayRange As String = FrameSinceYesterday
    Public Shared ReadOnly WeekRange As String = FrameLastWeek
    Public Shared ReadOnly CustomRange As String = FrameBetweenDates
    Public Shared ReadOnly CustomRangeGrid As String = FrameBetweenDates
    Public Shared ReadOnly CustomRangeChart As String = FrameBetweenDates
    Public Shared ReadOnly DataGridRange As String = FrameToday
    Public Shared ReadOnly RangeName1 As String = FrameToday
    Public Shared ReadOnly RangeName2 As String = FrameSinceYesterday
    Public Shared ReadOnly RangeName3 As String = FrameLastWeek
    Public Shared ReadOnly RangeName4 As String = FrameBetweenDates
    ''' <summary>
    ''' These are the short texts for the start and end pickers.
    ''' </summary>
    Public Shared ReadOnly StartPickerChanged As String = "Start"
    Public Shared ReadOnly EndPickerChanged As String = "End"
    ''' <summary>
    ''' TaskRowName also comes from TaskActivity, so it matches the combo's task entry.
    ''' </summary>
    Public Shared ReadOnly TaskRowName As String = TaskActivity
    Public Shared ReadOnly TaskIdColumn As String = "ID"
    ''' <summary>
    ''' Grid cells are looked up by these column names. Indexing Cells with a name the grid lacks
    ''' throws an ArgumentException.
    ''' </summary>
    Public Shared ReadOnly TaskNameColumn As String = "gridTaskName"
    Public Shared ReadOnly ActivityIdColumn As String = "ID"
    Public Shared ReadOnly ActivityNameColumn As String = "gridTaskValue"
    ''' <summary>
    ''' All eight print column fields hold the same "ID".
    ''' </summary>
    Public Shared ReadOnly TaskIdColumnPrint1 As String = "ID"
    Public Shared ReadOnly TaskIdColumnPrint2 As String = "ID"
    Public Shared ReadOnly TaskIdColumnPrint3 As String = "ID"
    Public Shared ReadOnly TaskIdColumnPrint4 As String = "ID"
    Public Shared ReadOnly ActivityIdColumnPrint1 As String = "ID"
    Public Shared ReadOnly ActivityIdColumnPrint2 As String = "ID"
    Public Shared ReadOnly ActivityIdColumnPrint3 As String = "ID"
    Public Shared ReadOnly ActivityIdColumnPrint4 As String = "ID"
    ''' <summary>
    ''' The chart labels come in threes for each chart: value label, title and axis label.
    ''' </summary>
    Public Shared ReadOnly TaskValueLabel As String = "Task usage"
    Public Shared ReadOnly TaskUsageLabel As String = "Date"
    Public Shared ReadOnly TaskChartTitle As String = "Hours"
    Public Shared ReadOnly GridActivityValueLabel As String = "Activity usage today"
    Public Shared ReadOnly GridActivityChartTitle As String = "Date"
    Public Shared ReadOnly GridActivityChartXLabel As String = "Hours"
    Public Shared ReadOnly LineActivityValueLabel As String = "Activity usage"
    Public Shared ReadOnly LineActivityChartTitle As String = "Date"
    Public Shared ReadOnly LineActivityChartXLabel As String = "Hours"
    ''' <summary>
    ''' All four keys name the same App.config entry. GetResourceLocation then makes the path it
    ''' holds absolute beside the program.
    ''' </summary>
    Public Shared ReadOnly ReportPathKey1 As String = "ReportTemplate"
    Public Shared ReadOnly ReportPathKey2 As String = "ReportTemplate"
    Public Shared ReadOnly ReportPathKey3 As String = "ReportTemplate"
    Public Shared ReadOnly ReportPathKey4 As String = "ReportTemplate"
    ''' <summary>
    ''' There is one report title per time frame, in the order of TimeFrames.
    ''' </summary>
    Public Shared ReadOnly ReportSheet1 As String = "Activity usage today"
    Public Shared ReadOnly ReportSheet2 As String = "Activity usage since yesterday"
    Public Shared ReadOnly ReportSheet3 As String = "Activity usage over the last 7 days"
    Public Shared ReadOnly ReportSheet4 As String = "Activity usage between dates"

    ' RegistrationForm
    Public Shared ReadOnly ProgramNamePrefix As String = ""
    ''' <summary>
    ''' The trailing space separates the prefix from the product name that follows it.
    ''' </summary>
    Public Shared ReadOnly FormTitlePrefix As String = "Register "
    Public Shared ReadOnly LinkToolTipPrefix As String = "Buy a licence for "
    Public Shared ReadOnly LinkToolTipSuffix As String = " online."
    Public Shared ReadOnly AddUserToolTipPrefix As String = "New to "
    Public Shared ReadOnly AddUserToolTipSuffix As String = "? Sign up for a serial number."
    ''' <summary>
    ''' {0} takes the program's name. The next two lines each begin with a space so they can be
    ''' appended to it.
    ''' </summary>
    Public Shared ReadOnly NoteFormat As String = "Thank you for trying {0}."
    Public Shared ReadOnly NoteSecondLine As String = " Enter your user name and key to register,"
    Public Shared ReadOnly NoteThirdLine As String = " or buy a licence online."
    ''' <summary>
    ''' The singular and plural texts both begin with a space after the count: 1 gives "1 day left
    ''' in your trial." and 5 gives "5 days left in your trial."
    ''' </summary>
    Public Shared ReadOnly OneDayLeftText As String = " day left in your trial."
    Public Shared ReadOnly DaysLeftText As String = " days left in your trial."
    Public Shared ReadOnly LicenseExpiredText As String = "Your trial has expired."
    Public Shared ReadOnly NoLicenseText As String = "No valid licence was found."
    ''' <summary>
    ''' newuser=1 comes first after "?", so runid= follows with "&amp;". OrderUrlQuery holds the
    ''' same text as my.
    ''' </summary>
    Public Shared ReadOnly AddUserUrlQuery As String = "?newuser=1&runid="
    Public Shared ReadOnly OrderUrlQuery As String = "?runid="
    ''' <summary>
    ''' Each required-field message is paired with its own title.
    ''' </summary>
    Public Shared ReadOnly NameRequiredMessage As String = "Please enter your user name."
    Public Shared ReadOnly NameRequiredTitle As String = "User name required"
    Public Shared ReadOnly KeyRequiredMessage As String = "Please enter your key."
    Public Shared ReadOnly KeyRequiredTitle As String = "Key required"
    Public Shared ReadOnly RegisteredMessage As String = "Thank you for registering. Please start the program again."
    Public Shared ReadOnly RegisteredTitle As String = "Registered"
    Public Shared ReadOnly InvalidKeyMessage As String = "The key is not valid for this user name."
    Public Shared ReadOnly InvalidKeyTitle As String = "Invalid key"
    ''' <summary>
    ''' This shares its field value with ᡒ, so the reserved user name and the trial licence name are
    ''' always the same text.
    ''' </summary>
    Public Shared ReadOnly ReservedUserName As String = ᡒ
    ''' <summary>
    ''' This is the message for when no program was found to open the page.
    ''' </summary>
    Public Shared ReadOnly BrowserNotFoundMessage As String = "No web browser was found to open the page."

End Class
