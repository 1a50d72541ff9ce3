''' <summary>Runs form code on a thread of its own, as the program's UI thread runs it.</summary>
Friend Module Ui
    ''' <summary>
    ''' Starts from the module defaults with a new clock in Startup.TimerForm, runs the action, then
    ''' closes the forms it opened, also when it fails, so that no later WhenShown finds one of them.
    ''' </summary>
    Function Run(ByVal Action As Action) As Task
        Dim Done As New TaskCompletionSource(Of Boolean)
        Dim UiThread As New Threading.Thread(
            Sub()
                Dim Failure As Exception = Nothing
                Try
                    Startup.ResultsCollection = New Collection
                    Startup.TimerState = "Stop"
                    Startup.StopwatchMode = True
                    Startup.StartValue = TimeSpan.Zero
                    Startup.StopWatchUseStartTime = CheckState.Unchecked
                    Startup.ShowResults = False
                    Startup.ShowControls = False
                    Startup.TimerForm = New Timer_Form
                    Action()
                Catch ex As Exception
                    Failure = ex
                Finally
                    Startup.TimerForm?.Timer.Stop()
                    Threading.Thread.Sleep(50) ' lets a running ProcessCounter finish
                    For Each Open As Form In Application.OpenForms.Cast(Of Form)().Concat({Startup.TimerForm, Startup.ControlsForm, Startup.ResultsForm, Startup.SplashForm}).ToList()
                        If Open IsNot Nothing Then Open.Dispose()
                    Next
                    Startup.ControlsForm = Nothing
                    Startup.ResultsForm = Nothing
                    Startup.SplashForm = Nothing
                End Try
                If Failure Is Nothing Then Done.SetResult(True) Else Done.SetException(Failure)
            End Sub)
        UiThread.SetApartmentState(Threading.ApartmentState.STA)
        UiThread.Start()
        Return Done.Task
    End Function

    ''' <summary>Processes the thread's messages until the condition holds or the seconds run out.</summary>
    Sub PumpUntil(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Double = 5)
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do Until Condition() Or Now > Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Answers the next modal dialog of the given kind (and title) from inside its own message loop.</summary>
    Sub WhenShown(Of T As Form)(ByVal Answer As Action(Of T), Optional ByVal Title As String = Nothing)
        Dim Poll As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Poll.Tick,
            Sub()
                Dim Shown As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(F) Title Is Nothing OrElse F.Text = Title)
                If Shown IsNot Nothing AndAlso Shown.Visible Then
                    Poll.Dispose()
                    Answer(Shown)
                End If
            End Sub
        Poll.Start()
    End Sub

    ''' <summary>A key-down message, as a key pressed in the program reaches the clock's global hook.</summary>
    Sub Press(ByVal Key As Keys)
        Startup.TimerForm.GlobalHook_Start.PreFilterMessage(Message.Create(IntPtr.Zero, &H100, New IntPtr(Key), IntPtr.Zero))
    End Sub

    ''' <summary>Raises a control's own event (OnMouseUp, OnKeyDown...) as a real mouse or key would.</summary>
    Sub Raise(ByVal Target As Control, ByVal Handler As String, ByVal Args As EventArgs)
        GetType(Control).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    ''' <summary>The picture's image as PNG bytes, to compare what two pictures show.</summary>
    Function Pixels(ByVal Picture As PictureBox) As Byte()
        Dim Stream As New IO.MemoryStream
        Picture.Image.Save(Stream, Imaging.ImageFormat.Png)
        Return Stream.ToArray()
    End Function

    ''' <summary>The program's settings key in the current user's registry.</summary>
    Function Prefs() As Microsoft.Win32.RegistryKey
        Return Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\" & Startup.PRODUCT_NAME)
    End Function

    ''' <summary>The licence as Startup.main sets it up.</summary>
    Sub UseLicence()
        Startup.LC = New USReg.License With {.ProductName = Startup.PRODUCT_NAME, .TrialDays = Startup.TRIAL_DAYS}
    End Sub

    ''' <summary>The result recorded at the 1-based position.</summary>
    Function Result(ByVal Index As Integer) As ResultTime
        Return Startup.ResultsCollection(Index)
    End Function
End Module
