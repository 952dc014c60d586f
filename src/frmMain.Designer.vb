Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnTimer As System.Windows.Forms.Button
    Friend WithEvents lblTimeRemaining As System.Windows.Forms.Label
    Friend WithEvents btnAlarm As System.Windows.Forms.Button
    Friend WithEvents TmrCountDownTimer As System.Windows.Forms.Timer
    Friend WithEvents tmrAlarm As System.Windows.Forms.Timer
    Friend WithEvents txtSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents lblHoursTitle As System.Windows.Forms.Label
    Friend WithEvents lblMinutesTitle As System.Windows.Forms.Label
    Friend WithEvents lblSecondsTitle As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTimer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAlarm As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAlarmAlarmSoundOn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAlarmAlarmSoundOff As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents HelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTimerStartStopTimer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAlarmStopTestAlarm As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents contextmnuHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents contextmnuAlarmAlarmSoundOff As System.Windows.Forms.MenuItem
    Friend WithEvents contextmnuAlarmAlarmSoundOn As System.Windows.Forms.MenuItem
    Friend WithEvents contextmnuAlarmStopTestAlarm As System.Windows.Forms.MenuItem
    Friend WithEvents contextmnuStartStopTimer As System.Windows.Forms.MenuItem
    Friend WithEvents contextmnuFileExit As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnTimer = New System.Windows.Forms.Button
        Me.txtSeconds = New System.Windows.Forms.TextBox
        Me.lblTimeRemaining = New System.Windows.Forms.Label
        Me.btnAlarm = New System.Windows.Forms.Button
        Me.TmrCountDownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAlarm = New System.Windows.Forms.Timer(Me.components)
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.txtMinutes = New System.Windows.Forms.TextBox
        Me.lblHoursTitle = New System.Windows.Forms.Label
        Me.lblMinutesTitle = New System.Windows.Forms.Label
        Me.lblSecondsTitle = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileExit = New System.Windows.Forms.MenuItem
        Me.mnuTimer = New System.Windows.Forms.MenuItem
        Me.mnuTimerStartStopTimer = New System.Windows.Forms.MenuItem
        Me.mnuAlarm = New System.Windows.Forms.MenuItem
        Me.mnuAlarmStopTestAlarm = New System.Windows.Forms.MenuItem
        Me.mnuAlarmAlarmSoundOn = New System.Windows.Forms.MenuItem
        Me.mnuAlarmAlarmSoundOff = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.HelpAbout = New System.Windows.Forms.MenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.contextmnuHelpAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.contextmnuAlarmAlarmSoundOff = New System.Windows.Forms.MenuItem
        Me.contextmnuAlarmAlarmSoundOn = New System.Windows.Forms.MenuItem
        Me.contextmnuAlarmStopTestAlarm = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.contextmnuStartStopTimer = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.contextmnuFileExit = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(304, 224)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(96, 48)
        Me.btnExit.TabIndex = 2
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "E&xit"
        Me.ToolTip1.SetToolTip(Me.btnExit, "So Long, and Thanks for All the Fish")
        '
        'btnTimer
        '
        Me.btnTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimer.Location = New System.Drawing.Point(160, 224)
        Me.btnTimer.Name = "btnTimer"
        Me.btnTimer.Size = New System.Drawing.Size(128, 48)
        Me.btnTimer.TabIndex = 2
        Me.btnTimer.Text = "Start &Timer"
        '
        'txtSeconds
        '
        Me.txtSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeconds.Location = New System.Drawing.Point(272, 160)
        Me.txtSeconds.Name = "txtSeconds"
        Me.txtSeconds.Size = New System.Drawing.Size(88, 35)
        Me.txtSeconds.TabIndex = 1
        Me.txtSeconds.Text = ""
        Me.txtSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTimeRemaining
        '
        Me.lblTimeRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemaining.Location = New System.Drawing.Point(-48, 0)
        Me.lblTimeRemaining.Name = "lblTimeRemaining"
        Me.lblTimeRemaining.Size = New System.Drawing.Size(504, 120)
        Me.lblTimeRemaining.TabIndex = 7
        Me.lblTimeRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAlarm
        '
        Me.btnAlarm.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlarm.Location = New System.Drawing.Point(16, 224)
        Me.btnAlarm.Name = "btnAlarm"
        Me.btnAlarm.Size = New System.Drawing.Size(128, 48)
        Me.btnAlarm.TabIndex = 0
        Me.btnAlarm.TabStop = False
        Me.btnAlarm.Text = "Test &Alarm"
        '
        'TmrCountDownTimer
        '
        Me.TmrCountDownTimer.Interval = 1000
        '
        'tmrAlarm
        '
        Me.tmrAlarm.Interval = 150
        '
        'txtHours
        '
        Me.txtHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHours.Location = New System.Drawing.Point(64, 160)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(88, 35)
        Me.txtHours.TabIndex = 0
        Me.txtHours.TabStop = False
        Me.txtHours.Text = ""
        Me.txtHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinutes
        '
        Me.txtMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinutes.Location = New System.Drawing.Point(168, 160)
        Me.txtMinutes.Name = "txtMinutes"
        Me.txtMinutes.Size = New System.Drawing.Size(88, 35)
        Me.txtMinutes.TabIndex = 0
        Me.txtMinutes.Text = ""
        Me.txtMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHoursTitle
        '
        Me.lblHoursTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoursTitle.Location = New System.Drawing.Point(64, 128)
        Me.lblHoursTitle.Name = "lblHoursTitle"
        Me.lblHoursTitle.Size = New System.Drawing.Size(88, 24)
        Me.lblHoursTitle.TabIndex = 9
        Me.lblHoursTitle.Text = "Hours"
        Me.lblHoursTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinutesTitle
        '
        Me.lblMinutesTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinutesTitle.Location = New System.Drawing.Point(168, 128)
        Me.lblMinutesTitle.Name = "lblMinutesTitle"
        Me.lblMinutesTitle.Size = New System.Drawing.Size(88, 24)
        Me.lblMinutesTitle.TabIndex = 10
        Me.lblMinutesTitle.Text = "Minutes"
        Me.lblMinutesTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSecondsTitle
        '
        Me.lblSecondsTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondsTitle.Location = New System.Drawing.Point(272, 128)
        Me.lblSecondsTitle.Name = "lblSecondsTitle"
        Me.lblSecondsTitle.Size = New System.Drawing.Size(88, 24)
        Me.lblSecondsTitle.TabIndex = 11
        Me.lblSecondsTitle.Text = "Seconds"
        Me.lblSecondsTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuTimer, Me.mnuAlarm, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 0
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuTimer
        '
        Me.mnuTimer.Index = 1
        Me.mnuTimer.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTimerStartStopTimer})
        Me.mnuTimer.Text = "&Timer"
        '
        'mnuTimerStartStopTimer
        '
        Me.mnuTimerStartStopTimer.Index = 0
        Me.mnuTimerStartStopTimer.Text = "Start/Stop &Timer (Enter Key)"
        '
        'mnuAlarm
        '
        Me.mnuAlarm.Index = 2
        Me.mnuAlarm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAlarmStopTestAlarm, Me.mnuAlarmAlarmSoundOn, Me.mnuAlarmAlarmSoundOff})
        Me.mnuAlarm.Text = "&Alarm"
        '
        'mnuAlarmStopTestAlarm
        '
        Me.mnuAlarmStopTestAlarm.Index = 0
        Me.mnuAlarmStopTestAlarm.Text = "Stop/Test &Alarm (Esc Key)"
        '
        'mnuAlarmAlarmSoundOn
        '
        Me.mnuAlarmAlarmSoundOn.Checked = True
        Me.mnuAlarmAlarmSoundOn.Index = 1
        Me.mnuAlarmAlarmSoundOn.Text = "Alarm Sound On"
        '
        'mnuAlarmAlarmSoundOff
        '
        Me.mnuAlarmAlarmSoundOff.Index = 2
        Me.mnuAlarmAlarmSoundOff.Text = "Alarm Sound Off"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 3
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.HelpAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'HelpAbout
        '
        Me.HelpAbout.Index = 0
        Me.HelpAbout.Text = "&About"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.contextmnuHelpAbout, Me.MenuItem1, Me.contextmnuAlarmAlarmSoundOff, Me.contextmnuAlarmAlarmSoundOn, Me.contextmnuAlarmStopTestAlarm, Me.MenuItem5, Me.contextmnuStartStopTimer, Me.MenuItem7, Me.contextmnuFileExit})
        '
        'contextmnuHelpAbout
        '
        Me.contextmnuHelpAbout.Index = 0
        Me.contextmnuHelpAbout.Text = "&Help - About"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'contextmnuAlarmAlarmSoundOff
        '
        Me.contextmnuAlarmAlarmSoundOff.Index = 2
        Me.contextmnuAlarmAlarmSoundOff.Text = "Alarm - Alarm Sound O&ff"
        '
        'contextmnuAlarmAlarmSoundOn
        '
        Me.contextmnuAlarmAlarmSoundOn.Checked = True
        Me.contextmnuAlarmAlarmSoundOn.Index = 3
        Me.contextmnuAlarmAlarmSoundOn.Text = "Alarm - Alarm Sound O&n"
        '
        'contextmnuAlarmStopTestAlarm
        '
        Me.contextmnuAlarmStopTestAlarm.Index = 4
        Me.contextmnuAlarmStopTestAlarm.Text = "&Alarm - Stop/Test Alarm (Esc Key)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "-"
        '
        'contextmnuStartStopTimer
        '
        Me.contextmnuStartStopTimer.Index = 6
        Me.contextmnuStartStopTimer.Text = "&Timer - Start/Stop Timer (Enter Key)"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 7
        Me.MenuItem7.Text = "-"
        '
        'contextmnuFileExit
        '
        Me.contextmnuFileExit.Index = 8
        Me.contextmnuFileExit.Text = "File - E&xit"
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnTimer
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.CancelButton = Me.btnAlarm
        Me.ClientSize = New System.Drawing.Size(424, 286)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.lblSecondsTitle)
        Me.Controls.Add(Me.lblMinutesTitle)
        Me.Controls.Add(Me.lblHoursTitle)
        Me.Controls.Add(Me.txtMinutes)
        Me.Controls.Add(Me.txtHours)
        Me.Controls.Add(Me.btnAlarm)
        Me.Controls.Add(Me.lblTimeRemaining)
        Me.Controls.Add(Me.txtSeconds)
        Me.Controls.Add(Me.btnTimer)
        Me.Controls.Add(Me.btnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = string_MAIN_FORM_TEXT
        Me.ResumeLayout(False)

    End Sub

End Class
