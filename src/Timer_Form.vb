' Runs the main clock window of a stopwatch and countdown timer, drawing the time as eight digit
' pictures loaded from embedded icons. A form timer calls ProcessCounter, which works out the
' current value from wall-clock time and banked time, and then UpdateTimer, which redraws only the
' digits that changed. Start_Timer, Pause_Timer, Stop_Timer and Clear_Timer move a string state
' held in Startup between Start, Pause and Stop, passing through Reset_Timer or SetMenuState so
' the menus and control buttons stay in step. CalculateLapTime appends Start, Stop and Lap events
' to Startup.ResultsCollection, and BuildResultsList shows them. Menus, optional global hotkeys
' and the tray icon drive these actions, while mouse handlers drag the window, fade the clock and
' its controls and results windows, and keep those windows stacked under the clock.
Option Explicit On 

Public Class Timer_Form
    Inherits System.Windows.Forms.Form

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' ===================================================================================
    '                               VARIABLE Declaration
    ' ===================================================================================
#Region " Variable Delcarations "
    ''' <summary>
    ''' Cursor position at the last left-button press, in the coordinates of whichever control
    ''' received it; MouseMove measures drag offsets from this point.
    ''' </summary>
    Dim moveStart As Point
    ''' <summary>
    ''' True between a pause and the matching unpause; Reset_Timer clears it, and CalculateLapTime
    ''' reads it to value a row from banked time alone.
    ''' </summary>
    Dim IsPaused As Boolean
    ''' <summary>
    ''' Start of the current running stretch: Start_Timer and each unpause set it to Now, so the
    ''' live stretch is always Now minus this value.
    ''' </summary>
    Dim TimeStart As Date
    ''' <summary>
    ''' The eight digits last drawn, in display order from hour tens to hundredths; UpdateTimer
    ''' compares against them so it reloads only the pictures whose digit changed.
    ''' </summary>
    Dim TimeBreakdownPrevious(7) As Short
    ''' <summary>
    ''' Running time banked from earlier stretches: each pause adds the length of the stretch that
    ''' just ended, and Reset_Timer zeroes it. ProcessCounter and CalculateLapTime add it in
    ''' stopwatch mode and subtract it in countdown mode.
    ''' </summary>
    Dim PausedTime As TimeSpan
    ''' <summary>
    ''' When all eight digits were last forced to redraw; it starts at form creation and UpdateTimer
    ''' moves it forward at most once a second.
    ''' </summary>
    Dim LastRefreshTime As Date = Now
#End Region

    ' ===================================================================================
    '                            Form Movement Events
    ' ===================================================================================
#Region " Form Movement Events "

    ''' <summary>
    ''' Wired to the form and to every digit, separator and point picture, so a press anywhere on
    ''' the clock can begin a drag; other buttons leave the last start point unchanged.
    ''' </summary>
    Private Sub Timer_Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, DecimalPoint1_Pic.MouseDown, Dec2_Pic.MouseDown, Dec1_Pic.MouseDown, Min2_Pic.MouseDown, Min1_Pic.MouseDown, Sec2_Pic.MouseDown, Sec1_Pic.MouseDown, Separator2_Pic.MouseDown, Separator1_Pic.MouseDown, Hour2_Pic.MouseDown, Hour1_Pic.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            moveStart = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub Timer_Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, DecimalPoint1_Pic.MouseMove, Dec2_Pic.MouseMove, Dec1_Pic.MouseMove, Min2_Pic.MouseMove, Min1_Pic.MouseMove, Sec2_Pic.MouseMove, Sec1_Pic.MouseMove, Separator2_Pic.MouseMove, Separator1_Pic.MouseMove, Hour2_Pic.MouseMove, Hour1_Pic.MouseMove
        ' The bitwise And is nonzero whenever the left button is among those held, which VB
        ' converts to True, so a drag keeps working with other buttons also down.
        If (e.Button And Windows.Forms.MouseButtons.Left) Then
            ' Pending messages are pumped before the move is computed, so queued repaints and
            ' mouse events run first.
            System.Windows.Forms.Application.DoEvents()
            ' Because the form follows the cursor, e stays close to moveStart and the offset is
            ' only the drift since the last move; a press at (10,5) and a move reported at (13,4)
            ' shift the form by (3,-1).
            Dim Offset As New Point(e.X - moveStart.X, e.Y - moveStart.Y)
            Me.Location = New Point(Me.Location.X + Offset.X, Me.Location.Y + Offset.Y)
        End If
    End Sub

    ''' <summary>
    ''' Any button release over the clock saves the window position to preferences, so a finished
    ''' drag is kept; Load reads the same LastLocationX and LastLocationY back.
    ''' </summary>
    Private Sub Timer_Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, DecimalPoint1_Pic.MouseUp, Dec2_Pic.MouseUp, Dec1_Pic.MouseUp, Min2_Pic.MouseUp, Min1_Pic.MouseUp, Sec2_Pic.MouseUp, Sec1_Pic.MouseUp, Separator2_Pic.MouseUp, Separator1_Pic.MouseUp, Hour2_Pic.MouseUp, Hour1_Pic.MouseUp
        ' CType to Int16 throws an OverflowException if a coordinate lies outside -32768 to 32767.
        Startup.LastLocationX = CType(Startup.TimerForm.Location.X, Int16)
        Startup.LastLocationY = CType(Startup.TimerForm.Location.Y, Int16)
        ' Writing and then reading back refreshes the shared Startup settings from what was just
        ' stored.
        Startup.WritePrefs()
        Startup.ReadPrefs()
    End Sub

    ''' <summary>
    ''' Keeps the windows stacked on every move: the controls window sits flush under the clock, and
    ''' the results window goes under the controls when they are visible, otherwise under the clock.
    ''' Example: a clock at (100,50) with height 40 puts the controls at (100,90); with controls 60
    ''' high the results go to (100,150).
    ''' </summary>
    Private Sub Timer_Form_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        Dim ControlsVisible As Boolean = False
        ' ControlsVisible only records that the controls form has been created; whether it is
        ' shown is tested separately below.
        If Not Startup.ControlsForm Is Nothing Then ControlsVisible = True

        If ControlsVisible Then
            If Startup.ControlsForm.Visible Then
                Startup.ControlsForm.Location = New System.Drawing.Point(Startup.TimerForm.Left, Startup.TimerForm.Top + Startup.TimerForm.Height)
                If Not Startup.ResultsForm Is Nothing Then
                    Startup.ResultsForm.Location = New System.Drawing.Point(Startup.ControlsForm.Left, Startup.ControlsForm.Top + Startup.ControlsForm.Height)
                End If
            Else
                ' A hidden controls window takes no space, so the results window moves straight
                ' under the clock.
                If Not Startup.ResultsForm Is Nothing Then
                    Startup.ResultsForm.Location = New System.Drawing.Point(Startup.TimerForm.Left, Startup.TimerForm.Top + Startup.TimerForm.Height)
                End If
            End If
        Else
            If Not Startup.ResultsForm Is Nothing Then
                Startup.ResultsForm.Location = New System.Drawing.Point(Startup.TimerForm.Left, Startup.TimerForm.Top + Startup.TimerForm.Height)
            End If
        End If
    End Sub

#End Region

    ' ===================================================================================
    '                            Timer Functions
    ' ===================================================================================
#Region " Timer Functions "

    ''' <summary>
    ''' The Timer ticks every 10 ms as set in the designer. Each tick runs ProcessCounter on the UI
    ''' thread, one call at a time, since it changes the pictures, menus and results list.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ProcessCounter(Nothing)
    End Sub

    ''' <summary>
    ''' Derives the shown value from wall-clock time rather than by counting ticks, so late ticks do
    ''' not make the clock drift. Stopwatch: Now − TimeStart + PausedTime, plus StartValue when the
    ''' start-time option is checked. Countdown: StartValue − (Now − TimeStart) − PausedTime.
    ''' Example: a 5-minute countdown with 60 s banked and resumed 30 s ago shows 3:30.
    ''' </summary>
    Private Sub ProcessCounter(ByVal NOTUSED As Object)
        Dim CurrentTime As TimeSpan
        Dim TimeNow As Date = Now
        If Startup.StopwatchMode Then
            ' Stopwatch Mode
            CurrentTime = TimeNow.Subtract(TimeStart)
            CurrentTime = CurrentTime.Add(PausedTime)
            If Startup.StopWatchUseStartTime = CheckState.Checked And Startup.StopwatchMode Then
                CurrentTime = CurrentTime.Add(Startup.StartValue)
            End If
            'CLockMode
        Else
            CurrentTime = Startup.StartValue.Subtract(TimeNow.Subtract(TimeStart))
            CurrentTime = CurrentTime.Subtract(PausedTime)
            ' Reaching or passing zero pins the display at zero and calls Stop_Timer, which stops
            ' the ticks and appends a Stop row to the results.
            If CurrentTime < TimeSpan.Zero Or CurrentTime = TimeSpan.Zero Then
                CurrentTime = TimeSpan.Zero
                Stop_Timer()
            End If
        End If
        UpdateTimer(CurrentTime)
    End Sub

    Private Sub UpdateTimer(ByVal CurrentTime As TimeSpan)
        Dim TimeBreakdown(7) As Short

        Dim IndexCount As Short = 0

        ' One timestamp serves both the once-a-second redraw test and its reset below, so the two
        ' agree.
        Dim TimeNow As DateTime = Now

        ' Save current time to array
        TimeBreakdown(0) = CType(CurrentTime.Hours.ToString("00").Substring(0, 1), Short)
        ' Each component is formatted with leading zeros and cut into characters: 1:02:03.456
        ' gives 0,1,0,2,0,3,4,5. Hours is the 0 to 23 component of the TimeSpan, so whole days are
        ' dropped and 25 hours shows as 01.
        TimeBreakdown(1) = CType(CurrentTime.Hours.ToString("00").Substring(1, 1), Short)
        TimeBreakdown(2) = CType(CurrentTime.Minutes.ToString("00").Substring(0, 1), Short)
        TimeBreakdown(3) = CType(CurrentTime.Minutes.ToString("00").Substring(1, 1), Short)
        TimeBreakdown(4) = CType(CurrentTime.Seconds.ToString("00").Substring(0, 1), Short)
        TimeBreakdown(5) = CType(CurrentTime.Seconds.ToString("00").Substring(1, 1), Short)
        ' Milliseconds is padded to three digits and only characters 0 and 1 are kept, so the
        ' display resolves hundredths; 7 ms becomes "007", giving 0 and 0.
        TimeBreakdown(6) = CType(CurrentTime.Milliseconds.ToString("000").Substring(0, 1), Short)
        TimeBreakdown(7) = CType(CurrentTime.Milliseconds.ToString("000").Substring(1, 1), Short)

        ' IndexCount runs 0 to 7 in step with For Each over the array, linking each digit to its
        ' slot in TimeBreakdownPrevious and to a picture through GetFieldName.
        For Each Digit As Short In TimeBreakdown
            ' A digit is redrawn when it changed, when TimerState is "Stop", or when more than a
            ' second has passed since the last full refresh; the last case reloads all eight
            ' pictures about once a second even when no digit changed.
            If Not Digit = TimeBreakdownPrevious(IndexCount) Or Startup.TimerState = "Stop" Or TimeNow.Subtract(LastRefreshTime).TotalSeconds > 1 Then
                ' The icon resource name is built from the digit, so digit 7 loads
                ' "StopWatch.7.ico".
                Select Case GetFieldName(IndexCount)
                    Case "Hour1"
                        Hour1_Pic.Image = GetIcon("StopWatch." & CStr(Digit) & ".ico")
                    Case "Hour2"
                        Hour2_Pic.Image = GetIcon("StopWatch." & CStr(Digit) & ".ico")
                    Case "Min1"
                        Min1_Pic.Image = GetIcon("StopWatch." & CStr(Digit) & ".ico")
                    Case "Min2"
                        Min2_Pic.Image = GetIcon("StopWatch." & CStr(Digit) & ".ico")
                    Case "Sec1"
                        Sec1_Pic.Image = GetIcon("StopWatch." & CStr(Digit) & ".ico")
                    Case "Sec2"
                        Sec2_Pic.Image = GetIcon("StopWatch." & CStr(Digit) & ".ico")
                    Case "Dec1"
                        Dec1_Pic.Image = GetIcon("StopWatch." & CStr(Digit) & ".ico")
                    Case "Dec2"
                        Dec2_Pic.Image = GetIcon("StopWatch." & CStr(Digit) & ".ico")
                End Select
                ' The digit is recorded only when drawn, so an unchanged digit is not reloaded on
                ' the next tick.
                TimeBreakdownPrevious(IndexCount) = Digit
            End If
            IndexCount += 1S
        Next

        ' The refresh mark moves only after this call has done its full redraw.
        If TimeNow > LastRefreshTime.AddSeconds(1) Then LastRefreshTime = Now

    End Sub
    ''' <summary>
    ''' Reads an embedded .ico from the entry assembly's manifest resources by its full name,
    ''' converts it to a bitmap and makes magenta pixels transparent so only the digit shapes show
    ''' against the form. A name that is not an embedded resource gives a null stream, and the
    ''' StreamReader constructor then throws.
    ''' </summary>
    Private Function GetIcon(ByVal strIdentifier As String) As Bitmap
        Dim IconReader As New System.IO.StreamReader(System.Reflection.Assembly.GetEntryAssembly().GetManifestResourceStream(strIdentifier))
        Dim ClockIcon As New System.Drawing.Icon(IconReader.BaseStream)
        Dim IconBitmap As Bitmap = ClockIcon.ToBitmap
        IconBitmap.MakeTransparent(Color.Magenta)
        ' The icon and the reader are released here; only the bitmap goes back to the caller,
        ' which assigns it to a picture box.
        ClockIcon.Dispose()
        IconReader.Close()
        IconReader = Nothing
        Return IconBitmap
    End Function
    ''' <summary>
    ''' Maps a digit slot from 0 to 7 to the name matched in UpdateTimer's Select Case; any other
    ''' index returns Nothing, which matches no case, so no picture changes.
    ''' </summary>
    Private Function GetFieldName(ByVal Index As Short)
        Select Case Index
            Case 0
                Return "Hour1"
            Case 1
                Return "Hour2"
            Case 2
                Return "Min1"
            Case 3
                Return "Min2"
            Case 4
                Return "Sec1"
            Case 5
                Return "Sec2"
            Case 6
                Return "Dec1"
            Case 7
                Return "Dec2"
        End Select
    End Function
    ''' <summary>
    ''' Enables the menu items, and the controls window's buttons, to match one of the three
    ''' TimerState strings. Running allows Pause, Stop and Lap; Stopped allows Start, Clear and
    ''' choosing a start time; Paused allows Unpause, Stop, Clear and Lap. Any other value leaves
    ''' every item as it was.
    ''' </summary>
    Friend Sub SetMenuState(ByVal State As Object)
        Select Case State
            Case "Start" ' Running
                Menu_Start.Enabled = False
                Menu_Pause.Enabled = True
                Menu_Pause.Text = "Pause"
                Menu_Stop.Enabled = True
                Menu_Clear.Enabled = False
                Menu_Lap.Enabled = True
                Menu_StartTime.Enabled = False
                ' The controls window is updated only once it has been created; the start-time
                ' menu item has no button counterpart there.
                If Not Startup.ControlsForm Is Nothing Then
                    Startup.ControlsForm.Button_Start.Enabled = False
                    Startup.ControlsForm.Button_Pause.Enabled = True
                    Startup.ControlsForm.Button_Pause.Text = "Pause"
                    Startup.ControlsForm.Button_Stop.Enabled = True
                    Startup.ControlsForm.Button_Clear.Enabled = False
                    Startup.ControlsForm.Button_Lap.Enabled = True
                End If
            Case "Stop" ' Stopped
                Menu_Start.Enabled = True
                Menu_Pause.Enabled = False
                Menu_Pause.Text = "Pause"
                Menu_Stop.Enabled = False
                Menu_Clear.Enabled = True
                Menu_Lap.Enabled = False
                Menu_StartTime.Enabled = True
                If Not Startup.ControlsForm Is Nothing Then
                    Startup.ControlsForm.Button_Start.Enabled = True
                    Startup.ControlsForm.Button_Pause.Enabled = False
                    Startup.ControlsForm.Button_Pause.Text = "Pause"
                    Startup.ControlsForm.Button_Stop.Enabled = False
                    Startup.ControlsForm.Button_Clear.Enabled = True
                    Startup.ControlsForm.Button_Lap.Enabled = False
                End If
            Case "Pause" ' Paused
                Menu_Start.Enabled = False
                Menu_Pause.Enabled = True
                ' The same item serves both directions, so its caption reads Unpause while paused
                ' and Pause_Timer toggles on each click.
                Menu_Pause.Text = "Unpause"
                Menu_Stop.Enabled = True
                Menu_Clear.Enabled = True
                Menu_Lap.Enabled = True
                Menu_StartTime.Enabled = False
                If Not Startup.ControlsForm Is Nothing Then
                    Startup.ControlsForm.Button_Start.Enabled = False
                    Startup.ControlsForm.Button_Pause.Enabled = True
                    Startup.ControlsForm.Button_Pause.Text = "Unpause"
                    Startup.ControlsForm.Button_Stop.Enabled = True
                    Startup.ControlsForm.Button_Clear.Enabled = True
                    Startup.ControlsForm.Button_Lap.Enabled = True
                End If
        End Select
    End Sub


