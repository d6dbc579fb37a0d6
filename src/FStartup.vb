' A tray-based startup form. On load it checks the context-menu items that match the saved popup
' size and position, sets the audio and magnitude item text, starts the popup file watch on a
' CPopupDisplay instance, and enables a timer whose first tick hides the form. Menu handlers write
' the chosen values to My.Settings and usually save them at once. Pause and restart call the watch
' and service-check methods on that same instance as matched pairs. Viewing the last import parses
' icounts.txt from the application data folder into rows of an FPopup grid and shows it as a
' dialog.
Imports System.IO

Public Class FStartup
    ''' <summary>
    ''' A single instance shared by Load, PauseAlerts and cmnuReStart_Click, so pausing and
    ''' continuing act on the same watch that Load started.
    ''' </summary>
    Private classPopup As New CPopupDisplay
    ''' <summary>
    ''' Balloon-tip texts that PauseAlerts and cmnuReStart_Click swap in, so a later left-click on
    ''' the tray icon reports the current state.
    ''' </summary>
    Private Const NORMAL_TEXT As String = "DORVENOR Alerts is running normally."
    Private Const PAUSED_TEXT As String = "DORVENOR Alerts is paused."

    Private Sub FStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set up menu display
        Select Case My.Settings.PopupSize
            ' PopupSize 0 checks Large and 1 checks Small; 2 or any other value leaves both
            ' unchecked.
            Case 0 ' large
                cmnuLargeSize.Checked = True
            Case 1 ' small
                cmnuSmallSize.Checked = True

            Case 2 'mini
        End Select

        ' At most one position item ends up checked; a stored value outside the six leaves all of
        ' them unchecked.
        Select Case My.Settings.PopupPosition

            Case PopupPositions.BR 'bottom right
                cmnuPosBR.Checked = True

            Case PopupPositions.BM 'bottom middle
                cmnuPosBM.Checked = True

            Case PopupPositions.BL 'bottom left
                cmnuPosBL.Checked = True

            Case PopupPositions.TR 'top right
                cmnuPosTR.Checked = True

            Case PopupPositions.TM 'top middle
                cmnuPosTM.Checked = True

            Case PopupPositions.TL 'top left
                cmnuPosTL.Checked = True

        End Select
        '
        'Audio alert menu
        '
        classPopup.StartFileWatch() 'start popup watch
        ' The item offers the opposite of the current state, so when audio is on the text reads
        ' OFF and the sound image is shown.
        If My.Settings.AudioOn Then
            cmnuAudioToggle.Image = My.Resources.Sound
            cmnuAudioToggle.Text = "&Turn Audio Alert OFF"
        Else
            cmnuAudioToggle.Image = Nothing
            cmnuAudioToggle.Text = "&Turn Audio Alert ON"
        End If
        ' For example, an AlertMagnitude of 6.5 gives "Magnitude 6.5+".
        cmnuAudioMagLevel.Text = "Magnitude " & My.Settings.AlertMagnitude.ToString & "+"

        Timer1.Enabled = True 'start timer

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabled first, so the tick runs only once.
        Timer1.Enabled = False
        pbarMain.Visible = False
        lblInitialising.Visible = False
        Me.Hide()
    End Sub

    Private Sub trayAlerts_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trayAlerts.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Shows whichever text PauseAlerts or cmnuReStart_Click last set, with a 500 ms
            ' timeout argument.
            trayAlerts.ShowBalloonTip(500)
        End If

    End Sub

    Private Sub CloseAlerts(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuExit.Click
        ' Hides the tray icon before closing so it does not stay in the notification area after
        ' exit.
        trayAlerts.Visible = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles a change to the on screen time delay
    ''' </summary>
    Private Sub OnScreenTime(sender As System.Object, e As System.EventArgs) Handles cmnuOSDelay.Click
        Dim strTemp As String
        strTemp = My.Settings.PopupDelay.ToString

        ' The current delay is the default. Cancel returns an empty string, which the next test
        ' treats as no change.
        strTemp = InputBox("Enter the time for the pop-up to remain on screen in seconds.  Range 10 to 60. (Default=30 secs)", "Setting the delay", strTemp)
        If strTemp.Trim > "" Then
            ' Val reads the leading number, so "25s" gives 25 and "abc" gives 0, which beeps. The
            ' accepted range 10 to 60 is inclusive.
            If Val(strTemp) < 10 Or Val(strTemp) > 60 Then
                Beep()
            Else
                ' CInt rounds, so "12.6" is stored as 13.
                My.Settings.PopupDelay = CInt(Val(strTemp))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Pause and restart swap the visibility of the two menu items, so only one of them is offered
    ''' at a time.
    ''' </summary>
    Private Sub PauseAlerts(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuPause.Click
        trayAlerts.BalloonTipText = PAUSED_TEXT
        classPopup.PauseFileWatch()
        classPopup.SuspendServiceCheck()
        cmnuPause.Visible = False
        cmnuReStart.Visible = True
        trayAlerts.ShowBalloonTip(500)

    End Sub


    Private Sub cmnuReStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuReStart.Click
        trayAlerts.BalloonTipText = NORMAL_TEXT
        classPopup.ContinueFileWatch()
        classPopup.RestartServiceCheck()
        cmnuReStart.Visible = False
        cmnuPause.Visible = True
        trayAlerts.ShowBalloonTip(500)

    End Sub

    Private Sub ShowLastDetail(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuViewLast.Click
        Dim m() As String

        Dim popupform As New FPopup

        Dim fileReader As StreamReader = Nothing
        Dim strTemp As String = ""
        ' Set to False only by an exception, which then stops the dialog from being shown.
        Dim bDone As Boolean = True
        ' Toggled by each "<==>" marker. While it is True, lines are parsed as pipe-separated data
        ' rows instead of header pairs.
        Dim bDataStarts As Boolean = False
        Dim maxmag As Double = 0.0
        Dim dtDateTime As Date


        ' If there is no icounts.txt, nothing is shown.
        If My.Computer.FileSystem.FileExists(Config.ApplicationDataFolder & "\icounts.txt") Then


            Try
                ' Opened inside the Try, so a file still held by its writer shows nothing.
                fileReader = New StreamReader(Config.ApplicationDataFolder & "\icounts.txt")

                While Not fileReader.EndOfStream
                    strTemp = fileReader.ReadLine
                    ' The branch order matters. A line containing "@" takes this branch even if it
                    ' also contains ":". Its first part becomes the label and its second part
                    ' becomes the value column.
                    If strTemp.Contains("@") Then
                        m = strTemp.Split("@")
                        Dim dataRow() As String = {m(0), "", m(1), "", "", ""}
                        popupform.dgvData.Rows.Add(dataRow)

                        ' show time
                        If m.Length > 1 Then
                            dtDateTime = m(1)
                        End If


                    ElseIf strTemp.StartsWith("UTC") Then
                        ' The line is split on every colon and parts 1 to 3 are rejoined, so "UTC:
                        ' 12:34:56" shows " 12:34:56" in the value column.
                        m = strTemp.Split(":")
                        Dim dataRow() As String = {m(0).Trim, "", m(1) & ":" & m(2) & ":" & m(3), "", "", ""}
                        popupform.dgvData.Rows.Add(dataRow)

                    ElseIf strTemp.StartsWith("New records") Then
                        ' For example, "New records: 5" sets the count label to "5" and also adds
                        ' a row.
                        m = strTemp.Split(":")
                        popupform.sslblNumQuakes.Text = m(1).Trim
                        Dim dataRow() As String = {m(0), "", m(1), "", "", ""}
                        popupform.dgvData.Rows.Add(dataRow)

                    ElseIf strTemp.Contains(":") AndAlso Not bDataStarts Then
                        m = strTemp.Split(":")
                        Dim dataRow() As String = {m(0), "", m(1), "", "", ""}
                        popupform.dgvData.Rows.Add(dataRow)

                    ElseIf bDone Then 'neaded to avoid problems after <==> at beginning of icounts.txt file

                        ' The first marker opens the data section and the next one closes it. Each
                        ' adds a visible marker row.
                        If strTemp = "<==>" Then
                            If bDataStarts = False Then
                                bDataStarts = True
                                Dim dataRow() As String = {"<<data starts>>", "", "", "", "", ""}
                                popupform.dgvData.Rows.Add(dataRow)
                            Else
                                bDataStarts = False
                                Dim dataRow() As String = {"<<data ends>>", "", "", "", "", ""}
                                popupform.dgvData.Rows.Add(dataRow)
                            End If
                        Else
                            If bDataStarts Then
                                ' Each data line must have at least six pipe-separated fields. A
                                ' shorter line throws, which clears bDone, so no dialog appears.
                                m = strTemp.Split("|")
                                Dim dataRow() As String = {m(0), m(1), m(2), m(3), m(4), m(5)}
                                popupform.dgvData.Rows.Add(dataRow)

                                'get highest magnitude number
                                If Val(m(1)) > maxmag Then
                                    maxmag = Val(m(1))
                                End If

                            End If
                        End If
                    End If

                End While
            Catch ex As Exception
                bDone = False
            Finally
                ' The reader is closed whether parsing finished or failed.
                If fileReader IsNot Nothing Then
                    fileReader.Close()
                End If

            End Try

            If bDone Then
                popupform.DasControlBox1.Caption = "Last Import Details"
                ' For example, a highest magnitude of 6.25 is shown as "6.250".
                popupform.sslblMagMag.Text = maxmag.ToString("0.000")
                popupform.FullDisplayMode = True
                popupform.StartPosition = FormStartPosition.CenterScreen
                popupform.Height = 420
                If popupform.Crashed = False Then
                    popupform.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub ShowHelp(sender As System.Object, e As System.EventArgs) Handles cmnuHelp.Click
        Try
            ' Opens whatever target is stored in the menu item's Tag. A missing Tag or a failed
            ' start lands in the Catch and shows a message.
            System.Diagnostics.Process.Start(cmnuHelp.Tag.ToString)
        Catch ex As Exception
            MessageBox.Show("Oops, sorry something went wrong.", "DORVENOR Alerts Tool", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' The choice is saved at once, and the Small item is unchecked to keep the two choices
    ''' exclusive.
    ''' </summary>
    Private Sub LargeDisplay(sender As System.Object, e As System.EventArgs) Handles cmnuLargeSize.Click
        cmnuSmallSize.Checked = False
        cmnuLargeSize.Checked = True
        My.Settings.PopupSize = 0
        My.Settings.Save()
    End Sub

    Private Sub SmallDisplay(sender As System.Object, e As System.EventArgs) Handles cmnuSmallSize.Click
        cmnuLargeSize.Checked = False
        cmnuSmallSize.Checked = True
        My.Settings.PopupSize = 1
        My.Settings.Save()
    End Sub

    Private Sub MiniDisplay(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Each position handler clears all six checks before setting its own, so exactly one stays
    ''' checked. Each also saves the choice immediately.
    ''' </summary>
    Private Sub PositionBR(sender As System.Object, e As System.EventArgs) Handles cmnuPosBR.Click
        DisplayChecksOff()
        cmnuPosBR.Checked = True
        My.Settings.PopupPosition = PopupPositions.BR
        My.Settings.Save()
    End Sub

    Private Sub PositionBM(sender As System.Object, e As System.EventArgs) Handles cmnuPosBM.Click
        DisplayChecksOff()
        cmnuPosBM.Checked = True
        My.Settings.PopupPosition = PopupPositions.BM
        My.Settings.Save()
    End Sub

    Private Sub PositionBL(sender As System.Object, e As System.EventArgs) Handles cmnuPosBL.Click
        DisplayChecksOff()
        cmnuPosBL.Checked = True
        My.Settings.PopupPosition = PopupPositions.BL
        My.Settings.Save()
    End Sub

    Private Sub PositionTR(sender As System.Object, e As System.EventArgs) Handles cmnuPosTR.Click
        DisplayChecksOff()
        cmnuPosTR.Checked = True
        My.Settings.PopupPosition = PopupPositions.TR
        My.Settings.Save()
    End Sub

    Private Sub PositionTM(sender As System.Object, e As System.EventArgs) Handles cmnuPosTM.Click
        DisplayChecksOff()
        cmnuPosTM.Checked = True
        My.Settings.PopupPosition = PopupPositions.TM
        My.Settings.Save()
    End Sub

    Private Sub PositionTL(sender As System.Object, e As System.EventArgs) Handles cmnuPosTL.Click
        DisplayChecksOff()
        cmnuPosTL.Checked = True
        My.Settings.PopupPosition = PopupPositions.TL
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Shared by the six position handlers. The order of the six lines does not matter because each
    ''' clears a single item.
    ''' </summary>
    Private Sub DisplayChecksOff()
        cmnuPosBL.Checked = False
        cmnuPosBM.Checked = False
        cmnuPosBR.Checked = False
        cmnuPosTL.Checked = False
        cmnuPosTM.Checked = False
        cmnuPosTR.Checked = False
    End Sub

    ''' <summary>
    ''' Flips the saved flag and updates the menu the same way Load does, then saves.
    ''' </summary>
    Private Sub cmnuAudioToggle_Click(sender As System.Object, e As System.EventArgs) Handles cmnuAudioToggle.Click
        If My.Settings.AudioOn = False Then
            My.Settings.AudioOn = True
            cmnuAudioToggle.Image = My.Resources.Sound
            cmnuAudioToggle.Text = "&Turn Audio Alert OFF"
        Else
            My.Settings.AudioOn = False
            cmnuAudioToggle.Image = Nothing
            cmnuAudioToggle.Text = "&Turn Audio Alert ON"
        End If
        My.Settings.Save()
    End Sub

    Private Sub cmnuAudioFiles_Click(sender As System.Object, e As System.EventArgs) Handles cmnuAudioFiles.Click
        ' Opened modally, so the tray menu waits until the dialog closes.
        Dim frmSoundFiles As New FSoundFiles
        frmSoundFiles.ShowDialog()

    End Sub

    Private Sub cmnuAudioMagLevel_Click(sender As System.Object, e As System.EventArgs) Handles cmnuAudioMagLevel.Click
        Dim decMag As Decimal = My.Settings.AlertMagnitude
        Dim strTemp As String = decMag.ToString

        Do
            ' Prompts again until the entry is empty or between 6 and 9 inclusive. The last entry
            ' stays as the default on each retry.
            strTemp = InputBox("Enter the magnitude between 6 and 9. Decimal places are allowed.", "Alert audio trigger level", strTemp)
            If strTemp.Trim <= "" Then
                Exit Do
            End If
            If Val(strTemp) >= 6 And Val(strTemp) <= 9 Then
                Exit Do
            End If
        Loop
        ' Only an in-range value can reach this point with text, because the loop exits otherwise
        ' only on empty input.
        If strTemp.Trim > "" Then
            ' For example, "7.25" is stored as 7.25 and the menu then reads "Magnitude 7.25+".
            decMag = CDec(Val(strTemp))
            My.Settings.AlertMagnitude = decMag
            My.Settings.Save()
            cmnuAudioMagLevel.Text = "Magnitude " & My.Settings.AlertMagnitude.ToString & "+"
        End If
    End Sub
End Class
