' Shows the trial reminder dialog, judged against a fixed 30-day trial. On load it fills the
' labels and a progress bar from LC.TrialDaysLeft; the buttons then open the registration dialog,
' open the purchase link, or close the form.
Imports System.Math

Public Class PleaseRegister_Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub PleaseRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label_MayUse.Text = "You may use Ultimate Stopwatch for up to " & _
                     30 & " days to see if it meets your needs. After the " & _
                     30 & " day trial period, you must either register the software by purchasing a registration code, or remove it from your system."

        ProgressBar_TrialDays.Minimum = 0
        ProgressBar_TrialDays.Maximum = 30
        ' Days used is 30 minus days left plus one; with 12 days left that gives 19. A result of
        ' 30 or more, or of 0 or less, is shown as expired, with the bar full.
        If ((30 - LC.TrialDaysLeft) + 1 >= 30 Or (30 - LC.TrialDaysLeft) + 1 <= 0) Then
            ProgressBar_TrialDays.Value = 30
            Label_TrialStatus.Text = "TRIAL EXPIRED"
            Label_TrialStatus.ForeColor = Color.Red
        Else
            ' Only values from 1 to 29 reach this line, so they fit the bar's 0 to 30 range.
            ProgressBar_TrialDays.Value = (30 - LC.TrialDaysLeft) + 1
            Label_TrialStatus.Text = CStr((30 - LC.TrialDaysLeft) + 1) & " of " & CStr(30) & " days used"
        End If
        ' Shows the trial length, not the days remaining.
        Label_DaysLeft.Text = 30 & " Days"
    End Sub

    Private Sub Button_RegisterNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RegisterNow.Click
        ' A new registration form is stored in RegisterForm and shown modally, with this form as
        ' its owner.
        RegisterForm = New Register_Form
        RegisterForm.ShowDialog(Me)
    End Sub

    Private Sub Button_RegisterLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RegisterLater.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel_Purchase_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Purchase.LinkClicked
        ' Process.Start hands the purchase address to the shell, which opens it with the system's
        ' default handler.
        System.Diagnostics.Process.Start(Startup.GetBuyURL())
    End Sub

    Private Sub LinkLabel_BulkDiscount_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub
End Class