#End Region

    ' ===================================================================================
    '                             *Transparancy Control*
    ' ===================================================================================
#Region " Transparancy Controls "

    ''' <summary>
    ''' Sets up the clock from saved preferences: position, mode check marks, opacity and the
    ''' starting display.
    ''' </summary>
    Private Sub Timer_Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Restores the position that MouseUp saved.
        Startup.TimerForm.Location = New Point(Startup.LastLocationX, Startup.LastLocationY)

        If Startup.StopwatchMode = True Then
            Menu_Stopwatch.Checked = True
            Menu_CountdownClock.Checked = False
        Else
            Menu_Stopwatch.Checked = False
            Menu_CountdownClock.Checked = True
        End If

        ' GUIOpacity is a percentage, so 80 becomes an opacity of 0.8.
        Me.Opacity = Startup.GUIOpacity / 100

        ' And binds tighter than Or, so this reads (start-time option And stopwatch) Or countdown:
        ' the start value shows in countdown mode or in a stopwatch with a start time, and zero
        ' otherwise. Start_Timer and Clear_Timer use the same test.
        If Startup.StopWatchUseStartTime = CheckState.Checked And Startup.StopwatchMode Or Not Startup.StopwatchMode Then
            Reset_Timer(Startup.StartValue)
        Else
            Reset_Timer(TimeSpan.Zero)
        End If

        ' An opacity of exactly 0 is the hidden marker ShowHideApp tests, so the first show toggle
        ' brings the clock back up to GUIOpacity.
        If Startup.HideGUIAtStartup = CheckState.Checked Then Startup.TimerForm.Opacity = 0
    End Sub


    ' ===================================================================================
    '                      Mouse Enter + Move (Start) and Mouse Leave (Stop)
    ' ===================================================================================
    Private Sub Timer_Form_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter, DecimalPoint1_Pic.MouseEnter, Dec2_Pic.MouseEnter, Dec1_Pic.MouseEnter, Min2_Pic.MouseEnter, Min1_Pic.MouseEnter, Sec2_Pic.MouseEnter, Sec1_Pic.MouseEnter, Separator2_Pic.MouseEnter, Separator1_Pic.MouseEnter, Hour2_Pic.MouseEnter, Hour1_Pic.MouseEnter

        ' Entering the clock makes all three windows fully opaque and sets StopEvent, which a fade
        ' loop still running in MouseLeave sees on its next pass and stops.
        Me.Opacity = 1
        If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = 1
        If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = 1
        Startup.StopEvent = True
    End Sub

    ''' <summary>
    ''' Same effect as MouseEnter, so hovering also cancels a fade still in progress.
    ''' </summary>
    Private Sub Timer_Form_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover, DecimalPoint1_Pic.MouseHover, Dec2_Pic.MouseHover, Dec1_Pic.MouseHover, Min2_Pic.MouseHover, Min1_Pic.MouseHover, Sec2_Pic.MouseHover, Sec1_Pic.MouseHover, Separator2_Pic.MouseHover, Separator1_Pic.MouseHover, Hour2_Pic.MouseHover, Hour1_Pic.MouseHover
        Me.Opacity = 1
        If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = 1
        If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = 1
        Startup.StopEvent = True
    End Sub

    ''' <summary>
    ''' Fades all three windows from fully opaque down to GUIOpacity in 21 steps of 25 ms, about
    ''' half a second, calling DoEvents on each pass so mouse events still arrive. Moving from one
    ''' picture to another raises Leave and then Enter, and the StopEvent set by Enter ends the fade
    ''' at once.
    ''' </summary>
    Private Sub Timer_Form_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave, DecimalPoint1_Pic.MouseLeave, Dec2_Pic.MouseLeave, Dec1_Pic.MouseLeave, Min2_Pic.MouseLeave, Min1_Pic.MouseLeave, Sec2_Pic.MouseLeave, Sec1_Pic.MouseLeave, Separator2_Pic.MouseLeave, Separator1_Pic.MouseLeave, Hour2_Pic.MouseLeave, Hour1_Pic.MouseLeave
        Startup.StopEvent = False
        Dim intCurrentOpacity As Short = 0

        If Startup.FadeGUI = CheckState.Checked Then
            Do
                System.Windows.Forms.Application.DoEvents()
                If Startup.StopEvent = False Then
                    System.Threading.Thread.Sleep(25)
                    ' Step n gives 1 − (1 − GUIOpacity/100)·n/20; with GUIOpacity 60 each step
                    ' lowers opacity by 0.02, so n = 10 gives 0.8 and n = 20 gives 0.6.
                    Me.Opacity = 1 - ((100 - Startup.GUIOpacity) / 100 / 20 * intCurrentOpacity)
                    If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = 1 - ((100 - Startup.GUIOpacity) / 100 / 20 * intCurrentOpacity)
                    If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = 1 - ((100 - Startup.GUIOpacity) / 100 / 20 * intCurrentOpacity)
                Else
                    ' A cancelled fade exits leaving the opacity that Enter or Hover set, and
                    ' clears the flag so the next Leave starts fresh.
                    Startup.StopEvent = False
                    Exit Sub
                End If
                intCurrentOpacity += 1S
            Loop Until intCurrentOpacity > 20S
        End If
        ' With fading off, or after the last step, every window snaps exactly to the configured
        ' opacity.
        Me.Opacity = Startup.GUIOpacity / 100
        If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = Startup.GUIOpacity / 100
        If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = Startup.GUIOpacity / 100
    End Sub

#End Region

    ' ===================================================================================
    '                                  Button Code
    ' ===================================================================================
#Region " Start, Stop, Pause, Clear, Lap Code "

    ' ===================================================================================
    '                                   Reset_Timer
    ' ===================================================================================
    Friend Sub Reset_Timer(ByVal CounterStartValue As TimeSpan)

        ' Stopping first keeps the display at CounterStartValue after this returns; a timer still
        ' running would overwrite it on its next tick.
        Timer.Stop()
        ' Clears the banked time and the pause flag; TimeStart is left as is and Start_Timer sets
        ' it again.
        Me.PausedTime = TimeSpan.Zero
        Me.IsPaused = False
        ' Draws the given value; results are not touched here, and Start_Timer and Clear_Timer
        ' clear them separately.
        UpdateTimer(CounterStartValue)

        ' Reset Separators
        Dim LoadPic As Bitmap = GetIcon("StopWatch.colon.ico")
        ' The colon bitmap is loaded once and shared by both separators.
        Separator1_Pic.Image = LoadPic
        Separator2_Pic.Image = LoadPic
        LoadPic = GetIcon("StopWatch.dot.ico")
        DecimalPoint1_Pic.Image = LoadPic

        ' Reset Previous array
        Me.TimeBreakdownPrevious.Initialize()

        ' Change Menus
        Startup.TimerState = "Stop"
        ' Always ends in the Stop state, so Start_Timer calls this first and then switches to
        ' Start.
        SetMenuState(Startup.TimerState)

    End Sub

    ' ===================================================================================
    '                                  Start_Timer
    ' ===================================================================================
    Friend Sub Start_Timer()
        ' Every start begins from a reset display (start value or zero, chosen as in Load) and an
        ' empty results list, so restarting discards earlier laps.
        If Startup.StopWatchUseStartTime = CheckState.Checked And Startup.StopwatchMode Or Not Startup.StopwatchMode Then
            Reset_Timer(Startup.StartValue)
        Else
            Reset_Timer(TimeSpan.Zero)
        End If

        If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.ListView_Results.Items.Clear()
        Startup.ResultsCollection = New Collection
        ' And binds tighter than Or: stopwatch mode always starts, a countdown only with a start
        ' value above zero. A zero countdown stays stopped, with results cleared and no Start row.
        If Startup.StopwatchMode = True Or Startup.StopwatchMode = False And Startup.StartValue > TimeSpan.Zero Then
            ' TimeStart is set just before the ticks begin and the Start row is added last, so the
            ' first row holds nearly the start value, or zero for a plain stopwatch.
            Me.TimeStart = Now
            Timer.Start()
            Startup.TimerState = "Start"
            SetMenuState(Startup.TimerState)
            ' The collection is empty at this point, so this first row gets a zero delta.
            CalculateLapTime("Start")
        End If

    End Sub
    Private Sub Menu_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Start.Click
        Start_Timer()
    End Sub

    ' ===================================================================================
    '                                  Pause_Timer
    ' ===================================================================================
    Friend Sub Pause_Timer()
        ' Toggles between paused and running. Unpausing sets TimeStart to Now so that only time
        ' from here on forms the live stretch; pausing adds the stretch just ended to PausedTime.
        ' Example: start at 10:00:00 and pause at 10:00:30 to bank 30 s; unpause at 10:01:00, and
        ' at 10:01:10 a stopwatch shows 40 s.
        Dim AvailableCompletionPortThreads As Short
        Dim MaxCompletionPortThreads As Short
        Dim AvailableWorkerThreads As Short = 0
        Dim MaxWorkerThreads As Short
        ' The starting values 0 and 25 make the wait condition true on entry, so the pool counts
        ' are read at least once before the loop can end.
        MaxWorkerThreads = 25
        If Me.IsPaused Then
            Me.TimeStart = Now
            Timer.Start()
            IsPaused = False
            Startup.TimerState = "Start"
            SetMenuState(Startup.TimerState)
        Else
            Timer.Stop()
            ' The pause moment is captured before the wait, so time spent waiting is not counted
            ' as running time.
            Dim TimePause As Date = Now
            Do While AvailableWorkerThreads <= MaxWorkerThreads - 1
                System.Threading.ThreadPool.GetAvailableThreads(AvailableWorkerThreads, AvailableCompletionPortThreads)
                System.Threading.ThreadPool.GetMaxThreads(MaxWorkerThreads, MaxCompletionPortThreads)
            Loop
            ' Pause_Timer spins here until the thread pool's available worker count reaches its
            ' maximum, that is, until no work item is still running on the pool. Only then does the
            ' pause total get updated. The maximum is re-read on each pass, and the loop does not
            ' yield while it waits.
            PausedTime = PausedTime.Add(TimePause.Subtract(TimeStart))
            Me.IsPaused = True
            Startup.TimerState = "Pause"
            SetMenuState(Startup.TimerState)
        End If
    End Sub
    Private Sub Menu_Pause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Pause.Click
        Pause_Timer()
    End Sub

    ' ===================================================================================
    '                                 Stop_Timer
    ' ===================================================================================
    Friend Sub Stop_Timer()
        ' IsPaused is left as it is, so stopping while paused records a Stop row valued from
        ' banked time only, matching the frozen display.
        Timer.Stop()
        Startup.TimerState = "Stop"
        SetMenuState(Startup.TimerState)
        CalculateLapTime("Stop")
    End Sub

    Private Sub Menu_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Stop.Click
        Stop_Timer()
    End Sub

    Private Sub Menu_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Exit.Click
        ' The tray icon is hidden before exiting so it does not stay in the notification area once
        ' the process ends.
        Me.NotifyIcon.Visible = False
        Application.Exit()
    End Sub

    ' ===================================================================================
    '                                  Clear_Timer
    ' ===================================================================================
    Friend Sub Clear_Timer()
        ' Performs the same reset as Start_Timer without starting, and empties the results list;
        ' the hotkey handler allows it only when the clock is not running.
        If Startup.StopWatchUseStartTime = CheckState.Checked And Startup.StopwatchMode Or Not Startup.StopwatchMode Then
            Reset_Timer(Startup.StartValue)
        Else
            Reset_Timer(TimeSpan.Zero)
        End If
        If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.ListView_Results.Items.Clear()
        Startup.ResultsCollection = New Collection
    End Sub
    Private Sub Menu_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Clear.Click
        Clear_Timer()
    End Sub
#End Region

    ' ===================================================================================
    '                                 Global Hooks
    ' ===================================================================================
#Region " Global Hooks "

    ''' <summary>
    ''' Acts only on key presses from the global hook. KeyText is compared with the configured
    ''' hotkey strings in the order listed, so if two actions share a key only the first matching
    ''' case runs, and each action also needs its own enabled setting checked.
    ''' </summary>
    Private Sub GlobalHook_Start_KeyEvent(ByVal Hook As MiniTools.UI.Input.MtHook, ByVal e As MiniTools.UI.Input.MtKeyEventArgs) Handles GlobalHook_Start.KeyEvent

        If e.KeyPress Then
            Select Case e.KeyText

                Case Startup.StartHotkey
                    If Startup.StartHotkeyEnabled = CheckState.Checked Then
                        ' Start works only from Stop, so a running or paused clock is never
                        ' restarted, which would clear its results.
                        If Not Startup.TimerState = "Start" And Not Startup.TimerState = "Pause" Then
                            Start_Timer()
                        End If
                    End If

                Case Startup.PauseHotkey
                    If Startup.PauseHotkeyEnabled = CheckState.Checked Then
                        ' Pause acts while running or paused, toggling between the two.
                        If Not Startup.TimerState = "Stop" Then
                            Pause_Timer()
                        End If
                    End If

                Case Startup.StopHotkey
                    If Startup.StopHotkeyEnabled = CheckState.Checked Then
                        If Not Startup.TimerState = "Stop" Then
                            Stop_Timer()
                        End If
                    End If

                Case Startup.ClearHotkey
                    If Startup.ClearHotkeyEnabled = CheckState.Checked Then
                        ' Clear is allowed when stopped or paused, never while running.
                        If Not Startup.TimerState = "Start" Then
                            Clear_Timer()
                        End If
                    End If

                Case Startup.LapHotkey
                    If Startup.LapHotkeyEnabled = CheckState.Checked Then
                        ' Laps are taken while running or paused; a paused lap is valued from
                        ' banked time.
                        If Not Startup.TimerState = "Stop" Then
                            CalculateLapTime("Lap")
                        End If
                    End If

                Case Startup.ShowControlsHotkey
                    If Startup.ShowControlsHotkeyEnabled = CheckState.Checked Then
                        ' The flag is flipped first because Show_Controls reads it to decide
                        ' whether to show or hide.
                        Startup.ShowControls = Not (Startup.ShowControls)
                        Show_Controls()
                    End If

                Case Startup.ShowResultsHotkey
                    If Startup.ShowResultsHotkeyEnabled = CheckState.Checked Then
                        Startup.ShowResults = Not (Startup.ShowResults)
                        Show_Results()
                    End If

                Case Startup.ShowHideAppHotkey
                    If Startup.ShowHideAppHotkeyEnabled = CheckState.Checked Then
                        ShowHideApp()
                    End If

            End Select
        End If


    End Sub

