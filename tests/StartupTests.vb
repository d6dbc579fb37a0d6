Imports System.Reflection
Imports LordeNo

Public Class StartupTests

    <Fact>
    Public Sub StartShowsTheSplashThenTheTrayMenuFromTheSettings()
        Fresh()
        ' Each setting below is paired with a menu assertion in the callback, so a PopupSize of 0
        ' must leave the large-size item checked and the small one unchecked.
        Settings.PopupSize = 0
        Settings.PopupPosition = PopupPositions.TM
        Settings.AudioOn = True
        Settings.AlertMagnitude = 6.5D
        ProgramStart.WithMainForm(Sub(frm)
                                      Assert.True(frm.Visible)
                                      Assert.True(frm.lblInitialising.Visible)
                                      Assert.True(frm.trayAlerts.Visible)
                                      Assert.Equal("DORVENOR Alerts Tool", frm.trayAlerts.Text)
                                      Assert.True(frm.cmnuLargeSize.Checked)
                                      Assert.False(frm.cmnuSmallSize.Checked)
                                      ' The expected array follows the order BR, BM, BL, TR, TM,
                                      ' TL, so TM as the fifth entry is the only True one.
                                      Assert.Equal({False, False, False, False, True, False},
                                                   {frm.cmnuPosBR.Checked, frm.cmnuPosBM.Checked, frm.cmnuPosBL.Checked, frm.cmnuPosTR.Checked, frm.cmnuPosTM.Checked, frm.cmnuPosTL.Checked})
                                      Assert.Equal("&Turn Audio Alert OFF", frm.cmnuAudioToggle.Text)
                                      Assert.NotNull(frm.cmnuAudioToggle.Image)
                                      ' AlertMagnitude 6.5D is expected to appear in the menu text
                                      ' as "Magnitude 6.5+".
                                      Assert.Equal("Magnitude 6.5+", frm.cmnuAudioMagLevel.Text)
                                      ' The form starts visible as the splash and must later hide
                                      ' itself while the tray icon stays; the message is reported
                                      ' only if it never hides.
                                      Assert.True(WaitFor(Function() Not frm.Visible, 5), "the splash stays up")
                                  End Sub)
    End Sub

    <Fact>
    Public Sub LeftClickOnTheTrayIconShowsTheStatusBalloon()
        Fresh()
        ' The non-public instance OnMouseDown is fetched by reflection so the test can raise a
        ' tray click without real mouse input.
        Dim mouseDown As MethodInfo = GetType(NotifyIcon).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Forms already open are recorded first, so the balloon lookup only matches a visible
        ' BalloonWindow that appears after the clicks.
        Dim earlier As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim balloon = Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "BalloonWindow" AndAlso f.Visible AndAlso Not earlier.Contains(f))
        ProgramStart.WithMainForm(Sub(frm)
                                      mouseDown.Invoke(frm.trayAlerts, {New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
                                      ' A right click must produce no balloon within the wait
                                      ' before the left click is tried.
                                      Assert.False(WaitFor(Function() balloon() IsNot Nothing, 1), "a right click shows the balloon")
                                      mouseDown.Invoke(frm.trayAlerts, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                                      Assert.True(WaitFor(Function() balloon() IsNot Nothing, 2))
                                      Assert.Equal("DORVENOR Alerts is running normally.", balloon().Text)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub CloseEndsTheMainFormAndTakesTheTrayIconAway()
        Fresh()
        ProgramStart.WithMainForm(Sub(frm)
                                      Dim bClosed As Boolean = False
                                      AddHandler frm.FormClosed, Sub() bClosed = True
                                      frm.cmnuExit.PerformClick()
                                      ' The flag is checked straight after PerformClick, so the
                                      ' close must finish before the click returns.
                                      Assert.True(bClosed)
                                      Assert.False(frm.trayAlerts.Visible)
                                  End Sub)
    End Sub

End Class
