' Starts the application and holds its shared state. Sub main creates a License, fills it from the
' product constants and calls LicenseCheck. When that passes, main loads saved settings with
' ReadPrefs, builds the timer form, then shows the nag, splash and timer dialogs one after
' another. The module-level fields hold the form instances and user settings that the forms read
' and change, and ReadPrefs and WritePrefs copy those settings to and from a per-user registry
' key. GetBuyURL reads a purchase link from the registry and falls back to a fixed address.
Imports Microsoft.Win32
Imports USReg
Module Startup

#Region " Product Specific Code "

    Public Const PRODUCT_NAME As String = "Ultimate Stopwatch"
    Public Const VERSION_NUMBER As String = "1.0"


    ''' <summary>
    ''' Copied into TrialDays by main before LicenseCheck runs.
    ''' </summary>
    Public Const TRIAL_DAYS As Int16 = 30


#End Region ' Product Specific Code

#Region " Variables "

    ''' <summary>
    ''' Form instances are kept at module level so any form can reach another; ThankYou_Form's OK
    ''' handler, for instance, closes RegisterForm and PleaseRegisterForm and disables
    ''' TimerForm.Menu_Register through these fields.
    ''' </summary>
    Public TimerForm As Timer_Form
    Public OptionsForm As Options_Form
    Public ResultsCollection As New Collection
    Public CountdownTimeForm As StartTimeSelect_Form
    Public ResultsForm As Results_Form
    Public SaveProgressForm As SaveProgress_Form
    Public ControlsForm As Controls_Form
    Public SplashForm As Splash_Form
    Public RegisterForm As Register_Form
    Public PleaseRegisterForm As PleaseRegister_Form
    Public ThankYouForm As ThankYou_Form

    Public LC As License

    ''' <summary>
    ''' These initializers are the defaults that WritePrefs saves on a first run; afterwards
    ''' ReadPrefs replaces the colors with the ARGB integers stored in the registry.
    ''' </summary>
    Public StartTimeColor As Color = Color.LightGreen
    Public StopTimeColor As Color = Color.LightPink
    Public LapTimeColor As Color = Color.Transparent

    Public ShowHideAppHotkey As String = "Ctrl+Shift+H"
    Public ShowHideAppHotkeyEnabled As CheckState = CheckState.Checked

    Public ShowControlsHotkey As String = "Ctrl+Shift+C"
    Public ShowResultsHotkey As String = "Ctrl+Shift+R"
    Public ShowControlsHotkeyEnabled As CheckState = CheckState.Checked
    Public ShowResultsHotkeyEnabled As CheckState = CheckState.Checked

    Public LapHotkey As String = "F8"
    Public StartHotkey As String = "F9"
    Public PauseHotkey As String = "F10"
    Public StopHotkey As String = "F11"
    Public ClearHotkey As String = "F12"
    Public LapHotkeyEnabled As CheckState = CheckState.Checked
    Public StartHotkeyEnabled As CheckState = CheckState.Checked
    Public PauseHotkeyEnabled As CheckState = CheckState.Checked
    Public StopHotkeyEnabled As CheckState = CheckState.Checked
    Public ClearHotkeyEnabled As CheckState = CheckState.Checked

    ''' <summary>
    ''' CheckState settings are saved as the text "Checked" or "Unchecked"; ReadPrefs matches only
    ''' those two strings, so any other stored text leaves the current value in place.
    ''' </summary>
    Public HideGUIAtStartup As CheckState = CheckState.Unchecked

    Public FadeGUI As CheckState = CheckState.Checked
    ''' <summary>
    ''' Saved as a string because SetValue stores non-Int32 values as text, and converted back to
    ''' Int16 implicitly when read.
    ''' </summary>
    Public GUIOpacity As Int16 = 100

    Public StopWatchUseStartTime As CheckState = CheckState.Unchecked

    Public StopwatchMode As Boolean = True

    Public ShowResults As Boolean = False
    Public ShowControls As Boolean = False

    ''' <summary>
    ''' Not persisted, so every launch begins in the "Stop" state.
    ''' </summary>
    Friend TimerState As String = "Stop"
    ''' <summary>
    ''' Persisted as TimeSpan text such as "00:05:30" and parsed back field by field in ReadPrefs.
    ''' </summary>
    Public StartValue As TimeSpan = timespan.zero
    Public LastLocationX As Int16 = 0
    Public LastLocationY As Int16 = 0

    Public DoShowControls As Boolean = False
    Public DoShowResults As Boolean = False
    Public StopEvent As Boolean = False

