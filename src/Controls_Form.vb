' A small control panel that forwards its Start, Stop, Pause, Lap and Clear buttons to TimerForm
' and keeps TimerForm docked directly above itself. ResultsForm is docked directly below it
' whenever that form exists and is visible or DoShowResults is set. Dragging with the middle
' button moves the panel, and each mouse-up saves TimerForm's position and then writes and
' re-reads prefs. Pointer entry or hover restores full opacity on every form and sets StopEvent.
' Pointer exit fades them toward GUIOpacity percent, and setting StopEvent aborts that fade.
Partial Public Class Controls_Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Remember form move location
    Dim moveStart As New Point

    Private Sub Controls_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Syncs TimerForm's menu with the current TimerState as soon as the panel loads.
        TimerForm.SetMenuState(TimerState)

    End Sub

    Private Sub Controls_Form_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        Dim ResultsShowing As Boolean = False

        If Not ResultsForm Is Nothing Then
            ResultsShowing = True
        End If

        If ResultsShowing Then
            ' DoShowResults is cleared after one use, so it makes a hidden results form follow a
            ' single move.
            If ResultsForm.Visible Or DoShowResults = True Then ' Yay pseudo collision detection =)
                DoShowResults = False
                ' Places the results form flush under the panel; a panel at Top 300 with Height 40
                ' puts it at 340.
                ResultsForm.Location = New Point(ControlsForm.Left, ControlsForm.Top + ControlsForm.Height)
                ' TimerForm's bottom edge meets the panel's top; with Top 300 and a TimerForm
                ' Height of 120 it lands at 180.
                TimerForm.Location = New Point(ControlsForm.Left, ControlsForm.Top - TimerForm.Height)
            Else
                TimerForm.Location = New Point(ControlsForm.Left, ControlsForm.Top - TimerForm.Height)
            End If
        Else
            TimerForm.Location = New Point(ControlsForm.Left, ControlsForm.Top - TimerForm.Height)
        End If

    End Sub

    Private Sub Controls_Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Middle Then
            ' Press point in client coordinates, used by MouseMove as the grab offset.
            moveStart = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub Controls_Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' The saved location is TimerForm's, converted to Short.
        LastLocationX = CShort(TimerForm.Location.X)
        LastLocationY = CShort(TimerForm.Location.Y)
        WritePrefs()

        ReadPrefs()
    End Sub

    Private Sub Controls_Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Bitwise test, true while the middle button is among the pressed buttons.
        If e.Button And MouseButtons.Middle Then
            Application.DoEvents()
            ' Moving by the cursor's offset from the press point keeps the grab point under the
            ' cursor; each move fires the Move handler, which redocks the other forms.
            Dim diff As New Point(e.X - moveStart.X, e.Y - moveStart.Y)
            Me.Location = New Point(Me.Location.X + diff.X, Me.Location.Y + diff.Y)
        End If
    End Sub

    Private Sub Controls_Form_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Start.MouseEnter, Button_Stop.MouseEnter, Button_Pause.MouseEnter, Button_Lap.MouseEnter, Button_Clear.MouseEnter, MyBase.MouseEnter
        TimerForm.Opacity = 1
        Me.Opacity = 1
        If Not ResultsForm Is Nothing Then
            ResultsForm.Opacity = 1
        End If
        ' A fade loop still running in MouseLeave sees this flag through DoEvents and stops.
        StopEvent = True
    End Sub

    Private Sub Controls_Form_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Start.MouseHover, Button_Stop.MouseHover, Button_Pause.MouseHover, Button_Lap.MouseHover, Button_Clear.MouseHover, MyBase.MouseHover
        TimerForm.Opacity = 1
        Me.Opacity = 1
        If Not ResultsForm Is Nothing Then
            ResultsForm.Opacity = 1
        End If
        StopEvent = True
    End Sub

    Private Sub Controls_Form_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Start.MouseLeave, Button_Stop.MouseLeave, Button_Pause.MouseLeave, Button_Lap.MouseLeave, Button_Clear.MouseLeave, MyBase.MouseLeave
        StopEvent = False
        If FadeGUI = CheckState.Checked Then
            ' 21 steps of 25 ms; with GUIOpacity 60 each step lowers opacity by 0.4/20 = 0.02,
            ' reaching 0.6 at index 20.
            For index As Short = 0 To 20
                Application.DoEvents()
                If StopEvent = False Then
                    System.Threading.Thread.Sleep(25)
                    TimerForm.Opacity = 1 - ((100 - GUIOpacity) / 100) / 20 * index
                    Me.Opacity = 1 - ((100 - GUIOpacity) / 100) / 20 * index
                    If Not ResultsForm Is Nothing Then
                        ResultsForm.Opacity = 1 - ((100 - GUIOpacity) / 100) / 20 * index
                    End If
                Else
                    ' Leaves the full opacity set by the enter or hover handler and re-arms the
                    ' flag for the next fade.
                    StopEvent = False
                    Exit Sub
                End If
            Next index
        End If
        ' Final opacity, reached either after the fade or directly when fading is off.
        Me.Opacity = GUIOpacity / 100
        TimerForm.Opacity = GUIOpacity / 100
        If Not ResultsForm Is Nothing Then
            ResultsForm.Opacity = GUIOpacity / 100
        End If
    End Sub

    Private Sub Button_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Start.Click
        TimerForm.Start_Timer()
    End Sub

    Private Sub Button_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Stop.Click
        TimerForm.Stop_Timer()
    End Sub

    Private Sub Button_Pause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Pause.Click
        TimerForm.Pause_Timer()
    End Sub

    Private Sub Button_Lap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Lap.Click
        ' "Lap" is the label handed to TimerForm for this lap.
        TimerForm.CalculateLapTime("Lap")
    End Sub

    Private Sub Button_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Clear.Click
        TimerForm.Clear_Timer()
    End Sub

End Class
