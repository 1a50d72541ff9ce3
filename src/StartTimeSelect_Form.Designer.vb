<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartTimeSelect_Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents NumericUpDown_Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(StartTimeSelect_Form))
		Me.Button_OK = New System.Windows.Forms.Button
		Me.NumericUpDown_Hours = New System.Windows.Forms.NumericUpDown
		Me.NumericUpDown_Minutes = New System.Windows.Forms.NumericUpDown
		Me.NumericUpDown_Seconds = New System.Windows.Forms.NumericUpDown
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		CType(Me.NumericUpDown_Hours, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NumericUpDown_Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NumericUpDown_Seconds, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Button_OK
		'
		Me.Button_OK.Location = New System.Drawing.Point(152, 8)
		Me.Button_OK.Name = "Button_OK"
		Me.Button_OK.Size = New System.Drawing.Size(56, 24)
		Me.Button_OK.TabIndex = 3
		Me.Button_OK.Text = "OK"
		'
		'NumericUpDown_Hours
		'
		Me.NumericUpDown_Hours.Location = New System.Drawing.Point(8, 10)
		Me.NumericUpDown_Hours.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.NumericUpDown_Hours.Name = "NumericUpDown_Hours"
		Me.NumericUpDown_Hours.ReadOnly = True
		Me.NumericUpDown_Hours.Size = New System.Drawing.Size(40, 20)
		Me.NumericUpDown_Hours.TabIndex = 0
		Me.NumericUpDown_Hours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'NumericUpDown_Minutes
		'
		Me.NumericUpDown_Minutes.Location = New System.Drawing.Point(55, 10)
		Me.NumericUpDown_Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
		Me.NumericUpDown_Minutes.Name = "NumericUpDown_Minutes"
		Me.NumericUpDown_Minutes.ReadOnly = True
		Me.NumericUpDown_Minutes.Size = New System.Drawing.Size(40, 20)
		Me.NumericUpDown_Minutes.TabIndex = 1
		Me.NumericUpDown_Minutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'NumericUpDown_Seconds
		'
		Me.NumericUpDown_Seconds.Location = New System.Drawing.Point(102, 10)
		Me.NumericUpDown_Seconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
		Me.NumericUpDown_Seconds.Name = "NumericUpDown_Seconds"
		Me.NumericUpDown_Seconds.ReadOnly = True
		Me.NumericUpDown_Seconds.Size = New System.Drawing.Size(40, 20)
		Me.NumericUpDown_Seconds.TabIndex = 2
		Me.NumericUpDown_Seconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(49, 12)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(5, 16)
		Me.Label4.TabIndex = 18
		Me.Label4.Text = ":"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(96, 12)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(5, 16)
		Me.Label5.TabIndex = 19
		Me.Label5.Text = ":"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'StartTimeSelect_Form
		'
		Me.AcceptButton = Me.Button_OK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(218, 42)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.NumericUpDown_Seconds)
		Me.Controls.Add(Me.NumericUpDown_Minutes)
		Me.Controls.Add(Me.NumericUpDown_Hours)
		Me.Controls.Add(Me.Button_OK)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "StartTimeSelect_Form"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Ultimate Stopwatch - Start Time"
		CType(Me.NumericUpDown_Hours, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NumericUpDown_Minutes, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NumericUpDown_Seconds, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Button_OK As System.Windows.Forms.Button

End Class
