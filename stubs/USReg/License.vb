' Stand-in for the USReg licence library, which cannot be had here. It keeps only the trial: the
' first LicenseCheck stores the first-run date under the current user's Software\USReg key, and
' the trial runs TrialDays whole days from it. RegisterApp refuses every name and code.
Imports Microsoft.Win32

Namespace USReg
    Public Class License
        Public ProductName As String
        Public VersionNumber As String
        Public TrialDays As Short
        Public ReadOnly RegName As String = ""

        ''' <summary>True while trial days are left.</summary>
        Public Function LicenseCheck() As Boolean
            Return TrialDaysLeft > 0
        End Function

        ''' <summary>TrialDays less the whole days since the first run, never more than TrialDays.</summary>
        Public ReadOnly Property TrialDaysLeft() As Integer
            Get
                Dim Key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\USReg\" & ProductName)
                Dim FirstRun As String = Key.GetValue("FirstRun")
                If FirstRun Is Nothing Then
                    FirstRun = Date.Today.ToString("yyyy-MM-dd")
                    Key.SetValue("FirstRun", FirstRun)
                End If
                Key.Close()
                Dim DaysSince As Integer = (Date.Today - Date.ParseExact(FirstRun, "yyyy-MM-dd", Nothing)).Days
                Return TrialDays - Math.Max(DaysSince, 0)
            End Get
        End Property

        Public Function RegisterApp(ByVal Name As String, ByVal Code As String) As Boolean
            Return False
        End Function
    End Class
End Namespace
