Imports ComponentFactory.Krypton.Toolkit

Partial Public Class UsageReportForm2
    Inherits KryptonForm

    '''<summary>
    ''' Clean up any resources being used.
    '''</summary>
    '''<param name="disposing">True if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(UsageReportForm2))
        Me.buttonPrint = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.labelLoadType = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.splitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.dgvTaskUsage = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.dataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTaskValueUsage = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.dataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.zedGraphControl2 = New ZedGraph.ZedGraphControl()
        Me.labelChartTitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.kryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dateTimePickerEnd = New System.Windows.Forms.DateTimePicker()
        Me.kryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dateTimePickerStart = New System.Windows.Forms.DateTimePicker()
        Me.comboBoxRange = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        DirectCast(Me.splitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.splitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainer1.Panel1.SuspendLayout()
        DirectCast(Me.splitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainer1.Panel2.SuspendLayout()
        Me.splitContainer1.SuspendLayout()
        DirectCast(Me.dgvTaskUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.dgvTaskValueUsage, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.kryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kryptonPanel1.SuspendLayout()
        DirectCast(Me.panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonPrint
        '
        Me.buttonPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buttonPrint.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ButtonSpec
        Me.buttonPrint.Location = New System.Drawing.Point(11, 586)
        Me.buttonPrint.Name = "buttonPrint"
        Me.buttonPrint.Size = New System.Drawing.Size(100, 25)
        Me.buttonPrint.TabIndex = 18
        Me.buttonPrint.Text = "Print"
        Me.buttonPrint.Values.ExtraText = ""
        Me.buttonPrint.Values.Image = Nothing
        Me.buttonPrint.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.buttonPrint.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.buttonPrint.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.buttonPrint.Values.Text = "Print Excel Report"
        AddHandler Me.buttonPrint.Click, New System.EventHandler(AddressOf Me.ButtonPrint_Click)
        '
        'labelLoadType
        '
        Me.labelLoadType.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.labelLoadType.Location = New System.Drawing.Point(15, 4)
        Me.labelLoadType.Name = "labelLoadType"
        Me.labelLoadType.Size = New System.Drawing.Size(65, 27)
        Me.labelLoadType.TabIndex = 3
        Me.labelLoadType.Text = "Load"
        Me.labelLoadType.Values.ExtraText = ""
        Me.labelLoadType.Values.Image = Nothing
        Me.labelLoadType.Values.Text = "Load:"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(582, 586)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        Me.btnClose.Values.ExtraText = ""
        Me.btnClose.Values.Image = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnClose.Values.Text = "Close"
        AddHandler Me.btnClose.Click, New System.EventHandler(AddressOf Me.ButtonClose_Click)
        '
        'splitContainer1
        '
        Me.splitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.splitContainer1.Location = New System.Drawing.Point(11, 35)
        Me.splitContainer1.Name = "splitContainer1"
        Me.splitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitContainer1.Panel1
        '
        Me.splitContainer1.Panel1.Controls.Add(Me.dgvTaskUsage)
        Me.splitContainer1.Panel1.Controls.Add(Me.dgvTaskValueUsage)
        '
        'splitContainer1.Panel2
        '
        Me.splitContainer1.Panel2.Controls.Add(Me.zedGraphControl2)
        Me.splitContainer1.Panel2.Controls.Add(Me.labelChartTitle)
        Me.splitContainer1.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.splitContainer1.Size = New System.Drawing.Size(646, 545)
        Me.splitContainer1.SplitterDistance = 227
        Me.splitContainer1.TabIndex = 17
        '
        'dgvTaskUsage
        '
        Me.dgvTaskUsage.AllowUserToAddRows = False
        Me.dgvTaskUsage.AllowUserToDeleteRows = False
        Me.dgvTaskUsage.AllowUserToResizeRows = False
        Me.dgvTaskUsage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTaskUsage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTaskUsage.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn12, Me.dataGridViewTextBoxColumn13, Me.dataGridViewTextBoxColumn14})
        Me.dgvTaskUsage.Location = New System.Drawing.Point(326, 0)
        Me.dgvTaskUsage.Name = "dgvTaskUsage"
        Me.dgvTaskUsage.RowHeadersVisible = False
        Me.dgvTaskUsage.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTaskUsage.Size = New System.Drawing.Size(302, 221)
        Me.dgvTaskUsage.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundList
        Me.dgvTaskUsage.TabIndex = 3
        Me.dgvTaskUsage.Visible = False
        AddHandler Me.dgvTaskUsage.CellClick, New System.Windows.Forms.DataGridViewCellEventHandler(AddressOf Me.dgvTaskUsage_CellClick)
        '
        'dataGridViewTextBoxColumn12
        '
        Me.dataGridViewTextBoxColumn12.HeaderText = "Id"
        Me.dataGridViewTextBoxColumn12.Name = "ID"
        Me.dataGridViewTextBoxColumn12.Visible = False
        '
        'dataGridViewTextBoxColumn13
        '
        Me.dataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dataGridViewTextBoxColumn13.HeaderText = "Name"
        Me.dataGridViewTextBoxColumn13.Name = "gridTaskName"
        Me.dataGridViewTextBoxColumn13.ReadOnly = True
        '
        'dataGridViewTextBoxColumn14
        '
        Me.dataGridViewTextBoxColumn14.HeaderText = "Usage (Hours)"
        Me.dataGridViewTextBoxColumn14.Name = "gridTaskUsage"
        Me.dataGridViewTextBoxColumn14.ReadOnly = True
        '
        'dgvTaskValueUsage
        '
        Me.dgvTaskValueUsage.AllowUserToAddRows = False
        Me.dgvTaskValueUsage.AllowUserToDeleteRows = False
        Me.dgvTaskValueUsage.AllowUserToResizeRows = False
        Me.dgvTaskValueUsage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTaskValueUsage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTaskValueUsage.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dataGridViewTextBoxColumn15, Me.dataGridViewTextBoxColumn16, Me.dataGridViewTextBoxColumn17})
        Me.dgvTaskValueUsage.Location = New System.Drawing.Point(3, 0)
        Me.dgvTaskValueUsage.Name = "dgvTaskValueUsage"
        Me.dgvTaskValueUsage.RowHeadersVisible = False
        Me.dgvTaskValueUsage.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTaskValueUsage.Size = New System.Drawing.Size(302, 221)
        Me.dgvTaskValueUsage.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundList
        Me.dgvTaskValueUsage.TabIndex = 2
        AddHandler Me.dgvTaskValueUsage.CellClick, New System.Windows.Forms.DataGridViewCellEventHandler(AddressOf Me.dgvTaskValueUsage_CellClick)
        '
        'dataGridViewTextBoxColumn15
        '
        Me.dataGridViewTextBoxColumn15.HeaderText = "Id"
        Me.dataGridViewTextBoxColumn15.Name = "ID"
        Me.dataGridViewTextBoxColumn15.Visible = False
        '
        'dataGridViewTextBoxColumn16
        '
        Me.dataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dataGridViewTextBoxColumn16.HeaderText = "Name"
        Me.dataGridViewTextBoxColumn16.Name = "gridTaskValue"
        Me.dataGridViewTextBoxColumn16.ReadOnly = True
        '
        'dataGridViewTextBoxColumn17
        '
        Me.dataGridViewTextBoxColumn17.HeaderText = "Usage (Hours)"
        Me.dataGridViewTextBoxColumn17.Name = "gridTaskValueUsage"
        Me.dataGridViewTextBoxColumn17.ReadOnly = True
        '
        'zedGraphControl2
        '
        Me.zedGraphControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.zedGraphControl2.BackColor = System.Drawing.SystemColors.Control
        Me.zedGraphControl2.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zedGraphControl2.IsAntiAlias = True
        Me.zedGraphControl2.Location = New System.Drawing.Point(0, 3)
        Me.zedGraphControl2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.zedGraphControl2.Name = "zedGraphControl2"
        Me.zedGraphControl2.ScrollGrace = 0R
        Me.zedGraphControl2.ScrollMaxX = 0R
        Me.zedGraphControl2.ScrollMaxY = 0R
        Me.zedGraphControl2.ScrollMaxY2 = 0R
        Me.zedGraphControl2.ScrollMinX = 0R
        Me.zedGraphControl2.ScrollMinY = 0R
        Me.zedGraphControl2.ScrollMinY2 = 0R
        Me.zedGraphControl2.Size = New System.Drawing.Size(643, 294)
        Me.zedGraphControl2.TabIndex = 10
        '
        'labelChartTitle
        '
        Me.labelChartTitle.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.labelChartTitle.Location = New System.Drawing.Point(237, 48)
        Me.labelChartTitle.Name = "labelChartTitle"
        Me.labelChartTitle.Size = New System.Drawing.Size(179, 27)
        Me.labelChartTitle.TabIndex = 12
        Me.labelChartTitle.Text = "Label"
        Me.labelChartTitle.Values.ExtraText = ""
        Me.labelChartTitle.Values.Image = Nothing
        Me.labelChartTitle.Values.Text = "Usage Chart By Range"
        '
        'kryptonPanel1
        '
        Me.kryptonPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.kryptonPanel1.Controls.Add(Me.panel1)
        Me.kryptonPanel1.Controls.Add(Me.labelLoadType)
        Me.kryptonPanel1.Controls.Add(Me.comboBoxRange)
        Me.kryptonPanel1.Location = New System.Drawing.Point(-1, -2)
        Me.kryptonPanel1.Name = "kryptonPanel1"
        Me.kryptonPanel1.Size = New System.Drawing.Size(669, 627)
        Me.kryptonPanel1.TabIndex = 19
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.kryptonLabel1)
        Me.panel1.Controls.Add(Me.dateTimePickerEnd)
        Me.panel1.Controls.Add(Me.kryptonLabel2)
        Me.panel1.Controls.Add(Me.dateTimePickerStart)
        Me.panel1.Location = New System.Drawing.Point(229, 4)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(354, 28)
        Me.panel1.TabIndex = 9
        '
        'kryptonLabel1
        '
        Me.kryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.kryptonLabel1.Location = New System.Drawing.Point(20, 0)
        Me.kryptonLabel1.Name = "kryptonLabel1"
        Me.kryptonLabel1.Size = New System.Drawing.Size(60, 27)
        Me.kryptonLabel1.TabIndex = 10
        Me.kryptonLabel1.Text = "Range"
        Me.kryptonLabel1.Values.ExtraText = ""
        Me.kryptonLabel1.Values.Image = Nothing
        Me.kryptonLabel1.Values.Text = "Range:"
        '
        'dateTimePickerEnd
        '
        Me.dateTimePickerEnd.CustomFormat = "MM/dd/yyyy"
        Me.dateTimePickerEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateTimePickerEnd.Location = New System.Drawing.Point(226, 3)
        Me.dateTimePickerEnd.Name = "dateTimePickerEnd"
        Me.dateTimePickerEnd.Size = New System.Drawing.Size(91, 20)
        Me.dateTimePickerEnd.TabIndex = 9
        AddHandler Me.dateTimePickerEnd.ValueChanged, New System.EventHandler(AddressOf Me.dateTimePickerEnd_ValueChanged)
        '
        'kryptonLabel2
        '
        Me.kryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.kryptonLabel2.Location = New System.Drawing.Point(182, 0)
        Me.kryptonLabel2.Name = "kryptonLabel2"
        Me.kryptonLabel2.Size = New System.Drawing.Size(38, 27)
        Me.kryptonLabel2.TabIndex = 5
        Me.kryptonLabel2.Text = "And"
        Me.kryptonLabel2.Values.ExtraText = ""
        Me.kryptonLabel2.Values.Image = Nothing
        Me.kryptonLabel2.Values.Text = "And"
        '
        'dateTimePickerStart
        '
        Me.dateTimePickerStart.CustomFormat = "MM/dd/yyyy"
        Me.dateTimePickerStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateTimePickerStart.Location = New System.Drawing.Point(86, 3)
        Me.dateTimePickerStart.Name = "dateTimePickerStart"
        Me.dateTimePickerStart.Size = New System.Drawing.Size(90, 20)
        Me.dateTimePickerStart.TabIndex = 8
        AddHandler Me.dateTimePickerStart.ValueChanged, New System.EventHandler(AddressOf Me.dateTimePickerStart_ValueChanged)
        '
        'comboBoxRange
        '
        Me.comboBoxRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBoxRange.DropDownWidth = 121
        Me.comboBoxRange.FormattingEnabled = False
        Me.comboBoxRange.Location = New System.Drawing.Point(83, 7)
        Me.comboBoxRange.Name = "comboBoxRange"
        Me.comboBoxRange.Size = New System.Drawing.Size(121, 22)
        Me.comboBoxRange.TabIndex = 3
        AddHandler Me.comboBoxRange.SelectedIndexChanged, New System.EventHandler(AddressOf Me.comboBoxRange_SelectedIndexChanged)
        '
        'toolTip1
        '
        Me.toolTip1.AutoPopDelay = 500
        Me.toolTip1.InitialDelay = 1
        Me.toolTip1.IsBalloon = True
        Me.toolTip1.ReshowDelay = 500
        Me.toolTip1.ShowAlways = True
        '
        'UsageReportForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 623)
        Me.Controls.Add(Me.buttonPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.splitContainer1)
        Me.Controls.Add(Me.kryptonPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "UsageReportForm2"
        Me.Text = "Usage By Range"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.UsageReportForm2_Load)
        DirectCast(Me.splitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainer1.Panel1.ResumeLayout(False)
        DirectCast(Me.splitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainer1.Panel2.ResumeLayout(False)
        Me.splitContainer1.Panel2.PerformLayout()
        DirectCast(Me.splitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainer1.ResumeLayout(False)
        DirectCast(Me.dgvTaskUsage, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.dgvTaskValueUsage, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.kryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kryptonPanel1.ResumeLayout(False)
        Me.kryptonPanel1.PerformLayout()
        DirectCast(Me.panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Private buttonPrint As KryptonButton
    Private labelLoadType As KryptonLabel
    Private btnClose As KryptonButton
    Private splitContainer1 As KryptonSplitContainer
    Private zedGraphControl2 As ZedGraph.ZedGraphControl
    Private kryptonPanel1 As KryptonPanel
    Private comboBoxRange As KryptonComboBox
    Private dgvTaskValueUsage As KryptonDataGridView
    Private panel1 As KryptonPanel
    Private kryptonLabel1 As KryptonLabel
    Private dateTimePickerEnd As System.Windows.Forms.DateTimePicker
    Private kryptonLabel2 As KryptonLabel
    Private dateTimePickerStart As System.Windows.Forms.DateTimePicker
    Private dgvTaskUsage As KryptonDataGridView
    Private dataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private dataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private dataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private dataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private dataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private dataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private toolTip1 As System.Windows.Forms.ToolTip
    Private labelChartTitle As KryptonLabel
End Class
