Imports ComponentFactory.Krypton.Toolkit
Partial Class ErrorReportForm
    Inherits KryptonForm

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorReportForm))
        Me.ThemeManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(components)
        Me.mainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.runningLbl = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.stepsGb = New System.Windows.Forms.GroupBox()
        Me.detailsPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.bugReportTB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.moreDetailsLnk = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.fullReportBtn = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.textReportLnk = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.descHdr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.descTB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.errorStepHdr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.productHdr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.productNameLbl = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.headerPanel = New System.Windows.Forms.PictureBox()
        Me.sendReportBtn = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cancelBtn = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.bugReportLbl = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.mainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mainPanel.SuspendLayout()
        Me.stepsGb.SuspendLayout()
        CType(Me.detailsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.detailsPanel.SuspendLayout()
        CType(Me.headerPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ThemeManager
        '
        Me.ThemeManager.GlobalPaletteMode = CType(ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue, ComponentFactory.Krypton.Toolkit.PaletteModeManager)
        '
        'mainPanel
        '
        Me.mainPanel.Controls.Add(Me.runningLbl)
        Me.mainPanel.Controls.Add(Me.stepsGb)
        Me.mainPanel.Controls.Add(Me.productHdr)
        Me.mainPanel.Controls.Add(Me.productNameLbl)
        Me.mainPanel.Controls.Add(Me.headerPanel)
        Me.mainPanel.Controls.Add(Me.sendReportBtn)
        Me.mainPanel.Controls.Add(Me.cancelBtn)
        Me.mainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainPanel.Location = New System.Drawing.Point(0, 0)
        Me.mainPanel.Name = "mainPanel"
        Me.mainPanel.Size = New System.Drawing.Size(567, 334)
        Me.mainPanel.TabIndex = 0
        '
        'runningLbl
        '
        Me.runningLbl.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.runningLbl.Location = New System.Drawing.Point(12, 326)
        Me.runningLbl.Name = "runningLbl"
        Me.runningLbl.Size = New System.Drawing.Size(6, 2)
        Me.runningLbl.TabIndex = 22
        Me.runningLbl.Values.ExtraText = ""
        Me.runningLbl.Values.Image = Nothing
        Me.runningLbl.Values.Text = ""
        Me.runningLbl.Visible = False
        '
        'stepsGb
        '
        Me.stepsGb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stepsGb.BackColor = System.Drawing.Color.Transparent
        Me.stepsGb.Controls.Add(Me.detailsPanel)
        Me.stepsGb.Controls.Add(Me.bugReportLbl)
        Me.stepsGb.Controls.Add(Me.fullReportBtn)
        Me.stepsGb.Controls.Add(Me.textReportLnk)
        Me.stepsGb.Controls.Add(Me.descHdr)
        Me.stepsGb.Controls.Add(Me.descTB)
        Me.stepsGb.Controls.Add(Me.errorStepHdr)
        Me.stepsGb.Location = New System.Drawing.Point(12, 65)
        Me.stepsGb.Name = "stepsGb"
        Me.stepsGb.Size = New System.Drawing.Size(540, 226)
        Me.stepsGb.TabIndex = 21
        Me.stepsGb.TabStop = False
        '
        'detailsPanel
        '
        Me.detailsPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.detailsPanel.Controls.Add(Me.bugReportTB)
        Me.detailsPanel.Controls.Add(Me.moreDetailsLnk)
        Me.detailsPanel.Location = New System.Drawing.Point(6, 19)
        Me.detailsPanel.Name = "detailsPanel"
        Me.detailsPanel.Size = New System.Drawing.Size(526, 181)
        Me.detailsPanel.TabIndex = 23
        Me.detailsPanel.Visible = False
        '
        'bugReportTB
        '
        Me.bugReportTB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bugReportTB.Location = New System.Drawing.Point(12, 27)
        Me.bugReportTB.Multiline = True
        Me.bugReportTB.Name = "bugReportTB"
        Me.bugReportTB.Size = New System.Drawing.Size(501, 131)
        Me.bugReportTB.TabIndex = 25
        '
        'moreDetailsLnk
        '
        Me.moreDetailsLnk.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.moreDetailsLnk.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.moreDetailsLnk.Location = New System.Drawing.Point(415, 162)
        Me.moreDetailsLnk.Name = "moreDetailsLnk"
        Me.moreDetailsLnk.Size = New System.Drawing.Size(70, 19)
        Me.moreDetailsLnk.TabIndex = 23
        Me.moreDetailsLnk.Text = "More Details"
        Me.moreDetailsLnk.Values.ExtraText = ""
        Me.moreDetailsLnk.Values.Image = Nothing
        Me.moreDetailsLnk.Values.Text = "More Details"
        AddHandler Me.moreDetailsLnk.LinkClicked, AddressOf Me.moreDetailsLnk_LinkClicked
        '
        'fullReportBtn
        '
        Me.fullReportBtn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.fullReportBtn.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.fullReportBtn.Location = New System.Drawing.Point(322, 201)
        Me.fullReportBtn.Name = "fullReportBtn"
        Me.fullReportBtn.Size = New System.Drawing.Size(210, 19)
        Me.fullReportBtn.TabIndex = 22
        Me.fullReportBtn.Text = "Don't Include Detailed Logs"
        Me.fullReportBtn.Values.ExtraText = ""
        Me.fullReportBtn.Values.Image = Nothing
        Me.fullReportBtn.Values.Text = "Don't Include Detailed Logs"
        '
        'textReportLnk
        '
        Me.textReportLnk.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.textReportLnk.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.textReportLnk.Location = New System.Drawing.Point(421, 181)
        Me.textReportLnk.Name = "textReportLnk"
        Me.textReportLnk.Size = New System.Drawing.Size(102, 19)
        Me.textReportLnk.TabIndex = 23
        Me.textReportLnk.Text = "View Bug Report"
        Me.textReportLnk.Values.ExtraText = ""
        Me.textReportLnk.Values.Image = Nothing
        Me.textReportLnk.Values.Text = "View Bug Report"
        AddHandler Me.textReportLnk.LinkClicked, AddressOf Me.textReportLnk_LinkClicked
        '
        'descHdr
        '
        Me.descHdr.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.descHdr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.descHdr.Location = New System.Drawing.Point(6, 198)
        Me.descHdr.Name = "descHdr"
        Me.descHdr.Size = New System.Drawing.Size(91, 19)
        Me.descHdr.TabIndex = 21
        Me.descHdr.Text = "Description"
        Me.descHdr.Values.ExtraText = ""
        Me.descHdr.Values.Image = Nothing
        Me.descHdr.Values.Text = "Description"
        '
        'descTB
        '
        Me.descTB.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.descTB.Location = New System.Drawing.Point(103, 198)
        Me.descTB.Name = "descTB"
        Me.descTB.Size = New System.Drawing.Size(192, 22)
        Me.descTB.TabIndex = 20
        '
        'errorStepHdr
        '
        Me.errorStepHdr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.errorStepHdr.Location = New System.Drawing.Point(6, 19)
        Me.errorStepHdr.Name = "errorStepHdr"
        Me.errorStepHdr.Size = New System.Drawing.Size(86, 16)
        Me.errorStepHdr.StateCommon.ShortText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.errorStepHdr.TabIndex = 19
        Me.errorStepHdr.Text = "We are sorry!"
        Me.errorStepHdr.Values.ExtraText = ""
        Me.errorStepHdr.Values.Image = Nothing
        Me.errorStepHdr.Values.Text = "We are sorry!"
        '
        'productHdr
        '
        Me.productHdr.BackColor = System.Drawing.Color.White
        Me.productHdr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.productHdr.Location = New System.Drawing.Point(89, 36)
        Me.productHdr.Name = "productHdr"
        Me.productHdr.Size = New System.Drawing.Size(377, 19)
        Me.productHdr.TabIndex = 18
        Me.productHdr.Text = "You can help us improve your experience."
        Me.productHdr.Values.ExtraText = ""
        Me.productHdr.Values.Image = Nothing
        Me.productHdr.Values.Text = "You can help us improve your experience."
        '
        'productNameLbl
        '
        Me.productNameLbl.BackColor = System.Drawing.Color.White
        Me.productNameLbl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.productNameLbl.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.productNameLbl.Location = New System.Drawing.Point(67, 9)
        Me.productNameLbl.Name = "productNameLbl"
        Me.productNameLbl.Size = New System.Drawing.Size(188, 27)
        Me.productNameLbl.TabIndex = 17
        Me.productNameLbl.Text = "Northwind Planner"
        Me.productNameLbl.Values.ExtraText = ""
        Me.productNameLbl.Values.Image = Nothing
        Me.productNameLbl.Values.Text = "Northwind Planner"
        '
        'headerPanel
        '
        Me.headerPanel.BackColor = System.Drawing.Color.Transparent
        Me.headerPanel.Location = New System.Drawing.Point(0, 0)
        Me.headerPanel.Name = "headerPanel"
        Me.headerPanel.Size = New System.Drawing.Size(568, 59)
        Me.headerPanel.TabIndex = 6
        Me.headerPanel.TabStop = False
        '
        'sendReportBtn
        '
        Me.sendReportBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sendReportBtn.Location = New System.Drawing.Point(366, 298)
        Me.sendReportBtn.Name = "sendReportBtn"
        Me.sendReportBtn.Size = New System.Drawing.Size(90, 25)
        Me.sendReportBtn.TabIndex = 2
        Me.sendReportBtn.Text = "Send"
        Me.sendReportBtn.Values.ExtraText = ""
        Me.sendReportBtn.Values.Image = Nothing
        Me.sendReportBtn.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.sendReportBtn.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.sendReportBtn.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.sendReportBtn.Values.Text = "Send"
        AddHandler Me.sendReportBtn.Click, AddressOf Me.sendReportBtn_Click
        '
        'cancelBtn
        '
        Me.cancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelBtn.Location = New System.Drawing.Point(462, 298)
        Me.cancelBtn.Name = "cancelBtn"
        Me.cancelBtn.Size = New System.Drawing.Size(90, 25)
        Me.cancelBtn.TabIndex = 1
        Me.cancelBtn.Text = "Not Now"
        Me.cancelBtn.Values.ExtraText = ""
        Me.cancelBtn.Values.Image = Nothing
        Me.cancelBtn.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cancelBtn.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cancelBtn.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cancelBtn.Values.Text = "Not Now"
        AddHandler Me.cancelBtn.Click, AddressOf Me.cancelBtn_Click
        '
        'bugReportLbl
        '
        Me.bugReportLbl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bugReportLbl.Location = New System.Drawing.Point(20, 61)
        Me.bugReportLbl.Multiline = True
        Me.bugReportLbl.Name = "bugReportLbl"
        Me.bugReportLbl.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me.bugReportLbl.Size = New System.Drawing.Size(501, 104)
        Me.bugReportLbl.TabIndex = 31
        '
        'ErrorReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 334)
        Me.Controls.Add(Me.mainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ErrorReportForm"
        Me.Text = "Error Report Submission"
        AddHandler Me.Load, AddressOf Me.ErrorReportForm_Load
        AddHandler Me.FormClosing, AddressOf Me.form_Closing
        CType(Me.mainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mainPanel.ResumeLayout(False)
        Me.mainPanel.PerformLayout()
        Me.stepsGb.ResumeLayout(False)
        Me.stepsGb.PerformLayout()
        CType(Me.detailsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.detailsPanel.ResumeLayout(False)
        Me.detailsPanel.PerformLayout()
        CType(Me.headerPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private ThemeManager As KryptonManager
    Private mainPanel As KryptonPanel
    Private sendReportBtn As KryptonButton
    Private cancelBtn As KryptonButton
    Private headerPanel As PictureBox
    Private productNameLbl As KryptonLabel
    Private productHdr As KryptonLabel
    Private errorStepHdr As KryptonLabel
    Private stepsGb As GroupBox
    Private descHdr As KryptonLabel
    Private descTB As KryptonTextBox
    Private fullReportBtn As KryptonCheckBox
    Private moreDetailsLnk As KryptonLinkLabel
    Private detailsPanel As KryptonPanel
    Private textReportLnk As KryptonLinkLabel
    Private runningLbl As KryptonLabel
    Private bugReportTB As KryptonTextBox
    Private bugReportLbl As KryptonTextBox
End Class
