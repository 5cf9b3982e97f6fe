Partial Class UsageReportForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsageReportForm))
        Me.Button1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TimeFrame = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.DatePanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonDateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonDateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.GridUsage = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.AppName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AppUsage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LastUsed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProgID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GraphControl = New ZedGraph.ZedGraphControl()
        Me.LineChartTitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProcessUsageHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.DatePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DatePanel.SuspendLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.GridUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(583, 588)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Close"
        Me.Button1.Values.ExtraText = ""
        Me.Button1.Values.Image = Nothing
        Me.Button1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Button1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Button1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Button1.Values.Text = "Close"
        AddHandler Me.Button1.Click, AddressOf Me.Button1_Click
        '
        'TimeFrame
        '
        Me.TimeFrame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TimeFrame.DropDownWidth = 121
        Me.TimeFrame.FormattingEnabled = False
        Me.TimeFrame.Location = New System.Drawing.Point(83, 7)
        Me.TimeFrame.Name = "TimeFrame"
        Me.TimeFrame.Size = New System.Drawing.Size(121, 22)
        Me.TimeFrame.TabIndex = 3
        AddHandler Me.TimeFrame.SelectedIndexChanged, AddressOf Me.TimeFrame_SelectedIndexChanged
        '
        'DatePanel
        '
        Me.DatePanel.Controls.Add(Me.KryptonLabel2)
        Me.DatePanel.Controls.Add(Me.KryptonDateTimePicker2)
        Me.DatePanel.Controls.Add(Me.KryptonLabel1)
        Me.DatePanel.Controls.Add(Me.KryptonDateTimePicker1)
        Me.DatePanel.Enabled = False
        Me.DatePanel.Location = New System.Drawing.Point(246, 3)
        Me.DatePanel.Name = "DatePanel"
        Me.DatePanel.Size = New System.Drawing.Size(354, 28)
        Me.DatePanel.TabIndex = 8
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(20, 0)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(60, 27)
        Me.KryptonLabel2.TabIndex = 10
        Me.KryptonLabel2.Text = "To Date:"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "To Date:"
        '
        'KryptonDateTimePicker2
        '
        Me.KryptonDateTimePicker2.CustomFormat = "dd-MMMM-yyyy"
        Me.KryptonDateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.KryptonDateTimePicker2.Location = New System.Drawing.Point(226, 3)
        Me.KryptonDateTimePicker2.Name = "KryptonDateTimePicker2"
        Me.KryptonDateTimePicker2.Size = New System.Drawing.Size(91, 20)
        Me.KryptonDateTimePicker2.TabIndex = 9
        AddHandler Me.KryptonDateTimePicker2.ValueChanged, AddressOf Me.KryptonDateTimePicker2_ValueChanged
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(182, 0)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(38, 27)
        Me.KryptonLabel1.TabIndex = 5
        Me.KryptonLabel1.Text = "From:"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "From:"
        '
        'KryptonDateTimePicker1
        '
        Me.KryptonDateTimePicker1.CustomFormat = "dd-MMMM-yyyy"
        Me.KryptonDateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.KryptonDateTimePicker1.Location = New System.Drawing.Point(86, 3)
        Me.KryptonDateTimePicker1.Name = "KryptonDateTimePicker1"
        Me.KryptonDateTimePicker1.Size = New System.Drawing.Size(90, 20)
        Me.KryptonDateTimePicker1.TabIndex = 8
        AddHandler Me.KryptonDateTimePicker1.ValueChanged, AddressOf Me.KryptonDateTimePicker1_ValueChanged
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(12, 37)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.GridUsage)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.GraphControl)
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.LineChartTitle)
        Me.KryptonSplitContainer1.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(646, 545)
        Me.KryptonSplitContainer1.SplitterDistance = 227
        Me.KryptonSplitContainer1.TabIndex = 10
        '
        'GridUsage
        '
        Me.GridUsage.AllowUserToAddRows = False
        Me.GridUsage.AllowUserToResizeRows = False
        Me.GridUsage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridUsage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridUsage.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AppName, Me.AppUsage, Me.LastUsed, Me.ProgID})
        Me.GridUsage.Location = New System.Drawing.Point(3, 3)
        Me.GridUsage.Name = "GridUsage"
        Me.GridUsage.RowHeadersVisible = False
        Me.GridUsage.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridUsage.Size = New System.Drawing.Size(640, 221)
        Me.GridUsage.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.GridUsage.TabIndex = 1
        AddHandler Me.GridUsage.SelectionChanged, AddressOf Me.GridUsage_SelectionChanged
        '
        'AppName
        '
        Me.AppName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.AppName.HeaderText = "Name"
        Me.AppName.Name = "AppName"
        Me.AppName.ReadOnly = True
        '
        'AppUsage
        '
        Me.AppUsage.HeaderText = "Usage (minutes)"
        Me.AppUsage.Name = "AppUsage"
        Me.AppUsage.ReadOnly = True
        '
        'LastUsed
        '
        Me.LastUsed.FillWeight = 120.0!
        Me.LastUsed.HeaderText = "Last Used"
        Me.LastUsed.Name = "LastUsed"
        Me.LastUsed.ReadOnly = True
        Me.LastUsed.Width = 120
        '
        'ProgID
        '
        Me.ProgID.HeaderText = "ProgID"
        Me.ProgID.Name = "ProgID"
        Me.ProgID.Visible = False
        '
        'GraphControl
        '
        Me.GraphControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GraphControl.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GraphControl.IsAntiAlias = True
        Me.GraphControl.Location = New System.Drawing.Point(0, 3)
        Me.GraphControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GraphControl.Name = "GraphControl"
        Me.GraphControl.ScrollGrace = 0.0R
        Me.GraphControl.ScrollMaxX = 0.0R
        Me.GraphControl.ScrollMaxY = 0.0R
        Me.GraphControl.ScrollMaxY2 = 0.0R
        Me.GraphControl.ScrollMinX = 0.0R
        Me.GraphControl.ScrollMinY = 0.0R
        Me.GraphControl.ScrollMinY2 = 0.0R
        Me.GraphControl.Size = New System.Drawing.Size(643, 294)
        Me.GraphControl.TabIndex = 10
        '
        'LineChartTitle
        '
        Me.LineChartTitle.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.LineChartTitle.Location = New System.Drawing.Point(234, 57)
        Me.LineChartTitle.Name = "LineChartTitle"
        Me.LineChartTitle.Size = New System.Drawing.Size(179, 27)
        Me.LineChartTitle.TabIndex = 11
        Me.LineChartTitle.Text = "Multiple Day Usage"
        Me.LineChartTitle.Values.ExtraText = ""
        Me.LineChartTitle.Values.Image = Nothing
        Me.LineChartTitle.Values.Text = "Multiple Day Usage"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton2.Location = New System.Drawing.Point(12, 588)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(100, 25)
        Me.KryptonButton2.TabIndex = 11
        Me.KryptonButton2.Text = "Print Graph"
        Me.KryptonButton2.Values.ExtraText = ""
        Me.KryptonButton2.Values.Image = Nothing
        Me.KryptonButton2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.KryptonButton2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.KryptonButton2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.KryptonButton2.Values.Text = "Print Graph"
        AddHandler Me.KryptonButton2.Click, AddressOf Me.KryptonButton2_Click
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.KryptonLabel4)
        Me.Panel1.Controls.Add(Me.DatePanel)
        Me.Panel1.Controls.Add(Me.TimeFrame)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(669, 627)
        Me.Panel1.TabIndex = 12
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel4.Location = New System.Drawing.Point(15, 4)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(65, 27)
        Me.KryptonLabel4.TabIndex = 3
        Me.KryptonLabel4.Text = "Time Fra&me:"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Time Fra&me:"
        '
        'ProcessUsageHelpProvider
        '
        Me.ProcessUsageHelpProvider.HelpNamespace = "./TimeFerret_Electronic_Manual.chm"
        '
        'UsageReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 623)
        Me.Controls.Add(Me.KryptonButton2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.KryptonSplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.ProcessUsageHelpProvider.SetHelpKeyword(Me, "choosing-Process-Usage-daily-weekly-monthly.htm")
        Me.ProcessUsageHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Process_Usage"
        Me.ProcessUsageHelpProvider.SetShowHelp(Me, True)
        Me.Text = "Process Usage ( Daily / Weekly / Monthly )"
        AddHandler Me.Load, AddressOf Me.UsageReportForm_Load
        AddHandler Me.Resize, AddressOf Me.UsageReportForm_Resize
        CType(Me.DatePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DatePanel.ResumeLayout(False)
        Me.DatePanel.PerformLayout()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel2.PerformLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        CType(Me.GridUsage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private Button1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private TimeFrame As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private DatePanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private KryptonDateTimePicker2 As System.Windows.Forms.DateTimePicker
    Private KryptonDateTimePicker1 As System.Windows.Forms.DateTimePicker
    Private KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Private GridUsage As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Private GraphControl As ZedGraph.ZedGraphControl
    Private KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private Panel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private LineChartTitle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private AppName As System.Windows.Forms.DataGridViewTextBoxColumn
    Private AppUsage As System.Windows.Forms.DataGridViewTextBoxColumn
    Private LastUsed As System.Windows.Forms.DataGridViewTextBoxColumn
    Private ProgID As System.Windows.Forms.DataGridViewTextBoxColumn
    Private ProcessUsageHelpProvider As System.Windows.Forms.HelpProvider
End Class
