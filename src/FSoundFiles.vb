''' <summary>
''' Lets the user pick, test and clear their own wave files for magnitudes 6, 7 and 8, keeping each
''' path in My.Settings (Mag6Sound, Mag7Sound, Mag8Sound), where an empty string means the default
''' sound. Load enables a test button and sets its tooltip only when its setting is non-empty. The
''' pick handler and reset handler keep those buttons in step with the settings they write. The
''' shared pick and test handlers tell buttons apart by control Name, so renaming a button silently
''' stops its case from matching.
''' </summary>
Public Class FSoundFiles

    Private Sub cmdTestBuilt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTestBuilt.Click
        ' Plays the sound shipped beside the executable, independent of the three stored paths.
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Klaxon-4.wav")
    End Sub


    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        If MessageBox.Show("This will remove the link to any of your own files and set all magnitudes back to using the default. OK to continue?", "QVS Alerts Tool", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
            ' Clearing the path and disabling the matching test button go together, so no test
            ' button stays enabled for an empty setting.
            My.Settings.Mag6Sound = ""
            Me.cmdTest6.Enabled = False
            My.Settings.Mag7Sound = ""
            Me.cmdTest7.Enabled = False
            My.Settings.Mag8Sound = ""
            Me.cmdTest8.Enabled = False
            ' Settings are saved only on OK; Cancel leaves every stored path and button unchanged.
            My.Settings.Save()
        End If
    End Sub

    Private Sub cmdMag6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMag6.Click, cmdMag7.Click, cmdMag8.Click

        Dim OpenMagSnd As New OpenFileDialog
        Dim SenderButton As Button
        ' TryCast gives Nothing for any sender that is not a Button, and the handler then does
        ' nothing.
        SenderButton = TryCast(sender, Button)

        If SenderButton IsNot Nothing Then
            With OpenMagSnd
                .AddExtension = True
                .CheckFileExists = True
                .DefaultExt = "WAV"
                ' Only wave files can be played as alert sounds.
                .Filter = "Wave files (*.wav)|*.wav"
                .FileName = ""
                .Multiselect = False
                .RestoreDirectory = True

                Dim res As DialogResult = .ShowDialog

                ' Cancelling the dialog leaves the setting, button and tooltip unchanged and saves
                ' nothing.
                If res = Windows.Forms.DialogResult.OK Then
                    ' A button whose Name matches no case still reaches Save below, but with no
                    ' setting changed.
                    Select Case SenderButton.Name
                        Case "cmdMag6"
                            My.Settings.Mag6Sound = .FileName
                            Me.cmdTest6.Enabled = True
                            ' The tooltip is built from the stored path through
                            ' NameFromPathAndFilename, the same way Load builds it.
                            Me.ToolTip1.SetToolTip(Me.cmdTest6, NameFromPathAndFilename(My.Settings.Mag6Sound, False))
                        Case "cmdMag7"
                            My.Settings.Mag7Sound = .FileName
                            Me.cmdTest7.Enabled = True
                            Me.ToolTip1.SetToolTip(Me.cmdTest7, NameFromPathAndFilename(My.Settings.Mag7Sound, False))
                        Case "cmdMag8"
                            My.Settings.Mag8Sound = .FileName
                            Me.cmdTest8.Enabled = True
                            Me.ToolTip1.SetToolTip(Me.cmdTest8, NameFromPathAndFilename(My.Settings.Mag8Sound, False))
                    End Select
                    My.Settings.Save()
                End If
            End With

        End If
    End Sub

    ''' <summary>
    ''' Each test button is enabled only while its stored path is non-empty, so Play is never handed
    ''' an empty path here. A stored file that was moved or deleted, or is not wave data, is reported
    ''' instead of played.
    ''' </summary>
    Private Sub cmdTest6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest6.Click, cmdTest7.Click, cmdTest8.Click
        Dim SenderButton As Button
        Dim strSound As String = ""
        SenderButton = TryCast(sender, Button)
        If SenderButton IsNot Nothing Then
            ' If the Name matches no case, strSound stays empty, the existence check fails and the
            ' warning is shown instead.
            Select Case SenderButton.Name
                Case "cmdTest6"
                    strSound = My.Settings.Mag6Sound
                Case "cmdTest7"
                    strSound = My.Settings.Mag7Sound
                Case "cmdTest8"
                    strSound = My.Settings.Mag8Sound
            End Select
            Try
                ' Checked here because some players open the file later, on a thread of their own.
                If Not My.Computer.FileSystem.FileExists(strSound) Then Throw New IO.FileNotFoundException("The file " & strSound & " is not there.")
                My.Computer.Audio.Play(strSound)
            Catch ex As Exception
                ' The exception text is appended, so a missing file shows its path from the
                ' message thrown above.
                MessageBox.Show("This sound could not be played. " & ex.Message, "QVS Alerts Tool", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub FSoundFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A string greater than "" is any non-empty one; in Visual Basic an unset (Nothing) string
        ' compares equal to "", so it leaves the button disabled too.
        If My.Settings.Mag6Sound > "" Then
            Me.cmdTest6.Enabled = True
            Me.ToolTip1.SetToolTip(Me.cmdTest6, NameFromPathAndFilename(My.Settings.Mag6Sound, False))
        End If
        If My.Settings.Mag7Sound > "" Then
            Me.cmdTest7.Enabled = True
            Me.ToolTip1.SetToolTip(Me.cmdTest7, NameFromPathAndFilename(My.Settings.Mag7Sound, False))
        End If
        If My.Settings.Mag8Sound > "" Then
            Me.cmdTest8.Enabled = True
            Me.ToolTip1.SetToolTip(Me.cmdTest8, NameFromPathAndFilename(My.Settings.Mag8Sound, False))
        End If
    End Sub
End Class
