<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivityTaskForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Fenster überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActivityTaskForm))
        Me.kppnlSetup = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.kprbtnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprbtnChangeActivities = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.gbNewTask = New System.Windows.Forms.GroupBox()
        Me.kprtxtbxTaskname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.kprlblTaskname = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kprbtnChangeTask = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.kprcbTask = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kprcbActivity = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.kprlblActivity = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kppnlTask = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.kprtxtbxNewTask = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.kprbtnDeleteTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprbtnAddTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprlblTaskCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprlblTaskNew = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kpdgvTask = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.TaskIDColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaskColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kppnlActivity = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.kprtxtbxNewActivity = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.kprbtnDeleteActivity = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprbtnAddActivity = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprlblActivityCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprlblActivityNew = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kpdgvActivity = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ActivityIDColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActivityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kppal = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.kppnlSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kppnlSetup.SuspendLayout()
        Me.gbNewTask.SuspendLayout()
        CType(Me.kppnlTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kppnlTask.SuspendLayout()
        CType(Me.kpdgvTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kppnlActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kppnlActivity.SuspendLayout()
        CType(Me.kpdgvActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'kppnlSetup
        '
        Me.kppnlSetup.Controls.Add(Me.KryptonLabel2)
        Me.kppnlSetup.Controls.Add(Me.kprbtnOK)
        Me.kppnlSetup.Controls.Add(Me.kprbtnChangeActivities)
        Me.kppnlSetup.Controls.Add(Me.gbNewTask)
        Me.kppnlSetup.Controls.Add(Me.kprcbActivity)
        Me.kppnlSetup.Controls.Add(Me.kprlblActivity)
        Me.kppnlSetup.Location = New System.Drawing.Point(0, 0)
        Me.kppnlSetup.Name = EncodedStringTable.SetupPanelName
        Me.kppnlSetup.Size = New System.Drawing.Size(393, 425)
        Me.kppnlSetup.TabIndex = 0
        '
        'kprbtnOK
        '
        Me.kprbtnOK.Location = New System.Drawing.Point(251, 382)
        Me.kprbtnOK.Name = EncodedStringTable.OkButtonName
        Me.kprbtnOK.Size = New System.Drawing.Size(132, 25)
        Me.kprbtnOK.TabIndex = 4
        Me.kprbtnOK.Text = EncodedStringTable.OkButtonText
        Me.kprbtnOK.Values.ExtraText = ""
        Me.kprbtnOK.Values.Image = Nothing
        Me.kprbtnOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.kprbtnOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.kprbtnOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.kprbtnOK.Values.Text = EncodedStringTable.OkButtonValuesText
        '
        'kprbtnChangeActivities
        '
        Me.kprbtnChangeActivities.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.kprbtnChangeActivities.Location = New System.Drawing.Point(283, 90)
        Me.kprbtnChangeActivities.Name = EncodedStringTable.ChangeActivitiesLinkName
        Me.kprbtnChangeActivities.Size = New System.Drawing.Size(44, 27)
        Me.kprbtnChangeActivities.TabIndex = 3
        Me.kprbtnChangeActivities.Text = EncodedStringTable.ChangeActivitiesLinkText
        Me.kprbtnChangeActivities.Values.ExtraText = ""
        Me.kprbtnChangeActivities.Values.Image = Nothing
        Me.kprbtnChangeActivities.Values.Text = EncodedStringTable.ChangeActivitiesLinkValuesText
        '
        'gbNewTask
        '
        Me.gbNewTask.BackColor = System.Drawing.Color.Transparent
        Me.gbNewTask.Controls.Add(Me.KryptonLabel3)
        Me.gbNewTask.Controls.Add(Me.kprtxtbxTaskname)
        Me.gbNewTask.Controls.Add(Me.kprlblTaskname)
        Me.gbNewTask.Controls.Add(Me.kprbtnChangeTask)
        Me.gbNewTask.Controls.Add(Me.kprcbTask)
        Me.gbNewTask.Controls.Add(Me.KryptonLabel1)
        Me.gbNewTask.Location = New System.Drawing.Point(58, 153)
        Me.gbNewTask.Name = EncodedStringTable.NewTaskGroupName
        Me.gbNewTask.Size = New System.Drawing.Size(275, 184)
        Me.gbNewTask.TabIndex = 2
        Me.gbNewTask.TabStop = False
        Me.gbNewTask.Visible = False
        '
        'kprtxtbxTaskname
        '
        Me.kprtxtbxTaskname.Location = New System.Drawing.Point(50, 135)
        Me.kprtxtbxTaskname.MaxLength = 50
        Me.kprtxtbxTaskname.Name = EncodedStringTable.TasknameTextBoxName
        Me.kprtxtbxTaskname.Size = New System.Drawing.Size(183, 22)
        Me.kprtxtbxTaskname.TabIndex = 7
        '
        'kprlblTaskname
        '
        Me.kprlblTaskname.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.kprlblTaskname.Location = New System.Drawing.Point(50, 102)
        Me.kprlblTaskname.Name = EncodedStringTable.TasknameLabelName
        Me.kprlblTaskname.Size = New System.Drawing.Size(174, 27)
        Me.kprlblTaskname.TabIndex = 6
        Me.kprlblTaskname.Text = EncodedStringTable.TasknameLabelText
        Me.kprlblTaskname.Values.ExtraText = ""
        Me.kprlblTaskname.Values.Image = Nothing
        Me.kprlblTaskname.Values.Text = EncodedStringTable.TasknameLabelValuesText
        '
        'kprbtnChangeTask
        '
        Me.kprbtnChangeTask.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.kprbtnChangeTask.Location = New System.Drawing.Point(225, 52)
        Me.kprbtnChangeTask.Name = EncodedStringTable.ChangeTaskLinkName
        Me.kprbtnChangeTask.Size = New System.Drawing.Size(44, 27)
        Me.kprbtnChangeTask.TabIndex = 5
        Me.kprbtnChangeTask.Text = EncodedStringTable.ChangeTaskLinkText
        Me.kprbtnChangeTask.Values.ExtraText = ""
        Me.kprbtnChangeTask.Values.Image = Nothing
        Me.kprbtnChangeTask.Values.Text = EncodedStringTable.ChangeTaskLinkValuesText
        '
        'kprcbTask
        '
        Me.kprcbTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.kprcbTask.DropDownWidth = 121
        Me.kprcbTask.FormattingEnabled = False
        Me.kprcbTask.Location = New System.Drawing.Point(98, 52)
        Me.kprcbTask.Name = EncodedStringTable.TaskComboName
        Me.kprcbTask.Size = New System.Drawing.Size(121, 22)
        Me.kprcbTask.TabIndex = 4
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(20, 19)
        Me.KryptonLabel1.Name = EncodedStringTable.GroupLabelName
        Me.KryptonLabel1.Size = New System.Drawing.Size(229, 27)
        Me.KryptonLabel1.TabIndex = 1
        Me.KryptonLabel1.Text = EncodedStringTable.GroupLabelText
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = EncodedStringTable.GroupLabelValuesText
        '
        'kprcbActivity
        '
        Me.kprcbActivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.kprcbActivity.DropDownWidth = 121
        Me.kprcbActivity.FormattingEnabled = False
        Me.kprcbActivity.Location = New System.Drawing.Point(156, 90)
        Me.kprcbActivity.MaxLength = 50
        Me.kprcbActivity.Name = EncodedStringTable.ActivityComboName
        Me.kprcbActivity.Size = New System.Drawing.Size(121, 22)
        Me.kprcbActivity.TabIndex = 1
        '
        'kprlblActivity
        '
        Me.kprlblActivity.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.kprlblActivity.Location = New System.Drawing.Point(99, 43)
        Me.kprlblActivity.Name = EncodedStringTable.ActivityLabelName
        Me.kprlblActivity.Size = New System.Drawing.Size(183, 27)
        Me.kprlblActivity.TabIndex = 0
        Me.kprlblActivity.Text = EncodedStringTable.ActivityLabelText
        Me.kprlblActivity.Values.ExtraText = ""
        Me.kprlblActivity.Values.Image = Nothing
        Me.kprlblActivity.Values.Text = EncodedStringTable.ActivityLabelValuesText
        '
        'kppnlTask
        '
        Me.kppnlTask.Controls.Add(Me.kprtxtbxNewTask)
        Me.kppnlTask.Controls.Add(Me.kprbtnDeleteTask)
        Me.kppnlTask.Controls.Add(Me.kprbtnAddTask)
        Me.kppnlTask.Controls.Add(Me.kprlblTaskCancel)
        Me.kppnlTask.Controls.Add(Me.kprlblTaskNew)
        Me.kppnlTask.Controls.Add(Me.kpdgvTask)
        Me.kppnlTask.Location = New System.Drawing.Point(0, 0)
        Me.kppnlTask.Name = EncodedStringTable.TaskPanelName
        Me.kppnlTask.Size = New System.Drawing.Size(393, 425)
        Me.kppnlTask.TabIndex = 3
        '
        'kprtxtbxNewTask
        '
        Me.kprtxtbxNewTask.Location = New System.Drawing.Point(17, 70)
        Me.kprtxtbxNewTask.MaxLength = 50
        Me.kprtxtbxNewTask.Name = EncodedStringTable.NewTaskTextBoxName
        Me.kprtxtbxNewTask.Size = New System.Drawing.Size(260, 22)
        Me.kprtxtbxNewTask.TabIndex = 14
        '
        'kprbtnDeleteTask
        '
        Me.kprbtnDeleteTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.kprbtnDeleteTask.Location = New System.Drawing.Point(12, 387)
        Me.kprbtnDeleteTask.Name = EncodedStringTable.DeleteTaskButtonName
        Me.kprbtnDeleteTask.Size = New System.Drawing.Size(90, 25)
        Me.kprbtnDeleteTask.TabIndex = 13
        Me.kprbtnDeleteTask.Text = EncodedStringTable.DeleteTaskButtonText
        Me.kprbtnDeleteTask.Values.ExtraText = ""
        Me.kprbtnDeleteTask.Values.Image = Nothing
        Me.kprbtnDeleteTask.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.kprbtnDeleteTask.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.kprbtnDeleteTask.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.kprbtnDeleteTask.Values.Text = EncodedStringTable.DeleteTaskButtonValuesText
        '
        'kprbtnAddTask
        '
        Me.kprbtnAddTask.Location = New System.Drawing.Point(289, 70)
        Me.kprbtnAddTask.Name = EncodedStringTable.AddTaskButtonName
        Me.kprbtnAddTask.Size = New System.Drawing.Size(90, 25)
        Me.kprbtnAddTask.TabIndex = 12
        Me.kprbtnAddTask.Text = EncodedStringTable.AddTaskButtonText
        Me.kprbtnAddTask.Values.ExtraText = ""
        Me.kprbtnAddTask.Values.Image = Nothing
        Me.kprbtnAddTask.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.kprbtnAddTask.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.kprbtnAddTask.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.kprbtnAddTask.Values.Text = EncodedStringTable.AddTaskButtonValuesText
        '
        'kprlblTaskCancel
        '
        Me.kprlblTaskCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.kprlblTaskCancel.Location = New System.Drawing.Point(289, 387)
        Me.kprlblTaskCancel.Name = EncodedStringTable.TaskCancelButtonName
        Me.kprlblTaskCancel.Size = New System.Drawing.Size(90, 25)
        Me.kprlblTaskCancel.TabIndex = 11
        Me.kprlblTaskCancel.Text = EncodedStringTable.TaskCancelButtonText
        Me.kprlblTaskCancel.Values.ExtraText = ""
        Me.kprlblTaskCancel.Values.Image = Nothing
        Me.kprlblTaskCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.kprlblTaskCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.kprlblTaskCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.kprlblTaskCancel.Values.Text = EncodedStringTable.TaskCancelButtonValuesText
        '
        'kprlblTaskNew
        '
        Me.kprlblTaskNew.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.kprlblTaskNew.Location = New System.Drawing.Point(17, 22)
        Me.kprlblTaskNew.Name = EncodedStringTable.NewTaskLabelName
        Me.kprlblTaskNew.Size = New System.Drawing.Size(99, 27)
        Me.kprlblTaskNew.TabIndex = 10
        Me.kprlblTaskNew.Text = EncodedStringTable.NewTaskLabelText
        Me.kprlblTaskNew.Values.ExtraText = ""
        Me.kprlblTaskNew.Values.Image = Nothing
        Me.kprlblTaskNew.Values.Text = EncodedStringTable.NewTaskLabelValuesText
        '
        'kpdgvTask
        '
        Me.kpdgvTask.AllowUserToAddRows = False
        Me.kpdgvTask.AllowUserToDeleteRows = False
        Me.kpdgvTask.AllowUserToResizeRows = False
        Me.kpdgvTask.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.kpdgvTask.ColumnHeadersHeight = 45
        Me.kpdgvTask.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TaskIDColumn, Me.TaskColumn})
        Me.kpdgvTask.Location = New System.Drawing.Point(17, 102)
        Me.kpdgvTask.Name = EncodedStringTable.TaskGridName
        Me.kpdgvTask.RowHeadersVisible = False
        Me.kpdgvTask.Size = New System.Drawing.Size(362, 255)
        Me.kpdgvTask.StateCommon.BackStyle = CType(36, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.kpdgvTask.TabIndex = 9
        '
        'TaskIDColumn
        '
        Me.TaskIDColumn.HeaderText = EncodedStringTable.TaskIdColumnHeader
        Me.TaskIDColumn.Name = EncodedStringTable.TaskIdColumnName
        Me.TaskIDColumn.Visible = False
        '
        'TaskColumn
        '
        Me.TaskColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TaskColumn.HeaderText = EncodedStringTable.TaskColumnHeader
        Me.TaskColumn.Name = EncodedStringTable.TaskColumnName
        '
        'kppnlActivity
        '
        Me.kppnlActivity.Controls.Add(Me.kprtxtbxNewActivity)
        Me.kppnlActivity.Controls.Add(Me.kprbtnDeleteActivity)
        Me.kppnlActivity.Controls.Add(Me.kprbtnAddActivity)
        Me.kppnlActivity.Controls.Add(Me.kprlblActivityCancel)
        Me.kppnlActivity.Controls.Add(Me.kprlblActivityNew)
        Me.kppnlActivity.Controls.Add(Me.kpdgvActivity)
        Me.kppnlActivity.Location = New System.Drawing.Point(0, 0)
        Me.kppnlActivity.Name = EncodedStringTable.ActivityPanelName
        Me.kppnlActivity.Size = New System.Drawing.Size(393, 425)
        Me.kppnlActivity.TabIndex = 4
        '
        'kprtxtbxNewActivity
        '
        Me.kprtxtbxNewActivity.Location = New System.Drawing.Point(12, 72)
        Me.kprtxtbxNewActivity.MaxLength = 50
        Me.kprtxtbxNewActivity.Name = EncodedStringTable.NewActivityTextBoxName
        Me.kprtxtbxNewActivity.Size = New System.Drawing.Size(267, 22)
        Me.kprtxtbxNewActivity.TabIndex = 8
        '
        'kprbtnDeleteActivity
        '
        Me.kprbtnDeleteActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.kprbtnDeleteActivity.Location = New System.Drawing.Point(12, 387)
        Me.kprbtnDeleteActivity.Name = EncodedStringTable.DeleteActivityButtonName
        Me.kprbtnDeleteActivity.Size = New System.Drawing.Size(90, 25)
        Me.kprbtnDeleteActivity.TabIndex = 5
        Me.kprbtnDeleteActivity.Text = EncodedStringTable.DeleteActivityButtonText
        Me.kprbtnDeleteActivity.Values.ExtraText = ""
        Me.kprbtnDeleteActivity.Values.Image = Nothing
        Me.kprbtnDeleteActivity.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.kprbtnDeleteActivity.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.kprbtnDeleteActivity.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.kprbtnDeleteActivity.Values.Text = EncodedStringTable.DeleteActivityButtonValuesText
        '
        'kprbtnAddActivity
        '
        Me.kprbtnAddActivity.Location = New System.Drawing.Point(291, 72)
        Me.kprbtnAddActivity.Name = EncodedStringTable.AddActivityButtonName
        Me.kprbtnAddActivity.Size = New System.Drawing.Size(90, 25)
        Me.kprbtnAddActivity.TabIndex = 4
        Me.kprbtnAddActivity.Text = EncodedStringTable.AddActivityButtonText
        Me.kprbtnAddActivity.Values.ExtraText = ""
        Me.kprbtnAddActivity.Values.Image = Nothing
        Me.kprbtnAddActivity.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.kprbtnAddActivity.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.kprbtnAddActivity.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.kprbtnAddActivity.Values.Text = EncodedStringTable.AddActivityButtonValuesText
        '
        'kprlblActivityCancel
        '
        Me.kprlblActivityCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.kprlblActivityCancel.Location = New System.Drawing.Point(289, 387)
        Me.kprlblActivityCancel.Name = EncodedStringTable.ActivityCancelButtonName
        Me.kprlblActivityCancel.Size = New System.Drawing.Size(90, 25)
        Me.kprlblActivityCancel.TabIndex = 3
        Me.kprlblActivityCancel.Text = EncodedStringTable.ActivityCancelButtonText
        Me.kprlblActivityCancel.Values.ExtraText = ""
        Me.kprlblActivityCancel.Values.Image = Nothing
        Me.kprlblActivityCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.kprlblActivityCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.kprlblActivityCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.kprlblActivityCancel.Values.Text = EncodedStringTable.ActivityCancelButtonValuesText
        '
        'kprlblActivityNew
        '
        Me.kprlblActivityNew.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.kprlblActivityNew.Location = New System.Drawing.Point(19, 24)
        Me.kprlblActivityNew.Name = EncodedStringTable.NewActivityLabelName
        Me.kprlblActivityNew.Size = New System.Drawing.Size(130, 27)
        Me.kprlblActivityNew.TabIndex = 2
        Me.kprlblActivityNew.Text = EncodedStringTable.NewActivityLabelText
        Me.kprlblActivityNew.Values.ExtraText = ""
        Me.kprlblActivityNew.Values.Image = Nothing
        Me.kprlblActivityNew.Values.Text = EncodedStringTable.NewActivityLabelValuesText
        '
        'kpdgvActivity
        '
        Me.kpdgvActivity.AllowUserToAddRows = False
        Me.kpdgvActivity.AllowUserToDeleteRows = False
        Me.kpdgvActivity.AllowUserToResizeRows = False
        Me.kpdgvActivity.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.kpdgvActivity.ColumnHeadersHeight = 45
        Me.kpdgvActivity.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ActivityIDColumn, Me.ActivityColumn})
        Me.kpdgvActivity.Location = New System.Drawing.Point(12, 102)
        Me.kpdgvActivity.Name = EncodedStringTable.ActivityGridName
        Me.kpdgvActivity.RowHeadersVisible = False
        Me.kpdgvActivity.Size = New System.Drawing.Size(371, 255)
        Me.kpdgvActivity.StateCommon.BackStyle = CType(36, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.kpdgvActivity.TabIndex = 1
        '
        'ActivityIDColumn
        '
        Me.ActivityIDColumn.HeaderText = EncodedStringTable.ActivityIdColumnHeader
        Me.ActivityIDColumn.Name = EncodedStringTable.ActivityIdColumnName
        Me.ActivityIDColumn.Visible = False
        '
        'ActivityColumn
        '
        Me.ActivityColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ActivityColumn.HeaderText = EncodedStringTable.ActivityColumnHeader
        Me.ActivityColumn.Name = EncodedStringTable.ActivityColumnName
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Custom1
        Me.KryptonLabel2.Location = New System.Drawing.Point(65, 86)
        Me.KryptonLabel2.Name = EncodedStringTable.SetupLabelName
        Me.KryptonLabel2.Palette = Me.kppal
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Custom
        Me.KryptonLabel2.Size = New System.Drawing.Size(84, 26)
        Me.KryptonLabel2.TabIndex = 5
        Me.KryptonLabel2.Text = EncodedStringTable.SetupLabelText
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = EncodedStringTable.SetupLabelValuesText
        '
        'kppal
        '
        Me.kppal.BasePaletteMode = CType(6, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.kppal.DragDrop.DropDockActive = System.Drawing.Color.Empty
        Me.kppal.DragDrop.DropDockBack = System.Drawing.Color.Empty
        Me.kppal.DragDrop.DropDockBorder = System.Drawing.Color.Empty
        Me.kppal.DragDrop.DropDockInactive = System.Drawing.Color.Empty
        Me.kppal.DragDrop.SolidBack = System.Drawing.Color.Empty
        Me.kppal.DragDrop.SolidBorder = System.Drawing.Color.Empty
        Me.kppal.GridStyles.GridCommon.StateCommon.BackStyle = CType(36, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.kppal.GridStyles.GridCustom1.StateCommon.BackStyle = CType(36, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.kppal.GridStyles.GridList.StateCommon.BackStyle = CType(36, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.kppal.GridStyles.GridSheet.StateCommon.BackStyle = CType(36, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.kppal.LabelStyles.LabelCustom1.StateCommon.LongText.Color1 = System.Drawing.Color.Silver
        Me.kppal.LabelStyles.LabelCustom1.StateCommon.LongText.Font = New System.Drawing.Font(EncodedStringTable.LabelLongTextFont, 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kppal.LabelStyles.LabelCustom1.StateNormal.LongText.Color1 = System.Drawing.Color.Silver
        Me.kppal.LabelStyles.LabelCustom1.StateNormal.LongText.Font = New System.Drawing.Font(EncodedStringTable.LabelNormalLongTextFont, 8.25!)
        Me.kppal.LabelStyles.LabelCustom1.StateNormal.ShortText.Color1 = System.Drawing.Color.Silver
        Me.kppal.LabelStyles.LabelCustom1.StateNormal.ShortText.Font = New System.Drawing.Font(EncodedStringTable.LabelShortTextFont, 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kppal.PanelStyles.PanelCustom1.StateCommon.Color1 = System.Drawing.Color.Silver
        Me.kppal.Ribbon.RibbonAppButton.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StatePressed.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StatePressed.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StatePressed.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StatePressed.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StatePressed.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppButton.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuDocs.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuDocs.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuDocs.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuDocs.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuDocs.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuDocsEntry.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuDocsTitle.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuInner.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuInner.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuInner.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuInner.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuInner.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuOuter.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuOuter.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuOuter.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuOuter.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonAppMenuOuter.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBack.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBack.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBack.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBack.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBack.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBorder.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBorder.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBorder.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBorder.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGalleryBorder.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.DisabledDark = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.DisabledLight = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.GroupDialogDark = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.GroupDialogLight = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.GroupSeparatorDark = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.GroupSeparatorLight = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.MinimizeBarDarkColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.MinimizeBarLightColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.QATButtonDarkColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.QATButtonLightColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.TabSeparatorColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGeneral.TabSeparatorContextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCheckedNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupArea.StateContextCheckedNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupButtonText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupButtonText.StateDisabled.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupButtonText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCheckBoxText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCheckBoxText.StateDisabled.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCheckBoxText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBack.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedBorder.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBack.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedFrameBorder.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedText.StateContextNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedText.StateContextTracking.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupCollapsedText.StateTracking.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupLabelText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupLabelText.StateDisabled.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupLabelText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalBorder.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateContextTracking.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupNormalTitle.StateTracking.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupRadioButtonText.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupRadioButtonText.StateDisabled.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonGroupRadioButtonText.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATFullbar.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATFullbar.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATFullbar.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATFullbar.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATFullbar.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateActive.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateActive.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateActive.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateActive.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateActive.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateInactive.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateInactive.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateInactive.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateInactive.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATMinibar.StateInactive.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATOverflow.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATOverflow.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATOverflow.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATOverflow.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonQATOverflow.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.OverrideFocus.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.OverrideFocus.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.OverrideFocus.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.OverrideFocus.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.OverrideFocus.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.OverrideFocus.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCheckedTracking.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCommon.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCommon.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCommon.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCommon.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCommon.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateCommon.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextCheckedTracking.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateContextTracking.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateNormal.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateNormal.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateNormal.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateNormal.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateNormal.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateNormal.TextColor = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateTracking.BackColor1 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateTracking.BackColor2 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateTracking.BackColor3 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateTracking.BackColor4 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateTracking.BackColor5 = System.Drawing.Color.Empty
        Me.kppal.Ribbon.RibbonTab.StateTracking.TextColor = System.Drawing.Color.Empty
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Custom1
        Me.KryptonLabel3.Location = New System.Drawing.Point(28, 48)
        Me.KryptonLabel3.Name = EncodedStringTable.GroupHeaderLabelName
        Me.KryptonLabel3.Palette = Me.kppal
        Me.KryptonLabel3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Custom
        Me.KryptonLabel3.Size = New System.Drawing.Size(63, 26)
        Me.KryptonLabel3.TabIndex = 8
        Me.KryptonLabel3.Text = EncodedStringTable.GroupHeaderLabelText
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = EncodedStringTable.GroupHeaderLabelValuesText
        '
        'ActivityTaskForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 425)
        Me.Controls.Add(Me.kppnlSetup)
        Me.Controls.Add(Me.kppnlActivity)
        Me.Controls.Add(Me.kppnlTask)
        Me.Icon = CType(resources.GetObject(EncodedStringTable.FormIconKey), System.Drawing.Icon)
        Me.Name = EncodedStringTable.FormName
        Me.Text = EncodedStringTable.FormText
        CType(Me.kppnlSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kppnlSetup.ResumeLayout(False)
        Me.kppnlSetup.PerformLayout()
        Me.gbNewTask.ResumeLayout(False)
        Me.gbNewTask.PerformLayout()
        CType(Me.kppnlTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kppnlTask.ResumeLayout(False)
        Me.kppnlTask.PerformLayout()
        CType(Me.kpdgvTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kppnlActivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kppnlActivity.ResumeLayout(False)
        Me.kppnlActivity.PerformLayout()
        CType(Me.kpdgvActivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents kppnlSetup As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents gbNewTask As System.Windows.Forms.GroupBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kprcbActivity As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents kprlblActivity As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kprbtnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprbtnChangeActivities As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents kprtxtbxTaskname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents kprlblTaskname As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kprbtnChangeTask As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents kprcbTask As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kppnlTask As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents kprtxtbxNewTask As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents kprbtnDeleteTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprbtnAddTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprlblTaskCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprlblTaskNew As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kpdgvTask As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents kppnlActivity As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents kprtxtbxNewActivity As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents kprbtnDeleteActivity As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprbtnAddActivity As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprlblActivityCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprlblActivityNew As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kpdgvActivity As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents TaskIDColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaskColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActivityIDColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActivityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents kppal As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
