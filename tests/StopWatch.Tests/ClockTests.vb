Public Class ClockTests

    <Fact>
    Public Async Function StartThenStopRecordsAStartAndAStopResult() As Task
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Menu_Start.PerformClick()
                Startup.TimerForm.Menu_Stop.PerformClick()
            End Sub)
        Assert.Equal(2, Startup.ResultsCollection.Count)
        Assert.Equal("Start", Ui.Result(1).Type)
        Assert.Equal("Stop", Ui.Result(2).Type)
        Assert.Equal("Stop", Startup.TimerState)
    End Function

    <Fact>
    Public Async Function StartEmptiesTheResultsClearResetsAndTheMenusFollowTheState() As Task
        Await Ui.Run(
            Sub()
                Dim Clock As Timer_Form = Startup.TimerForm
                Clock.Menu_Start.PerformClick()
                Assert.False(Clock.Menu_Start.Enabled Or Clock.Menu_Clear.Enabled Or Clock.Menu_StartTime.Enabled)
                Assert.True(Clock.Menu_Pause.Enabled And Clock.Menu_Stop.Enabled And Clock.Menu_Lap.Enabled)
                Clock.Menu_Lap.PerformClick()
                Clock.Menu_Stop.PerformClick()
                Assert.True(Clock.Menu_Start.Enabled And Clock.Menu_Clear.Enabled And Clock.Menu_StartTime.Enabled)
                Assert.False(Clock.Menu_Pause.Enabled Or Clock.Menu_Stop.Enabled Or Clock.Menu_Lap.Enabled)

                Clock.Menu_Start.PerformClick()
                Assert.Equal(1, Startup.ResultsCollection.Count)
                Clock.Menu_Stop.PerformClick()
                Clock.Menu_Clear.PerformClick()
                Assert.Equal(0, Startup.ResultsCollection.Count)
                Assert.Equal("Stop", Startup.TimerState)
            End Sub)
    End Function

    <Fact>
    Public Async Function TheStopwatchStartsFromTheStartTimeOnlyWhenItsOptionIsOn() As Task
        Await Ui.Run(
            Sub()
                Startup.StartValue = TimeSpan.FromHours(1)
                Startup.TimerForm.Start_Timer()
                Assert.True(Ui.Result(1).TimeSpan < TimeSpan.FromSeconds(1))
                Startup.StopWatchUseStartTime = CheckState.Checked
                Startup.TimerForm.Start_Timer()
                Assert.True(Ui.Result(1).TimeSpan >= TimeSpan.FromHours(1))
            End Sub)
    End Function

    <Fact>
    Public Async Function TimeSpentPausedIsNotCounted() As Task
        Dim Wall As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Menu_Start.PerformClick()
                Threading.Thread.Sleep(200)
                Startup.TimerForm.Menu_Pause.PerformClick()
                Assert.Equal("Unpause", Startup.TimerForm.Menu_Pause.Text)
                Threading.Thread.Sleep(800)
                Startup.TimerForm.Menu_Pause.PerformClick()
                Threading.Thread.Sleep(200)
                Startup.TimerForm.Menu_Stop.PerformClick()
            End Sub)
        Dim Recorded As TimeSpan = Ui.Result(2).TimeSpan
        Assert.InRange(Recorded.TotalMilliseconds, 400, Wall.ElapsedMilliseconds - 700)
    End Function

    <Fact>
    Public Async Function TheCountdownAsksForItsStartTimeCountsDownAndStopsAtZero() As Task
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Menu_Start.PerformClick()
                Ui.WhenShown(Of StartTimeSelect_Form)(
                    Sub(Dialog)
                        Dialog.NumericUpDown_Seconds.Value = 1
                        Dialog.Button_OK.PerformClick()
                    End Sub)
                Startup.TimerForm.Menu_CountdownClock.PerformClick()
                Assert.Equal(2, Startup.ResultsCollection.Count) ' the running count was stopped
                Assert.False(Startup.StopwatchMode)
                Assert.Equal(TimeSpan.FromSeconds(1), Startup.StartValue)

                Startup.TimerForm.Menu_Controls.PerformClick()
                Dim StoppedOn As Threading.Thread = Nothing
                AddHandler Startup.ControlsForm.Button_Start.EnabledChanged, Sub() StoppedOn = Threading.Thread.CurrentThread
                Startup.TimerForm.Menu_Start.PerformClick()
                Ui.PumpUntil(Function() Startup.TimerState = "Stop")
                Ui.PumpUntil(Function() False, 0.2)
                Assert.Same(Threading.Thread.CurrentThread, StoppedOn) ' the stop at zero runs on the UI thread
            End Sub)
        Assert.Equal(2, Startup.ResultsCollection.Count)
        Assert.InRange(Ui.Result(1).TimeSpan.TotalSeconds, 0.9, 1)
        Assert.Equal("Stop", Ui.Result(2).Type)
        Assert.Equal(TimeSpan.Zero, Ui.Result(2).TimeSpan)
    End Function

    <Fact>
    Public Async Function TheDisplayShowsHundredthsOfASecond() As Task
        Await Ui.Run(
            Sub()
                Dim Clock As Timer_Form = Startup.TimerForm
                Clock.Reset_Timer(New TimeSpan(0, 0, 0, 5, 50)) ' 00:00:05.05
                Assert.Equal(Ui.Pixels(Clock.Hour1_Pic), Ui.Pixels(Clock.Dec1_Pic))
                Assert.Equal(Ui.Pixels(Clock.Sec2_Pic), Ui.Pixels(Clock.Dec2_Pic))
            End Sub)
    End Function

    <Fact>
    Public Async Function ACountdownFromZeroDoesNotStart() As Task
        Await Ui.Run(
            Sub()
                Startup.StopwatchMode = False
                Startup.TimerForm.Menu_Start.PerformClick()
            End Sub)
        Assert.Equal("Stop", Startup.TimerState)
        Assert.Equal(0, Startup.ResultsCollection.Count)
    End Function

    <Fact>
    Public Async Function SetStartTimeStoresHoursMinutesAndSeconds() As Task
        Await Ui.Run(
            Sub()
                Ui.WhenShown(Of StartTimeSelect_Form)(
                    Sub(Dialog)
                        Dialog.NumericUpDown_Hours.Value = 1
                        Dialog.NumericUpDown_Minutes.Value = 2
                        Dialog.NumericUpDown_Seconds.Value = 3
                        Dialog.Button_OK.PerformClick()
                    End Sub)
                Startup.TimerForm.Menu_StartTime.PerformClick()
            End Sub)
        Assert.Equal(New TimeSpan(1, 2, 3), Startup.StartValue)
        Assert.Equal("01:02:03", Ui.Prefs().GetValue("StartValue"))
    End Function

    <Fact>
    Public Async Function TheClockOpensWhereItWasLeft() As Task
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Show()
                Startup.TimerForm.Location = New Point(123, 45)
                Ui.Raise(Startup.TimerForm, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            End Sub)
        Startup.LastLocationX = 0
        Startup.LastLocationY = 0
        Startup.ReadPrefs()
        Await Ui.Run(Sub() Startup.TimerForm.Show())
        Assert.Equal(New Point(123, 45), Startup.TimerForm.Location)
    End Function

    <Fact>
    Public Async Function HelpHandsTheViewerTheShippedHelpFile() As Task
        Dim Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim Viewer As String = IO.Path.Combine(Folder, "viewer")
        IO.File.WriteAllText(Viewer, "#!/bin/sh" & vbLf & "cd """ & Folder & """ && echo ""$1"" > shown && mv shown opened" & vbLf)
        Process.Start("chmod", "+x """ & Viewer & """").WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Viewer)
        Await Ui.Run(Sub() Startup.TimerForm.Menu_Help.PerformClick())
        Dim Opened As String = IO.Path.Combine(Folder, "opened")
        For Wait As Integer = 1 To 50
            If IO.File.Exists(Opened) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim Shown As String = IO.File.ReadAllText(Opened).Trim()
        Assert.Equal("stopwatch.chm", IO.Path.GetFileName(Shown))
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(Shown), 0, 4)) ' a compiled help file
    End Function

End Class
