Partial Class PleaseRegister_Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label_MayUse As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_Purchase As System.Windows.Forms.LinkLabel
    Friend WithEvents Button_RegisterNow As System.Windows.Forms.Button
    Friend WithEvents Button_RegisterLater As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar_TrialDays As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_DaysLeft As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_TrialStatus As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PleaseRegister_Form))
        Me.Label_MayUse = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabel_Purchase = New System.Windows.Forms.LinkLabel
        Me.Button_RegisterNow = New System.Windows.Forms.Button
        Me.Button_RegisterLater = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ProgressBar_TrialDays = New System.Windows.Forms.ProgressBar
        Me.Label_DaysLeft = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label_TrialStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label_MayUse
        '
        Me.Label_MayUse.Location = New System.Drawing.Point(88, 8)
        Me.Label_MayUse.Name = "Label_MayUse"
        Me.Label_MayUse.Size = New System.Drawing.Size(304, 56)
        Me.Label_MayUse.TabIndex = 0
        Me.Label_MayUse.Text = "You may use Ultimate Stopwatch for up to 30 days to see if it meets your needs. A" & _
        "fter the 30 day trial period, you must either register the software by purchasin" & _
        "g a registration code, or remove it from your system."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(88, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 48)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "To register, point your browser to the Ultimate Stopwatch homepage, and follow th" & _
        "e registration links. You may register via secure online registration using you " & _
        "credit card."
        '
        'LinkLabel_Purchase
        '
        Me.LinkLabel_Purchase.Location = New System.Drawing.Point(8, 112)
        Me.LinkLabel_Purchase.Name = "LinkLabel_Purchase"
        Me.LinkLabel_Purchase.Size = New System.Drawing.Size(384, 16)
        Me.LinkLabel_Purchase.TabIndex = 5
        Me.LinkLabel_Purchase.TabStop = True
        Me.LinkLabel_Purchase.Text = "Purchase Ultimate Stopwatch"
        Me.LinkLabel_Purchase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_RegisterNow
        '
        Me.Button_RegisterNow.Location = New System.Drawing.Point(200, 200)
        Me.Button_RegisterNow.Name = "Button_RegisterNow"
        Me.Button_RegisterNow.Size = New System.Drawing.Size(88, 23)
        Me.Button_RegisterNow.TabIndex = 0
        Me.Button_RegisterNow.Text = "Register Now"
        '
        'Button_RegisterLater
        '
        Me.Button_RegisterLater.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_RegisterLater.Location = New System.Drawing.Point(296, 200)
        Me.Button_RegisterLater.Name = "Button_RegisterLater"
        Me.Button_RegisterLater.Size = New System.Drawing.Size(88, 23)
        Me.Button_RegisterLater.TabIndex = 4
        Me.Button_RegisterLater.Text = "Register Later"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(72, 80)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'ProgressBar_TrialDays
        '
        Me.ProgressBar_TrialDays.Location = New System.Drawing.Point(8, 136)
        Me.ProgressBar_TrialDays.Name = "ProgressBar_TrialDays"
        Me.ProgressBar_TrialDays.Size = New System.Drawing.Size(376, 24)
        Me.ProgressBar_TrialDays.TabIndex = 8
        '
        'Label_DaysLeft
        '
        Me.Label_DaysLeft.Location = New System.Drawing.Point(304, 176)
        Me.Label_DaysLeft.Name = "Label_DaysLeft"
        Me.Label_DaysLeft.Size = New System.Drawing.Size(80, 16)
        Me.Label_DaysLeft.TabIndex = 9
        Me.Label_DaysLeft.Text = "30 Days"
        Me.Label_DaysLeft.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 23)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "|"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(376, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(8, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "|"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "0 Days"
        '
        'Label_TrialStatus
        '
        Me.Label_TrialStatus.Location = New System.Drawing.Point(136, 168)
        Me.Label_TrialStatus.Name = "Label_TrialStatus"
        Me.Label_TrialStatus.Size = New System.Drawing.Size(112, 16)
        Me.Label_TrialStatus.TabIndex = 13
        Me.Label_TrialStatus.Text = "Trial Days Used"
        Me.Label_TrialStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PleaseRegister_Form
        '
        Me.AcceptButton = Me.Button_RegisterNow
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.Button_RegisterLater
        Me.ClientSize = New System.Drawing.Size(392, 231)
        Me.Controls.Add(Me.Label_DaysLeft)
        Me.Controls.Add(Me.Label_TrialStatus)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ProgressBar_TrialDays)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button_RegisterLater)
        Me.Controls.Add(Me.Button_RegisterNow)
        Me.Controls.Add(Me.LinkLabel_Purchase)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_MayUse)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PleaseRegister_Form"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ultimate Stopwatch - UNREGISTERED"
        Me.ResumeLayout(False)

    End Sub

End Class
