''' <summary>
''' Passes the name and code from two text boxes to LC.RegisterApp; a True result opens a thank-you
''' dialog owned by this form, and any other result shows a red error message.
''' </summary>
Public Class Register_Form

#Region "  Register Form Load  "
    Private Sub Register_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
#End Region
#Region "  Register Buttons  "

    Private Sub Button_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Button_Register_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Register.Click
        If LC.RegisterApp(TextBox_RegName.Text, TextBox_RegCode.Text) = True Then
            ThankYouForm = New ThankYou_Form
            ' ShowDialog blocks here until the thank-you dialog closes, and this form stays open
            ' afterwards.
            ThankYouForm.ShowDialog(Me)
        Else
            ' The form stays open, so the user can correct either field and press Register again.
            Label_Error.Text = "Invalid Reg Name or Reg Code"
            Label_Error.ForeColor = Color.Red
        End If
    End Sub
#End Region
End Class
