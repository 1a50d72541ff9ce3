''' <summary>
''' Shows a splash window that closes itself on the first tick of Timer_CloseSplash, or when
''' Button_Close is clicked. The timer is disabled before closing so it cannot tick again. The
''' homepage link passes a web address to Process.Start, which opens it with the system's default
''' handler.
''' </summary>
Public Class Splash_Form
    Inherits System.Windows.Forms.Form

    Private Sub Splash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Timer_CloseSplash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_CloseSplash.Tick
        Timer_CloseSplash.Enabled = False
        Me.Close()
    End Sub

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel_Homepage_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Homepage.LinkClicked
        System.Diagnostics.Process.Start("http://stopwatch.example")
    End Sub
End Class
