<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FStartup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FStartup))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BrirenixControlBox1 = New BRIRENIXControlBoxHeader.BRIRENIXControlBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pbarMain = New System.Windows.Forms.ProgressBar()
        Me.lblInitialising = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.trayAlerts = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmsTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPlacement = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPosBR = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPosBM = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPosBL = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPosTR = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPosTM = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPosTL = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuLargeSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuSmallSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuOSDelay = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuAlarm = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuAudioToggle = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuAudioMagLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuAudioFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuReStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPause = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuViewLast = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuExit = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.QVSLogo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(12, 53)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(77, 72)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'BrirenixControlBox1
        '
        Me.BrirenixControlBox1.BackColor = System.Drawing.Color.Transparent
        Me.BrirenixControlBox1.Caption = ""
        Me.BrirenixControlBox1.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrirenixControlBox1.CloseBackColour = System.Drawing.Color.Transparent
        Me.BrirenixControlBox1.CloseEnabled = True
        Me.BrirenixControlBox1.CloseHoverColour = System.Drawing.Color.Red
        Me.BrirenixControlBox1.CloseVisible = True
        Me.BrirenixControlBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BrirenixControlBox1.Location = New System.Drawing.Point(0, 0)
        Me.BrirenixControlBox1.MaxBackColour = System.Drawing.Color.Transparent
        Me.BrirenixControlBox1.MaxHoverColour = System.Drawing.Color.SteelBlue
        Me.BrirenixControlBox1.MaximiseEnabled = True
        Me.BrirenixControlBox1.MaximiseVisible = False
        Me.BrirenixControlBox1.MinBackColour = System.Drawing.Color.Transparent
        Me.BrirenixControlBox1.MinHoverColour = System.Drawing.Color.SteelBlue
        Me.BrirenixControlBox1.MinimiseEnabled = True
        Me.BrirenixControlBox1.MinimiseVisible = True
        Me.BrirenixControlBox1.Name = "BrirenixControlBox1"
        Me.BrirenixControlBox1.Size = New System.Drawing.Size(610, 21)
        Me.BrirenixControlBox1.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.QVSAlertToolsText
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Location = New System.Drawing.Point(95, 39)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(503, 96)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'pbarMain
        '
        Me.pbarMain.Location = New System.Drawing.Point(12, 155)
        Me.pbarMain.Name = "pbarMain"
        Me.pbarMain.Size = New System.Drawing.Size(586, 12)
        Me.pbarMain.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbarMain.TabIndex = 3
        '
        'lblInitialising
        '
        Me.lblInitialising.BackColor = System.Drawing.Color.Transparent
        Me.lblInitialising.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInitialising.ForeColor = System.Drawing.Color.White
        Me.lblInitialising.Location = New System.Drawing.Point(12, 180)
        Me.lblInitialising.Name = "lblInitialising"
        Me.lblInitialising.Size = New System.Drawing.Size(586, 24)
        Me.lblInitialising.TabIndex = 4
        Me.lblInitialising.Text = "Initialising the tool. Please wait....."
        Me.lblInitialising.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'trayAlerts
        '
        Me.trayAlerts.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.trayAlerts.BalloonTipText = "DORVENOR Alerts is running normally."
        Me.trayAlerts.BalloonTipTitle = "Status"
        Me.trayAlerts.ContextMenuStrip = Me.cmsTray
        Me.trayAlerts.Icon = CType(resources.GetObject("trayAlerts.Icon"), System.Drawing.Icon)
        Me.trayAlerts.Text = "DORVENOR Alerts Tool"
        Me.trayAlerts.Visible = True
        '
        'cmsTray
        '
        Me.cmsTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuHelp, Me.cmnuPlacement, Me.cmnuSize, Me.cmnuOSDelay, Me.cmnuAlarm, Me.cmnuReStart, Me.cmnuPause, Me.cmnuViewLast, Me.cmnuExit})
        Me.cmsTray.Name = "cmsTray"
        Me.cmsTray.Size = New System.Drawing.Size(212, 202)
        '
        'cmnuHelp
        '
        Me.cmnuHelp.Image = My.Resources.Resources.help_16
        Me.cmnuHelp.Name = "cmnuHelp"
        Me.cmnuHelp.Size = New System.Drawing.Size(211, 22)
        Me.cmnuHelp.Tag = "http://help.example/alerts-tool/"
        Me.cmnuHelp.Text = "Alerts Tool &Help (Web)"
        '
        'cmnuPlacement
        '
        Me.cmnuPlacement.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuPosBR, Me.cmnuPosBM, Me.cmnuPosBL, Me.cmnuPosTR, Me.cmnuPosTM, Me.cmnuPosTL})
        Me.cmnuPlacement.Image = My.Resources.Resources.WindowsHS
        Me.cmnuPlacement.Name = "cmnuPlacement"
        Me.cmnuPlacement.Size = New System.Drawing.Size(211, 22)
        Me.cmnuPlacement.Text = "Popup Window Position..."
        '
        'cmnuPosBR
        '
        Me.cmnuPosBR.Image = My.Resources.Resources.Popup_BR
        Me.cmnuPosBR.Name = "cmnuPosBR"
        Me.cmnuPosBR.Size = New System.Drawing.Size(194, 22)
        Me.cmnuPosBR.Text = "Bottom Right (Default)"
        '
        'cmnuPosBM
        '
        Me.cmnuPosBM.Image = My.Resources.Resources.Popup_BM
        Me.cmnuPosBM.Name = "cmnuPosBM"
        Me.cmnuPosBM.Size = New System.Drawing.Size(194, 22)
        Me.cmnuPosBM.Text = "Bottom Middle"
        '
        'cmnuPosBL
        '
        Me.cmnuPosBL.Image = My.Resources.Resources.Popup_BL
        Me.cmnuPosBL.Name = "cmnuPosBL"
        Me.cmnuPosBL.Size = New System.Drawing.Size(194, 22)
        Me.cmnuPosBL.Text = "&Bottom Left"
        '
        'cmnuPosTR
        '
        Me.cmnuPosTR.Image = My.Resources.Resources.Popup_TR
        Me.cmnuPosTR.Name = "cmnuPosTR"
        Me.cmnuPosTR.Size = New System.Drawing.Size(194, 22)
        Me.cmnuPosTR.Text = "Top Right"
        '
        'cmnuPosTM
        '
        Me.cmnuPosTM.Image = My.Resources.Resources.Popup_TM
        Me.cmnuPosTM.Name = "cmnuPosTM"
        Me.cmnuPosTM.Size = New System.Drawing.Size(194, 22)
        Me.cmnuPosTM.Text = "Top Middle"
        '
        'cmnuPosTL
        '
        Me.cmnuPosTL.Image = My.Resources.Resources.Popup_TL
        Me.cmnuPosTL.Name = "cmnuPosTL"
        Me.cmnuPosTL.Size = New System.Drawing.Size(194, 22)
        Me.cmnuPosTL.Text = "Top Left"
        '
        'cmnuSize
        '
        Me.cmnuSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuLargeSize, Me.cmnuSmallSize})
        Me.cmnuSize.Image = My.Resources.Resources.WindowsHS
        Me.cmnuSize.Name = "cmnuSize"
        Me.cmnuSize.Size = New System.Drawing.Size(211, 22)
        Me.cmnuSize.Text = "Popup Window Size..."
        '
        'cmnuLargeSize
        '
        Me.cmnuLargeSize.Name = "cmnuLargeSize"
        Me.cmnuLargeSize.Size = New System.Drawing.Size(141, 22)
        Me.cmnuLargeSize.Text = "&Large Popup"
        '
        'cmnuSmallSize
        '
        Me.cmnuSmallSize.Name = "cmnuSmallSize"
        Me.cmnuSmallSize.Size = New System.Drawing.Size(141, 22)
        Me.cmnuSmallSize.Text = "&Small Popup"
        '
        'cmnuOSDelay
        '
        Me.cmnuOSDelay.Image = My.Resources.Resources.timer
        Me.cmnuOSDelay.Name = "cmnuOSDelay"
        Me.cmnuOSDelay.Size = New System.Drawing.Size(211, 22)
        Me.cmnuOSDelay.Text = "&On Screen Close Time"
        '
        'cmnuAlarm
        '
        Me.cmnuAlarm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuAudioToggle, Me.cmnuAudioMagLevel, Me.ToolStripSeparator1, Me.cmnuAudioFiles})
        Me.cmnuAlarm.Image = My.Resources.Resources.Sound
        Me.cmnuAlarm.Name = "cmnuAlarm"
        Me.cmnuAlarm.Size = New System.Drawing.Size(211, 22)
        Me.cmnuAlarm.Text = "&Audio Alert "
        '
        'cmnuAudioToggle
        '
        Me.cmnuAudioToggle.Name = "cmnuAudioToggle"
        Me.cmnuAudioToggle.Size = New System.Drawing.Size(183, 22)
        Me.cmnuAudioToggle.Tag = "0"
        Me.cmnuAudioToggle.Text = "&Turn Audio Alert ON"
        '
        'cmnuAudioMagLevel
        '
        Me.cmnuAudioMagLevel.Name = "cmnuAudioMagLevel"
        Me.cmnuAudioMagLevel.Size = New System.Drawing.Size(183, 22)
        Me.cmnuAudioMagLevel.Tag = ""
        Me.cmnuAudioMagLevel.Text = "&Alert Magnitude"
        Me.cmnuAudioMagLevel.ToolTipText = "Magnitude 6+"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(180, 6)
        '
        'cmnuAudioFiles
        '
        Me.cmnuAudioFiles.Name = "cmnuAudioFiles"
        Me.cmnuAudioFiles.Size = New System.Drawing.Size(183, 22)
        Me.cmnuAudioFiles.Text = "Audio Alert Files..."
        Me.cmnuAudioFiles.ToolTipText = "Allows you to change sounds and test the alert"
        '
        'cmnuReStart
        '
        Me.cmnuReStart.Image = My.Resources.Resources.control_play_16
        Me.cmnuReStart.Name = "cmnuReStart"
        Me.cmnuReStart.Size = New System.Drawing.Size(211, 22)
        Me.cmnuReStart.Text = "&Re-Start DORVENOR Alerts"
        Me.cmnuReStart.Visible = False
        '
        'cmnuPause
        '
        Me.cmnuPause.Image = My.Resources.Resources.control_pause_16
        Me.cmnuPause.Name = "cmnuPause"
        Me.cmnuPause.Size = New System.Drawing.Size(211, 22)
        Me.cmnuPause.Text = "&Pause DORVENOR Alerts"
        '
        'cmnuViewLast
        '
        Me.cmnuViewLast.Image = My.Resources.Resources.info_16
        Me.cmnuViewLast.Name = "cmnuViewLast"
        Me.cmnuViewLast.Size = New System.Drawing.Size(211, 22)
        Me.cmnuViewLast.Text = "&View Last Popup Detail..."
        '
        'cmnuExit
        '
        Me.cmnuExit.Image = My.Resources.Resources.close_16
        Me.cmnuExit.Name = "cmnuExit"
        Me.cmnuExit.Size = New System.Drawing.Size(211, 22)
        Me.cmnuExit.Text = "&Close DORVENOR Alerts"
        '
        'FStartup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.MagBlueFade600x300
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(610, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInitialising)
        Me.Controls.Add(Me.pbarMain)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.BrirenixControlBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FStartup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsTray.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BrirenixControlBox1 As BRIRENIXControlBoxHeader.BRIRENIXControlBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbarMain As System.Windows.Forms.ProgressBar
    Friend WithEvents lblInitialising As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents trayAlerts As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmsTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuReStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPlacement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPosBL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuLargeSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuSmallSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPosBR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPosBM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPosTR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPosTM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPosTL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuViewLast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuOSDelay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuAlarm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuAudioToggle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuAudioMagLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuAudioFiles As System.Windows.Forms.ToolStripMenuItem

End Class
