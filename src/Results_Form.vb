' Shows recorded times in a list, copies them to the clipboard as a fixed-width text table, and
' opens a save-progress dialog. On load it clears the shared list and asks TimerForm to refill it.
' Moving this form restacks the timer and controls windows above it, and a middle-button drag
' moves it. Mouse enter and hover set StopEvent and restore full opacity, while mouse leave fades
' all windows down to GUIOpacity unless StopEvent is set again during the fade.
Option Strict Off
Option Explicit On 
Public Class Results_Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	Private Sub Results_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		ResultsForm.ListView_Results.Items.Clear()
    TimerForm.BuildResultsList()
  End Sub

	Private Sub Button_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_File.Click
    SaveProgressForm = New SaveProgress_Form()
    SaveProgressForm.ShowDialog(Me)
	End Sub

	''' <summary>
	''' Builds one row per ResultTime with index, elapsed time, delta and percent of total, then
	''' copies the whole table as plain text.
	''' </summary>
	Private Sub Button_Clipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Clipboard.Click
		Dim Neg As Boolean = False

		Dim ResultLine As ResultTime = New ResultTime()
		Dim LineContent As String

		' Create an array to hold the result times.
		Dim TimeArray(3) As Short
		Dim NumResults As Short
		Dim ResultCopy As System.Text.StringBuilder

		ResultCopy = New System.Text.StringBuilder("#".PadRight(5) + "Time".PadRight(20) + "Delta".PadRight(20) + "% of Total".PadRight(15) + Chr(13) + Chr(10))

		' Loop through the Collections objects.
		For Each ResultLine In ResultsCollection
			' NumResults starts at 0, so rows are numbered from 1.
			NumResults = NumResults + 1
			Neg = False

			' Parse the result into a string.
			TimeArray(0) = ResultLine.Delta.Hours
			If (TimeArray(0) < 0) Then
				TimeArray(0) = (TimeArray(0) * -1)
				Neg = True
			End If

			TimeArray(1) = ResultLine.Delta.Minutes
			If (TimeArray(1) < 0) Then
				TimeArray(1) = (TimeArray(1) * -1)
				Neg = True
			End If

			TimeArray(2) = ResultLine.Delta.Seconds
			If (TimeArray(2) < 0) Then
				TimeArray(2) = (TimeArray(2) * -1)
				Neg = True
			End If

			TimeArray(3) = ResultLine.Delta.Milliseconds
			If (TimeArray(3) < 0) Then
				TimeArray(3) = (TimeArray(3) * -1)
				Neg = True
			End If

			' Milliseconds are padded to four digits and characters 1-2 are taken, giving
			' hundredths: 500 becomes "0500" and then "50".
			LineContent = TimeArray(0).ToString + ":" + TimeArray(1).ToString("00") + ":" + TimeArray(2).ToString("00") + "." + TimeArray(3).ToString("0000").Substring(1, 2)
			If Neg Then LineContent = "-" + LineContent

			ResultCopy.Append(NumResults.ToString.PadRight(5))
			' The elapsed column puts ":" before the hundredths, unlike the "." used in the delta
			' column.
			ResultCopy.Append((ResultLine.TimeSpan.Hours.ToString() + ":" + ResultLine.TimeSpan.Minutes.ToString("00") + ":" + ResultLine.TimeSpan.Seconds.ToString("00") + ":" + ResultLine.TimeSpan.Milliseconds.ToString("0000").Substring(1, 2)).PadRight(20))
			ResultCopy.Append(LineContent.PadRight(20))

			' Use the '% of total' column.
			If StopwatchMode = True Then
				ResultCopy.Append(((ResultLine.Delta.TotalSeconds / (CType(ResultsCollection(ResultsCollection.Count), ResultTime)).TimeSpan.TotalSeconds) * 100).ToString("0") + "%".PadRight(15) + Chr(13) + Chr(10))
			Else
				ResultCopy.Append(((ResultLine.Delta.TotalSeconds * -1) / (CType(ResultsCollection(1), ResultTime)).TimeSpan.TotalSeconds * 100).ToString("0") + "%".PadRight(15) + Chr(13) + Chr(10))
			End If
		Next

		Clipboard.SetDataObject(ResultCopy.ToString)

	End Sub

	''' <summary>
	''' Keeps the windows stacked: controls directly above this form and the timer above the
	''' controls, or the timer directly above this form when controls are absent or hidden.
	''' </summary>
	Private Sub Results_Form_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
		Dim DoControls As Boolean = False
    If (Not ControlsForm Is Nothing) Then DoControls = True
    If (DoControls) Then
      If (ControlsForm.Visible Or DoShowControls) Then
        ' DoShowControls is a one-shot request, so it is cleared once honoured.
        DoShowControls = False
        ControlsForm.Location = New Point(ResultsForm.Left, ResultsForm.Top - ControlsForm.Height)
        TimerForm.Location = New Point(ControlsForm.Left, ControlsForm.Top - TimerForm.Height)
      Else
        TimerForm.Location = New Point(ResultsForm.Left, ResultsForm.Top - TimerForm.Height)
      End If

    Else
      TimerForm.Location = New Point(ResultsForm.Left, ResultsForm.Top - TimerForm.Height)
    End If

	End Sub

	''' <summary>
	''' Client coordinates of the cursor when the middle button went down, used as the drag anchor.
	''' </summary>
	Private moveStart As Point

	Private Sub Results_Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, ListView_Results.MouseDown
		If e.Button = MouseButtons.Middle Then
			moveStart = New Point(e.X, e.Y)
		End If
	End Sub

	Private Sub Results_Form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, ListView_Results.MouseUp
    ' Stores the timer form's position, since the other windows are placed relative to it, then
    ' writes and rereads the preferences.
    LastLocationX = TimerForm.Location.X
    LastLocationY = TimerForm.Location.Y

    WritePrefs()
    ReadPrefs()
  End Sub

	Private Sub Results_Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, ListView_Results.MouseMove
		' The form moves by the cursor's offset from the press point, so the cursor stays at the
		' same spot on the form.
		If e.Button And MouseButtons.Middle Then
			Application.DoEvents()
			Dim dLocation As New System.Drawing.Point(e.X - moveStart.X, e.Y - moveStart.Y)
			Location = New System.Drawing.Point(Me.Location.X + dLocation.X, Me.Location.Y + dLocation.Y)
		End If
	End Sub

	Private Sub Results_Form_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter, Button_Clipboard.MouseEnter, Button_File.MouseEnter, ListView_Results.MouseEnter
    TimerForm.Opacity = 1
    Me.Opacity = 1

    If Not ControlsForm Is Nothing Then
      ControlsForm.Opacity = 1
    End If

    ' Signals a running fade in MouseLeave to stop.
    StopEvent = True
  End Sub

	Private Sub Results_Form_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover, Button_Clipboard.MouseHover, Button_File.MouseHover, ListView_Results.MouseHover
    TimerForm.Opacity = 1
    Me.Opacity = 1

    If Not ControlsForm Is Nothing Then
      ControlsForm.Opacity = 1
    End If

    StopEvent = True
  End Sub

	''' <summary>
	''' The fade takes 21 steps 25 ms apart. With GUIOpacity 40, each step lowers opacity by 0.6/20
	''' = 0.03, reaching 0.4 at i = 20.
	''' </summary>
	Private Sub Results_Form_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave, Button_Clipboard.MouseLeave, Button_File.MouseLeave, ListView_Results.MouseLeave
    StopEvent = False

    If FadeGUI = CheckState.Checked Then
      Dim i As Short

      For i = 0 To 20
        ' DoEvents lets an enter or hover event set StopEvent mid-fade. The fade then exits at
        ' full opacity and clears the flag.
        Application.DoEvents()

        If StopEvent = False Then
          System.Threading.Thread.Sleep(25)

          TimerForm.Opacity = 1 - (((100 - GUIOpacity) / 100) / 20 * i)
          Me.Opacity = 1 - (((100 - GUIOpacity) / 100) / 20 * i)
          If Not ControlsForm Is Nothing Then
            ControlsForm.Opacity = 1 - (((100 - GUIOpacity) / 100) / 20 * i)
          End If
        Else
          StopEvent = False
          Exit Sub
        End If
      Next
    End If

    ' Reached after a finished fade or with fading off, and sets the final opacity on all windows.
    Me.Opacity = GUIOpacity / 100
    TimerForm.Opacity = GUIOpacity / 100
    If Not ControlsForm Is Nothing Then
      ControlsForm.Opacity = GUIOpacity / 100
    End If
  End Sub

End Class
