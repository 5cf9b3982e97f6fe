''' <summary>
''' Drives ActivityTaskForm through its controls on a fresh database in each test. Choosing the
''' activity named by EncodedStringTable.NewActivity reveals the new-task group. OK either creates a
''' typed task or takes the one chosen in the combo. The activity and task panels edit the stored
''' lists and, on going back, reload the combos. Each test opens the dialog with an activity id and
''' a task id, where -1 means none, and calls Pump after Show. It then clicks OK and reads
''' ActivityId, TaskId and Visible.
''' </summary>
Public Class ActivityTaskFormTests
    Inherits UiTest

    Private Function OpenDialog() As ActivityTaskForm
        Dim dialog As New ActivityTaskForm(-1, -1)
        dialog.Show()
        Pump()
        Return dialog
    End Function

    Private Shared Function TasksNamed(name As String) As Integer
        ' Counts by exact name, so a test can prove that a second task with a used name was not
        ' stored.
        Return TaskRecord.List().Where(Function(t) t.Name = name).Count()
    End Function

    <Fact>
    Public Sub TypingANewTaskUnderTheTaskActivityCreatesItAndReturnsItsId()
        FreshDatabase()
        Dim dialog As ActivityTaskForm = OpenDialog()

        dialog.kprcbActivity.SelectedIndex = dialog.kprcbActivity.FindStringExact(EncodedStringTable.NewActivity)
        Assert.True(dialog.gbNewTask.Visible)
        ' The spaces are typed on purpose: the assertions below expect the stored name to be
        ' trimmed.
        dialog.kprtxtbxTaskname.Text = "  Write the report "
        dialog.kprbtnOK.PerformClick()

        Dim task As TaskRecord = TaskRecord.List().Single()
        Assert.Equal("Write the report", task.Name)
        Assert.Equal(task.TaskId, dialog.TaskId)
        ' A fresh database holds the NewActivity entry as its only activity, and the new task is
        ' reported under it.
        Assert.Equal(Activity.List().Single(Function(a) a.Name = EncodedStringTable.NewActivity).ID, dialog.ActivityId)
        Assert.False(dialog.Visible)
    End Sub

    <Fact>
    Public Sub OkKeepsTheDialogOpenOnAUsedTaskNameAndTakesTheChosenTaskForABlankOne()
        FreshDatabase()
        NewTask("Review")
        Dim other As TaskRecord = NewTask("Plan")
        Dim dialog As ActivityTaskForm = OpenDialog()
        dialog.kprcbActivity.SelectedIndex = dialog.kprcbActivity.FindStringExact(EncodedStringTable.NewActivity)

        ' A used name leaves the dialog open and stores nothing. A name of only spaces then falls
        ' back to the task picked in kprcbTask, and the total stays at two tasks.
        dialog.kprtxtbxTaskname.Text = "Review"
        dialog.kprbtnOK.PerformClick()
        Assert.True(dialog.Visible)
        Assert.Equal(1, TasksNamed("Review"))

        dialog.kprcbTask.SelectedValue = other.TaskId
        dialog.kprtxtbxTaskname.Text = "   "
        dialog.kprbtnOK.PerformClick()
        Assert.False(dialog.Visible)
        Assert.Equal(other.TaskId, dialog.TaskId)
        Assert.Equal(2, TaskRecord.List().Count)
    End Sub

    <Fact>
    Public Sub AnotherActivityClearsTheTask()
        FreshDatabase()
        Dim coding As Activity = NewActivity("Coding")
        ' Opened with activity 1 and task 5. Choosing another activity hides the new-task group,
        ' and OK then reports TaskId -1.
        Dim dialog As New ActivityTaskForm(1, 5)
        dialog.Show()
        Pump()
        dialog.kprcbActivity.SelectedValue = coding.ID
        Assert.False(dialog.gbNewTask.Visible)
        dialog.kprbtnOK.PerformClick()
        Assert.Equal(coding.ID, dialog.ActivityId)
        Assert.Equal(-1, dialog.TaskId)
    End Sub

    <Fact>
    Public Sub OkKeepsTheActivityAndTaskTheDialogWasOpenedWith()
        FreshDatabase()
        Dim coding As Activity = NewActivity("Coding")
        NewTask("Review")
        Dim plan As TaskRecord = NewTask("Plan")
        Dim dialog As New ActivityTaskForm(coding.ID, -1)
        dialog.Show()
        Pump()
        dialog.kprbtnOK.PerformClick()
        Assert.Equal(coding.ID, dialog.ActivityId)

        ' Reopening under the task activity with a task keeps both when OK is clicked without any
        ' change.
        Dim taskActivity As Integer = Activity.List().Single(Function(a) a.Name = EncodedStringTable.NewActivity).ID
        dialog = New ActivityTaskForm(taskActivity, plan.TaskId)
        dialog.Show()
        Pump()
        Assert.True(dialog.gbNewTask.Visible)
        dialog.kprbtnOK.PerformClick()
        Assert.Equal(taskActivity, dialog.ActivityId)
        Assert.Equal(plan.TaskId, dialog.TaskId)
    End Sub

    <Fact>
    Public Sub TheActivityPanelAddsRenamesDeletesAndBackReloadsTheCombo()
        FreshDatabase()
        Dim dialog As ActivityTaskForm = OpenDialog()
        Click(dialog.kprbtnChangeActivities)
        ' Child index 0 is the front of the form's control order, which shows that the activity
        ' panel was brought forward.
        Assert.Equal(0, dialog.Controls.GetChildIndex(dialog.kppnlActivity))
        Dim grid As DataGridView = dialog.kpdgvActivity
        Assert.Equal(1, grid.Rows.Count)

        ' A blank name is ignored, and a new name is trimmed and clears the box. A duplicate stays
        ' in the box without adding a row, so the grid keeps two rows.
        dialog.kprtxtbxNewActivity.Text = "   "
        dialog.kprbtnAddActivity.PerformClick()
        dialog.kprtxtbxNewActivity.Text = " Coding "
        dialog.kprbtnAddActivity.PerformClick()
        Assert.Equal("", dialog.kprtxtbxNewActivity.Text)
        dialog.kprtxtbxNewActivity.Text = "Coding"
        dialog.kprbtnAddActivity.PerformClick()
        Assert.Equal("Coding", dialog.kprtxtbxNewActivity.Text)
        Assert.Equal({EncodedStringTable.NewActivity, "Coding"}, Activity.List().Select(Function(a) a.Name).ToArray())
        Assert.Equal(2, grid.Rows.Count)

        ' Setting the current cell's value saves the rename at once. An empty value is refused,
        ' and the stored name stays.
        grid.CurrentCell = grid.Rows(1).Cells(1)
        grid.Rows(1).Cells(1).Value = "Deep work"
        Assert.Equal("Deep work", Activity.Read(CInt(grid.Rows(1).Cells(0).Value)).Name)
        grid.Rows(1).Cells(1).Value = ""
        Assert.Equal("Deep work", Activity.Read(CInt(grid.Rows(1).Cells(0).Value)).Name)

        grid.CurrentCell = grid.Rows(0).Cells(1)
        ' Deleting row 0 removes the NewActivity entry itself, leaving only the renamed activity.
        dialog.kprbtnDeleteActivity.PerformClick()
        Assert.Equal({"Deep work"}, Activity.List().Select(Function(a) a.Name).ToArray())
        Assert.Equal(1, grid.Rows.Count)

        ' Going back brings the setup panel forward and reloads the activity combo from the stored
        ' list.
        dialog.kprlblActivityCancel.PerformClick()
        Assert.Equal(0, dialog.Controls.GetChildIndex(dialog.kppnlSetup))
        Assert.Equal(1, dialog.kprcbActivity.Items.Count)
        Assert.Equal("Deep work", dialog.kprcbActivity.Text)
    End Sub

    <Fact>
    Public Sub TheTaskPanelAddsRenamesDeletesAndBackReloadsTheTasks()
        FreshDatabase()
        NewTask("Review")
        Dim dialog As ActivityTaskForm = OpenDialog()
        dialog.kprcbActivity.SelectedIndex = dialog.kprcbActivity.FindStringExact(EncodedStringTable.NewActivity)
        Click(dialog.kprbtnChangeTask)
        Dim grid As DataGridView = dialog.kpdgvTask

        dialog.kprtxtbxNewTask.Text = "Plan"
        dialog.kprbtnAddTask.PerformClick()
        dialog.kprtxtbxNewTask.Text = "Review"
        ' A used task name is refused just as for activities, so Review stays single.
        dialog.kprbtnAddTask.PerformClick()
        Assert.Equal(2, grid.Rows.Count)
        Assert.Equal(1, TasksNamed("Review"))

        grid.CurrentCell = grid.Rows(1).Cells(1)
        grid.Rows(1).Cells(1).Value = "Plan the week"
        grid.CurrentCell = grid.Rows(0).Cells(1)
        dialog.kprbtnDeleteTask.PerformClick()
        Assert.Equal({"Plan the week"}, TaskRecord.List().Select(Function(t) t.Name).ToArray())

        ' Going back from the task panel reloads kprcbTask, which then lists only the renamed
        ' task.
        dialog.kprlblTaskCancel.PerformClick()
        Assert.Equal({"Plan the week"}, dialog.kprcbTask.Items.Cast(Of TaskRecord)().Select(Function(t) t.Name).ToArray())
    End Sub

End Class
