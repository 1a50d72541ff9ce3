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

    <Fact>
    Public Async Function HelpHandsTheViewerTheShippedHelpFile() As Task
        Dim Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim Viewer As String = IO.Path.Combine(Folder, "viewer")
        IO.File.WriteAllText(Viewer, "#!/bin/sh" & vbLf & "cd """ & Folder & """ && echo ""$1"" > shown && mv shown opened" & vbLf)
        Process.Start("chmod", "+x """ & Viewer & """").WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Viewer)
        Await Ui.Run(
            Sub()
                Startup.TimerForm = New Timer_Form
                Startup.TimerForm.Menu_Help.PerformClick()
            End Sub)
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
