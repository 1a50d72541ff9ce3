Public Class ThankYou_Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Closes every open registration window and turns off the Register menu. RegisterForm and
    ''' PleaseRegisterForm must both exist at this point.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Me.Close()
        RegisterForm.Close()
        PleaseRegisterForm.Close()
        TimerForm.Menu_Register.Enabled = False
    End Sub
End Class
