''' <summary>
''' Once shown, this form asks where to save and writes each entry of ResultsCollection as one
''' fixed-width text line holding its number, time, delta and percentage, advancing a progress bar
''' per line. Load sets DoSave and starts the timer, and the first tick clears both before calling
''' SaveResults. The save therefore runs once, after the form has appeared. Every path through
''' SaveResults ends by closing the form.
''' </summary>
Public Class SaveProgress_Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Set on load and cleared on the first tick, so a later tick cannot start a second save.
    ''' </summary>
    Dim DoSave As Boolean

    Private Sub SaveProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DoSave = True
        Timer.Enabled = True
    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        If DoSave = True Then
            ' Lets pending messages, such as the form's first paint, run before the save dialog
            ' and the loop hold the UI thread.
            Application.DoEvents()
            Timer.Enabled = False

            DoSave = False
            SaveResults()
        End If
    End Sub

    Private Sub SaveResults()

        Dim dialog As New SaveFileDialog
        Dim NegativeTime As Boolean = False
        Dim myResult As New ResultTime
        Dim IDcount As Short
        Dim timedifference, LineOut As String
        ' Holds the absolute hours, minutes, seconds and milliseconds of the current delta; any
        ' negative part sets NegativeTime so a single minus sign leads the text.
        Dim Deltas(3) As Short

        dialog.FileName = "Ultimate Stopwatch Results.txt"

        If dialog.ShowDialog() = DialogResult.OK Then

            Dim ResultsTextFile As IO.StreamWriter

            Try
                ResultsTextFile = IO.File.CreateText(dialog.FileName)
            Catch exc As Exception
                MsgBox(exc.Message)
                ' A file that cannot be created ends the save and closes the form without writing
                ' anything.
                Close()
                Exit Sub
            End Try

            ' The header widths 5, 20, 20 and 15 match the PadRight widths used for each row, so
            ' the columns line up.
            ResultsTextFile.WriteLine("#".PadRight(5) & "Time".PadRight(20) & "Delta".PadRight(20) & "% of Total".PadRight(15))
            'Setup Progress Bar Parameters
            ProgressBar_Save.Maximum = ResultsCollection.Count
            ' Maximum is the entry count and IDcount rises from 1 to that count, so the bar is
            ' full after the last line.
            ProgressBar_Save.Minimum = 0
            ProgressBar_Save.Value = 0

            'Begin Save Procedure
            ' A write that fails (a full disk) still closes the file, and is reported like a file that
            ' can't be made.
            Try
                Using ResultsTextFile
                    For Each myResult In ResultsCollection
                        'Display progress
                        IDcount += 1
                        ProgressBar_Save.Value = IDcount
                        NegativeTime = False

                        ' TimeSpan parts share the sign of the whole value, so a negative delta
                        ' gives negative parts here; -1.5 s gives Seconds -1 and Milliseconds
                        ' -500.
                        Deltas(0) = myResult.Delta.Hours
                        If Deltas(0) < 0 Then
                            Deltas(0) = Deltas(0) * -1
                            NegativeTime = True
                        End If

                        Deltas(1) = myResult.Delta.Minutes
                        If Deltas(1) < 0 Then
                            Deltas(1) = Deltas(1) * -1
                            NegativeTime = True
                        End If

                        Deltas(2) = myResult.Delta.Seconds
                        If Deltas(2) < 0 Then
                            Deltas(2) = Deltas(2) * -1
                            NegativeTime = True
                        End If

                        ' Milliseconds are padded to four digits and characters 1–2 kept, giving
                        ' hundredths: 500 becomes "0500" and then "50", and 7 becomes "00". So
                        ' -1.5 s is written "-0:00:01.50".
                        Deltas(3) = myResult.Delta.Milliseconds
                        If Deltas(3) < 0 Then
                            Deltas(3) = Deltas(3) * -1
                            NegativeTime = True
                        End If

                        'Work out the difference
                        timedifference = Deltas(0).ToString & ":" & Deltas(1).ToString("00") & ":" & _
                        Deltas(2).ToString("00") & "." & Deltas(3).ToString("0000").Substring(1, 2)

                        'Make Negative times Show
                        If NegativeTime = True Then
                            timedifference = "-" & timedifference
                        End If

                        LineOut = IDcount.ToString.PadRight(5)
                        ' The Time column uses the same hundredths cut as the delta, but without
                        ' sign handling.
                        LineOut &= (myResult.TimeSpan.Hours.ToString & ":" & myResult.TimeSpan.Minutes.ToString("00") & ":" & _
                        myResult.TimeSpan.Seconds.ToString("00") & ":" & myResult.TimeSpan.Milliseconds.ToString("0000").Substring(1, 2)).PadRight(20)
                        LineOut &= timedifference.PadRight(20)

                        Dim ReferenceResult As ResultTime
                        Dim PercentOfTotal, ElapsedSeconds As Double

                        If StopwatchMode Then
                            ' The last entry's time is the total: a 30 s delta against a 120 s
                            ' last time gives 25, written "25%".
                            ReferenceResult = ResultsCollection(ResultsCollection.Count)
                            PercentOfTotal = myResult.Delta.TotalSeconds / ReferenceResult.TimeSpan.TotalSeconds * 100
                            LineOut &= PercentOfTotal.ToString("0") & "%".PadRight(15)
                        Else
                            ' Here the first entry is the reference and the delta is negated, so a
                            ' -15 s delta against a 60 s reference gives 25%.
                            ReferenceResult = ResultsCollection(1)  'First Result is the Reference Timer
                            ElapsedSeconds = myResult.Delta.TotalSeconds * -1
                            PercentOfTotal = ElapsedSeconds / ReferenceResult.TimeSpan.TotalSeconds * 100
                            LineOut &= PercentOfTotal.ToString("0") & "%".PadRight(15)
                        End If

                        'Aligning the Identifier String Above with PadRight method of string class
                        ResultsTextFile.WriteLine(LineOut)
                    Next
                    ResultsTextFile.Close()
                End Using
            Catch exc As Exception
                MsgBox(exc.Message)
            End Try
            ' Reached after a full save or after a write error has been shown.
            Close()

        Else
            Close()
        End If
    End Sub

End Class

''' <summary>
''' One entry of the results: TimeSpan is written in the Time column, and Delta feeds both the Delta
''' and percentage columns; Type is not read by the save.
''' </summary>
Public Class ResultTime
    Private myTimeSpan, myDelta As TimeSpan
    Private myType As String

    Public Property Type() As String
        Get
            Return myType
        End Get
        Set(ByVal Value As String)
            myType = Value
        End Set
    End Property

    Public Property TimeSpan() As TimeSpan
        Get
            Return myTimeSpan
        End Get
        Set(ByVal Value As TimeSpan)
            myTimeSpan = Value
        End Set
    End Property

    Public Property Delta() As TimeSpan
        Get
            Return myDelta
        End Get
        Set(ByVal Value As TimeSpan)
            myDelta = Value
        End Set
    End Property
End Class
