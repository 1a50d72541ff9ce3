''' <summary>
''' A settings dialog for the timer's hotkeys, window behaviour, start value and entry colours,
''' which it reads from and writes back to the shared Startup fields. On load it copies each Startup
''' value into its control, and the enable checkboxes keep their hotkey boxes enabled only while
''' checked. Colour picks and other edits are held in the controls and reach Startup only when OK
''' passes validation. OK then applies opacity, may reset the timer, persists the preferences and
''' rebuilds any open results list. Cancel closes the dialog without touching Startup; both exits
''' re-enable TimerForm.GlobalHook_Start.
''' </summary>
Public Class Options_Form

#Region " KeyGrabbers "

    ''' <summary>
    ''' Copies every stored setting into its control so the dialog always opens showing the saved
    ''' state, not leftovers from an earlier session.
    ''' </summary>
    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MtHotkeyBox_Start.Text = Startup.StartHotkey
        MtHotkeyBox_Pause.Text = Startup.PauseHotkey
        MtHotkeyBox_Stop.Text = Startup.StopHotkey
        MtHotkeyBox_Clear.Text = Startup.ClearHotkey
        MtHotkeyBox_Lap.Text = Startup.LapHotkey
        CheckBox_StartEnabled.CheckState = Startup.StartHotkeyEnabled
        CheckBox_PauseEnabled.CheckState = Startup.PauseHotkeyEnabled
        CheckBox_StopEnabled.CheckState = Startup.StopHotkeyEnabled
        CheckBox_ClearEnabled.CheckState = Startup.ClearHotkeyEnabled
        CheckBox_LapEnabled.CheckState = Startup.LapHotkeyEnabled

        MtHotkeyBox_Controls.Text = Startup.ShowControlsHotkey
        MtHotkeyBox_Results.Text = Startup.ShowResultsHotkey
        CheckBox_ControlsEnabled.CheckState = Startup.ShowControlsHotkeyEnabled
        CheckBox_ResultsEnabled.CheckState = Startup.ShowResultsHotkeyEnabled
        MtHotkeyBox_ALL.Text = Startup.ShowHideAppHotkey
        CheckBox_ALLEnabled.CheckState = Startup.ShowHideAppHotkeyEnabled
        ' The enabled state is synced by hand here because CheckedChanged fires only when the
        ' Checked value actually changes; if a stored state equals the designer default, no
        ' handler runs. An Indeterminate state counts as not checked, so the box is disabled.
        If CheckBox_ALLEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_ALL.Enabled = True
        Else
            MtHotkeyBox_ALL.Enabled = False
        End If
        If CheckBox_ControlsEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Controls.Enabled = True
        Else
            MtHotkeyBox_Controls.Enabled = False
        End If
        If CheckBox_ResultsEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Results.Enabled = True
        Else
            MtHotkeyBox_Results.Enabled = False
        End If
        If CheckBox_StartEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Start.Enabled = True
        Else
            MtHotkeyBox_Start.Enabled = False
        End If
        If CheckBox_PauseEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Pause.Enabled = True
        Else
            MtHotkeyBox_Pause.Enabled = False
        End If
        If CheckBox_StopEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Stop.Enabled = True
        Else
            MtHotkeyBox_Stop.Enabled = False
        End If
        If CheckBox_ClearEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Clear.Enabled = True
        Else
            MtHotkeyBox_Clear.Enabled = False
        End If
        If CheckBox_LapEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Lap.Enabled = True
        Else
            MtHotkeyBox_Lap.Enabled = False
        End If
        CheckBox_Hide.CheckState = Startup.HideGUIAtStartup
        CheckBox_Fade.CheckState = Startup.FadeGUI
        ' TrackBar.Value throws if the stored opacity lies outside the bar's Minimum..Maximum. The
        ' label shows the percent, e.g. 85 becomes "85%".
        TrackBar_Opacity.Value = Startup.GUIOpacity
        Label_Opacity.Text = TrackBar_Opacity.Value & "%"
        CheckBox_StopWatchUseStartTime.CheckState = Startup.StopWatchUseStartTime
        ' Each component is formatted as two digits and parsed back, so 5 gives "05" and then 5.
        ' TimeSpan.Hours excludes whole days, so a stored value of 25 hours shows as 1.
        ' NumericUpDown throws if a value is outside its range.
        NumericUpDown_Hours.Value = CShort(Startup.StartValue.Hours.ToString("00"))
        NumericUpDown_Minutes.Value = CShort(Startup.StartValue.Minutes.ToString("00"))
        NumericUpDown_Seconds.Value = CShort(Startup.StartValue.Seconds.ToString("00"))
        ' These labels hold the chosen colours until OK copies them back into Startup.
        Label_StartTimeEntry.BackColor = Startup.StartTimeColor
        Label_StopTimeEntry.BackColor = Startup.StopTimeColor
        Label_LapTimeEntry.BackColor = Startup.LapTimeColor
    End Sub

    ''' <summary>
    ''' Clears any red marking left by a failed OK and closes without writing anything, so edits and
    ''' colour picks made in the dialog are dropped.
    ''' </summary>
    Private Sub Button_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Cancel.Click
        MtHotkeyBox_Start.ForeColor = System.Drawing.Color.Black
        MtHotkeyBox_Stop.ForeColor = System.Drawing.Color.Black
        MtHotkeyBox_Pause.ForeColor = System.Drawing.Color.Black
        MtHotkeyBox_Clear.ForeColor = System.Drawing.Color.Black
        MtHotkeyBox_Lap.ForeColor = System.Drawing.Color.Black
        MtHotkeyBox_Controls.ForeColor = System.Drawing.Color.Black
        MtHotkeyBox_Results.ForeColor = System.Drawing.Color.Black
        MtHotkeyBox_ALL.ForeColor = System.Drawing.Color.Black
        Startup.TimerForm.GlobalHook_Start.Enabled = True
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        ' All eight boxes are tested, without stopping at the first failure, so every box still
        ' showing the "(press any hotkey)" placeholder turns red at once. Boxes whose hotkey is
        ' disabled are checked as well.
        Dim HotkeysEmpty As Boolean = False
        If MtHotkeyBox_ALL.Text = "(press any hotkey)" Then
            MtHotkeyBox_ALL.ForeColor = System.Drawing.Color.Red
            HotkeysEmpty = True
        Else
            MtHotkeyBox_ALL.ForeColor = System.Drawing.Color.Black
        End If

        If MtHotkeyBox_Controls.Text = "(press any hotkey)" Then
            MtHotkeyBox_Controls.ForeColor = System.Drawing.Color.Red
            HotkeysEmpty = True
        Else
            MtHotkeyBox_Controls.ForeColor = System.Drawing.Color.Black
        End If

        If MtHotkeyBox_Results.Text = "(press any hotkey)" Then
            MtHotkeyBox_Results.ForeColor = System.Drawing.Color.Red
            HotkeysEmpty = True
        Else
            MtHotkeyBox_Results.ForeColor = System.Drawing.Color.Black
        End If

        If MtHotkeyBox_Start.Text = "(press any hotkey)" Then
            MtHotkeyBox_Start.ForeColor = System.Drawing.Color.Red
            HotkeysEmpty = True
        Else
            MtHotkeyBox_Start.ForeColor = System.Drawing.Color.Black
        End If

        If MtHotkeyBox_Pause.Text = "(press any hotkey)" Then
            MtHotkeyBox_Pause.ForeColor = System.Drawing.Color.Red
            HotkeysEmpty = True
        Else
            MtHotkeyBox_Pause.ForeColor = System.Drawing.Color.Black
        End If

        If MtHotkeyBox_Stop.Text = "(press any hotkey)" Then
            MtHotkeyBox_Stop.ForeColor = System.Drawing.Color.Red
            HotkeysEmpty = True
        Else
            MtHotkeyBox_Stop.ForeColor = System.Drawing.Color.Black
        End If

        If MtHotkeyBox_Clear.Text = "(press any hotkey)" Then
            MtHotkeyBox_Clear.ForeColor = System.Drawing.Color.Red
            HotkeysEmpty = True
        Else
            MtHotkeyBox_Clear.ForeColor = System.Drawing.Color.Black
        End If

        If MtHotkeyBox_Lap.Text = "(press any hotkey)" Then
            MtHotkeyBox_Lap.ForeColor = System.Drawing.Color.Red
            HotkeysEmpty = True
        Else
            MtHotkeyBox_Lap.ForeColor = System.Drawing.Color.Black
        End If

        ' On failure the form stays open and no setting is saved; the user fixes the red fields
        ' and presses OK again.
        If HotkeysEmpty Then 'empty?
            MsgBox("One or more of the hotkeys you entered are invalid. Please enter a valid hotkeys in all fields.", MsgBoxStyle.Critical, "Invalid Hotkeys") 'yes = warning
        Else 'no!
            Startup.TimerForm.GlobalHook_Start.Enabled = True
            Me.Close() 'close form
            ' Checkbox states are stored as CheckState values, the same form Options_Load reads
            ' them back in.
            Startup.HideGUIAtStartup = CheckBox_Hide.CheckState
            Startup.FadeGUI = CheckBox_Fade.CheckState
            Startup.GUIOpacity = CShort(TrackBar_Opacity.Value)
            ' Opacity takes effect on the timer window immediately; 85 percent becomes 0.85.
            Startup.TimerForm.Opacity = Startup.GUIOpacity / 100
            Startup.StartHotkey = MtHotkeyBox_Start.Text
            Startup.PauseHotkey = MtHotkeyBox_Pause.Text
            Startup.StopHotkey = MtHotkeyBox_Stop.Text
            Startup.ClearHotkey = MtHotkeyBox_Clear.Text
            Startup.LapHotkey = MtHotkeyBox_Lap.Text
            Startup.StartHotkeyEnabled = CheckBox_StartEnabled.CheckState
            Startup.PauseHotkeyEnabled = CheckBox_PauseEnabled.CheckState
            Startup.StopHotkeyEnabled = CheckBox_StopEnabled.CheckState
            Startup.ClearHotkeyEnabled = CheckBox_ClearEnabled.CheckState
            Startup.LapHotkeyEnabled = CheckBox_LapEnabled.CheckState

            Startup.ShowControlsHotkey = MtHotkeyBox_Controls.Text
            Startup.ShowResultsHotkey = MtHotkeyBox_Results.Text
            Startup.ShowControlsHotkeyEnabled = CheckBox_ControlsEnabled.CheckState
            Startup.ShowResultsHotkeyEnabled = CheckBox_ResultsEnabled.CheckState
            Startup.ShowHideAppHotkey = MtHotkeyBox_ALL.Text
            Startup.ShowHideAppHotkeyEnabled = CheckBox_ALLEnabled.CheckState
            Startup.StopWatchUseStartTime = CheckBox_StopWatchUseStartTime.CheckState
            ' The start value is the sum of the three spinners, e.g. 1 h, 30 min, 15 s gives
            ' 01:30:15.
            Dim StartTime As TimeSpan = TimeSpan.FromHours(NumericUpDown_Hours.Value)
            Startup.StartValue = StartTime.Add(TimeSpan.FromMinutes(NumericUpDown_Minutes.Value).Add(TimeSpan.FromSeconds(NumericUpDown_Seconds.Value)))
            'reset counters to start time
            If Startup.TimerState = "Stop" And Startup.ResultsCollection.Count = 0 Then
                ' And binds tighter than Or, so this reads (use-start-time checked And
                ' StopwatchMode) Or Not StopwatchMode. With StopwatchMode False the timer always
                ' resets to StartValue; in stopwatch mode it does so only when the box is checked,
                ' and otherwise resets to zero.
                If Startup.StopWatchUseStartTime = CheckState.Checked And Startup.StopwatchMode = True Or Not Startup.StopwatchMode Then
                    Startup.TimerForm.Reset_Timer(Startup.StartValue)
                Else
                    Startup.TimerForm.Reset_Timer(TimeSpan.Zero)
                End If
            End If
            ' Colours move from the preview labels into Startup only here, on a successful OK.
            Startup.StartTimeColor = Label_StartTimeEntry.BackColor
            Startup.StopTimeColor = Label_StopTimeEntry.BackColor
            Startup.LapTimeColor = Label_LapTimeEntry.BackColor
            ' Persisting comes after every Startup field above is set, so the write includes all
            ' changes made in this dialog.
            Startup.WritePrefs()
            Startup.ReadPrefs()

            ' This runs only when a results window exists. Its list is emptied first so that
            ' BuildResultsList starts from no items.
            If Not Startup.ResultsForm Is Nothing Then
                Startup.ResultsForm.ListView_Results.Items.Clear()
                Startup.TimerForm.BuildResultsList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Updates the label live while dragging. The opacity itself changes only when OK is pressed.
    ''' </summary>
    Private Sub TrackBar_Opacity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar_Opacity.Scroll
        Label_Opacity.Text = TrackBar_Opacity.Value & "%"
    End Sub

    ''' <summary>
    ''' Each checkbox handler follows the same rule as Options_Load: its hotkey box is enabled only
    ''' while the box is Checked, so a disabled hotkey cannot be edited.
    ''' </summary>
    Private Sub CheckBox_ControlsEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ControlsEnabled.CheckedChanged
        If CheckBox_ControlsEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Controls.Enabled = True
        Else
            MtHotkeyBox_Controls.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_ResultsEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ResultsEnabled.CheckedChanged
        If CheckBox_ResultsEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Results.Enabled = True
        Else
            MtHotkeyBox_Results.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_StartEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_StartEnabled.CheckedChanged
        If CheckBox_StartEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Start.Enabled = True
        Else
            MtHotkeyBox_Start.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_PauseEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_PauseEnabled.CheckedChanged
        If CheckBox_PauseEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Pause.Enabled = True
        Else
            MtHotkeyBox_Pause.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_StopEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_StopEnabled.CheckedChanged
        If CheckBox_StopEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Stop.Enabled = True
        Else
            MtHotkeyBox_Stop.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_ClearEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ClearEnabled.CheckedChanged
        If CheckBox_ClearEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Clear.Enabled = True
        Else
            MtHotkeyBox_Clear.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_LapEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_LapEnabled.CheckedChanged
        If CheckBox_LapEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_Lap.Enabled = True
        Else
            MtHotkeyBox_Lap.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This handler governs the show/hide-application hotkey box. That box is still validated on OK
    ''' even while it is disabled.
    ''' </summary>
    Private Sub CheckBox_ALLEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ALLEnabled.CheckedChanged
        If CheckBox_ALLEnabled.CheckState = CheckState.Checked Then
            MtHotkeyBox_ALL.Enabled = True
        Else
            MtHotkeyBox_ALL.Enabled = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The dialog is seeded from the saved Startup colour, not the label's pending colour, so a
    ''' second pick in the same session starts from the saved value. Cancelling the colour dialog
    ''' leaves the label unchanged.
    ''' </summary>
    Private Sub Button_StartTimeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_StartTimeColor.Click
        ColorDialog_SelectColor.Color = Startup.StartTimeColor
        If ColorDialog_SelectColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            Label_StartTimeEntry.BackColor = ColorDialog_SelectColor.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the stop-time colour; the choice stays on the label until OK stores it.
    ''' </summary>
    Private Sub Button_StopTimeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_StopTimeColor.Click
        ColorDialog_SelectColor.Color = Startup.StopTimeColor
        If ColorDialog_SelectColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            Label_StopTimeEntry.BackColor = ColorDialog_SelectColor.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the lap-time colour, seeded from Startup.LapTimeColor.
    ''' </summary>
    Private Sub Button_LapTimeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_LapTimeColor.Click
        ColorDialog_SelectColor.Color = Startup.LapTimeColor
        If ColorDialog_SelectColor.ShowDialog = Windows.Forms.DialogResult.OK Then
            Label_LapTimeEntry.BackColor = ColorDialog_SelectColor.Color
        End If
    End Sub
End Class
