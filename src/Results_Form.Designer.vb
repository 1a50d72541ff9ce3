Partial Class Results_Form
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

	Friend WithEvents ColumnHeader_Time As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader_Delta As System.Windows.Forms.ColumnHeader
	Friend WithEvents ListView_Results As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader_Num As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader_Percent As System.Windows.Forms.ColumnHeader
	Friend WithEvents Button_Clipboard As System.Windows.Forms.Button
	Friend WithEvents Button_File As System.Windows.Forms.Button
	Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. 
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Results_Form))
    Me.ListView_Results = New System.Windows.Forms.ListView()
    Me.ColumnHeader_Num = New System.Windows.Forms.ColumnHeader()
    Me.ColumnHeader_Time = New System.Windows.Forms.ColumnHeader()
    Me.ColumnHeader_Delta = New System.Windows.Forms.ColumnHeader()
    Me.ColumnHeader_Percent = New System.Windows.Forms.ColumnHeader()
    Me.Button_Clipboard = New System.Windows.Forms.Button()
    Me.Button_File = New System.Windows.Forms.Button()
    Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
    Me.SuspendLayout()
    '
    'ListView_Results
    '
    Me.ListView_Results.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader_Num, Me.ColumnHeader_Time, Me.ColumnHeader_Delta, Me.ColumnHeader_Percent})
    Me.ListView_Results.FullRowSelect = True
    Me.ListView_Results.GridLines = True
    Me.ListView_Results.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
    Me.ListView_Results.LabelWrap = False
    Me.ListView_Results.Location = New System.Drawing.Point(8, 8)
    Me.ListView_Results.Name = "ListView_Results"
    Me.ListView_Results.Size = New System.Drawing.Size(360, 190)
    Me.ListView_Results.TabIndex = 0
    Me.ListView_Results.TabStop = False
    Me.ListView_Results.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader_Num
    '
    Me.ColumnHeader_Num.Text = "#"
    Me.ColumnHeader_Num.Width = 36
    '
    'ColumnHeader_Time
    '
    Me.ColumnHeader_Time.Text = "Time"
    Me.ColumnHeader_Time.Width = 118
    '
    'ColumnHeader_Delta
    '
    Me.ColumnHeader_Delta.Text = "Delta"
    Me.ColumnHeader_Delta.Width = 118
    '
    'ColumnHeader_Percent
    '
    Me.ColumnHeader_Percent.Text = "% of Total"
    Me.ColumnHeader_Percent.Width = 68
    '
    'Button_Clipboard
    '
    Me.Button_Clipboard.Location = New System.Drawing.Point(128, 208)
    Me.Button_Clipboard.Name = "Button_Clipboard"
    Me.Button_Clipboard.Size = New System.Drawing.Size(112, 23)
    Me.Button_Clipboard.TabIndex = 5
    Me.Button_Clipboard.Text = "Copy to Clipboard"
    '
    'Button_File
    '
    Me.Button_File.Location = New System.Drawing.Point(248, 208)
    Me.Button_File.Name = "Button_File"
    Me.Button_File.Size = New System.Drawing.Size(112, 23)
    Me.Button_File.TabIndex = 6
    Me.Button_File.Text = "Save to File"
    '
    'Results_Form
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(376, 239)
    Me.Controls.Add(Me.Button_File)
    Me.Controls.Add(Me.Button_Clipboard)
    Me.Controls.Add(Me.ListView_Results)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = (CType(resources.GetObject("$this.Icon"), System.Drawing.Icon))
    Me.MaximizeBox = False
    Me.Name = "Results_Form"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Ultimate Stopwatch - Results"
    Me.TopMost = True
    Me.ResumeLayout(False)

  End Sub

End Class
