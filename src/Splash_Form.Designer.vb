<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Splash_Form
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Timer_CloseSplash As System.Windows.Forms.Timer

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Splash_Form))
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Timer_CloseSplash = New System.Windows.Forms.Timer(Me.components)
		Me.Button_Close = New System.Windows.Forms.Button
		Me.Label_RegisteredTo = New System.Windows.Forms.Label
		Me.LinkLabel_Homepage = New System.Windows.Forms.LinkLabel
		Me.SuspendLayout()
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(72, 80)
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Arial Black", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(80, 32)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(256, 56)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Ultimate"
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Arial Black", 39.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(0, 88)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(336, 72)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Stopwatch"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 168)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(312, 16)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "Copyright © 2006, Sample Author, All Rights Reserved"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(251, 144)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(64, 16)
		Me.Label4.TabIndex = 4
		Me.Label4.Text = "Version 1.0"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Timer_CloseSplash
		'
		Me.Timer_CloseSplash.Enabled = True
		Me.Timer_CloseSplash.Interval = 2000
		'
		'Button_Close
		'
		Me.Button_Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Button_Close.Location = New System.Drawing.Point(250, 192)
		Me.Button_Close.Name = "Button_Close"
		Me.Button_Close.Size = New System.Drawing.Size(64, 23)
		Me.Button_Close.TabIndex = 0
		Me.Button_Close.Text = "Close"
		'
		'Label_RegisteredTo
		'
		Me.Label_RegisteredTo.Location = New System.Drawing.Point(96, 16)
		Me.Label_RegisteredTo.Name = "Label_RegisteredTo"
		Me.Label_RegisteredTo.Size = New System.Drawing.Size(216, 16)
		Me.Label_RegisteredTo.TabIndex = 7
		Me.Label_RegisteredTo.Text = "Registered To: "
		Me.Label_RegisteredTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LinkLabel_Homepage
		'
		Me.LinkLabel_Homepage.Location = New System.Drawing.Point(8, 192)
		Me.LinkLabel_Homepage.Name = "LinkLabel_Homepage"
		Me.LinkLabel_Homepage.Size = New System.Drawing.Size(232, 20)
		Me.LinkLabel_Homepage.TabIndex = 1
		Me.LinkLabel_Homepage.TabStop = True
		Me.LinkLabel_Homepage.Text = "http://stopwatch.example"
		Me.LinkLabel_Homepage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Splash_Form
		'
		Me.AcceptButton = Me.Button_Close
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.Button_Close
		Me.ClientSize = New System.Drawing.Size(328, 224)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.LinkLabel_Homepage)
		Me.Controls.Add(Me.Label_RegisteredTo)
		Me.Controls.Add(Me.Button_Close)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.PictureBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "Splash_Form"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Splash"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Button_Close As System.Windows.Forms.Button
	Friend WithEvents Label_RegisteredTo As System.Windows.Forms.Label
	Friend WithEvents LinkLabel_Homepage As System.Windows.Forms.LinkLabel

End Class
