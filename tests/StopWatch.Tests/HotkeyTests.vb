Public Class HotkeyTests

    <Fact>
    Public Async Function TheDefaultHotkeysDriveTheClock() As Task
        Await Ui.Run(
            Sub()
                Ui.Press(Keys.F9)
                Assert.Equal("Start", Startup.TimerState)
                Ui.Press(Keys.F8)
                Ui.Press(Keys.F10)
                Assert.Equal("Pause", Startup.TimerState)
                Ui.Press(Keys.F10)
                Assert.Equal("Start", Startup.TimerState)
                Ui.Press(Keys.F11)
                Assert.Equal({"Start", "Lap", "Stop"}, Startup.ResultsCollection.Cast(Of ResultTime).Select(Function(R) R.Type))
                Ui.Press(Keys.F12)
                Assert.Equal(0, Startup.ResultsCollection.Count)
            End Sub)
    End Function

    <Fact>
    Public Async Function TheShowHideCombinationsWorkAsTheyArePressed() As Task
        Await Ui.Run(
            Sub()
                Dim Clock As Timer_Form = Startup.TimerForm
                Clock.Show()
                Clock.Activate()
                Ui.PumpUntil(Function() False, 0.3)
                Process.Start("xdotool", String.Format("mousemove {0} {1} key ctrl+shift+c ctrl+shift+r ctrl+shift+h", Clock.Left + 50, Clock.Top + 40)).WaitForExit()
                Ui.PumpUntil(Function() Clock.Opacity = 0)
                Assert.True(Startup.ControlsForm.Visible And Startup.ResultsForm.Visible)
                Assert.Equal(0, Clock.Opacity)
            End Sub)
    End Function

    <Fact>
    Public Async Function AnUntickedHotkeyAndAnyHotkeyWhileOptionsIsOpenDoNothing() As Task
        Await Ui.Run(
            Sub()
                Startup.StartHotkeyEnabled = CheckState.Unchecked
                Ui.Press(Keys.F9)
                Assert.Equal("Stop", Startup.TimerState)
                Startup.StartHotkeyEnabled = CheckState.Checked

                Ui.WhenShown(Of Options_Form)(
                    Sub(Options)
                        Ui.Press(Keys.F9)
                        Assert.Equal("Stop", Startup.TimerState)
                        Options.Button_Cancel.PerformClick()
                    End Sub)
                Startup.TimerForm.Menu_Options.PerformClick()
                Ui.Press(Keys.F9)
                Assert.Equal("Start", Startup.TimerState)
            End Sub)
    End Function

End Class
