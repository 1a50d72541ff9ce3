Public Class PanelTests

    <Fact>
    Public Async Function LapsFillTheResultsListWithTimeDeltaShareAndColour() As Task
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Menu_Results.PerformClick()
                Startup.TimerForm.Menu_Start.PerformClick()
                Threading.Thread.Sleep(100)
                Startup.TimerForm.Menu_Lap.PerformClick()
                Threading.Thread.Sleep(100)
                Startup.TimerForm.Menu_Lap.PerformClick()
                Startup.TimerForm.Menu_Stop.PerformClick()

                Dim Rows As ListView.ListViewItemCollection = Startup.ResultsForm.ListView_Results.Items
                Assert.Equal(4, Rows.Count)
                Assert.Equal({"Start", "Lap", "Lap", "Stop"}, Startup.ResultsCollection.Cast(Of ResultTime).Select(Function(R) R.Type))
                Assert.Equal({"1", "2", "3", "4"}, Rows.Cast(Of ListViewItem).Select(Function(R) R.Text))
                Assert.Equal(2, Rows(0).SubItems.Count) ' the first row has no delta or share
                Dim Lap As ResultTime = Ui.Result(2)
                Assert.Equal(Lap.TimeSpan - Ui.Result(1).TimeSpan, Lap.Delta)
                Assert.Equal(String.Format("0:00:00.{0:00}", Lap.Delta.Milliseconds \ 10), Rows(1).SubItems(2).Text)
                Dim Share As Double = Lap.Delta.TotalSeconds / Ui.Result(4).TimeSpan.TotalSeconds * 100
                Assert.Equal(Share.ToString("0") & "%", Rows(1).SubItems(3).Text)
                Assert.Equal({Startup.StartTimeColor, Startup.LapTimeColor, Startup.LapTimeColor, Startup.StopTimeColor},
                             Rows.Cast(Of ListViewItem).Select(Function(R) R.BackColor))
            End Sub)
    End Function

    <Fact>
    Public Async Function ResultsDockUnderTheClockOrTheControlsAndHideAgain() As Task
        Await Ui.Run(
            Sub()
                Dim Clock As Timer_Form = Startup.TimerForm
                Clock.Show()
                Clock.Menu_Results.PerformClick()
                Assert.True(Startup.ResultsForm.Visible And Clock.Menu_Results.Checked)
                Assert.Equal(New Point(Clock.Left, Clock.Bottom), Startup.ResultsForm.Location)
                Clock.Menu_Results.PerformClick()
                Assert.False(Startup.ResultsForm.Visible Or Clock.Menu_Results.Checked)

                Clock.Menu_Controls.PerformClick()
                Clock.Menu_Results.PerformClick()
                Assert.Equal(New Point(Clock.Left, Startup.ControlsForm.Bottom), Startup.ResultsForm.Location)
            End Sub)
    End Function

    <Fact>
    Public Async Function CopyToClipboardPutsTheHeaderAndOneLinePerResult() As Task
        Dim Copied As String = Nothing, Signed As String = Nothing
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Menu_Results.PerformClick()
                Startup.TimerForm.Menu_Start.PerformClick()
                Startup.TimerForm.Menu_Lap.PerformClick()
                Startup.TimerForm.Menu_Stop.PerformClick()
                Startup.ResultsForm.Button_Clipboard.PerformClick()
                Copied = Clipboard.GetText()

                ' A row's sign is its own delta's, whatever the row before it showed.
                Startup.ResultsCollection = New Collection
                Startup.ResultsCollection.Add(New ResultTime With {.TimeSpan = TimeSpan.FromSeconds(10)})
                Startup.ResultsCollection.Add(New ResultTime With {.TimeSpan = TimeSpan.FromSeconds(8), .Delta = TimeSpan.FromSeconds(-2)})
                Startup.ResultsCollection.Add(New ResultTime With {.TimeSpan = TimeSpan.FromSeconds(9), .Delta = TimeSpan.FromSeconds(1)})
                Startup.ResultsForm.Button_Clipboard.PerformClick()
                Signed = Clipboard.GetText()
            End Sub)
        Dim SignedLines As String() = Signed.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.StartsWith("2    0:00:08:00          -0:00:02.00", SignedLines(2))
        Assert.StartsWith("3    0:00:09:00          0:00:01.00", SignedLines(3))
        Dim Lines As String() = Copied.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(4, Lines.Length)
        Assert.Equal("#    Time                Delta               % of Total", Lines(0).TrimEnd())
        Assert.StartsWith("3    0:00:00:", Lines(3))
        Assert.EndsWith("%", Lines(3).TrimEnd())
    End Function

    <Fact>
    Public Async Function TheControlsPanelDocksUnderTheClockAndItsButtonsDriveIt() As Task
        Await Ui.Run(
            Sub()
                Dim Clock As Timer_Form = Startup.TimerForm
                Clock.Show()
                Clock.Menu_Controls.PerformClick()
                Dim Panel As Controls_Form = Startup.ControlsForm
                Assert.True(Panel.Visible)
                Assert.Equal(New Point(Clock.Left, Clock.Bottom), Panel.Location)

                Panel.Button_Start.PerformClick()
                Assert.Equal("Start", Startup.TimerState)
                Assert.False(Panel.Button_Start.Enabled Or Panel.Button_Clear.Enabled)
                Panel.Button_Pause.PerformClick()
                Assert.Equal("Unpause", Panel.Button_Pause.Text)
                Panel.Button_Pause.PerformClick()
                Panel.Button_Lap.PerformClick()
                Panel.Button_Stop.PerformClick()
                Assert.Equal(3, Startup.ResultsCollection.Count)
                Assert.True(Panel.Button_Start.Enabled And Panel.Button_Clear.Enabled)
                Panel.Button_Clear.PerformClick()
                Assert.Equal(0, Startup.ResultsCollection.Count)

                Clock.Menu_Controls.PerformClick()
                Assert.False(Panel.Visible)
            End Sub)
    End Function

    <Fact>
    Public Async Function HidingTheProgramSetsOpacityZeroAndShowingRestoresTheOptionsOpacity() As Task
        Await Ui.Run(
            Sub()
                Startup.ShowHideAppHotkey = "F7"
                Startup.GUIOpacity = 80
                Startup.TimerForm.Menu_Results.PerformClick()
                For Each Fade As CheckState In {CheckState.Unchecked, CheckState.Checked}
                    Startup.FadeGUI = Fade
                    Ui.Press(Keys.F7)
                    Assert.Equal(0, Startup.TimerForm.Opacity)
                    Assert.Equal(0, Startup.ResultsForm.Opacity)
                    Ui.Press(Keys.F7)
                    Assert.Equal(0.8, Startup.TimerForm.Opacity, 3)
                    Assert.Equal(0.8, Startup.ResultsForm.Opacity, 3)
                Next
            End Sub)
        Startup.ShowHideAppHotkey = "Ctrl+Shift+H"
        Startup.GUIOpacity = 100
    End Function

End Class
