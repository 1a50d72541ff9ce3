' Lets the user pick a start time as hours, minutes and seconds. On load, the spinners are filled
' from the shared StartValue. OK combines them back into StartValue, then calls WritePrefs and
' ReadPrefs.
Imports System.Windows.Forms

Public Class StartTimeSelect_Form
    Inherits System.Windows.Forms.Form


    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.Close()

        ' Calculate Start Value
        Dim hVal As TimeSpan = TimeSpan.FromHours(NumericUpDown_Hours.Value)
        Dim mVal As TimeSpan = TimeSpan.FromMinutes(NumericUpDown_Minutes.Value)
        Dim sVal As TimeSpan = TimeSpan.FromSeconds(NumericUpDown_Seconds.Value)

        ' The three spans are summed, so 1 h, 30 min and 15 s give 01:30:15, and a minutes value
        ' of 90 carries into 1:30:00.
        StartValue = hVal.Add(mVal.Add(sVal))
        WritePrefs()
        ReadPrefs()
    End Sub

    Private Sub StartTimeSelect_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hours ranges from 0 to 23, so whole days in StartValue do not appear in the spinners.
        Dim hVal As Integer = CShort(StartValue.Hours.ToString("00"))
        Dim mVal As Integer = CShort(StartValue.Minutes.ToString("00"))
        Dim sVal As Integer = CShort(StartValue.Seconds.ToString("00"))

        NumericUpDown_Hours.Value = hVal
        NumericUpDown_Minutes.Value = mVal
        NumericUpDown_Seconds.Value = sVal
    End Sub
End Class
