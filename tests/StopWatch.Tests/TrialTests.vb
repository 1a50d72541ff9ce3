Imports Microsoft.Win32

Public Class TrialTests

    ''' <summary>Puts the licence stand-in's first run the given number of days back.</summary>
    Private Shared Sub FirstRunDaysAgo(ByVal Days As Integer)
        Registry.CurrentUser.CreateSubKey("Software\USReg\" & Startup.PRODUCT_NAME).SetValue("FirstRun", Date.Today.AddDays(-Days).ToString("yyyy-MM-dd"))
        Ui.UseLicence()
    End Sub

    <Fact>
    Public Async Function TheStartShowsTheReminderThenTheSplashThenTheClock() As Task
        Registry.CurrentUser.DeleteSubKeyTree("Software\USReg", False)
        Ui.Prefs().SetValue("Just Installed", "True") ' as start.sh leaves it
        Dim Seen As New List(Of String)
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Dispose()
                Ui.WhenShown(Of PleaseRegister_Form)(
                    Sub(Reminder)
                        Seen.Add(Reminder.Label_TrialStatus.Text)
                        Ui.WhenShown(Of Splash_Form)(
                            Sub(Splash)
                                Seen.Add(Splash.Label_RegisteredTo.Text)
                                Ui.WhenShown(Of Timer_Form)(
                                    Sub(Clock)
                                        Seen.Add(Startup.TimerState)
                                        Clock.Close()
                                    End Sub)
                            End Sub)
                        Reminder.Button_RegisterLater.PerformClick()
                    End Sub)
                Startup.main()
            End Sub)
        Assert.Equal({"1 of 30 days used", "Registered to: ", "Stop"}, Seen)
    End Function

    <Fact>
    Public Async Function TheReminderCountsTheDaysUsedAndRegisterNowOpensRegistration() As Task
        FirstRunDaysAgo(5)
        Dim Registration As Boolean
        Await Ui.Run(
            Sub()
                Dim Reminder As New PleaseRegister_Form
                Reminder.Show()
                Assert.Equal("6 of 30 days used", Reminder.Label_TrialStatus.Text)
                Assert.Equal(6, Reminder.ProgressBar_TrialDays.Value)
                Ui.WhenShown(Of Register_Form)(
                    Sub(Dialog)
                        Registration = True
                        Dialog.Button_Cancel.PerformClick()
                    End Sub)
                Reminder.Button_RegisterNow.PerformClick()
                Reminder.Button_RegisterLater.PerformClick()
                Assert.False(Reminder.Visible)
            End Sub)
        Assert.True(Registration)
    End Function

    <Fact>
    Public Async Function OnceTheTrialIsOverOnlyTheExpiredReminderOpens() As Task
        FirstRunDaysAgo(30)
        Dim Status As String = Nothing
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Dispose()
                Startup.TimerForm = Nothing
                Ui.WhenShown(Of PleaseRegister_Form)(
                    Sub(Reminder)
                        Status = Reminder.Label_TrialStatus.Text
                        Reminder.Button_RegisterLater.PerformClick()
                    End Sub)
                Startup.main()
                Assert.Null(Startup.TimerForm)
            End Sub)
        Assert.Equal("TRIAL EXPIRED", Status)
        Registry.CurrentUser.DeleteSubKeyTree("Software\USReg", False)
    End Function

    <Fact>
    Public Async Function RegistrationRefusesAnyNameAndCode() As Task
        Ui.UseLicence()
        Await Ui.Run(
            Sub()
                For Each Entry As String In {"", "Someone"}
                    Dim Dialog As New Register_Form
                    Dialog.Show()
                    Dialog.TextBox_RegName.Text = Entry
                    Dialog.TextBox_RegCode.Text = Entry
                    Dialog.Button_Register.PerformClick()
                    Assert.Equal("Invalid Reg Name or Reg Code", Dialog.Label_Error.Text)
                    Assert.Equal(Color.Red, Dialog.Label_Error.ForeColor)
                    Dialog.Dispose()
                Next
            End Sub)
    End Function

    <Fact>
    Public Async Function AboutShowsTheSplashWithItsCloseButtonAndDoesNotCloseByItself() As Task
        Ui.UseLicence()
        Await Ui.Run(
            Sub()
                Startup.TimerForm.Menu_About.PerformClick()
                Dim About As Splash_Form = Startup.SplashForm
                Ui.PumpUntil(Function() False, 2.5)
                Assert.True(About.Visible)
                Assert.True(About.Button_Close.Visible)
                Assert.Equal("Registered to: ", About.Label_RegisteredTo.Text)
                About.Button_Close.PerformClick()
                Assert.False(About.Visible)
            End Sub)
    End Function

End Class