#End Region ' Variables

    Sub main()
        LC = New License

        With LC
            .ProductName = PRODUCT_NAME
            .VersionNumber = VERSION_NUMBER
            .TrialDays = TRIAL_DAYS
        End With

        ' When LicenseCheck fails, settings are never read and only the nag form is shown.
        If LC.LicenseCheck() Then

            ReadPrefs()           ' Load last settings/defaults

            TimerForm = New Timer_Form

            ' Any TrialDaysLeft other than -1 shows the nag dialog before the splash; -1 skips it
            ' and disables the Register menu.
            If Not LC.TrialDaysLeft = -1 Then
                PleaseRegisterForm = New PleaseRegister_Form
                PleaseRegisterForm.ShowDialog()        ' Load the nag form
            Else
                TimerForm.Menu_Register.Enabled = False
            End If

            ' Each ShowDialog blocks, so the splash must be closed before the timer form appears.
            SplashForm = New Splash_Form       ' Load the Splash screen
            With SplashForm
                .Button_Close.Visible = False
                .Height = 192
                .Label_RegisteredTo.Text = "Registered to: " & LC.RegName
                .ShowDialog()
            End With

            ' Sub main returns only after this modal dialog closes.
            TimerForm.ShowDialog()             ' Load the first form
        Else
            PleaseRegisterForm = New PleaseRegister_Form
            PleaseRegisterForm.ShowDialog()
        End If
    End Sub

    Friend Function GetBuyURL() As String
        Dim _rgKey As Microsoft.Win32.RegistryKey

        ' Both hives are opened read-only: the machine-wide key is tried first and the per-user
        ' key only when it is absent.
        _rgKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Digital River\SoftwarePassport\Sample Vendor\Ultimate Stopwatch\0\", False)

        If _rgKey Is Nothing Then
            _rgKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Digital River\SoftwarePassport\Sample Vendor\Ultimate Stopwatch\0\", False)
        End If

        If Not _rgKey Is Nothing Then
            ' GetValue returns Nothing when the value is missing, which triggers the same fallback
            ' as a missing key.
            GetBuyURL = _rgKey.GetValue("BuyURL")

            If GetBuyURL Is Nothing Then
                GetBuyURL = "http://stopwatch.example"
            End If
        Else
            GetBuyURL = "http://stopwatch.example"
        End If
    End Function

    Public Sub ReadPrefs()
        Dim _rgSubKey As Microsoft.Win32.RegistryKey
        Dim _StartValue As String
        Dim _SV, _SVMin, _SVSec As TimeSpan

        ' Opened writable because the install flag may be deleted below.
        _rgSubKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Ultimate Stopwatch", True)

        ' On a first run the flag is present, so WritePrefs first saves the in-memory defaults and
        ' the reads below then find every value.
        If Not _rgSubKey.GetValue("Just Installed") Is Nothing Then
            Call WritePrefs()
            _rgSubKey.Close()
            ' Reopened after closing so the reads see the key as WritePrefs left it.
            _rgSubKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Ultimate Stopwatch", True)

            Try
                ' The True argument makes DeleteValue throw if the value has already gone; the
                ' error is only shown in a message box and loading continues.
                _rgSubKey.DeleteValue("Just Installed", True)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' Stored text and integers are converted implicitly to each field's type, for example
        ' "True" to Boolean.
        StopwatchMode = _rgSubKey.GetValue("StopwatchMode")
        StartTimeColor = Color.FromArgb(_rgSubKey.GetValue("StartTimeColor"))
        StopTimeColor = Color.FromArgb(_rgSubKey.GetValue("StopTimeColor"))
        LapTimeColor = Color.FromArgb(_rgSubKey.GetValue("LapTimeColor"))

        ShowHideAppHotkey = _rgSubKey.GetValue("ShowHideAppHotkey")
        ' Registry values come back as objects, so the string cases compare against the enum names
        ' that WritePrefs stored.
        Select Case _rgSubKey.GetValue("ShowHideAppHotkeyEnabled")
            Case "Checked" : ShowHideAppHotkeyEnabled = CheckState.Checked
            Case "Unchecked" : ShowHideAppHotkeyEnabled = CheckState.Unchecked
        End Select

        ShowControlsHotkey = _rgSubKey.GetValue("ShowControlsHotkey")
        ShowResultsHotkey = _rgSubKey.GetValue("ShowResultsHotkey")

        Select Case _rgSubKey.GetValue("ShowControlsHotkeyEnabled")
            Case "Checked" : ShowControlsHotkeyEnabled = CheckState.Checked
            Case "Unchecked" : ShowControlsHotkeyEnabled = CheckState.Unchecked
        End Select
        Select Case _rgSubKey.GetValue("ShowResultsHotkeyEnabled")
            Case "Checked" : ShowResultsHotkeyEnabled = CheckState.Checked
            Case "Unchecked" : ShowResultsHotkeyEnabled = CheckState.Unchecked
        End Select

        StartHotkey = _rgSubKey.GetValue("StartHotkey")
        PauseHotkey = _rgSubKey.GetValue("PauseHotkey")
        StopHotkey = _rgSubKey.GetValue("StopHotkey")
        ClearHotkey = _rgSubKey.GetValue("ClearHotkey")
        LapHotkey = _rgSubKey.GetValue("LapHotkey")
        Select Case _rgsubkey.GetValue("LapHotkeyEnabled")
            Case "Checked" : LapHotkeyEnabled = CheckState.Checked
            Case "Unchecked" : LapHotkeyEnabled = CheckState.Unchecked
        End Select
        Select Case _rgSubKey.GetValue("StartHotkeyEnabled")
            Case "Checked" : StartHotkeyEnabled = CheckState.Checked
            Case "Unchecked" : StartHotkeyEnabled = CheckState.Unchecked
        End Select
        Select Case _rgSubKey.GetValue("PauseHotkeyEnabled")
            Case "Checked" : PauseHotkeyEnabled = CheckState.Checked
            Case "Unchecked" : PauseHotkeyEnabled = CheckState.Unchecked
        End Select
        Select Case _rgSubKey.GetValue("StopHotkeyEnabled")
            Case "Checked" : StopHotkeyEnabled = CheckState.Checked
            Case "Unchecked" : StopHotkeyEnabled = CheckState.Unchecked
        End Select
        Select Case _rgSubKey.GetValue("ClearHotkeyEnabled")
            Case "Checked" : ClearHotkeyEnabled = CheckState.Checked
            Case "Unchecked" : ClearHotkeyEnabled = CheckState.Unchecked
        End Select

        Select Case _rgSubKey.GetValue("HideGUIAtStartup")
            Case "Checked" : HideGUIAtStartup = CheckState.Checked
            Case "Unchecked" : HideGUIAtStartup = CheckState.Unchecked
        End Select
        Select Case _rgSubKey.GetValue("FadeGUI")
            Case "Checked" : FadeGUI = CheckState.Checked
            Case "Unchecked" : FadeGUI = CheckState.Unchecked
        End Select
        GUIOpacity = _rgSubKey.GetValue("GUIOpacity")

        Select Case _rgSubKey.GetValue("StopWatchUseStartTime")
            Case "Checked" : StopWatchUseStartTime = CheckState.Checked
            Case "Unchecked" : StopWatchUseStartTime = CheckState.Unchecked
        End Select

        ' GetValue returns Nothing when no start value was ever saved, which selects the zero
        ' branch.
        _StartValue = _rgSubKey.GetValue("StartValue")

        If Not _StartValue Is Nothing Then
            ' Reads fixed positions: "01:05:30" gives 1 hour from characters 0-1, 5 minutes from
            ' characters 3-4 and 30 seconds from characters 6-7, which add up to 1:05:30.
            _SV = TimeSpan.FromHours(CDbl(_StartValue.Substring(0, 2)))
            _SVMin = TimeSpan.FromMinutes(CDbl(_StartValue.Substring(3, 2)))
            _SVSec = TimeSpan.FromSeconds(CDbl(_StartValue.Substring(6, 2)))
            _SV = _SV.Add(_SVMin.Add(_SVSec))
            StartValue = _SV
        Else
            StartValue = TimeSpan.Zero
        End If

        LastLocationX = _rgSubKey.GetValue("LastLocationX")
        LastLocationY = _rgSubKey.GetValue("LastLocationY")
        _rgSubKey.Close()
    End Sub

    Public Sub WritePrefs()
        Dim _rgKey As Microsoft.Win32.RegistryKey

        ' CreateSubKey opens the child key if it exists or creates it, so the parent SOFTWARE key
        ' can be closed once the child handle is held.
        _rgKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
        Dim _rgSoftwareKey As Microsoft.Win32.RegistryKey = _rgKey
        ' Registry key names ignore case, so this is the same key that ReadPrefs opens as
        ' "Ultimate Stopwatch".
        _rgKey = _rgKey.CreateSubKey("Ultimate StopWatch")
        _rgSoftwareKey.Close()

        ' ToArgb yields an Int32, which SetValue stores as a DWORD that Color.FromArgb can read
        ' back.
        _rgKey.SetValue("LapTimeColor", LapTimeColor.ToArgb)
        _rgKey.SetValue("StopTimeColor", StopTimeColor.ToArgb)
        _rgKey.SetValue("StartTimeColor", StartTimeColor.ToArgb)

        _rgKey.SetValue("ShowHideAppHotkey", ShowHideAppHotkey)
        ' An enum is not an Int32, so SetValue stores its ToString text, for example "Checked".
        _rgKey.SetValue("ShowHideAppHotkeyEnabled", ShowHideAppHotkeyEnabled)
        _rgKey.SetValue("ShowControlsHotkey", ShowControlsHotkey)
        _rgKey.SetValue("ShowResultsHotkey", ShowResultsHotkey)
        _rgKey.SetValue("ShowControlsHotkeyEnabled", ShowControlsHotkeyEnabled)
        _rgKey.SetValue("ShowResultsHotkeyEnabled", ShowResultsHotkeyEnabled)

        _rgKey.SetValue("StartHotkey", StartHotkey)
        _rgKey.SetValue("StopHotkey", StopHotkey)
        _rgKey.SetValue("PauseHotkey", PauseHotkey)
        _rgKey.SetValue("ClearHotkey", ClearHotkey)
        _rgKey.SetValue("LapHotkey", LapHotkey)
        _rgKey.SetValue("StartHotkeyEnabled", StartHotkeyEnabled)
        _rgKey.SetValue("StopHotkeyEnabled", StopHotkeyEnabled)
        _rgKey.SetValue("PauseHotkeyEnabled", PauseHotkeyEnabled)
        _rgKey.SetValue("ClearHotkeyEnabled", ClearHotkeyEnabled)
        _rgKey.SetValue("LapHotkeyEnabled", LapHotkeyEnabled)

        _rgKey.SetValue("HideGUIAtStartup", HideGUIAtStartup)
        _rgKey.SetValue("FadeGUI", FadeGUI)
        _rgKey.SetValue("GUIOpacity", GUIOpacity)
        ' Stored as TimeSpan text in the hh:mm:ss layout that ReadPrefs slices by position.
        _rgKey.SetValue("StartValue", StartValue)
        _rgKey.SetValue("StopWatchUseStartTime", StopWatchUseStartTime)
        _rgKey.SetValue("StopwatchMode", StopwatchMode)
        _rgKey.SetValue("LastLocationX", LastLocationX)
        _rgKey.SetValue("LastLocationY", LastLocationY)
        _rgKey.Close()
    End Sub

End Module
