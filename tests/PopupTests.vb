Imports System.Reflection
Imports LordeNo

''' <summary>
''' Tests of the alert popup. They write icounts.txt and then either wait for the running program to
''' show a popup or call CPopupDisplay's read directly through ReadICounts.
''' </summary>
Public Class PopupTests

    <Fact>
    Public Sub ChangedICountsPopsUpTheNewQuakesThenFadesOut()
        Fresh()
        ' Size 0 gives the 242-high popup, and a one-second on-screen time lets the fade-out
        ' happen within the final wait.
        Settings.PopupSize = 0
        Settings.PopupDelay = 1
        ProgramStart.WithMainForm(Sub(frm)
                                      WriteICounts(Now, 0, Quake("7.2"), Quake("6.1"))
                                      Assert.True(WaitFor(Function() OpenPopup() IsNot Nothing, 10), "no popup")
                                      Dim popup As FPopup = OpenPopup()
                                      ' There is one row for each data line, column 2 holds the
                                      ' place, and the magnitude label shows the larger of 7.2 and
                                      ' 6.1 to three decimals.
                                      Assert.Equal(2, popup.dgvData.Rows.Count)
                                      Assert.Equal("Off the coast of Honshu", popup.dgvData.Rows(0).Cells(2).Value)
                                      Assert.Equal("2", popup.sslblNumQuakes.Text)
                                      Assert.Equal("7.200", popup.sslblMagMag.Text)
                                      ' With Errors at 0 the strip is expected Gainsboro; a later
                                      ' test expects LightCoral when errors are reported.
                                      Assert.Equal(Color.Gainsboro, popup.StatusStrip1.BackColor)
                                      Assert.Equal(242, popup.Height)
                                      Assert.Equal(Screen.GetWorkingArea(Rectangle.Empty).Right, popup.Right)
                                      Assert.True(WaitFor(Function() Not popup.Visible, 10), "the popup stays up")
                                  End Sub)
    End Sub

    <Fact>
    Public Sub OnlyANewerRunDateOrErrorsPopUp()
        Fresh()
        ' The same CPopupDisplay is used for every read, so it can compare each run with the last
        ' one it showed.
        Dim display As New CPopupDisplay
        Dim dtRun As Date = Now
        WriteICounts(dtRun, 0, Quake("6.1"))
        Assert.NotNull(PopupOf(Sub() ReadICounts(display)))
        Assert.Null(PopupOf(Sub() ReadICounts(display)))

        ' The run stamp has not changed, but Errors is now 3, and that alone is expected to bring
        ' up a popup.
        WriteICounts(dtRun, 3, Quake("6.1"))
        Assert.Equal(Color.LightCoral, PopupOf(Sub() ReadICounts(display)).StatusStrip1.BackColor)

        ' A stamp eight days back is older than the one already shown, so no popup is expected.
        WriteICounts(Today.AddDays(-8), 0, Quake("6.1"))
        Assert.Null(PopupOf(Sub() ReadICounts(display)))
    End Sub

    <Fact>
    Public Sub ARowWithTooFewFieldsShowsNothing()
        Fresh()
        ' The second row has three fields where Quake's rows have six, and with it present no
        ' popup shows at all, not even for the good row.
        WriteICounts(Now, 1, Quake("6.1"), "2026-12-15 19:51:30|6.1|Fiji region")
        Assert.Null(PopupOf(Sub() ReadICounts(New CPopupDisplay)))
    End Sub

    <Fact>
    Public Sub TheAlertSoundIsTheBandsChoiceOrTheKlaxon()
        Fresh()
        Settings.AudioOn = True
        Settings.Mag7Sound = Wav(&H22)
        Dim display As New CPopupDisplay
        Hush()
        ' The stamps go from a minute ago, to now, to a minute ahead, so each read is a newer run.
        ' With 6.1 and 7.2 present, the band 7 file (&H22) is expected to play.
        WriteICounts(Now.AddMinutes(-1), 0, Quake("6.1"), Quake("7.2"))
        PopupOf(Sub() ReadICounts(display))
        Assert.Equal(CType(&H22, Byte?), Played())

        Hush()
        ' No Mag8Sound is set, so an 8.1 quake is expected to play the klaxon, whose first byte is
        ' &H80.
        WriteICounts(Now, 0, Quake("8.1"))
        PopupOf(Sub() ReadICounts(display))
        Assert.Equal(CType(&H80, Byte?), Played())

        ' A chosen file that was moved since also gets the klaxon, and the popup still shows.
        Settings.Mag7Sound = Settings.Mag7Sound & ".moved"
        Hush()
        WriteICounts(Now.AddMinutes(1), 0, Quake("7.2"))
        Assert.NotNull(PopupOf(Sub() ReadICounts(display)))
        Assert.Equal(CType(&H80, Byte?), Played())
    End Sub

    <Fact>
    Public Sub NothingPlaysBelowTheAlertMagnitude()
        Fresh()
        Settings.AudioOn = True
        ' 6.9 is below the alert magnitude of 7, so the popup is expected to show but nothing to
        ' play, even though a band 6 file is set.
        Settings.AlertMagnitude = 7
        Settings.Mag6Sound = Wav(&H11)
        Hush()
        WriteICounts(Now, 0, Quake("6.9"))
        Assert.NotNull(PopupOf(Sub() ReadICounts(New CPopupDisplay)))
        Assert.Null(Played())
    End Sub

    <Fact>
    Public Sub SaveListCopiesICountsToMyDocuments()
        Dim strFolder As String = Fresh()
        WriteICounts(Now, 0, Quake("7.2"))
        Dim popup As New FPopup
        popup.Show()
        Try
            Dim strMessage As String = MessageOf(Sub() popup.sslblbtnSave.PerformClick())
            ' The message ends with the copy's name: icounts, eight digits, an underscore and six
            ' digits.
            Dim strCopy As String = strMessage.Substring(strMessage.IndexOf("icounts"))
            Assert.Matches("^icounts\d{8}_\d{6}\.txt$", strCopy)
            Dim strCopyPath As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, strCopy)
            Assert.Equal(IO.File.ReadAllText(IO.Path.Combine(strFolder, "icounts.txt")), IO.File.ReadAllText(strCopyPath))
            IO.File.Delete(strCopyPath)

            ' With icounts.txt gone there is nothing to copy, and a failure message is expected.
            IO.File.Delete(IO.Path.Combine(strFolder, "icounts.txt"))
            Assert.StartsWith("The details could not be copied.", MessageOf(Sub() popup.sslblbtnSave.PerformClick()))
        Finally
            popup.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub GoToQVSDataStartsItWithAL()
        Fresh()
        Dim popup As New FPopup
        popup.Show()
        ' /proc/<pid>/cmdline holds a process's arguments separated by NUL characters, so this
        ' matches QVSData.exe followed directly by /AL. The name of the matching folder is the
        ' process id.
        Dim qvsData = Function() IO.Directory.GetDirectories("/proc").FirstOrDefault(
            Function(d) IO.File.Exists(d & "/cmdline") AndAlso IO.File.ReadAllText(d & "/cmdline").Contains("QVSData.exe" & ChrW(0) & "/AL"))
        Try
            popup.sslblbtnGoToQVS.PerformClick()
            Assert.True(WaitFor(Function() qvsData() IsNot Nothing, 5), "QVSData did not start")
            ' QVSData stays open until it is closed, so the test kills it.
            Process.GetProcessById(CInt(IO.Path.GetFileName(qvsData()))).Kill()
        Finally
            popup.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TheHeaderCloseButtonClosesThePopup()
        Fresh()
        Dim popup As New FPopup
        popup.Show()
        Dim header As Control = popup.DasControlBox1
        ' OnMouseClick is protected and is called through reflection. The point is three pixels in
        ' from the right and top, inside the rightmost square, which ButtonSquares gives to close,
        ' so ButtonAt returns 0 and CloseForm is raised.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(header, {New MouseEventArgs(MouseButtons.Left, 1, header.Width - 3, 3, 0)})
        Assert.True(popup.IsDisposed OrElse Not popup.Visible)
    End Sub

    <Fact>
    Public Sub LastImportDetailsShowTheWholeFile()
        Fresh()
        ' A fixed stamp lets the test match the Run completed row's text exactly.
        WriteICounts(New Date(2026, 12, 15, 20, 0, 0), 0, Quake("7.2"), Quake("6.1"))
        ProgramStart.WithMainForm(Sub(frm)
                                      Dim popup As FPopup = PopupOf(Sub() frm.cmnuViewLast.PerformClick())
                                      Dim rows = popup.dgvData.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value & "|" & r.Cells(1).Value & "|" & r.Cells(2).Value)
                                      ' Each header line is expected to split at its first colon,
                                      ' or at "@" for the run line, with the remainder, leading
                                      ' space included, in column 2. The <==> markers become the
                                      ' start and end rows, and data rows split on "|".
                                      Assert.Equal({"Source|| USGS feed", "Run completed || 2026-12-15 20:00:00", "UTC time|| 20:00:05", "New records|| 2", "Errors|| 0", "<<data starts>>||",
                                                    "2026-12-15 19:40:11|7.2|Off the coast of Honshu", "2026-12-15 19:40:11|6.1|Off the coast of Honshu", "<<data ends>>||"}, rows)
                                      Assert.Equal("Last Import Details", popup.DasControlBox1.Caption)
                                      Assert.Equal("7.200", popup.sslblMagMag.Text)
                                      Assert.Equal("2", popup.sslblNumQuakes.Text)
                                      ' Unlike an alert popup, the details view is expected to be
                                      ' 420 high and centred on the screen.
                                      Assert.Equal(420, popup.Height)
                                      Assert.Equal(FormStartPosition.CenterScreen, popup.StartPosition)

                                      ' Fresh moves to a new empty folder, so there is no
                                      ' icounts.txt, and no popup is expected. A file with a
                                      ' broken row also gives none.
                                      Fresh()
                                      Assert.Null(PopupOf(Sub() frm.cmnuViewLast.PerformClick()))
                                      WriteICounts(Now, 0, Quake("7.2"), "broken row")
                                      Assert.Null(PopupOf(Sub() frm.cmnuViewLast.PerformClick()))
                                  End Sub)
    End Sub

End Class