#End Region

    ' ===================================================================================
    '                                 Option Button
    ' ===================================================================================
#Region " Option Button "

    ''' <summary>
    ''' The global hook is disabled before the modal options dialog opens, so hotkeys do not act
    ''' while it is up; this method does not turn the hook back on.
    ''' </summary>
    Private Sub Menu_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Options.Click
        GlobalHook_Start.Enabled = False
        Startup.OptionsForm = New Options_Form
        Startup.OptionsForm.ShowDialog(Me)
    End Sub

#End Region

    ' ===================================================================================
    '                            Hide / Show Components
    ' ===================================================================================
#Region " Hide / Show "
    ''' <summary>
    ''' Toggles visibility by opacity: a clock at exactly 0 counts as hidden and is brought up to
    ''' GUIOpacity, and any other value is taken down to 0. With fading on, each direction runs 21
    ''' steps of 50 ms, about a second, pumping messages between steps.
    ''' </summary>
    Private Sub ShowHideApp()

        If Startup.FadeGUI = CheckState.Checked Then
            If Me.Opacity = 0 Then
                Dim intCurrentOpacity As Short = 0
                Do
                    System.Windows.Forms.Application.DoEvents()
                    System.Threading.Thread.Sleep(50)
                    ' Step n sets GUIOpacity/100·n/20; with GUIOpacity 80 each step adds 0.04,
                    ' reaching 0.8 at n = 20.
                    Me.Opacity = 0 + ((Startup.GUIOpacity / 100) / 20 * intCurrentOpacity)
                    If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = 0 + ((Startup.GUIOpacity / 100) / 20 * intCurrentOpacity)
                    If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = 0 + ((Startup.GUIOpacity / 100) / 20 * intCurrentOpacity)
                    intCurrentOpacity += 1S
                Loop Until intCurrentOpacity > 20S
                ' After the loop, the final values are set exactly.
                Me.Opacity = Startup.GUIOpacity / 100
                If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = Startup.GUIOpacity / 100
                If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = Startup.GUIOpacity / 100
            Else
                Dim intCurrentOpacity As Short = 0
                Do
                    System.Windows.Forms.Application.DoEvents()
                    System.Threading.Thread.Sleep(50)
                    ' Counts down by the same step, so with GUIOpacity 80 the opacity goes 0.8,
                    ' 0.76 and so on to 0 at n = 20.
                    Me.Opacity = (Startup.GUIOpacity / 100) - ((Startup.GUIOpacity / 100) / 20 * intCurrentOpacity)
                    If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = (Startup.GUIOpacity / 100) - ((Startup.GUIOpacity / 100) / 20 * intCurrentOpacity)
                    If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = (Startup.GUIOpacity / 100) - ((Startup.GUIOpacity / 100) / 20 * intCurrentOpacity)
                    intCurrentOpacity += 1S
                Loop Until intCurrentOpacity > 20S
                Me.Opacity = 0
                If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = 0
                If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = 0
            End If
        Else
            ' Without fading, the windows switch in a single step.
            If Me.Opacity = 0 Then
                Me.Opacity = Startup.GUIOpacity / 100
                If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = Startup.GUIOpacity / 100
                If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = Startup.GUIOpacity / 100
            Else
                Me.Opacity = 0
                If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Opacity = 0
                If Not Startup.ControlsForm Is Nothing Then Startup.ControlsForm.Opacity = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the tray icon toggles visibility the same way as the show/hide hotkey.
    ''' </summary>
    Private Sub NotifyIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.DoubleClick
        ShowHideApp()
    End Sub

