Public Class ClockTests

    <Fact>
    Public Async Function StartThenStopRecordsAStartAndAStopResult() As Task
        Await Ui.Run(
            Sub()
                Startup.TimerForm = New Timer_Form
                Startup.TimerForm.Menu_Start.PerformClick()
                Startup.TimerForm.Menu_Stop.PerformClick()
            End Sub)
        Assert.Equal(2, Startup.ResultsCollection.Count)
        Assert.Equal("Start", Startup.ResultsCollection(1).Type)
        Assert.Equal("Stop", Startup.ResultsCollection(2).Type)
        Assert.Equal("Stop", Startup.TimerState)
    End Function

End Class
