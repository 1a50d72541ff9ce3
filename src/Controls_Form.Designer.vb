Partial Public Class Controls_Form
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents Button_Start As System.Windows.Forms.Button
    Friend WithEvents Button_Stop As System.Windows.Forms.Button
    Friend WithEvents Button_Pause As System.Windows.Forms.Button
    Friend WithEvents Button_Lap As System.Windows.Forms.Button
    Friend WithEvents Button_Clear As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Controls_Form))
        Me.Button_Start = New System.Windows.Forms.Button
        Me.Button_Stop = New System.Windows.Forms.Button
        Me.Button_Pause = New System.Windows.Forms.Button
        Me.Button_Lap = New System.Windows.Forms.Button
        Me.Button_Clear = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Button_Start
        '
        Me.Button_Start.Location = New System.Drawing.Point(8, 8)
        Me.Button_Start.Name = "Button_Start"
        Me.Button_Start.Size = New System.Drawing.Size(64, 23)
        Me.Button_Start.TabIndex = 0
        Me.Button_Start.Text = "Start"
        '
        'Button_Stop
        '
        Me.Button_Stop.Location = New System.Drawing.Point(156, 8)
        Me.Button_Stop.Name = "Button_Stop"
        Me.Button_Stop.Size = New System.Drawing.Size(64, 23)
        Me.Button_Stop.TabIndex = 2
        Me.Button_Stop.Text = "Stop"
        '
        'Button_Pause
        '
        Me.Button_Pause.Location = New System.Drawing.Point(82, 8)
        Me.Button_Pause.Name = "Button_Pause"
        Me.Button_Pause.Size = New System.Drawing.Size(64, 23)
        Me.Button_Pause.TabIndex = 1
        Me.Button_Pause.Text = "Pause"
        '
        'Button_Lap
        '
        Me.Button_Lap.Location = New System.Drawing.Point(304, 8)
        Me.Button_Lap.Name = "Button_Lap"
        Me.Button_Lap.Size = New System.Drawing.Size(64, 23)
        Me.Button_Lap.TabIndex = 4
        Me.Button_Lap.Text = "Lap Time"
        '
        'Button_Clear
        '
        Me.Button_Clear.Location = New System.Drawing.Point(230, 8)
        Me.Button_Clear.Name = "Button_Clear"
        Me.Button_Clear.Size = New System.Drawing.Size(64, 23)
        Me.Button_Clear.TabIndex = 3
        Me.Button_Clear.Text = "Clear"
        '
        'Controls_Form
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 40)
        Me.Controls.Add(Me.Button_Clear)
        Me.Controls.Add(Me.Button_Lap)
        Me.Controls.Add(Me.Button_Pause)
        Me.Controls.Add(Me.Button_Stop)
        Me.Controls.Add(Me.Button_Start)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Controls_Form"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ultimate Stopwatch - Controls"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