#End Region

    ' ===================================================================================
    '                         Countdown / Stopwatch Functionality
    ' ===================================================================================
#Region " Countdown / Stopwatch Functionality "

    ''' <summary>
    ''' Switching mode first stops a running or paused clock, which appends a Stop row, then asks
    ''' for the countdown length in a modal dialog and shows it. Preferences are written and read
    ''' back so the new mode is kept.
    ''' </summary>
    Private Sub Menu_CountdownClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CountdownClock.Click
        If Not Startup.TimerState = "Stop" Then Stop_Timer()
        Startup.StopwatchMode = False
        Menu_CountdownClock.Checked = True
        Menu_Stopwatch.Checked = False
        Startup.CountdownTimeForm = New StartTimeSelect_Form
        Startup.CountdownTimeForm.ShowDialog(Me)
        ' Runs after the dialog closes, so the display shows whatever StartValue holds by then.
        Reset_Timer(Startup.StartValue)
        Startup.WritePrefs()
        Startup.ReadPrefs()
    End Sub

    Private Sub Menu_Stopwatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Stopwatch.Click
        If Not Startup.TimerState = "Stop" Then Stop_Timer()
        Startup.StopwatchMode = True
        Menu_Stopwatch.Checked = True
        Menu_CountdownClock.Checked = False
        ' In stopwatch mode the start-time dialog appears only when the start-time option is on;
        ' otherwise the display resets to zero.
        If Startup.StopWatchUseStartTime = CheckState.Checked Then
            Startup.CountdownTimeForm = New StartTimeSelect_Form
            Startup.CountdownTimeForm.ShowDialog(Me)
            Reset_Timer(Startup.StartValue)
        Else
            Reset_Timer(TimeSpan.Zero)
        End If
        Startup.WritePrefs()
        Startup.ReadPrefs()
    End Sub
#End Region

    ' ===================================================================================
    '                                 Calculates the Lap Time
    ' ===================================================================================
#Region " Lap Time Calculate "

    ''' <summary>
    ''' Appends one results row of type Start, Stop or Lap, valued the way ProcessCounter values the
    ''' display, and rebuilds the results list if that window exists. It expects ResultsCollection
    ''' to exist; Start_Timer creates it before the first row.
    ''' </summary>
    Friend Sub CalculateLapTime(ByVal TimeType As String)
        Dim PreviousLapDelta As TimeSpan
        Dim TimeNow As Date = Now, CurrentTime As TimeSpan
        ' While paused there is no live stretch, so the value comes from banked time alone:
        ' PausedTime in stopwatch mode, plus StartValue when that option is on, or StartValue −
        ' PausedTime in countdown mode.
        If IsPaused Then
            If Startup.StopwatchMode Then
                CurrentTime = PausedTime
                If Startup.StopWatchUseStartTime = CheckState.Checked And Startup.StopwatchMode Then CurrentTime = CurrentTime.Add(Startup.StartValue)
            Else
                CurrentTime = Startup.StartValue.Subtract(PausedTime)
                ' Countdown values are pinned at zero, as on the display.
                If CurrentTime < TimeSpan.Zero Or CurrentTime = TimeSpan.Zero Then CurrentTime = TimeSpan.Zero
            End If
        Else
            ' While running, the same formulas as ProcessCounter apply, using this call's own Now.
            If Startup.StopwatchMode Then
                ' Stopwatch Mode
                CurrentTime = TimeNow.Subtract(TimeStart)
                CurrentTime = CurrentTime.Add(PausedTime)
                If Startup.StopWatchUseStartTime = CheckState.Checked And Startup.StopwatchMode Then
                    CurrentTime = CurrentTime.Add(Startup.StartValue)
                End If
                'CLockMode
            Else
                CurrentTime = Startup.StartValue.Subtract(TimeNow.Subtract(TimeStart))
                CurrentTime = CurrentTime.Subtract(PausedTime)
                If CurrentTime < TimeSpan.Zero Or CurrentTime = TimeSpan.Zero Then CurrentTime = TimeSpan.Zero
            End If
        End If

        Dim PreviousLap As New ResultTime


        ' The delta is the change since the last stored row; a VB Collection indexes from 1, so
        ' Count addresses the last row. The first row keeps a zero delta, the default TimeSpan.
        If Not Startup.ResultsCollection.Count = 0 Then
            PreviousLap = CType(Startup.ResultsCollection(Startup.ResultsCollection.Count), ResultTime)
            ' Example: a row at 0:25 after one at 0:10 gets +15 s; in countdown mode a lap at 4:20
            ' after a Start at 5:00 gets −40 s.
            PreviousLapDelta = CurrentTime.Subtract(PreviousLap.TimeSpan)
        End If

        PreviousLap = New ResultTime
        PreviousLap.TimeSpan = CurrentTime
        PreviousLap.Delta = PreviousLapDelta
        PreviousLap.Type = TimeType
        ' Rows are keyed by their 1-based position as a string, so the third row has the key "3".
        Startup.ResultsCollection.Add(PreviousLap, CStr(Startup.ResultsCollection.Count + 1S))
        If Not Startup.ResultsForm Is Nothing Then
            ' The list is emptied first because BuildResultsList only appends.
            Startup.ResultsForm.ListView_Results.Items.Clear()
            BuildResultsList()
        End If

    End Sub

    ''' <summary>
    ''' Adds one ListView row per stored result: the row number, the time, and, for every row after
    ''' the first, the signed delta and a percentage, with the row colour set by the result type. It
    ''' writes to Startup.ResultsForm without checking it, so that window must exist and the caller
    ''' must clear the list first.
    ''' </summary>
    Public Sub BuildResultsList()

        Const LastDeltaPart As Int16 = 3S

        Dim intCount As Short, strDelta As String
        Dim Deltas(LastDeltaPart) As Short
        Dim bolMinus As Boolean = False
        Dim theItem As New System.Windows.Forms.ListViewItem
        Dim RowResult As New ResultTime
        Dim ReferenceResult As ResultTime
        For Each RowResult In Startup.ResultsCollection

            intCount += 1S
            bolMinus = False

            ' A negative TimeSpan has every component negative or zero, so each part is made
            ' positive and the sign is kept once in bolMinus: −1.25 s gives Seconds −1 and
            ' Milliseconds −250, shown as -0:00:01.25.
            Deltas(0) = CType(RowResult.Delta.Hours, Short)
            If Deltas(0) < 0 Then
                Deltas(0) = CType(Deltas(0) * -1, Int16)
                bolMinus = True
            End If
            Deltas(1) = CType(RowResult.Delta.Minutes, Short)
            If Deltas(1) < 0 Then
                Deltas(1) = CType(Deltas(1) * -1, Int16)
                bolMinus = True
            End If
            Deltas(2) = CType(RowResult.Delta.Seconds, Short)
            If Deltas(2) < 0 Then
                Deltas(2) = CType(Deltas(2) * -1, Int16)
                bolMinus = True
            End If
            Deltas(3) = CType(RowResult.Delta.Milliseconds, Short)
            If Deltas(3) < 0 Then
                Deltas(3) = CType(Deltas(3) * -1, Int16)
                bolMinus = True
            End If
            ' Milliseconds is padded to four digits and characters 1 and 2 are taken, giving
            ' hundredths: 250 becomes "0250" and then "25". Hours is left unpadded.
            strDelta = Deltas(0).ToString & ":" & Deltas(1).ToString("00") & ":" & Deltas(2).ToString("00") & "." & Deltas(3).ToString("0000").Substring(1, 2)

            If bolMinus = True Then strDelta = "-" & strDelta

            theItem = Startup.ResultsForm.ListView_Results.Items.Add(CStr(intCount))
            theItem.Tag = intCount
            ' The time column uses the same hundredths cut, with a colon before it, so 1 h 2 min
            ' 3.456 s shows as 1:02:03:45.
            theItem.SubItems.Add(RowResult.TimeSpan.Hours.ToString() & ":" & RowResult.TimeSpan.Minutes.ToString("00") & ":" & RowResult.TimeSpan.Seconds.ToString("00") & ":" & RowResult.TimeSpan.Milliseconds.ToString("0000").Substring(1, 2))
            ' Tag holds the 1-based row number; the first row has no predecessor, so it gets no
            ' delta or percentage columns.
            If Not theItem.Tag = 1S Then
                theItem.SubItems.Add(strDelta)
                ' In stopwatch mode the delta is shown as a share of the last stored row's time,
                ' so 15 s against 60 s reads 25%.
                If Startup.StopwatchMode = True Then
                    ReferenceResult = CType(Startup.ResultsCollection(Startup.ResultsCollection.Count), ResultTime)
                    theItem.SubItems.Add(((RowResult.Delta.TotalSeconds / ReferenceResult.TimeSpan.TotalSeconds) * 100).ToString("0") & "%")
                Else
                    ' In countdown mode the negated delta is shown as a share of the first row's
                    ' time, the Start value, so −40 s against 300 s reads 13%. Both cases divide
                    ' doubles, so a zero reference gives an infinite or undefined value formatted
                    ' as text instead of an exception.
                    ReferenceResult = CType(Startup.ResultsCollection(1S), ResultTime)
                    theItem.SubItems.Add((((RowResult.Delta.TotalSeconds * -1) / ReferenceResult.TimeSpan.TotalSeconds) * 100).ToString("0") & "%")
                End If
            End If
            Select Case RowResult.Type
                Case "Start"
                    theItem.BackColor = Startup.StartTimeColor
                Case "Stop"
                    theItem.BackColor = Startup.StopTimeColor
                Case "Lap"
                    theItem.BackColor = Startup.LapTimeColor
            End Select
        Next
    End Sub
    Private Sub Menu_Lap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Lap.Click
        CalculateLapTime("Lap")
    End Sub
