<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPopup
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrLoad = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClose = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslblNumQuakes = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslblMagMag = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslblbtnSave = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslblbtnGoToQVS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.EQDate_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQMagnitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EQLocation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.event_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.network_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.file_source = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DasControlBox1 = New DASControlBoxHeader.DASControlBox()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrLoad
        '
        '
        'tmrClose
        '
        Me.tmrClose.Interval = 1000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.sslblNumQuakes, Me.ToolStripStatusLabel2, Me.sslblMagMag, Me.sslblbtnSave, Me.sslblbtnGoToQVS, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 25)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(390, 25)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(32, 20)
        Me.ToolStripStatusLabel1.Text = "New:"
        '
        'sslblNumQuakes
        '
        Me.sslblNumQuakes.AutoSize = False
        Me.sslblNumQuakes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.sslblNumQuakes.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslblNumQuakes.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.sslblNumQuakes.Name = "sslblNumQuakes"
        Me.sslblNumQuakes.Size = New System.Drawing.Size(50, 20)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(54, 20)
        Me.ToolStripStatusLabel2.Text = "Max mag:"
        '
        'sslblMagMag
        '
        Me.sslblMagMag.AutoSize = False
        Me.sslblMagMag.BackColor = System.Drawing.Color.WhiteSmoke
        Me.sslblMagMag.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslblMagMag.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.sslblMagMag.Name = "sslblMagMag"
        Me.sslblMagMag.Size = New System.Drawing.Size(60, 20)
        '
        'sslblbtnSave
        '
        Me.sslblbtnSave.AutoSize = False
        Me.sslblbtnSave.BackColor = System.Drawing.Color.Gainsboro
        Me.sslblbtnSave.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslblbtnSave.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.sslblbtnSave.Image = My.Resources.Resources.save_16
        Me.sslblbtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.sslblbtnSave.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.sslblbtnSave.Name = "sslblbtnSave"
        Me.sslblbtnSave.Size = New System.Drawing.Size(75, 20)
        Me.sslblbtnSave.Text = "Save list"
        '
        'sslblbtnGoToQVS
        '
        Me.sslblbtnGoToQVS.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslblbtnGoToQVS.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.sslblbtnGoToQVS.Image = My.Resources.Resources.applications_16
        Me.sslblbtnGoToQVS.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.sslblbtnGoToQVS.Name = "sslblbtnGoToQVS"
        Me.sslblbtnGoToQVS.Size = New System.Drawing.Size(99, 20)
        Me.sslblbtnGoToQVS.Text = "Go to QVSData"
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.AllowUserToResizeColumns = False
        Me.dgvData.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
        Me.dgvData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvData.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgvData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvData.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvData.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.ColumnHeadersVisible = False
        Me.dgvData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EQDate_Time, Me.EQMagnitude, Me.EQLocation, Me.event_ID, Me.network_code, Me.file_source})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvData.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvData.GridColor = System.Drawing.Color.DarkGray
        Me.dgvData.Location = New System.Drawing.Point(0, 50)
        Me.dgvData.MultiSelect = False
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowHeadersVisible = False
        Me.dgvData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvData.Size = New System.Drawing.Size(390, 190)
        Me.dgvData.TabIndex = 3
        '
        'EQDate_Time
        '
        Me.EQDate_Time.HeaderText = "Date/Time"
        Me.EQDate_Time.Name = "EQDate_Time"
        Me.EQDate_Time.ReadOnly = True
        Me.EQDate_Time.Width = 140
        '
        'EQMagnitude
        '
        Me.EQMagnitude.HeaderText = "Mag"
        Me.EQMagnitude.Name = "EQMagnitude"
        Me.EQMagnitude.ReadOnly = True
        Me.EQMagnitude.Width = 60
        '
        'EQLocation
        '
        Me.EQLocation.HeaderText = "Location"
        Me.EQLocation.Name = "EQLocation"
        Me.EQLocation.ReadOnly = True
        Me.EQLocation.Width = 190
        '
        'event_ID
        '
        Me.event_ID.HeaderText = "id"
        Me.event_ID.Name = "event_ID"
        Me.event_ID.ReadOnly = True
        Me.event_ID.Visible = False
        '
        'network_code
        '
        Me.network_code.HeaderText = "n"
        Me.network_code.Name = "network_code"
        Me.network_code.ReadOnly = True
        Me.network_code.Visible = False
        '
        'file_source
        '
        Me.file_source.HeaderText = "src"
        Me.file_source.Name = "file_source"
        Me.file_source.ReadOnly = True
        Me.file_source.Visible = False
        '
        'DasControlBox1
        '
        Me.DasControlBox1.BackColor = System.Drawing.Color.Transparent
        Me.DasControlBox1.BackgroundImage = My.Resources.Resources.menu_slice
        Me.DasControlBox1.Caption = "Latest quake information"
        Me.DasControlBox1.CaptionFont = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DasControlBox1.CloseBackColour = System.Drawing.Color.Transparent
        Me.DasControlBox1.CloseEnabled = True
        Me.DasControlBox1.CloseHoverColour = System.Drawing.Color.Red
        Me.DasControlBox1.CloseVisible = True
        Me.DasControlBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DasControlBox1.Location = New System.Drawing.Point(0, 0)
        Me.DasControlBox1.MaxBackColour = System.Drawing.Color.Transparent
        Me.DasControlBox1.MaxHoverColour = System.Drawing.Color.SteelBlue
        Me.DasControlBox1.MaximiseEnabled = True
        Me.DasControlBox1.MaximiseVisible = False
        Me.DasControlBox1.MinBackColour = System.Drawing.Color.Transparent
        Me.DasControlBox1.MinHoverColour = System.Drawing.Color.SteelBlue
        Me.DasControlBox1.MinimiseEnabled = True
        Me.DasControlBox1.MinimiseVisible = False
        Me.DasControlBox1.Name = "DasControlBox1"
        Me.DasControlBox1.Size = New System.Drawing.Size(390, 25)
        Me.DasControlBox1.TabIndex = 0
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(111, 20)
        Me.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        '
        'FPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(390, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgvData)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.DasControlBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FPopup"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DasControlBox1 As DASControlBoxHeader.DASControlBox
    Friend WithEvents tmrLoad As System.Windows.Forms.Timer
    Friend WithEvents tmrClose As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslblNumQuakes As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslblMagMag As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslblbtnGoToQVS As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EQDate_Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EQMagnitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EQLocation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents event_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents network_code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents file_source As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sslblbtnSave As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
End Class
