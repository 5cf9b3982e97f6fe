<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.kppnlMain = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.kprlblCurrent = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kprlblPrograms = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lstPrograms = New System.Windows.Forms.ListBox()
        Me.kprbtnActivity = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprbtnProgramUsage = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kprbtnActivityUsage = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.trackTimer = New System.Windows.Forms.Timer(Me.components)
        Me.trayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        CType(Me.kppnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kppnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'kppnlMain
        '
        Me.kppnlMain.Controls.Add(Me.kprlblCurrent)
        Me.kppnlMain.Controls.Add(Me.kprlblPrograms)
        Me.kppnlMain.Controls.Add(Me.lstPrograms)
        Me.kppnlMain.Controls.Add(Me.kprbtnActivity)
        Me.kppnlMain.Controls.Add(Me.kprbtnProgramUsage)
        Me.kppnlMain.Controls.Add(Me.kprbtnActivityUsage)
        Me.kppnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kppnlMain.Location = New System.Drawing.Point(0, 0)
        Me.kppnlMain.Name = "kppnlMain"
        Me.kppnlMain.Size = New System.Drawing.Size(400, 360)
        Me.kppnlMain.TabIndex = 0
        '
        'kprlblCurrent
        '
        Me.kprlblCurrent.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.kprlblCurrent.Location = New System.Drawing.Point(12, 12)
        Me.kprlblCurrent.Name = "kprlblCurrent"
        Me.kprlblCurrent.TabIndex = 0
        Me.kprlblCurrent.Values.Text = "Waiting for the first program..."
        '
        'kprlblPrograms
        '
        Me.kprlblPrograms.Location = New System.Drawing.Point(12, 40)
        Me.kprlblPrograms.Name = "kprlblPrograms"
        Me.kprlblPrograms.TabIndex = 1
        Me.kprlblPrograms.Values.Text = "Tracked programs:"
        '
        'lstPrograms
        '
        Me.lstPrograms.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPrograms.IntegralHeight = False
        Me.lstPrograms.Location = New System.Drawing.Point(12, 62)
        Me.lstPrograms.Name = "lstPrograms"
        Me.lstPrograms.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstPrograms.Size = New System.Drawing.Size(376, 248)
        Me.lstPrograms.TabIndex = 2
        '
        'kprbtnActivity
        '
        Me.kprbtnActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.kprbtnActivity.Location = New System.Drawing.Point(12, 322)
        Me.kprbtnActivity.Name = "kprbtnActivity"
        Me.kprbtnActivity.Size = New System.Drawing.Size(116, 25)
        Me.kprbtnActivity.TabIndex = 3
        Me.kprbtnActivity.Values.Text = "Activity..."
        '
        'kprbtnProgramUsage
        '
        Me.kprbtnProgramUsage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.kprbtnProgramUsage.Location = New System.Drawing.Point(142, 322)
        Me.kprbtnProgramUsage.Name = "kprbtnProgramUsage"
        Me.kprbtnProgramUsage.Size = New System.Drawing.Size(116, 25)
        Me.kprbtnProgramUsage.TabIndex = 4
        Me.kprbtnProgramUsage.Values.Text = "Program usage..."
        '
        'kprbtnActivityUsage
        '
        Me.kprbtnActivityUsage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.kprbtnActivityUsage.Location = New System.Drawing.Point(272, 322)
        Me.kprbtnActivityUsage.Name = "kprbtnActivityUsage"
        Me.kprbtnActivityUsage.Size = New System.Drawing.Size(116, 25)
        Me.kprbtnActivityUsage.TabIndex = 5
        Me.kprbtnActivityUsage.Values.Text = "Activity usage..."
        '
        'trackTimer
        '
        Me.trackTimer.Interval = 1000
        '
        'trayIcon
        '
        Me.trayIcon.Icon = System.Drawing.SystemIcons.Application
        Me.trayIcon.Text = "TimeFerret"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 360)
        Me.Controls.Add(Me.kppnlMain)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "TimeFerret"
        CType(Me.kppnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kppnlMain.ResumeLayout(False)
        Me.kppnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents kppnlMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents kprlblCurrent As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents kprlblPrograms As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lstPrograms As System.Windows.Forms.ListBox
    Friend WithEvents kprbtnActivity As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprbtnProgramUsage As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kprbtnActivityUsage As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents trackTimer As System.Windows.Forms.Timer
    Friend WithEvents trayIcon As System.Windows.Forms.NotifyIcon
End Class
