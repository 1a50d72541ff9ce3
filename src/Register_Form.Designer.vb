Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Register_Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_RegName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RegCode As System.Windows.Forms.TextBox
    Friend WithEvents Button_Register As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label_Error As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Register_Form))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox_RegName = New System.Windows.Forms.TextBox
        Me.TextBox_RegCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button_Register = New System.Windows.Forms.Button
        Me.Button_Cancel = New System.Windows.Forms.Button
        Me.Label_Error = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Registered Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Registration Code:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox_RegName
        '
        Me.TextBox_RegName.Location = New System.Drawing.Point(104, 56)
        Me.TextBox_RegName.Name = "TextBox_RegName"
        Me.TextBox_RegName.Size = New System.Drawing.Size(304, 20)
        Me.TextBox_RegName.TabIndex = 0
        Me.TextBox_RegName.Text = ""
        '
        'TextBox_RegCode
        '
        Me.TextBox_RegCode.Location = New System.Drawing.Point(104, 80)
        Me.TextBox_RegCode.Name = "TextBox_RegCode"
        Me.TextBox_RegCode.Size = New System.Drawing.Size(304, 20)
        Me.TextBox_RegCode.TabIndex = 1
        Me.TextBox_RegCode.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(400, 40)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Enter your name and registration code exactly as given to you. Your name and regi" & _
            "stration code are case sensitive; the registration process will not succeed unle" & _
            "ss entered exactly."
        '
        'Button_Register
        '
        Me.Button_Register.Location = New System.Drawing.Point(240, 112)
        Me.Button_Register.Name = "Button_Register"
        Me.Button_Register.Size = New System.Drawing.Size(80, 23)
        Me.Button_Register.TabIndex = 2
        Me.Button_Register.Text = "Register"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Cancel.Location = New System.Drawing.Point(328, 112)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(80, 23)
        Me.Button_Cancel.TabIndex = 3
        Me.Button_Cancel.Text = "Cancel"
        '
        'Label_Error
        '
        Me.Label_Error.Location = New System.Drawing.Point(8, 112)
        Me.Label_Error.Name = "Label_Error"
        Me.Label_Error.Size = New System.Drawing.Size(224, 20)
        Me.Label_Error.TabIndex = 10
        Me.Label_Error.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Register_Form
        '
        Me.AcceptButton = Me.Button_Register
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.Button_Cancel
        Me.ClientSize = New System.Drawing.Size(416, 143)
        Me.Controls.Add(Me.Label_Error)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button_Register)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox_RegCode)
        Me.Controls.Add(Me.TextBox_RegName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Register_Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ultimate Stopwatch - Register"
        Me.ResumeLayout(False)

    End Sub

End Class
