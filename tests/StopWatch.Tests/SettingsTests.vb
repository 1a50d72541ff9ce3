Imports Microsoft.Win32

Public Class SettingsTests

    <Fact>
    Public Async Function OptionsOkStoresEveryHotkeyAsPressedInStartupAndTheRegistry() As Task
        Await Ui.Run(
            Sub()
                Ui.WhenShown(Of Options_Form)(
                    Sub(Options)
                        Assert.Equal("F9", Options.MtHotkeyBox_Start.Text)
                        Assert.Equal("Ctrl+Shift+H", Options.MtHotkeyBox_ALL.Text)
                        Ui.Raise(Options.MtHotkeyBox_Start, "OnKeyDown", New KeyEventArgs(Keys.F5 Or Keys.Control Or Keys.Shift))
                        Assert.Equal("Ctrl+Shift+F5", Options.MtHotkeyBox_Start.Text)
                        Ui.Raise(Options.MtHotkeyBox_ALL, "OnKeyDown", New KeyEventArgs(Keys.A Or Keys.Alt))
                        Options.CheckBox_LapEnabled.Checked = False
                        Options.Button_OK.PerformClick()
                    End Sub)
                Startup.TimerForm.Menu_Options.PerformClick()
            End Sub)
        Try
            Assert.Equal("Ctrl+Shift+F5", Startup.StartHotkey)
            Assert.Equal("Alt+A", Startup.ShowHideAppHotkey)
            Assert.Equal(CheckState.Unchecked, Startup.LapHotkeyEnabled)
            Assert.Equal("Ctrl+Shift+F5", Ui.Prefs().GetValue("StartHotkey"))
            Assert.Equal("Alt+A", Ui.Prefs().GetValue("ShowHideAppHotkey"))
            Assert.Equal("Unchecked", Ui.Prefs().GetValue("LapHotkeyEnabled"))
            Assert.True(Startup.TimerForm.GlobalHook_Start.Enabled)
        Finally
            Startup.StartHotkey = "F9"
            Startup.ShowHideAppHotkey = "Ctrl+Shift+H"
            Startup.LapHotkeyEnabled = CheckState.Checked
            Startup.WritePrefs()
        End Try
    End Function

    <Fact>
    Public Async Function OptionsOkWithAnUnsetHotkeyMarksItAndStoresNothingAndCancelStoresNothing() As Task
        Dim Warned As Boolean
        Await Ui.Run(
            Sub()
                Ui.WhenShown(Of Options_Form)(
                    Sub(Options)
                        Options.MtHotkeyBox_Start.Text = "F2"
                        Options.MtHotkeyBox_Lap.Text = "(press any hotkey)"
                        Ui.WhenShown(Of Form)(
                            Sub(Message)
                                Warned = True
                                Message.Close()
                            End Sub, "Invalid Hotkeys")
                        Options.Button_OK.PerformClick()
                        Assert.Equal(Color.Red, Options.MtHotkeyBox_Lap.ForeColor)
                        Assert.Equal(Color.Black, Options.MtHotkeyBox_Start.ForeColor)
                        Assert.True(Options.Visible)
                        Options.Button_Cancel.PerformClick()
                        Assert.False(Options.Visible)
                    End Sub)
                Startup.TimerForm.Menu_Options.PerformClick()
            End Sub)
        Assert.True(Warned)
        Assert.Equal("F9", Startup.StartHotkey)
        Assert.Equal("F8", Startup.LapHotkey)
        Assert.Equal("F9", Ui.Prefs().GetValue("StartHotkey", "F9"))
    End Function

    <Fact>
    Public Sub TheFirstRunWritesTheDefaultsAndRemovesTheMarker()
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\" & Startup.PRODUCT_NAME, False)
        Ui.Prefs().SetValue("Just Installed", "True")
        Startup.ReadPrefs()
        Dim Key As RegistryKey = Ui.Prefs()
        Assert.Null(Key.GetValue("Just Installed"))
        Assert.Equal("F9", Key.GetValue("StartHotkey"))
        Assert.Equal("Ctrl+Shift+C", Key.GetValue("ShowControlsHotkey"))
        Assert.Equal("00:00:00", Key.GetValue("StartValue"))
        Assert.Equal(Color.LightGreen.ToArgb(), Key.GetValue("StartTimeColor"))
        Assert.Equal("F9", Startup.StartHotkey)
    End Sub

    <Fact>
    Public Sub EverySettingWrittenIsReadBackTheSame()
        Dim Written As Object() = {False, Color.Blue.ToArgb(), Color.Red.ToArgb(), Color.Green.ToArgb(),
            "A", CheckState.Unchecked, "B", "C", CheckState.Unchecked, CheckState.Unchecked,
            "D", "E", "F", "G", "H", CheckState.Unchecked, CheckState.Unchecked, CheckState.Unchecked,
            CheckState.Unchecked, CheckState.Unchecked, CheckState.Checked, CheckState.Unchecked, 40S,
            CheckState.Checked, New TimeSpan(23, 59, 58), 300S, -20S}
        Dim Settings As Func(Of Object()) =
            Function() {Startup.StopwatchMode, Startup.StartTimeColor.ToArgb(), Startup.StopTimeColor.ToArgb(), Startup.LapTimeColor.ToArgb(),
                Startup.ShowHideAppHotkey, Startup.ShowHideAppHotkeyEnabled, Startup.ShowControlsHotkey, Startup.ShowResultsHotkey,
                Startup.ShowControlsHotkeyEnabled, Startup.ShowResultsHotkeyEnabled, Startup.StartHotkey, Startup.PauseHotkey,
                Startup.StopHotkey, Startup.ClearHotkey, Startup.LapHotkey, Startup.LapHotkeyEnabled, Startup.StartHotkeyEnabled,
                Startup.PauseHotkeyEnabled, Startup.StopHotkeyEnabled, Startup.ClearHotkeyEnabled, Startup.HideGUIAtStartup,
                Startup.FadeGUI, Startup.GUIOpacity, Startup.StopWatchUseStartTime, Startup.StartValue, Startup.LastLocationX,
                Startup.LastLocationY}
        Dim Defaults As Object() = Settings()
        Dim SetAll As Action(Of Object()) =
            Sub(V)
                Startup.StopwatchMode = V(0) : Startup.StartTimeColor = Color.FromArgb(V(1)) : Startup.StopTimeColor = Color.FromArgb(V(2))
                Startup.LapTimeColor = Color.FromArgb(V(3)) : Startup.ShowHideAppHotkey = V(4) : Startup.ShowHideAppHotkeyEnabled = V(5)
                Startup.ShowControlsHotkey = V(6) : Startup.ShowResultsHotkey = V(7) : Startup.ShowControlsHotkeyEnabled = V(8)
                Startup.ShowResultsHotkeyEnabled = V(9) : Startup.StartHotkey = V(10) : Startup.PauseHotkey = V(11)
                Startup.StopHotkey = V(12) : Startup.ClearHotkey = V(13) : Startup.LapHotkey = V(14) : Startup.LapHotkeyEnabled = V(15)
                Startup.StartHotkeyEnabled = V(16) : Startup.PauseHotkeyEnabled = V(17) : Startup.StopHotkeyEnabled = V(18)
                Startup.ClearHotkeyEnabled = V(19) : Startup.HideGUIAtStartup = V(20) : Startup.FadeGUI = V(21)
                Startup.GUIOpacity = V(22) : Startup.StopWatchUseStartTime = V(23) : Startup.StartValue = V(24)
                Startup.LastLocationX = V(25) : Startup.LastLocationY = V(26)
            End Sub
        Try
            SetAll(Written)
            Startup.WritePrefs()
            Assert.Equal("23:59:58", Ui.Prefs().GetValue("StartValue"))
            SetAll(Defaults)
            Startup.ReadPrefs()
            Assert.Equal(Written, Settings())
        Finally
            SetAll(Defaults)
            Startup.WritePrefs()
        End Try
    End Sub

    <Fact>
    Public Sub TheShopAddressComesFromTheVendorKeyWhenItHasOne()
        Dim Vendor As String = "SOFTWARE\Digital River\SoftwarePassport\Sample Vendor\" & Startup.PRODUCT_NAME & "\0\" ' as GetBuyURL spells it
        Registry.CurrentUser.DeleteSubKeyTree(Vendor, False)
        Assert.Equal("http://stopwatch.example", Startup.GetBuyURL())
        Registry.CurrentUser.CreateSubKey(Vendor).SetValue("BuyURL", "http://shop.example/buy")
        Assert.Equal("http://shop.example/buy", Startup.GetBuyURL())
        Registry.CurrentUser.CreateSubKey(Vendor).DeleteValue("BuyURL")
        Assert.Equal("http://stopwatch.example", Startup.GetBuyURL())
    End Sub

End Class