#End Region

    ' ===================================================================================
    '                                 Show/Hide Results
    ' ===================================================================================
#Region " Show / Hide List "

    Private Sub Menu_Results_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Results.Click
        Startup.ShowResults = Not (Startup.ShowResults)
        Show_Results()
    End Sub

    ''' <summary>
    ''' Shows or hides the results window according to Startup.ShowResults and creates it on first
    ''' show. A shown window goes under the controls window when that form exists and is visible,
    ''' otherwise under the clock, and takes the clock's current opacity.
    ''' </summary>
    Private Sub Show_Results()
        Dim PreviousLocation As System.Drawing.Point = Startup.TimerForm.Location
        Dim ControlsVisible As Boolean = False
        Dim ControlsLocation As System.Drawing.Point
        ' A single-line If covers every statement after Then, so the controls location is read
        ' only when that form exists.
        If Not Startup.ControlsForm Is Nothing Then ControlsVisible = True : ControlsLocation = Startup.ControlsForm.Location
        If Startup.ShowResults Then
            If Startup.ResultsForm Is Nothing Then
                Startup.ResultsForm = New Results_Form
            End If
            Startup.DoShowControls = True
            Menu_Results.Checked = True
            Startup.TimerForm.Location = PreviousLocation
            If ControlsVisible = True Then
                If Startup.ControlsForm.Visible Then
                    Startup.ControlsForm.Location = ControlsLocation
                    Startup.ResultsForm.Location = New System.Drawing.Point(Startup.ControlsForm.Left, Startup.ControlsForm.Top + Startup.ControlsForm.Height)
                Else
                    Startup.ResultsForm.Location = New System.Drawing.Point(Startup.TimerForm.Left, Startup.TimerForm.Top + Startup.TimerForm.Height)
                End If
            Else
                Startup.ResultsForm.Location = New System.Drawing.Point(Startup.TimerForm.Left, Startup.TimerForm.Top + Startup.TimerForm.Height)
            End If
            Startup.ResultsForm.Opacity = Startup.TimerForm.Opacity
            Startup.ResultsForm.Show()
        Else
            Menu_Results.Checked = False
            ' Hiding keeps the form instance, so the next show reuses it along with its rows.
            Startup.ResultsForm.Hide()
            Startup.ShowResults = False
        End If
    End Sub

#End Region

    ' ===================================================================================
    '                             Show / Hide Controls
    ' ===================================================================================
#Region " Show / Hide Controls "

    Private Sub Menu_Controls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Controls.Click
        Startup.ShowControls = Not (Startup.ShowControls)
        Show_Controls()
    End Sub

    ''' <summary>
    ''' Shows or hides the controls window, which always sits directly under the clock; a visible
    ''' results window is moved down beneath it, and hiding the controls moves the results window
    ''' back up under the clock.
    ''' </summary>
    Private Sub Show_Controls()
        Dim PreviousLocation As System.Drawing.Point = Startup.TimerForm.Location
        Dim ResultsVisible As Boolean = False
        If Not Startup.ResultsForm Is Nothing Then ResultsVisible = True
        If Startup.ShowControls Then
            If Startup.ControlsForm Is Nothing Then
                Startup.ControlsForm = New Controls_Form
            End If
            Startup.DoShowControls = True
            Menu_Controls.Checked = True
            Startup.TimerForm.Location = PreviousLocation
            Startup.ControlsForm.Location = New System.Drawing.Point(Startup.TimerForm.Left, Startup.TimerForm.Top + Startup.TimerForm.Height)
            If ResultsVisible = True Then
                If Startup.ResultsForm.Visible Then Startup.ResultsForm.Location = New System.Drawing.Point(Startup.ControlsForm.Left, Startup.ControlsForm.Top + Startup.ControlsForm.Height)
            End If
            Startup.ControlsForm.Opacity = Startup.TimerForm.Opacity
            Startup.ControlsForm.Show()
        Else
            Menu_Controls.Checked = False
            Startup.ControlsForm.Hide()
            If Not Startup.ResultsForm Is Nothing Then Startup.ResultsForm.Location = New System.Drawing.Point(Startup.TimerForm.Left, Startup.TimerForm.Top + Startup.TimerForm.Height)
            Startup.ShowControls = False
        End If
    End Sub

