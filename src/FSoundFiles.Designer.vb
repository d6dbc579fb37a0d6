<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSoundFiles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.cmdTestBuilt = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdReset = New System.Windows.Forms.Button
        Me.cmdMag6 = New System.Windows.Forms.Button
        Me.cmdMag7 = New System.Windows.Forms.Button
        Me.cmdMag8 = New System.Windows.Forms.Button
        Me.cmdTest8 = New System.Windows.Forms.Button
        Me.cmdTest7 = New System.Windows.Forms.Button
        Me.cmdTest6 = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'cmdTestBuilt
        '
        Me.cmdTestBuilt.ForeColor = System.Drawing.Color.Black
        Me.cmdTestBuilt.Location = New System.Drawing.Point(322, 12)
        Me.cmdTestBuilt.Name = "cmdTestBuilt"
        Me.cmdTestBuilt.Size = New System.Drawing.Size(155, 28)
        Me.cmdTestBuilt.TabIndex = 0
        Me.cmdTestBuilt.Text = "&Test Built In Sound"
        Me.cmdTestBuilt.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 59)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "The default sound is a klaxon. Sounds play for earthquakes of the magnitude speci" & _
            "fied and above if Alerts are turned on."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(424, 38)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "You can set your own sounds for magnitude 6, 7, and 8+. Files must be WAV files."
        '
        'cmdReset
        '
        Me.cmdReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReset.Location = New System.Drawing.Point(322, 50)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(155, 28)
        Me.cmdReset.TabIndex = 3
        Me.cmdReset.Text = "Reset Sounds"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdMag6
        '
        Me.cmdMag6.ForeColor = System.Drawing.Color.Black
        Me.cmdMag6.Location = New System.Drawing.Point(34, 134)
        Me.cmdMag6.Name = "cmdMag6"
        Me.cmdMag6.Size = New System.Drawing.Size(125, 34)
        Me.cmdMag6.TabIndex = 4
        Me.cmdMag6.Text = "Magnitude 6+"
        Me.cmdMag6.UseVisualStyleBackColor = True
        '
        'cmdMag7
        '
        Me.cmdMag7.ForeColor = System.Drawing.Color.Black
        Me.cmdMag7.Location = New System.Drawing.Point(182, 134)
        Me.cmdMag7.Name = "cmdMag7"
        Me.cmdMag7.Size = New System.Drawing.Size(125, 34)
        Me.cmdMag7.TabIndex = 5
        Me.cmdMag7.Text = "Magnitude 7+"
        Me.cmdMag7.UseVisualStyleBackColor = True
        '
        'cmdMag8
        '
        Me.cmdMag8.ForeColor = System.Drawing.Color.Black
        Me.cmdMag8.Location = New System.Drawing.Point(330, 134)
        Me.cmdMag8.Name = "cmdMag8"
        Me.cmdMag8.Size = New System.Drawing.Size(125, 34)
        Me.cmdMag8.TabIndex = 6
        Me.cmdMag8.Text = "Magnitude 8+"
        Me.cmdMag8.UseVisualStyleBackColor = True
        '
        'cmdTest8
        '
        Me.cmdTest8.Enabled = False
        Me.cmdTest8.Image = My.Resources.Resources.Sound
        Me.cmdTest8.Location = New System.Drawing.Point(330, 174)
        Me.cmdTest8.Name = "cmdTest8"
        Me.cmdTest8.Size = New System.Drawing.Size(125, 23)
        Me.cmdTest8.TabIndex = 7
        Me.cmdTest8.UseVisualStyleBackColor = True
        '
        'cmdTest7
        '
        Me.cmdTest7.Enabled = False
        Me.cmdTest7.Image = My.Resources.Resources.Sound
        Me.cmdTest7.Location = New System.Drawing.Point(182, 174)
        Me.cmdTest7.Name = "cmdTest7"
        Me.cmdTest7.Size = New System.Drawing.Size(125, 23)
        Me.cmdTest7.TabIndex = 8
        Me.cmdTest7.UseVisualStyleBackColor = True
        '
        'cmdTest6
        '
        Me.cmdTest6.Enabled = False
        Me.cmdTest6.Image = My.Resources.Resources.Sound
        Me.cmdTest6.Location = New System.Drawing.Point(34, 174)
        Me.cmdTest6.Name = "cmdTest6"
        Me.cmdTest6.Size = New System.Drawing.Size(125, 23)
        Me.cmdTest6.TabIndex = 9
        Me.cmdTest6.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.Location = New System.Drawing.Point(330, 216)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(125, 25)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'FSoundFiles
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Indigo
        Me.ClientSize = New System.Drawing.Size(489, 253)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdTest6)
        Me.Controls.Add(Me.cmdTest7)
        Me.Controls.Add(Me.cmdTest8)
        Me.Controls.Add(Me.cmdMag8)
        Me.Controls.Add(Me.cmdMag7)
        Me.Controls.Add(Me.cmdMag6)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdTestBuilt)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FSoundFiles"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alert Sound Files"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdTestBuilt As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdMag6 As System.Windows.Forms.Button
    Friend WithEvents cmdMag7 As System.Windows.Forms.Button
    Friend WithEvents cmdMag8 As System.Windows.Forms.Button
    Friend WithEvents cmdTest8 As System.Windows.Forms.Button
    Friend WithEvents cmdTest7 As System.Windows.Forms.Button
    Friend WithEvents cmdTest6 As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
