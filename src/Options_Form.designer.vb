<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options_Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MtHotkeyBox_Start As MiniTools.UI.Input.MtHotkeyBox
    Friend WithEvents MtHotkeyBox_Stop As MiniTools.UI.Input.MtHotkeyBox
    Friend WithEvents MtHotkeyBox_Pause As MiniTools.UI.Input.MtHotkeyBox
    Friend WithEvents MtHotkeyBox_Clear As MiniTools.UI.Input.MtHotkeyBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents MtKeyboardFormHook1 As MiniTools.UI.Input.MtKeyboardFormHook
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Fade As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Hide As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar_Opacity As System.Windows.Forms.TrackBar
    Friend WithEvents Label_Opacity As System.Windows.Forms.Label
    Friend WithEvents CheckBox_StartEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_PauseEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_StopEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_ClearEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown_Seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox_StopWatchUseStartTime As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_LapEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents MtHotkeyBox_Lap As MiniTools.UI.Input.MtHotkeyBox
    Friend WithEvents ColorDialog_SelectColor As System.Windows.Forms.ColorDialog
    Friend WithEvents Label_StartTimeEntry As System.Windows.Forms.Label
    Friend WithEvents Label_StopTimeEntry As System.Windows.Forms.Label
    Friend WithEvents Label_LapTimeEntry As System.Windows.Forms.Label
    Friend WithEvents Button_StartTimeColor As System.Windows.Forms.Button
    Friend WithEvents Button_StopTimeColor As System.Windows.Forms.Button
    Friend WithEvents Button_LapTimeColor As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MtHotkeyBox_Controls As MiniTools.UI.Input.MtHotkeyBox
    Friend WithEvents MtHotkeyBox_Results As MiniTools.UI.Input.MtHotkeyBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_ControlsEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_ResultsEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents MtHotkeyBox_ALL As MiniTools.UI.Input.MtHotkeyBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_ALLEnabled As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Options_Form))
        Me.MtHotkeyBox_Start = New MiniTools.UI.Input.MtHotkeyBox
        Me.MtHotkeyBox_Stop = New MiniTools.UI.Input.MtHotkeyBox
        Me.MtHotkeyBox_Pause = New MiniTools.UI.Input.MtHotkeyBox
        Me.MtHotkeyBox_Clear = New MiniTools.UI.Input.MtHotkeyBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Cancel = New System.Windows.Forms.Button
        Me.MtKeyboardFormHook1 = New MiniTools.UI.Input.MtKeyboardFormHook
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox_Hide = New System.Windows.Forms.CheckBox
        Me.CheckBox_Fade = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TrackBar_Opacity = New System.Windows.Forms.TrackBar
        Me.Label_Opacity = New System.Windows.Forms.Label
        Me.CheckBox_StartEnabled = New System.Windows.Forms.CheckBox
        Me.CheckBox_PauseEnabled = New System.Windows.Forms.CheckBox
        Me.CheckBox_StopEnabled = New System.Windows.Forms.CheckBox
        Me.CheckBox_ClearEnabled = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBox_StopWatchUseStartTime = New System.Windows.Forms.CheckBox
        Me.NumericUpDown_Seconds = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_Minutes = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_Hours = New System.Windows.Forms.NumericUpDown
        Me.CheckBox_LapEnabled = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.MtHotkeyBox_Lap = New MiniTools.UI.Input.MtHotkeyBox
        Me.ColorDialog_SelectColor = New System.Windows.Forms.ColorDialog
        Me.Label_StartTimeEntry = New System.Windows.Forms.Label
        Me.Label_StopTimeEntry = New System.Windows.Forms.Label
        Me.Label_LapTimeEntry = New System.Windows.Forms.Label
        Me.Button_StartTimeColor = New System.Windows.Forms.Button
        Me.Button_StopTimeColor = New System.Windows.Forms.Button
        Me.Button_LapTimeColor = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.MtHotkeyBox_ALL = New MiniTools.UI.Input.MtHotkeyBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.CheckBox_ALLEnabled = New System.Windows.Forms.CheckBox
        Me.CheckBox_ResultsEnabled = New System.Windows.Forms.CheckBox
        Me.MtHotkeyBox_Results = New MiniTools.UI.Input.MtHotkeyBox
        Me.MtHotkeyBox_Controls = New MiniTools.UI.Input.MtHotkeyBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBox_ControlsEnabled = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        CType(Me.MtKeyboardFormHook1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar_Opacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown_Seconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'MtHotkeyBox_Start
        '
        Me.MtHotkeyBox_Start.Hotkey = System.Windows.Forms.Keys.None
        Me.MtHotkeyBox_Start.Location = New System.Drawing.Point(64, 80)
        Me.MtHotkeyBox_Start.MaxLength = 256
        Me.MtHotkeyBox_Start.Name = "MtHotkeyBox_Start"
        Me.MtHotkeyBox_Start.Size = New System.Drawing.Size(96, 20)
        Me.MtHotkeyBox_Start.TabIndex = 0
        Me.MtHotkeyBox_Start.TabStop = False
        Me.MtHotkeyBox_Start.Text = "(press any hotkey)"
        Me.MtHotkeyBox_Start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtHotkeyBox_Start.TextType = MiniTools.UI.Input.MtInputTextTypes.Text
        Me.MtHotkeyBox_Start.WordWrap = False
        '
        'MtHotkeyBox_Stop
        '
        Me.MtHotkeyBox_Stop.Hotkey = System.Windows.Forms.Keys.None
        Me.MtHotkeyBox_Stop.Location = New System.Drawing.Point(64, 144)
        Me.MtHotkeyBox_Stop.MaxLength = 256
        Me.MtHotkeyBox_Stop.Name = "MtHotkeyBox_Stop"
        Me.MtHotkeyBox_Stop.Size = New System.Drawing.Size(96, 20)
        Me.MtHotkeyBox_Stop.TabIndex = 4
        Me.MtHotkeyBox_Stop.TabStop = False
        Me.MtHotkeyBox_Stop.Text = "(press any hotkey)"
        Me.MtHotkeyBox_Stop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtHotkeyBox_Stop.TextType = MiniTools.UI.Input.MtInputTextTypes.Text
        Me.MtHotkeyBox_Stop.WordWrap = False
        '
        'MtHotkeyBox_Pause
        '
        Me.MtHotkeyBox_Pause.Hotkey = System.Windows.Forms.Keys.None
        Me.MtHotkeyBox_Pause.Location = New System.Drawing.Point(64, 112)
        Me.MtHotkeyBox_Pause.MaxLength = 256
        Me.MtHotkeyBox_Pause.Name = "MtHotkeyBox_Pause"
        Me.MtHotkeyBox_Pause.Size = New System.Drawing.Size(96, 20)
        Me.MtHotkeyBox_Pause.TabIndex = 2
        Me.MtHotkeyBox_Pause.TabStop = False
        Me.MtHotkeyBox_Pause.Text = "(press any hotkey)"
        Me.MtHotkeyBox_Pause.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtHotkeyBox_Pause.TextType = MiniTools.UI.Input.MtInputTextTypes.Text
        Me.MtHotkeyBox_Pause.WordWrap = False
        '
        'MtHotkeyBox_Clear
        '
        Me.MtHotkeyBox_Clear.Hotkey = System.Windows.Forms.Keys.None
        Me.MtHotkeyBox_Clear.Location = New System.Drawing.Point(64, 176)
        Me.MtHotkeyBox_Clear.MaxLength = 256
        Me.MtHotkeyBox_Clear.Name = "MtHotkeyBox_Clear"
        Me.MtHotkeyBox_Clear.Size = New System.Drawing.Size(96, 20)
        Me.MtHotkeyBox_Clear.TabIndex = 6
        Me.MtHotkeyBox_Clear.TabStop = False
        Me.MtHotkeyBox_Clear.Text = "(press any hotkey)"
        Me.MtHotkeyBox_Clear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtHotkeyBox_Clear.TextType = MiniTools.UI.Input.MtInputTextTypes.Text
        Me.MtHotkeyBox_Clear.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Start:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Stop:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Pause:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Clear:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(224, 56)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Due to hotkeys used by other applications, it may be necessary to set different h" & _
            "otkeys for this applicaiton. Click in the appropriate field, and type the new k" & _
            "ey combination."
        '
        'Button_OK
        '
        Me.Button_OK.Location = New System.Drawing.Point(400, 352)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(88, 23)
        Me.Button_OK.TabIndex = 6
        Me.Button_OK.Text = "OK"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Cancel.Location = New System.Drawing.Point(496, 352)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(88, 23)
        Me.Button_Cancel.TabIndex = 7
        Me.Button_Cancel.Text = "Cancel"
        '
        'MtKeyboardFormHook1
        '
        Me.MtKeyboardFormHook1.Control = Me
        Me.MtKeyboardFormHook1.Form = Me
        Me.MtKeyboardFormHook1.HostingControl = Me
        Me.MtKeyboardFormHook1.Name = "MtKeyboardFormHook1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox_Hide)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Fade)
        Me.GroupBox1.Location = New System.Drawing.Point(264, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 72)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Misc. Options"
        '
        'CheckBox_Hide
        '
        Me.CheckBox_Hide.Location = New System.Drawing.Point(16, 16)
        Me.CheckBox_Hide.Name = "CheckBox_Hide"
        Me.CheckBox_Hide.Size = New System.Drawing.Size(128, 24)
        Me.CheckBox_Hide.TabIndex = 0
        Me.CheckBox_Hide.Text = "Hide GUI At Startup"
        '
        'CheckBox_Fade
        '
        Me.CheckBox_Fade.Location = New System.Drawing.Point(16, 40)
        Me.CheckBox_Fade.Name = "CheckBox_Fade"
        Me.CheckBox_Fade.Size = New System.Drawing.Size(112, 24)
        Me.CheckBox_Fade.TabIndex = 1
        Me.CheckBox_Fade.Text = "Fade GUI In/Out"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TrackBar_Opacity)
        Me.GroupBox2.Controls.Add(Me.Label_Opacity)
        Me.GroupBox2.Location = New System.Drawing.Point(264, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 96)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Opacity"
        '
        'TrackBar_Opacity
        '
        Me.TrackBar_Opacity.Location = New System.Drawing.Point(8, 24)
        Me.TrackBar_Opacity.Maximum = 100
        Me.TrackBar_Opacity.Name = "TrackBar_Opacity"
        Me.TrackBar_Opacity.Size = New System.Drawing.Size(136, 42)
        Me.TrackBar_Opacity.SmallChange = 10
        Me.TrackBar_Opacity.TabIndex = 0
        Me.TrackBar_Opacity.TickFrequency = 10
        '
        'Label_Opacity
        '
        Me.Label_Opacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Opacity.Location = New System.Drawing.Point(16, 64)
        Me.Label_Opacity.Name = "Label_Opacity"
        Me.Label_Opacity.Size = New System.Drawing.Size(120, 18)
        Me.Label_Opacity.TabIndex = 1
        Me.Label_Opacity.Text = "100%"
        Me.Label_Opacity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox_StartEnabled
        '
        Me.CheckBox_StartEnabled.Location = New System.Drawing.Point(168, 80)
        Me.CheckBox_StartEnabled.Name = "CheckBox_StartEnabled"
        Me.CheckBox_StartEnabled.Size = New System.Drawing.Size(65, 24)
        Me.CheckBox_StartEnabled.TabIndex = 0
        Me.CheckBox_StartEnabled.Text = "Enabled"
        '
        'CheckBox_PauseEnabled
        '
        Me.CheckBox_PauseEnabled.Location = New System.Drawing.Point(168, 112)
        Me.CheckBox_PauseEnabled.Name = "CheckBox_PauseEnabled"
        Me.CheckBox_PauseEnabled.Size = New System.Drawing.Size(65, 24)
        Me.CheckBox_PauseEnabled.TabIndex = 1
        Me.CheckBox_PauseEnabled.Text = "Enabled"
        '
        'CheckBox_StopEnabled
        '
        Me.CheckBox_StopEnabled.Location = New System.Drawing.Point(168, 144)
        Me.CheckBox_StopEnabled.Name = "CheckBox_StopEnabled"
        Me.CheckBox_StopEnabled.Size = New System.Drawing.Size(65, 24)
        Me.CheckBox_StopEnabled.TabIndex = 2
        Me.CheckBox_StopEnabled.Text = "Enabled"
        '
        'CheckBox_ClearEnabled
        '
        Me.CheckBox_ClearEnabled.Location = New System.Drawing.Point(168, 176)
        Me.CheckBox_ClearEnabled.Name = "CheckBox_ClearEnabled"
        Me.CheckBox_ClearEnabled.Size = New System.Drawing.Size(65, 24)
        Me.CheckBox_ClearEnabled.TabIndex = 3
        Me.CheckBox_ClearEnabled.Text = "Enabled"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox_StopWatchUseStartTime)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown_Seconds)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown_Minutes)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown_Hours)
        Me.GroupBox3.Location = New System.Drawing.Point(264, 192)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(320, 56)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Start Time"
        '
        'CheckBox_StopWatchUseStartTime
        '
        Me.CheckBox_StopWatchUseStartTime.Location = New System.Drawing.Point(160, 24)
        Me.CheckBox_StopWatchUseStartTime.Name = "CheckBox_StopWatchUseStartTime"
        Me.CheckBox_StopWatchUseStartTime.Size = New System.Drawing.Size(155, 20)
        Me.CheckBox_StopWatchUseStartTime.TabIndex = 3
        Me.CheckBox_StopWatchUseStartTime.Text = "Use For StopWatch Mode"
        '
        'NumericUpDown_Seconds
        '
        Me.NumericUpDown_Seconds.Location = New System.Drawing.Point(112, 24)
        Me.NumericUpDown_Seconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_Seconds.Name = "NumericUpDown_Seconds"
        Me.NumericUpDown_Seconds.ReadOnly = True
        Me.NumericUpDown_Seconds.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown_Seconds.TabIndex = 2
        Me.NumericUpDown_Seconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_Minutes
        '
        Me.NumericUpDown_Minutes.Location = New System.Drawing.Point(64, 24)
        Me.NumericUpDown_Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_Minutes.Name = "NumericUpDown_Minutes"
        Me.NumericUpDown_Minutes.ReadOnly = True
        Me.NumericUpDown_Minutes.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown_Minutes.TabIndex = 1
        Me.NumericUpDown_Minutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_Hours
        '
        Me.NumericUpDown_Hours.Location = New System.Drawing.Point(16, 24)
        Me.NumericUpDown_Hours.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.NumericUpDown_Hours.Name = "NumericUpDown_Hours"
        Me.NumericUpDown_Hours.ReadOnly = True
        Me.NumericUpDown_Hours.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown_Hours.TabIndex = 0
        Me.NumericUpDown_Hours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox_LapEnabled
        '
        Me.CheckBox_LapEnabled.Location = New System.Drawing.Point(168, 208)
        Me.CheckBox_LapEnabled.Name = "CheckBox_LapEnabled"
        Me.CheckBox_LapEnabled.Size = New System.Drawing.Size(65, 24)
        Me.CheckBox_LapEnabled.TabIndex = 4
        Me.CheckBox_LapEnabled.Text = "Enabled"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Lap:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MtHotkeyBox_Lap
        '
        Me.MtHotkeyBox_Lap.Hotkey = System.Windows.Forms.Keys.None
        Me.MtHotkeyBox_Lap.Location = New System.Drawing.Point(64, 208)
        Me.MtHotkeyBox_Lap.MaxLength = 256
        Me.MtHotkeyBox_Lap.Name = "MtHotkeyBox_Lap"
        Me.MtHotkeyBox_Lap.Size = New System.Drawing.Size(96, 20)
        Me.MtHotkeyBox_Lap.TabIndex = 8
        Me.MtHotkeyBox_Lap.TabStop = False
        Me.MtHotkeyBox_Lap.Text = "(press any hotkey)"
        Me.MtHotkeyBox_Lap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtHotkeyBox_Lap.TextType = MiniTools.UI.Input.MtInputTextTypes.Text
        Me.MtHotkeyBox_Lap.WordWrap = False
        '
        'Label_StartTimeEntry
        '
        Me.Label_StartTimeEntry.Location = New System.Drawing.Point(16, 24)
        Me.Label_StartTimeEntry.Name = "Label_StartTimeEntry"
        Me.Label_StartTimeEntry.Size = New System.Drawing.Size(124, 16)
        Me.Label_StartTimeEntry.TabIndex = 19
        Me.Label_StartTimeEntry.Text = "Start Time Color"
        Me.Label_StartTimeEntry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_StopTimeEntry
        '
        Me.Label_StopTimeEntry.Location = New System.Drawing.Point(16, 68)
        Me.Label_StopTimeEntry.Name = "Label_StopTimeEntry"
        Me.Label_StopTimeEntry.Size = New System.Drawing.Size(124, 16)
        Me.Label_StopTimeEntry.TabIndex = 20
        Me.Label_StopTimeEntry.Text = "Stop Time Color"
        Me.Label_StopTimeEntry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_LapTimeEntry
        '
        Me.Label_LapTimeEntry.Location = New System.Drawing.Point(16, 112)
        Me.Label_LapTimeEntry.Name = "Label_LapTimeEntry"
        Me.Label_LapTimeEntry.Size = New System.Drawing.Size(124, 16)
        Me.Label_LapTimeEntry.TabIndex = 21
        Me.Label_LapTimeEntry.Text = "Lap Time Color"
        Me.Label_LapTimeEntry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_StartTimeColor
        '
        Me.Button_StartTimeColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_StartTimeColor.Location = New System.Drawing.Point(16, 44)
        Me.Button_StartTimeColor.Name = "Button_StartTimeColor"
        Me.Button_StartTimeColor.Size = New System.Drawing.Size(124, 20)
        Me.Button_StartTimeColor.TabIndex = 0
        Me.Button_StartTimeColor.Text = "Set Start Color"
        '
        'Button_StopTimeColor
        '
        Me.Button_StopTimeColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_StopTimeColor.Location = New System.Drawing.Point(16, 88)
        Me.Button_StopTimeColor.Name = "Button_StopTimeColor"
        Me.Button_StopTimeColor.Size = New System.Drawing.Size(124, 20)
        Me.Button_StopTimeColor.TabIndex = 1
        Me.Button_StopTimeColor.Text = "Set Stop Color"
        '
        'Button_LapTimeColor
        '
        Me.Button_LapTimeColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_LapTimeColor.Location = New System.Drawing.Point(16, 132)
        Me.Button_LapTimeColor.Name = "Button_LapTimeColor"
        Me.Button_LapTimeColor.Size = New System.Drawing.Size(124, 20)
        Me.Button_LapTimeColor.TabIndex = 2
        Me.Button_LapTimeColor.Text = "Set Lap Color"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button_StopTimeColor)
        Me.GroupBox4.Controls.Add(Me.Label_StopTimeEntry)
        Me.GroupBox4.Controls.Add(Me.Button_StartTimeColor)
        Me.GroupBox4.Controls.Add(Me.Label_LapTimeEntry)
        Me.GroupBox4.Controls.Add(Me.Label_StartTimeEntry)
        Me.GroupBox4.Controls.Add(Me.Button_LapTimeColor)
        Me.GroupBox4.Location = New System.Drawing.Point(432, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(152, 176)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Result Colors"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.MtHotkeyBox_ALL)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.CheckBox_ALLEnabled)
        Me.GroupBox5.Controls.Add(Me.CheckBox_ResultsEnabled)
        Me.GroupBox5.Controls.Add(Me.MtHotkeyBox_Results)
        Me.GroupBox5.Controls.Add(Me.MtHotkeyBox_Controls)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.CheckBox_ControlsEnabled)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(240, 120)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Show / Hide"
        '
        'MtHotkeyBox_ALL
        '
        Me.MtHotkeyBox_ALL.Hotkey = System.Windows.Forms.Keys.None
        Me.MtHotkeyBox_ALL.Location = New System.Drawing.Point(64, 88)
        Me.MtHotkeyBox_ALL.MaxLength = 256
        Me.MtHotkeyBox_ALL.Name = "MtHotkeyBox_ALL"
        Me.MtHotkeyBox_ALL.Size = New System.Drawing.Size(96, 20)
        Me.MtHotkeyBox_ALL.TabIndex = 14
        Me.MtHotkeyBox_ALL.TabStop = False
        Me.MtHotkeyBox_ALL.Text = "(press any hotkey)"
        Me.MtHotkeyBox_ALL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtHotkeyBox_ALL.TextType = MiniTools.UI.Input.MtInputTextTypes.Text
        Me.MtHotkeyBox_ALL.WordWrap = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 20)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "ALL:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox_ALLEnabled
        '
        Me.CheckBox_ALLEnabled.Location = New System.Drawing.Point(168, 88)
        Me.CheckBox_ALLEnabled.Name = "CheckBox_ALLEnabled"
        Me.CheckBox_ALLEnabled.Size = New System.Drawing.Size(65, 24)
        Me.CheckBox_ALLEnabled.TabIndex = 2
        Me.CheckBox_ALLEnabled.Text = "Enabled"
        '
        'CheckBox_ResultsEnabled
        '
        Me.CheckBox_ResultsEnabled.Location = New System.Drawing.Point(168, 56)
        Me.CheckBox_ResultsEnabled.Name = "CheckBox_ResultsEnabled"
        Me.CheckBox_ResultsEnabled.Size = New System.Drawing.Size(65, 24)
        Me.CheckBox_ResultsEnabled.TabIndex = 1
        Me.CheckBox_ResultsEnabled.Text = "Enabled"
        '
        'MtHotkeyBox_Results
        '
        Me.MtHotkeyBox_Results.Hotkey = System.Windows.Forms.Keys.None
        Me.MtHotkeyBox_Results.Location = New System.Drawing.Point(64, 56)
        Me.MtHotkeyBox_Results.MaxLength = 256
        Me.MtHotkeyBox_Results.Name = "MtHotkeyBox_Results"
        Me.MtHotkeyBox_Results.Size = New System.Drawing.Size(96, 20)
        Me.MtHotkeyBox_Results.TabIndex = 12
        Me.MtHotkeyBox_Results.TabStop = False
        Me.MtHotkeyBox_Results.Text = "(press any hotkey)"
        Me.MtHotkeyBox_Results.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtHotkeyBox_Results.TextType = MiniTools.UI.Input.MtInputTextTypes.Text
        Me.MtHotkeyBox_Results.WordWrap = False
        '
        'MtHotkeyBox_Controls
        '
        Me.MtHotkeyBox_Controls.Hotkey = System.Windows.Forms.Keys.None
        Me.MtHotkeyBox_Controls.Location = New System.Drawing.Point(64, 24)
        Me.MtHotkeyBox_Controls.MaxLength = 256
        Me.MtHotkeyBox_Controls.Name = "MtHotkeyBox_Controls"
        Me.MtHotkeyBox_Controls.Size = New System.Drawing.Size(96, 20)
        Me.MtHotkeyBox_Controls.TabIndex = 10
        Me.MtHotkeyBox_Controls.TabStop = False
        Me.MtHotkeyBox_Controls.Text = "(press any hotkey)"
        Me.MtHotkeyBox_Controls.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MtHotkeyBox_Controls.TextType = MiniTools.UI.Input.MtInputTextTypes.Text
        Me.MtHotkeyBox_Controls.WordWrap = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 20)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Controls:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 20)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Results:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox_ControlsEnabled
        '
        Me.CheckBox_ControlsEnabled.Location = New System.Drawing.Point(168, 24)
        Me.CheckBox_ControlsEnabled.Name = "CheckBox_ControlsEnabled"
        Me.CheckBox_ControlsEnabled.Size = New System.Drawing.Size(65, 24)
        Me.CheckBox_ControlsEnabled.TabIndex = 0
        Me.CheckBox_ControlsEnabled.Text = "Enabled"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.MtHotkeyBox_Start)
        Me.GroupBox6.Controls.Add(Me.CheckBox_StartEnabled)
        Me.GroupBox6.Controls.Add(Me.CheckBox_PauseEnabled)
        Me.GroupBox6.Controls.Add(Me.MtHotkeyBox_Stop)
        Me.GroupBox6.Controls.Add(Me.CheckBox_ClearEnabled)
        Me.GroupBox6.Controls.Add(Me.MtHotkeyBox_Pause)
        Me.GroupBox6.Controls.Add(Me.MtHotkeyBox_Clear)
        Me.GroupBox6.Controls.Add(Me.CheckBox_LapEnabled)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.MtHotkeyBox_Lap)
        Me.GroupBox6.Controls.Add(Me.CheckBox_StopEnabled)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(240, 240)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Hotkeys"
        '
        'Options_Form
        '
        Me.AcceptButton = Me.Button_OK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.Button_Cancel
        Me.ClientSize = New System.Drawing.Size(594, 383)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options_Form"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ultimate Stopwatch - Options"
        CType(Me.MtKeyboardFormHook1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.TrackBar_Opacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.NumericUpDown_Seconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
