Partial Class Timer_Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Sec2_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents DecimalPoint1_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Separator2_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Separator1_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Menu_Help As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Register As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_About As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Controls As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_StartTime As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Results As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Lap As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CountdownClock As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Stopwatch As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Options As System.Windows.Forms.MenuItem
    Friend WithEvents GlobalHook_Start As MiniTools.UI.Input.MtKeyboardGlobalHook
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Pause As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Stop As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Start As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Clear As System.Windows.Forms.MenuItem
    Friend WithEvents Dec2_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Sec1_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotifyIconMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents Menu_Exit As System.Windows.Forms.MenuItem
    Friend WithEvents Hour1_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Hour2_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Min2_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Min1_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Dec1_Pic As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Timer_Form))
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyIconMenu1 = New System.Windows.Forms.ContextMenu
        Me.Menu_Start = New System.Windows.Forms.MenuItem
        Me.Menu_Pause = New System.Windows.Forms.MenuItem
        Me.Menu_Stop = New System.Windows.Forms.MenuItem
        Me.Menu_Clear = New System.Windows.Forms.MenuItem
        Me.Menu_Lap = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Menu_Results = New System.Windows.Forms.MenuItem
        Me.Menu_Controls = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.Menu_Options = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.Menu_Stopwatch = New System.Windows.Forms.MenuItem
        Me.Menu_CountdownClock = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.Menu_StartTime = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Menu_Help = New System.Windows.Forms.MenuItem
        Me.Menu_About = New System.Windows.Forms.MenuItem
        Me.Menu_Register = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.Menu_Exit = New System.Windows.Forms.MenuItem
        Me.Hour1_Pic = New System.Windows.Forms.PictureBox
        Me.Hour2_Pic = New System.Windows.Forms.PictureBox
        Me.Min1_Pic = New System.Windows.Forms.PictureBox
        Me.Min2_Pic = New System.Windows.Forms.PictureBox
        Me.Sec1_Pic = New System.Windows.Forms.PictureBox
        Me.Sec2_Pic = New System.Windows.Forms.PictureBox
        Me.Separator1_Pic = New System.Windows.Forms.PictureBox
        Me.Separator2_Pic = New System.Windows.Forms.PictureBox
        Me.DecimalPoint1_Pic = New System.Windows.Forms.PictureBox
        Me.Dec1_Pic = New System.Windows.Forms.PictureBox
        Me.Dec2_Pic = New System.Windows.Forms.PictureBox
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.GlobalHook_Start = New MiniTools.UI.Input.MtKeyboardGlobalHook
        CType(Me.GlobalHook_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenu = Me.NotifyIconMenu1
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "StopWatch"
        Me.NotifyIcon.Visible = True
        '
        'NotifyIconMenu1
        '
        Me.NotifyIconMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_Start, Me.Menu_Pause, Me.Menu_Stop, Me.Menu_Clear, Me.Menu_Lap, Me.MenuItem1, Me.Menu_Results, Me.Menu_Controls, Me.MenuItem5, Me.Menu_Options, Me.MenuItem3, Me.Menu_Stopwatch, Me.Menu_CountdownClock, Me.MenuItem6, Me.Menu_StartTime, Me.MenuItem2, Me.Menu_Help, Me.Menu_About, Me.Menu_Register, Me.MenuItem4, Me.Menu_Exit})
        '
        'Menu_Start
        '
        Me.Menu_Start.Index = 0
        Me.Menu_Start.Text = "Start"
        '
        'Menu_Pause
        '
        Me.Menu_Pause.Index = 1
        Me.Menu_Pause.Text = "Pause"
        '
        'Menu_Stop
        '
        Me.Menu_Stop.Index = 2
        Me.Menu_Stop.Text = "Stop"
        '
        'Menu_Clear
        '
        Me.Menu_Clear.Index = 3
        Me.Menu_Clear.Text = "Clear"
        '
        'Menu_Lap
        '
        Me.Menu_Lap.Index = 4
        Me.Menu_Lap.Text = "Lap Time"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "-"
        '
        'Menu_Results
        '
        Me.Menu_Results.Index = 6
        Me.Menu_Results.Text = "Show Results"
        '
        'Menu_Controls
        '
        Me.Menu_Controls.Index = 7
        Me.Menu_Controls.Text = "Show Controls"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 8
        Me.MenuItem5.Text = "-"
        '
        'Menu_Options
        '
        Me.Menu_Options.Index = 9
        Me.Menu_Options.Text = "Options"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 10
        Me.MenuItem3.Text = "-"
        '
        'Menu_Stopwatch
        '
        Me.Menu_Stopwatch.Checked = True
        Me.Menu_Stopwatch.Index = 11
        Me.Menu_Stopwatch.RadioCheck = True
        Me.Menu_Stopwatch.Text = "Stopwatch"
        '
        'Menu_CountdownClock
        '
        Me.Menu_CountdownClock.Index = 12
        Me.Menu_CountdownClock.RadioCheck = True
        Me.Menu_CountdownClock.Text = "Countdown Clock"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 13
        Me.MenuItem6.Text = "-"
        '
        'Menu_StartTime
        '
        Me.Menu_StartTime.Index = 14
        Me.Menu_StartTime.Text = "Set Start Time"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 15
        Me.MenuItem2.Text = "-"
        '
        'Menu_Help
        '
        Me.Menu_Help.Index = 16
        Me.Menu_Help.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.Menu_Help.Text = "Help"
        '
        'Menu_About
        '
        Me.Menu_About.Index = 17
        Me.Menu_About.Text = "About"
        '
        'Menu_Register
        '
        Me.Menu_Register.Index = 18
        Me.Menu_Register.Text = "Register"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 19
        Me.MenuItem4.Text = "-"
        '
        'Menu_Exit
        '
        Me.Menu_Exit.Index = 20
        Me.Menu_Exit.Text = "E&xit"
        '
        'Hour1_Pic
        '
        Me.Hour1_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Hour1_Pic.Location = New System.Drawing.Point(8, 8)
        Me.Hour1_Pic.Name = "Hour1_Pic"
        Me.Hour1_Pic.Size = New System.Drawing.Size(36, 72)
        Me.Hour1_Pic.TabIndex = 0
        Me.Hour1_Pic.TabStop = False
        '
        'Hour2_Pic
        '
        Me.Hour2_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Hour2_Pic.Location = New System.Drawing.Point(49, 8)
        Me.Hour2_Pic.Name = "Hour2_Pic"
        Me.Hour2_Pic.Size = New System.Drawing.Size(36, 72)
        Me.Hour2_Pic.TabIndex = 1
        Me.Hour2_Pic.TabStop = False
        '
        'Min1_Pic
        '
        Me.Min1_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Min1_Pic.Location = New System.Drawing.Point(103, 8)
        Me.Min1_Pic.Name = "Min1_Pic"
        Me.Min1_Pic.Size = New System.Drawing.Size(36, 72)
        Me.Min1_Pic.TabIndex = 2
        Me.Min1_Pic.TabStop = False
        '
        'Min2_Pic
        '
        Me.Min2_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Min2_Pic.Location = New System.Drawing.Point(144, 8)
        Me.Min2_Pic.Name = "Min2_Pic"
        Me.Min2_Pic.Size = New System.Drawing.Size(36, 72)
        Me.Min2_Pic.TabIndex = 3
        Me.Min2_Pic.TabStop = False
        '
        'Sec1_Pic
        '
        Me.Sec1_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Sec1_Pic.Location = New System.Drawing.Point(198, 8)
        Me.Sec1_Pic.Name = "Sec1_Pic"
        Me.Sec1_Pic.Size = New System.Drawing.Size(36, 72)
        Me.Sec1_Pic.TabIndex = 4
        Me.Sec1_Pic.TabStop = False
        '
        'Sec2_Pic
        '
        Me.Sec2_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Sec2_Pic.Location = New System.Drawing.Point(239, 8)
        Me.Sec2_Pic.Name = "Sec2_Pic"
        Me.Sec2_Pic.Size = New System.Drawing.Size(36, 72)
        Me.Sec2_Pic.TabIndex = 5
        Me.Sec2_Pic.TabStop = False
        '
        'Separator1_Pic
        '
        Me.Separator1_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Separator1_Pic.Location = New System.Drawing.Point(90, 8)
        Me.Separator1_Pic.Name = "Separator1_Pic"
        Me.Separator1_Pic.Size = New System.Drawing.Size(8, 72)
        Me.Separator1_Pic.TabIndex = 6
        Me.Separator1_Pic.TabStop = False
        '
        'Separator2_Pic
        '
        Me.Separator2_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Separator2_Pic.Location = New System.Drawing.Point(185, 8)
        Me.Separator2_Pic.Name = "Separator2_Pic"
        Me.Separator2_Pic.Size = New System.Drawing.Size(8, 72)
        Me.Separator2_Pic.TabIndex = 7
        Me.Separator2_Pic.TabStop = False
        '
        'DecimalPoint1_Pic
        '
        Me.DecimalPoint1_Pic.BackColor = System.Drawing.Color.Transparent
        Me.DecimalPoint1_Pic.Location = New System.Drawing.Point(280, 8)
        Me.DecimalPoint1_Pic.Name = "DecimalPoint1_Pic"
        Me.DecimalPoint1_Pic.Size = New System.Drawing.Size(8, 72)
        Me.DecimalPoint1_Pic.TabIndex = 8
        Me.DecimalPoint1_Pic.TabStop = False
        '
        'Dec1_Pic
        '
        Me.Dec1_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Dec1_Pic.Location = New System.Drawing.Point(293, 8)
        Me.Dec1_Pic.Name = "Dec1_Pic"
        Me.Dec1_Pic.Size = New System.Drawing.Size(36, 72)
        Me.Dec1_Pic.TabIndex = 9
        Me.Dec1_Pic.TabStop = False
        '
        'Dec2_Pic
        '
        Me.Dec2_Pic.BackColor = System.Drawing.Color.Transparent
        Me.Dec2_Pic.Location = New System.Drawing.Point(334, 8)
        Me.Dec2_Pic.Name = "Dec2_Pic"
        Me.Dec2_Pic.Size = New System.Drawing.Size(36, 72)
        Me.Dec2_Pic.TabIndex = 10
        Me.Dec2_Pic.TabStop = False
        '
        'Timer
        '
        Me.Timer.Interval = 10
        '
        'GlobalHook_Start
        '
        Me.GlobalHook_Start.Control = Me
        Me.GlobalHook_Start.HostingControl = Me
        Me.GlobalHook_Start.Name = "GlobalHook_Start"
        '
        'Timer_Form
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(376, 88)
        Me.ContextMenu = Me.NotifyIconMenu1
        Me.Controls.Add(Me.Dec2_Pic)
        Me.Controls.Add(Me.Dec1_Pic)
        Me.Controls.Add(Me.DecimalPoint1_Pic)
        Me.Controls.Add(Me.Separator2_Pic)
        Me.Controls.Add(Me.Separator1_Pic)
        Me.Controls.Add(Me.Sec2_Pic)
        Me.Controls.Add(Me.Sec1_Pic)
        Me.Controls.Add(Me.Min2_Pic)
        Me.Controls.Add(Me.Min1_Pic)
        Me.Controls.Add(Me.Hour2_Pic)
        Me.Controls.Add(Me.Hour1_Pic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Timer_Form"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ultimate StopWatch"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Magenta
        CType(Me.GlobalHook_Start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
