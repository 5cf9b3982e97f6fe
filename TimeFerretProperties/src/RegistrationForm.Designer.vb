Partial Public Class RegistrationForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(RegistrationForm))
        Me.kryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.kryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.buttonLink = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.labelHelp = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.textBoxKey = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.buttonRun = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.labelExpireDay = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.buttonOrderOnline = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.buttonValidate = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.textBoxUser = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.buttonAddUser = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.labelProgramName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        DirectCast(Me.kryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kryptonPanel1.SuspendLayout()
        DirectCast(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'kryptonManager
        '
        Me.kryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
        '
        'kryptonPanel1
        '
        Me.kryptonPanel1.Controls.Add(Me.buttonLink)
        Me.kryptonPanel1.Controls.Add(Me.labelHelp)
        Me.kryptonPanel1.Controls.Add(Me.textBoxKey)
        Me.kryptonPanel1.Controls.Add(Me.buttonRun)
        Me.kryptonPanel1.Controls.Add(Me.labelExpireDay)
        Me.kryptonPanel1.Controls.Add(Me.kryptonLabel5)
        Me.kryptonPanel1.Controls.Add(Me.buttonOrderOnline)
        Me.kryptonPanel1.Controls.Add(Me.kryptonLabel1)
        Me.kryptonPanel1.Controls.Add(Me.buttonValidate)
        Me.kryptonPanel1.Controls.Add(Me.textBoxUser)
        Me.kryptonPanel1.Controls.Add(Me.buttonAddUser)
        Me.kryptonPanel1.Controls.Add(Me.kryptonLabel2)
        Me.kryptonPanel1.Controls.Add(Me.kryptonLabel4)
        Me.kryptonPanel1.Controls.Add(Me.kryptonLabel3)
        Me.kryptonPanel1.Controls.Add(Me.labelProgramName)
        Me.kryptonPanel1.Controls.Add(Me.pictureBox1)
        Me.kryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.kryptonPanel1.Name = "kryptonPanel1"
        Me.kryptonPanel1.Size = New System.Drawing.Size(399, 400)
        Me.kryptonPanel1.TabIndex = 0
        '
        'buttonLink
        '
        Me.buttonLink.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.buttonLink.Location = New System.Drawing.Point(98, 340)
        Me.buttonLink.Name = "buttonLink"
        Me.buttonLink.Size = New System.Drawing.Size(213, 20)
        Me.buttonLink.TabIndex = 26
        Me.buttonLink.Text = "http://www.order-site.example"
        Me.ToolTip1.SetToolTip(Me.buttonLink, "Our web site of buying TimeFerret key.")
        Me.buttonLink.Values.ExtraText = ""
        Me.buttonLink.Values.Image = Nothing
        Me.buttonLink.Values.Text = "Buy License"
        AddHandler Me.buttonLink.LinkClicked, New System.EventHandler(AddressOf Me.buttonLink_Click)
        '
        'labelHelp
        '
        Me.labelHelp.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.labelHelp.Location = New System.Drawing.Point(7, 369)
        Me.labelHelp.Name = "labelHelp"
        Me.labelHelp.Size = New System.Drawing.Size(6, 2)
        Me.labelHelp.TabIndex = 27
        Me.labelHelp.Values.ExtraText = ""
        Me.labelHelp.Values.Image = Nothing
        Me.labelHelp.Values.Text = ""
        '
        'textBoxKey
        '
        Me.textBoxKey.Location = New System.Drawing.Point(80, 101)
        Me.textBoxKey.Name = "textBoxKey"
        Me.textBoxKey.Size = New System.Drawing.Size(170, 20)
        Me.textBoxKey.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.textBoxKey, "Enter the serial number after the transaction, you will see the serial number ema" & _
        "iled to you.")
        '
        'buttonRun
        '
        Me.buttonRun.Location = New System.Drawing.Point(80, 167)
        Me.buttonRun.Name = "buttonRun"
        Me.buttonRun.Size = New System.Drawing.Size(90, 25)
        Me.buttonRun.TabIndex = 3
        Me.buttonRun.Text = "&Run"
        Me.ToolTip1.SetToolTip(Me.buttonRun, "Click to run it as limited version.")
        Me.buttonRun.Values.ExtraText = ""
        Me.buttonRun.Values.Image = Nothing
        Me.buttonRun.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.buttonRun.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.buttonRun.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.buttonRun.Values.Text = "&Run"
        AddHandler Me.buttonRun.Click, New System.EventHandler(AddressOf Me.buttonRun_Click)
        '
        'labelExpireDay
        '
        Me.labelExpireDay.BackColor = System.Drawing.Color.White
        Me.labelExpireDay.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.labelExpireDay.Location = New System.Drawing.Point(98, 36)
        Me.labelExpireDay.Name = "labelExpireDay"
        Me.labelExpireDay.Size = New System.Drawing.Size(281, 20)
        Me.labelExpireDay.TabIndex = 27
        Me.labelExpireDay.Text = "kryptonLabel7"
        Me.labelExpireDay.Values.ExtraText = ""
        Me.labelExpireDay.Values.Image = Nothing
        Me.labelExpireDay.Values.Text = "kryptonLabel7"
        '
        'kryptonLabel5
        '
        Me.kryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.kryptonLabel5.Location = New System.Drawing.Point(24, 260)
        Me.kryptonLabel5.Name = "kryptonLabel5"
        Me.kryptonLabel5.Size = New System.Drawing.Size(370, 52)
        Me.kryptonLabel5.StateCommon.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.kryptonLabel5.StateNormal.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.kryptonLabel5.TabIndex = 25
        Me.kryptonLabel5.Text = "kryptonLabel5"
        Me.kryptonLabel5.Values.ExtraText = ""
        Me.kryptonLabel5.Values.Image = Nothing
        Me.kryptonLabel5.Values.Text = "Note: For those who purchased the serial number months before the subscription e" & _
    "xpires, they can obtain the free serial number to activate it after it expires."
        '
        'buttonOrderOnline
        '
        Me.buttonOrderOnline.Enabled = False
        Me.buttonOrderOnline.Location = New System.Drawing.Point(155, 366)
        Me.buttonOrderOnline.Name = "buttonOrderOnline"
        Me.buttonOrderOnline.Size = New System.Drawing.Size(90, 25)
        Me.buttonOrderOnline.TabIndex = 23
        Me.buttonOrderOnline.Text = "Buy &online"
        Me.ToolTip1.SetToolTip(Me.buttonOrderOnline, "Click to obtain serial number instantly online.")
        Me.buttonOrderOnline.Values.ExtraText = ""
        Me.buttonOrderOnline.Values.Image = Nothing
        Me.buttonOrderOnline.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.buttonOrderOnline.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.buttonOrderOnline.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.buttonOrderOnline.Values.Text = "Buy &online"
        AddHandler Me.buttonOrderOnline.Click, New System.EventHandler(AddressOf Me.buttonOrderOnline_Click)
        '
        'kryptonLabel1
        '
        Me.kryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.kryptonLabel1.Location = New System.Drawing.Point(24, 103)
        Me.kryptonLabel1.Name = "kryptonLabel1"
        Me.kryptonLabel1.Size = New System.Drawing.Size(46, 20)
        Me.kryptonLabel1.TabIndex = 21
        Me.kryptonLabel1.Text = "Key"
        Me.kryptonLabel1.Values.ExtraText = ""
        Me.kryptonLabel1.Values.Image = Nothing
        Me.kryptonLabel1.Values.Text = "Key"
        '
        'buttonValidate
        '
        Me.buttonValidate.Location = New System.Drawing.Point(251, 366)
        Me.buttonValidate.Name = "buttonValidate"
        Me.buttonValidate.Size = New System.Drawing.Size(60, 25)
        Me.buttonValidate.TabIndex = 22
        Me.buttonValidate.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.buttonValidate, "Click to verify your serial number.")
        Me.buttonValidate.Values.ExtraText = ""
        Me.buttonValidate.Values.Image = Nothing
        Me.buttonValidate.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.buttonValidate.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.buttonValidate.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.buttonValidate.Values.Text = "OK"
        AddHandler Me.buttonValidate.Click, New System.EventHandler(AddressOf Me.buttonValidate_Click)
        '
        'textBoxUser
        '
        Me.textBoxUser.Location = New System.Drawing.Point(80, 128)
        Me.textBoxUser.Name = "textBoxUser"
        Me.textBoxUser.Size = New System.Drawing.Size(286, 20)
        Me.textBoxUser.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.textBoxUser, "Input your serial number")
        '
        'buttonAddUser
        '
        Me.buttonAddUser.Location = New System.Drawing.Point(317, 366)
        Me.buttonAddUser.Name = "buttonAddUser"
        Me.buttonAddUser.Size = New System.Drawing.Size(77, 25)
        Me.buttonAddUser.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonAddUser.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonAddUser.TabIndex = 21
        Me.buttonAddUser.Text = "New User"
        Me.ToolTip1.SetToolTip(Me.buttonAddUser, "If you don't have serial number, click to add a new user to get a free serial num" & _
        "ber.")
        Me.buttonAddUser.Values.ExtraText = ""
        Me.buttonAddUser.Values.Image = Nothing
        Me.buttonAddUser.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.buttonAddUser.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.buttonAddUser.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.buttonAddUser.Values.Text = "New User"
        AddHandler Me.buttonAddUser.Click, New System.EventHandler(AddressOf Me.buttonAddUser_Click)
        '
        'kryptonLabel2
        '
        Me.kryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.kryptonLabel2.Location = New System.Drawing.Point(24, 217)
        Me.kryptonLabel2.Name = "kryptonLabel2"
        Me.kryptonLabel2.Size = New System.Drawing.Size(120, 20)
        Me.kryptonLabel2.TabIndex = 24
        Me.kryptonLabel2.Text = "Short Note"
        Me.kryptonLabel2.Values.ExtraText = ""
        Me.kryptonLabel2.Values.Image = Nothing
        Me.kryptonLabel2.Values.Text = "Short Note"
        '
        'kryptonLabel4
        '
        Me.kryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.kryptonLabel4.Location = New System.Drawing.Point(24, 130)
        Me.kryptonLabel4.Name = "kryptonLabel4"
        Me.kryptonLabel4.Size = New System.Drawing.Size(33, 20)
        Me.kryptonLabel4.TabIndex = 23
        Me.kryptonLabel4.Text = "User"
        Me.kryptonLabel4.Values.ExtraText = ""
        Me.kryptonLabel4.Values.Image = Nothing
        Me.kryptonLabel4.Values.Text = "User"
        '
        'kryptonLabel3
        '
        Me.kryptonLabel3.BackColor = System.Drawing.Color.White
        Me.kryptonLabel3.Location = New System.Drawing.Point(98, 36)
        Me.kryptonLabel3.Name = "kryptonLabel3"
        Me.kryptonLabel3.Size = New System.Drawing.Size(39, 20)
        Me.kryptonLabel3.TabIndex = 18
        Me.kryptonLabel3.Text = "kryptonLabel3"
        Me.kryptonLabel3.Values.ExtraText = ""
        Me.kryptonLabel3.Values.Image = Nothing
        Me.kryptonLabel3.Values.Text = "kryptonLabel3"
        '
        'labelProgramName
        '
        Me.labelProgramName.BackColor = System.Drawing.Color.White
        Me.labelProgramName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelProgramName.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.labelProgramName.Location = New System.Drawing.Point(76, 9)
        Me.labelProgramName.Name = "labelProgramName"
        Me.labelProgramName.Size = New System.Drawing.Size(84, 29)
        Me.labelProgramName.TabIndex = 17
        Me.labelProgramName.Text = "kryptonLabel2"
        Me.labelProgramName.Values.ExtraText = ""
        Me.labelProgramName.Values.Image = Nothing
        Me.labelProgramName.Values.Text = "kryptonLabel2"
        '
        'pictureBox1
        '
        Me.pictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(399, 59)
        Me.pictureBox1.TabIndex = 6
        Me.pictureBox1.TabStop = False
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.imageList1.Images.SetKeyName(0, "jpeg.png")
        '
        'RegistrationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(399, 400)
        Me.Controls.Add(Me.kryptonPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RegistrationForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check License"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.RegistrationForm_Load)
        AddHandler Me.FormClosing, New System.Windows.Forms.FormClosingEventHandler(AddressOf Me.RegistrationForm_FormClosing)
        DirectCast(Me.kryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kryptonPanel1.ResumeLayout(False)
        Me.kryptonPanel1.PerformLayout()
        DirectCast(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private kryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Private kryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private pictureBox1 As System.Windows.Forms.PictureBox
    Private kryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private labelProgramName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private imageList1 As System.Windows.Forms.ImageList
    Private buttonOrderOnline As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private buttonValidate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private buttonAddUser As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private labelExpireDay As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private labelHelp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private ToolTip1 As System.Windows.Forms.ToolTip
    Private buttonLink As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private textBoxKey As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private buttonRun As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private kryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private kryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private textBoxUser As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private kryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private kryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
