Imports LordeNo

''' <summary>
''' Tests of the tray menu and its dialogs. Most tests begin with Fresh, so each gets its own data
''' folder and default settings, and they drive the main form through ProgramStart.WithMainForm.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub APositionIsCheckedAloneAndTheNextPopupStartsThere()
        Fresh()
        ProgramStart.WithMainForm(Sub(frm)
                                      ' TR is clicked before BL so that the test shows the second
                                      ' click unchecking the first, not just that BL ends checked.
                                      frm.cmnuPosTR.PerformClick()
                                      frm.cmnuPosBL.PerformClick()
                                      ' The array runs BR, BM, BL, TR, TM, TL, and only BL is
                                      ' expected checked; the setting asserted next is 2, BL's
                                      ' index in that same order.
                                      Assert.Equal({False, False, True, False, False, False},
                                                   {frm.cmnuPosBR.Checked, frm.cmnuPosBM.Checked, frm.cmnuPosBL.Checked, frm.cmnuPosTR.Checked, frm.cmnuPosTM.Checked, frm.cmnuPosTL.Checked})
                                      Assert.Equal(2, Settings.PopupPosition)
                                      Using popup As New FPopup
                                          ' The popup is only created, not shown, so its starting
                                          ' Location is checked: its left edge on the working
                                          ' area's left and its top on the area's bottom.
                                          Dim rct As Rectangle = Screen.GetWorkingArea(Rectangle.Empty)
                                          Assert.Equal(New Point(rct.Left, rct.Bottom), popup.Location)
                                      End Using
                                  End Sub)
    End Sub

    <Fact>
    Public Sub ASizeIsCheckedAndTheNextPopupHasItsHeight()
        Fresh()
        ProgramStart.WithMainForm(Sub(frm)
                                      frm.cmnuLargeSize.PerformClick()
                                      Assert.True(frm.cmnuLargeSize.Checked)
                                      Assert.False(frm.cmnuSmallSize.Checked)
                                      ' Large is setting 0 and small is 1, and each is expected to
                                      ' give the next popup a fixed height: 242 and 120.
                                      Assert.Equal(0, Settings.PopupSize)
                                      Using popup As New FPopup
                                          Assert.Equal(242, popup.Height)
                                      End Using
                                      frm.cmnuSmallSize.PerformClick()
                                      Assert.False(frm.cmnuLargeSize.Checked)
                                      Assert.Equal(1, Settings.PopupSize)
                                      Using popup As New FPopup
                                          Assert.Equal(120, popup.Height)
                                      End Using
                                  End Sub)
    End Sub

    <Fact>
    Public Sub OnScreenTimeTakesTenToSixtySeconds()
        Fresh()
        ProgramStart.WithMainForm(Sub(frm)
                                      ' Each call gives only one answer, so if a value out of
                                      ' range made the prompt come back, it would stay open and
                                      ' the test would hang. 61, one past sixty, must therefore be
                                      ' refused without asking again, and Cancel leaves 25 as it
                                      ' was.
                                      Answering(Sub() frm.cmnuOSDelay.PerformClick(), Typing("25"))
                                      Assert.Equal(25, Settings.PopupDelay)
                                      Answering(Sub() frm.cmnuOSDelay.PerformClick(), Typing("61"))
                                      Assert.Equal(25, Settings.PopupDelay)
                                      Answering(Sub() frm.cmnuOSDelay.PerformClick(), Pressing("Cancel"))
                                      Assert.Equal(25, Settings.PopupDelay)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub AudioToggleFlipsTheSettingTextAndIcon()
        Fresh()
        ProgramStart.WithMainForm(Sub(frm)
                                      ' Reset restores the defaults, and one click is expected to
                                      ' turn audio on, so this test relies on audio being off by
                                      ' default.
                                      frm.cmnuAudioToggle.PerformClick()
                                      Assert.True(Settings.AudioOn)
                                      ' The text names what the next click will do, and the icon
                                      ' is expected only while audio is on.
                                      Assert.Equal("&Turn Audio Alert OFF", frm.cmnuAudioToggle.Text)
                                      Assert.NotNull(frm.cmnuAudioToggle.Image)
                                      frm.cmnuAudioToggle.PerformClick()
                                      Assert.False(Settings.AudioOn)
                                      Assert.Equal("&Turn Audio Alert ON", frm.cmnuAudioToggle.Text)
                                      Assert.Null(frm.cmnuAudioToggle.Image)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub AlertMagnitudeIsAskedAgainUntilSixToNine()
        Fresh()
        ProgramStart.WithMainForm(Sub(frm)
                                      ' Answering returns how many dialogs it answered. Getting 2
                                      ' shows that 9.5, above nine, was refused and the prompt
                                      ' came back for 6.5, unlike the on-screen time prompt.
                                      Assert.Equal(2, Answering(Sub() frm.cmnuAudioMagLevel.PerformClick(), Typing("9.5"), Typing("6.5")))
                                      Assert.Equal(6.5D, Settings.AlertMagnitude)
                                      Assert.Equal("Magnitude 6.5+", frm.cmnuAudioMagLevel.Text)
                                      ' Cancel on the magnitude prompt keeps the value already
                                      ' saved.
                                      Answering(Sub() frm.cmnuAudioMagLevel.PerformClick(), Pressing("Cancel"))
                                      Assert.Equal(6.5D, Settings.AlertMagnitude)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub SoundFilesAreChosenTestedAndReset()
        ' &H77 is 119, so Wav writes sound119.wav. Every sample in it is &H77, which Played later
        ' reads back as proof that this file was the one heard.
        Dim strFolder As String = Fresh()
        Dim strSeven As String = Wav(&H77)
        Using frm As New FSoundFiles
            frm.Show()
            ' A file that is not a sound, in the same folder, lets the test check that the dialog
            ' does not list it.
            IO.File.WriteAllText(IO.Path.Combine(strFolder, "notes.txt"), "not a sound")
            Dim listed As String() = Nothing
            ' The first Choosing types a folder and presses Open, which moves the dialog into that
            ' folder instead of choosing a file. Once the list has filled, the second Choosing
            ' picks the WAV.
            Answering(Sub() frm.cmdMag7.PerformClick(), Sub(f)
                                                            Choosing(strFolder)(f)
                                                            WaitFor(Function() FilesListed(f).Length > 0, 5)
                                                            listed = FilesListed(f)
                                                            Choosing(strSeven)(f)
                                                        End Sub)
            Assert.Contains("sound119.wav", listed)
            Assert.DoesNotContain("notes.txt", listed)
            Assert.Equal(strSeven, Settings.Mag7Sound)
            Assert.True(frm.cmdTest7.Enabled)
            Assert.EndsWith("sound119.wav", frm.ToolTip1.GetToolTip(frm.cmdTest7))
            ' Hush removes the ALSA output file, so Played sees only the first byte of the sound
            ' started after it.
            Hush()
            frm.cmdTest7.PerformClick()
            Assert.Equal(CType(&H77, Byte?), Played())
            Hush()
            ' The built-in sound is expected to start with byte &H80, the same byte the popup
            ' tests expect from the klaxon.
            frm.cmdTestBuilt.PerformClick()
            Assert.Equal(CType(&H80, Byte?), Played())
            ' Once the chosen file has been moved away, the test button must show a failure
            ' message instead of playing.
            IO.File.Move(strSeven, strSeven & ".moved")
            Assert.StartsWith("This sound could not be played.", MessageOf(Sub() frm.cmdTest7.PerformClick()))

            ' Mag6Sound is set directly so that Reset can be seen clearing all three bands, not
            ' only the one chosen through the dialog.
            Settings.Mag6Sound = strSeven
            Answering(Sub() frm.cmdReset.PerformClick(), Pressing("OK"))
            Assert.Equal({"", "", ""}, {Settings.Mag6Sound, Settings.Mag7Sound, Settings.Mag8Sound})
            Assert.False(frm.cmdTest7.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PauseStopsTheFileWatchUntilReStart()
        Fresh()
        ' Setting PopupDelay directly goes around the menu's ten-to-sixty check and keeps the
        ' popup on screen only briefly.
        Settings.PopupDelay = 1
        ProgramStart.WithMainForm(Sub(frm)
                                      frm.cmnuPause.PerformClick()
                                      Assert.False(frm.cmnuPause.Available)
                                      Assert.True(frm.cmnuReStart.Available)
                                      Assert.Equal("DORVENOR Alerts is paused.", frm.trayAlerts.BalloonTipText)
                                      WriteICounts(Now, 0, Quake("6.1"))
                                      ' ReadICounts notes that the delay timer reads the file 5 s
                                      ' after a change, so 7 s is past the point where a popup
                                      ' would have shown.
                                      Assert.False(WaitFor(Function() OpenPopup() IsNot Nothing, 7), "a popup while paused")

                                      frm.cmnuReStart.PerformClick()
                                      Assert.True(frm.cmnuPause.Available)
                                      Assert.False(frm.cmnuReStart.Available)
                                      Assert.Equal("DORVENOR Alerts is running normally.", frm.trayAlerts.BalloonTipText)
                                      ' The file is written again because the earlier change
                                      ' happened while the watch was paused.
                                      WriteICounts(Now, 0, Quake("6.1"))
                                      Assert.True(WaitFor(Function() OpenPopup() IsNot Nothing, 10), "no popup after Re-Start")
                                      ' The test waits for the popup to leave so that none is
                                      ' still open when WithMainForm disposes the main form.
                                      WaitFor(Function() OpenPopup() Is Nothing, 10)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub TheServiceAlertCanBeDisabled()
        ' Answering answers dialogs in order. The disable click opens a confirmation, and the
        ' second answer replies to it: Yes is expected to end the dialog with Abort, No with OK.
        Dim disable = Sub(f As Form) CType(f, FServiceAlert).cmdDisable.PerformClick()
        Dim result As DialogResult
        Using fsa As New FServiceAlert
            Answering(Sub() result = fsa.ShowDialog(), disable, Pressing("Yes"))
        End Using
        Assert.Equal(DialogResult.Abort, result)
        Using fsa As New FServiceAlert
            Answering(Sub() result = fsa.ShowDialog(), disable, Pressing("No"))
        End Using
        Assert.Equal(DialogResult.OK, result)
    End Sub

    <Fact>
    Public Sub HelpThatCannotOpenSaysOops()
        Fresh()
        ' MessageOf reads the message box text and dismisses the box with OK.
        ProgramStart.WithMainForm(Sub(frm) Assert.Equal("Oops, sorry something went wrong.", MessageOf(Sub() frm.cmnuHelp.PerformClick())))
    End Sub

End Class
