' A dialog that lets the user pick an activity and, optionally, a task, then reports the choice
' through ActivityId and TaskId after it closes. It opens on the setup panel with the activity
' combo box filled from the stored activities, and choosing one particular combo entry reveals the
' new-task group and fills the task combo. Two links switch to editing panels whose grids list
' activities or tasks; editing a name cell saves at once, and the add and delete buttons change
' the store and then reload the grid. The cancel links return to the setup panel and rebuild the
' matching combo box with nothing preselected. The two id fields are the state shared by all
' handlers, with -1 meaning none.
Imports System.ComponentModel
Imports Activa.CoolStorage

Public Class ActivityTaskForm

    ''' <summary>
    ''' Holds -1 for no activity until a constructor argument or the OK handler sets it.
    ''' </summary>
    Dim m_ActivityId As Integer = -1
    Dim m_TaskId As Integer = -1

    ''' <summary>
    ''' The ids are stored before InitializeComponent so that the Load handler can preselect the
    ''' activity.
    ''' </summary>
    Public Sub New(ByVal activityID As Integer, ByVal taskID As Integer)
        m_ActivityId = activityID
        m_TaskId = taskID

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' With this constructor both ids stay at -1, so nothing is preselected on load.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
    End Sub

    Private Sub ActivityTaskForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Load_Task(m_ActivityId, m_TaskId)
    End Sub

    ''' <summary>
    ''' Only the activity combo is filled here; the task combo is filled later, when the special
    ''' activity entry is selected.
    ''' </summary>
    Private Sub Load_Task(ByVal activityIdToLoad As Integer, ByVal taskIdToLoad As Integer)
        Load_ComboBox(activityIdToLoad)
    End Sub

    Private Sub Load_ComboBox(ByVal selectedActivityID As Integer)
        ' Bindings and DataSource are removed before Items.Clear, because a combo box refuses
        ' changes to Items while a DataSource is set.
        kprcbActivity.DataBindings.Clear()
        kprcbActivity.DataSource = Nothing
        kprcbActivity.Items.Clear()

        Dim activities As CSList(Of Activity) = Activity.List()
        ' DisplayMember and ValueMember are set before DataSource so the binding uses them as soon
        ' as the list is attached.
        kprcbActivity.DisplayMember = EncodedStringTable.Name
        kprcbActivity.ValueMember = EncodedStringTable.ID
        kprcbActivity.DataSource = activities
        ' Setting SelectedValue raises SelectedIndexChanged when the selection changes, so the
        ' new-task group and m_TaskId follow the preselected activity.
        If selectedActivityID > -1 Then kprcbActivity.SelectedValue = selectedActivityID
    End Sub

    Private Sub Load_Activities(ByVal selectedActivityID As Integer)
        ' The rows are cleared first so that reloading after an add or delete does not duplicate
        ' entries; column 0 holds the ID and column 1 the name, the order the edit and delete
        ' handlers read back.
        kpdgvActivity.Rows.Clear()
        Dim activities = Activity.List()
        For Each item As Activity In activities
            kpdgvActivity.Rows.Add(New Object() {item.ID, item.Name})
        Next
    End Sub

    Private Sub Load_ComboTasks(ByVal selectedTaskID As Integer)
        kprcbTask.DataBindings.Clear()
        kprcbTask.DataSource = Nothing
        kprcbTask.Items.Clear()

        ' Mirrors Load_ComboBox for tasks, with the same clearing order before the list is
        ' rebound.
        Dim tasks As CSList(Of TaskRecord) = TaskRecord.List()
        kprcbTask.DisplayMember = EncodedStringTable.TaskDisplayMember
        kprcbTask.ValueMember = EncodedStringTable.TaskValueMember
        kprcbTask.DataSource = tasks
        If selectedTaskID > -1 Then kprcbTask.SelectedValue = selectedTaskID
    End Sub

    Private Sub Load_Tasks(ByVal selectedTaskID As Integer)
        kpdgvTask.Rows.Clear()
        Dim tasks = TaskRecord.List()
        For Each task As TaskRecord In tasks
            kpdgvTask.Rows.Add(New Object() {task.TaskId, task.Name})
        Next
    End Sub

    ''' <summary>
    ''' Returns False without touching the store for a negative ID or an empty or null name, for
    ''' example ID 3 with "" gives False; otherwise the record is read, renamed, and the result of
    ''' Save is returned.
    ''' </summary>
    Private Function SaveActivity(ByVal ID As Integer, ByVal newName As String) As Boolean
        If ID <= -1 Then Return False
        If ValueConverter.ToText(newName, String.Empty).Length = 0 Then Return False

        Dim selectedActivity = Activity.Read(ID)
        selectedActivity.Name = newName
        Return selectedActivity.Save()
    End Function

    ''' <summary>
    ''' Follows the same checks and read-rename-save sequence as SaveActivity, applied to task
    ''' records.
    ''' </summary>
    Private Function SaveTask(ByVal ID As Integer, ByVal newName As String) As Boolean
        If ID <= -1 Then Return False
        If ValueConverter.ToText(newName, String.Empty).Length = 0 Then Return False

        Dim task = TaskRecord.Read(ID)
        task.Name = newName
        Return task.Save()
    End Function

    ''' <summary>
    ''' The panels are stacked; every control whose runtime type matches the configured panel type
    ''' is sent back, then pnl is brought to the front, so only pnl is visible.
    ''' </summary>
    Private Sub ShowPanel(ByVal pnl As Panel)
        ' Layout is suspended so the z-order changes are laid out once, at ResumeLayout.
        SuspendLayout()

        'Hide All other panels
        For Each ctrl As Control In Controls
            If ctrl.GetType Is Type.GetType(EncodedStringTable.CustomControlsKryptonPanel) Then
                ctrl.SendToBack()
            End If
        Next

        pnl.BringToFront()
        ResumeLayout()
    End Sub

    Private Sub kprbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprbtnOK.Click
        ' The chosen activity is read first; the task id is only reconsidered when the combo shows
        ' the entry checked below.
        m_ActivityId = ValueConverter.ToInt32(kprcbActivity.SelectedValue)

        If kprcbActivity.Text = EncodedStringTable.NewActivity Then
            ' The task combo value is the default choice (-1 if none); a name typed in the text
            ' box overrides it.
            m_TaskId = ValueConverter.ToInt32(kprcbTask.SelectedValue, -1)
            Dim strTaskName As String = kprtxtbxTaskname.Text.Trim
            Dim tmpTask As TaskRecord = Nothing

            If strTaskName.Length > 0 Then
                'Test if task already exists
                tmpTask = TaskRecord.ReadFirst(EncodedStringTable.TableNameTasks, EncodedStringTable.ColumnName, strTaskName)
                ' A new task is created only when no task with that name exists, and its TaskId
                ' becomes the result.
                If tmpTask = Nothing Then
                    'Does not exist > Add
                    tmpTask = TaskRecord.[New]()
                    tmpTask.Name = strTaskName
                    tmpTask.Save()

                    m_TaskId = tmpTask.TaskId
                Else
                    'Task already exists > Tooltip
                    AppHelpers.ShowTooltip(kprtxtbxTaskname, EncodedStringTable.TasknameAlreadyUsedTitle, kprtxtbxTaskname.Text & EncodedStringTable.TasknameAlreadyUsed, 0, -60, 3000)
                    ' Leaving before Hide and Close keeps the dialog open so the user can change
                    ' the duplicate name.
                    Exit Sub
                End If
            End If
        End If

        Me.Hide()
        Me.Close()
    End Sub

    Private Sub ActivityTaskForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Selecting the special entry shows the new-task group and preselects the remembered task; any
    ''' other entry hides it.
    ''' </summary>
    Private Sub kprcbActivity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprcbActivity.SelectedIndexChanged
        If kprcbActivity.Text = EncodedStringTable.NewActivityEntry Then
            'Aktivität soll neu angelegt werden
            Load_ComboTasks(m_TaskId)
            gbNewTask.Visible = True
        Else
            'Aktivität wurde ausgewählt
            gbNewTask.Visible = False

            'Reset TaskID
            m_TaskId = -1
        End If
    End Sub

    Private Sub kprbtnChangeActivities_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprbtnChangeActivities.LinkClicked
        ' The grid is reloaded on every switch so it reflects the current store.
        Load_Activities(m_ActivityId)
        ShowPanel(kppnlActivity)
    End Sub

    Private Sub kprbtnChangeTask_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprbtnChangeTask.LinkClicked
        Load_Tasks(m_TaskId)
        ShowPanel(kppnlTask)
    End Sub

    Private Sub kprlblActivityCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprlblActivityCancel.Click
        ' Passing -1 rebuilds the combo without preselection, so it picks up names edited on the
        ' panel.
        Load_ComboBox(-1)
        ShowPanel(kppnlSetup)
    End Sub

    Private Sub kprlblTaskCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprlblTaskCancel.Click
        Load_ComboTasks(-1)
        ShowPanel(kppnlSetup)
    End Sub

    ''' <summary>
    ''' The row is taken from the first selected cell, and each name edit is saved immediately.
    ''' </summary>
    Private Sub kpdgvActivity_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles kpdgvActivity.CellValueChanged
        Dim dgv As ComponentFactory.Krypton.Toolkit.KryptonDataGridView = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonDataGridView)

        If dgv.SelectedCells.Count > 0 Then
            Dim cell As DataGridViewCell = dgv.SelectedCells(0)
            Dim row As DataGridViewRow = dgv.Rows(cell.RowIndex)

            If row.Cells.Count >= 1 Then
                ' A missing or unconvertible ID falls back to -1, which SaveActivity rejects, so
                ' no record is read for it.
                Dim ID As Integer = ValueConverter.ToInt32(row.Cells(0).Value, -1)
                Dim newName As String = ValueConverter.ToText(row.Cells(1).Value, "")
                SaveActivity(ID, newName)
            End If
        End If
    End Sub

    Private Sub kpdgvTask_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles kpdgvTask.CellValueChanged
        Dim dgv As ComponentFactory.Krypton.Toolkit.KryptonDataGridView = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonDataGridView)

        If dgv.SelectedCells.Count > 0 Then
            Dim cell As DataGridViewCell = dgv.SelectedCells(0)
            Dim row As DataGridViewRow = dgv.Rows(cell.RowIndex)

            If row.Cells.Count >= 1 Then
                Dim ID As Integer = ValueConverter.ToInt32(row.Cells(0).Value, -1)
                Dim newName As String = ValueConverter.ToText(row.Cells(1).Value, "")
                SaveTask(ID, newName)
            End If
        End If
    End Sub

    Private Sub kprbtnAddActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprbtnAddActivity.Click
        ' The trimmed text is written back so that the duplicate lookup, the saved name and the
        ' empty check all use the same value.
        kprtxtbxNewActivity.Text = kprtxtbxNewActivity.Text.Trim
        If kprtxtbxNewActivity.Text.Length = 0 Then Exit Sub

        ' ReadFirst looks up an existing activity with this name; one found means the tooltip is
        ' shown and nothing is saved.
        Dim tmpActivity As Activity = Activity.ReadFirst(EncodedStringTable.TableNameActivity, EncodedStringTable.ActivityNameParameter, kprtxtbxNewActivity.Text)
        If tmpActivity = Nothing Then
            'Does not exist
            tmpActivity = Activity.[New]()
            tmpActivity.Name = kprtxtbxNewActivity.Text
            tmpActivity.Save()
            kprtxtbxNewActivity.Text = ""
            ' The box is cleared and the grid reloaded so the new activity appears at once.
            Load_Activities(-1)
        Else
            'Tooltip..already exists
            AppHelpers.ShowTooltip(kprtxtbxNewActivity, EncodedStringTable.ActivityExistsTitle, kprtxtbxNewActivity.Text + EncodedStringTable.ActivityAlreadyExists, 0, -60, 3000)
        End If
    End Sub

    Private Sub kprbtnAddTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprbtnAddTask.Click
        kprtxtbxNewTask.Text = kprtxtbxNewTask.Text.Trim
        If kprtxtbxNewTask.Text.Length = 0 Then Exit Sub

        ' Same duplicate check as for activities, using the task filter and parameter.
        Dim tmpTask As TaskRecord = TaskRecord.ReadFirst(EncodedStringTable.TaskNameFilter, EncodedStringTable.TaskNameParameter, kprtxtbxNewTask.Text)
        If tmpTask = Nothing Then
            'Does not exist
            tmpTask = TaskRecord.[New]()
            tmpTask.Name = kprtxtbxNewTask.Text
            tmpTask.Save()
            kprtxtbxNewTask.Text = ""
            Load_Tasks(-1)
        Else
            'Tooltip..already exists
            AppHelpers.ShowTooltip(kprtxtbxNewTask, EncodedStringTable.TaskExistsTitle, kprtxtbxNewTask.Text + EncodedStringTable.TaskAlreadyExists, 0, -60, 3000)
        End If
    End Sub

    ''' <summary>
    ''' Read by the caller after the dialog closes; -1 means no activity was chosen.
    ''' </summary>
    Public ReadOnly Property ActivityId() As Integer
        Get
            Return m_ActivityId
        End Get
    End Property

    ''' <summary>
    ''' Read by the caller after the dialog closes; -1 means no task, including after another
    ''' activity was selected.
    ''' </summary>
    Public ReadOnly Property TaskId() As Integer
        Get
            Return m_TaskId
        End Get
    End Property

    ''' <summary>
    ''' Deletes the record behind the first selected cell's row when its ID is not negative.
    ''' </summary>
    Private Sub kprbtnDeleteActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprbtnDeleteActivity.Click
        If kpdgvActivity.SelectedCells.Count > 0 Then
            Dim cell As DataGridViewCell = kpdgvActivity.SelectedCells(0)
            Dim row As DataGridViewRow = kpdgvActivity.Rows(cell.RowIndex)

            If row.Cells.Count >= 1 Then
                Dim ID As Integer = ValueConverter.ToInt32(row.Cells(0).Value, -1)
                If ID > -1 Then
                    Dim selectedActivity As Activity = Activity.Read(ID)
                    selectedActivity.Delete()
                End If
            End If
        End If
        ' Reloaded in every case, so the grid matches the store even when nothing was deleted.
        Load_Activities(-1)
    End Sub

    Private Sub kprbtnDeleteTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kprbtnDeleteTask.Click
        If kpdgvTask.SelectedCells.Count > 0 Then
            Dim cell As DataGridViewCell = kpdgvTask.SelectedCells(0)
            Dim row As DataGridViewRow = kpdgvTask.Rows(cell.RowIndex)

            If row.Cells.Count >= 1 Then
                Dim ID As Integer = ValueConverter.ToInt32(row.Cells(0).Value, -1)
                If ID > -1 Then
                    Dim task As TaskRecord = TaskRecord.Read(ID)
                    task.Delete()
                End If
            End If
        End If
        ' As with activities, the task grid is rebuilt after every delete attempt.
        Load_Tasks(-1)
    End Sub

End Class