#End Region

    ' ===================================================================================
    '                                Show Start Time
    ' ===================================================================================
#Region " Show Start Time "

    ''' <summary>
    ''' Only opens the start-time dialog and does not reset the display; SetMenuState enables this
    ''' item only while the clock is stopped.
    ''' </summary>
    Private Sub Menu_StartTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_StartTime.Click
        Startup.CountdownTimeForm = New StartTimeSelect_Form
        Startup.CountdownTimeForm.ShowDialog(Me)
    End Sub

#End Region

    ' ===================================================================================
    '                                About Registration Help
    ' ===================================================================================
#Region " About Registration Help "

    ''' <summary>
    ''' Reuses the splash form as an about box: the close button is shown, the auto-close timer is
    ''' disabled so the box stays open, the height is set to 224 and the registration label is
    ''' filled in. It opens non-modally.
    ''' </summary>
    Private Sub Menu_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_About.Click

        Startup.SplashForm = New Splash_Form
        Startup.SplashForm.Button_Close.Visible = True
        Startup.SplashForm.Height = 224
        Startup.SplashForm.Timer_CloseSplash.Enabled = False
        Startup.SplashForm.Label_RegisteredTo.Text = "Registered to: " & Startup.LC.RegName
        Startup.SplashForm.Show()

    End Sub

    ''' <summary>
    ''' Opens the registration form modally over the clock.
    ''' </summary>
    Private Sub Menu_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Register.Click

        Startup.PleaseRegisterForm = New PleaseRegister_Form
        Startup.PleaseRegisterForm.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Opens the compiled help file from the application's startup folder, with this form as its
    ''' parent.
    ''' </summary>
    Private Sub Menu_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help.Click

        System.Windows.Forms.Help.ShowHelp(Me, IO.Path.Combine(Application.StartupPath, "stopwatch.chm"))

    End Sub

#End Region

End Class
