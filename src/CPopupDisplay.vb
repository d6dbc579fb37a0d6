Imports System.IO
Imports System.Timers

Imports LordeNo.MAlertsGeneral
Imports QVSEventsHandlerClass.MQVSEventsGeneral

''' <summary>
''' Watches icounts.txt in the application data folder and shows new quakes 5 seconds after a
''' change. Separately, it checks the data service every five minutes.
''' </summary>
Public Class CPopupDisplay

    Public Event ErrorEvent(ByVal Message As String)

    Dim delayTimer As System.Timers.Timer = Nothing

    Friend Enum watchState
        wsNotStarted
        wsRunning
        wsPaused
    End Enum


    Private m_wsState As watchState = watchState.wsNotStarted
    Private fsw As New System.IO.FileSystemWatcher
    ''' <summary>
    ''' 300000 ms is five minutes between service checks.
    ''' </summary>
    Private sysTimer As New System.Timers.Timer(300000)

    ''' <summary>
    ''' Starts a week back, so on the first read any file date later than seven days before today
    ''' counts as new.
    ''' </summary>
    Private fswLastDate As Date = Today.AddDays(-7)
    Private m_bInErrorState As Boolean = False

    Public Sub ContinueFileWatch()
        ' Only resumes from paused, so a watcher that was never started stays off.
        If (m_wsState = watchState.wsPaused) Then
            fsw.EnableRaisingEvents = True
            m_wsState = watchState.wsRunning
        End If
    End Sub

    Public Sub PauseFileWatch()
        ' wsNotStarted is the lowest enum value, so pausing has effect only after StartFileWatch.
        If (m_wsState > watchState.wsNotStarted) Then
            fsw.EnableRaisingEvents = False
            m_wsState = watchState.wsPaused
        End If
    End Sub

    Public Sub StartFileWatch()
        fsw.Path = Config().ApplicationDataFolder
        fsw.Filter = "icounts.txt"
        fsw.IncludeSubdirectories = False
        fsw.NotifyFilter = IO.NotifyFilters.LastWrite
        ' Call once; each call attaches another Changed and Elapsed handler.
        AddHandler fsw.Changed, New System.IO.FileSystemEventHandler(AddressOf Me.OnChanged)
        fsw.EnableRaisingEvents = True

        AddHandler sysTimer.Elapsed, New ElapsedEventHandler(AddressOf OnTimerTick)
        sysTimer.Enabled = True

        m_wsState = watchState.wsRunning
    End Sub

    Public Sub SuspendServiceCheck()
        sysTimer.Enabled = False
    End Sub

    Public Sub RestartServiceCheck()
        sysTimer.Enabled = True
    End Sub

    Private Sub OnChanged(ByVal source As Object, ByVal e As System.IO.FileSystemEventArgs)
        delayTimer.Enabled = True   'start the timer, when the timer "ticks", then the popup display will be shown
    End Sub

    Private Sub OnTimerTick(ByVal source As Object, ByVal e As ElapsedEventArgs)
        If (Not QVSDataServiceRunning()) Then
            Dim fsa As New FServiceAlert
            ' No check runs while the alert waits for an answer, so alerts do not stack up.
            sysTimer.Enabled = False
            ' Abort stops further checks until RestartServiceCheck. Otherwise checks go on, unless
            ' the tool was paused meanwhile.
            If (fsa.ShowDialog() = DialogResult.Abort) Then
                sysTimer.Enabled = False
            ElseIf (m_wsState = watchState.wsRunning) Then
                sysTimer.Enabled = True
            End If
            fsa.Dispose()
        End If
    End Sub

    Private Function QVSDataServiceRunning() As Boolean
        ' Defaults to running, so any failure other than a missing service reports the service as
        ' up.
        Dim bRet As Boolean = True
        Dim MyService As System.ServiceProcess.ServiceController
        MyService = New ServiceProcess.ServiceController("QVSDataService")
        Try
            Select Case MyService.Status
                Case ServiceProcess.ServiceControllerStatus.Stopped, _
                     ServiceProcess.ServiceControllerStatus.StartPending, _
                     ServiceProcess.ServiceControllerStatus.StopPending, _
                     ServiceProcess.ServiceControllerStatus.ContinuePending, _
                     ServiceProcess.ServiceControllerStatus.Paused
                    bRet = False
                Case ServiceProcess.ServiceControllerStatus.PausePending, _
                     ServiceProcess.ServiceControllerStatus.Running
            End Select
        Catch ex As Exception
            ' A missing service is recognised by this message text, or in any language by Windows
            ' error 1060 (no such service).
            If (ex.Message.Contains("QVSDataService was not found")) OrElse _
               (TypeOf ex.InnerException Is System.ComponentModel.Win32Exception AndAlso CType(ex.InnerException, System.ComponentModel.Win32Exception).NativeErrorCode = 1060) Then
                bRet = False
            End If
        Finally
            MyService.Dispose()
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' Data lines are kept only after an "@" line whose date is newer than the last one seen, or
    ''' after an "Errors" count above 0. The dialog appears only if at least one row was read.
    ''' </summary>
    Private Sub ShowPopupForm()
        Dim FP As New FPopup
        Dim breakLine() As String
        Dim oneline() As String
        Dim strLine As String = ""
        Dim bGotNewQuakes As Boolean = False
        Dim bGrabLines As Boolean = False
        Dim dtTestDate As Date
        Dim fLargestQuakeMag As Double = 0.0#
        Dim bGotErrors As Boolean = False
        Dim dtLastDate As Date = fswLastDate

        If My.Computer.FileSystem.FileExists(Config().ApplicationDataFolder & "\icounts.txt") Then
            Dim sr As IO.StreamReader = Nothing
            Try
                ' Opened inside the Try, so a file still held by its writer counts as a failed read.
                sr = New StreamReader(Config().ApplicationDataFolder & "\icounts.txt")
                While Not sr.EndOfStream
                    strLine = sr.ReadLine
                    If (strLine.Contains("@")) Then
                        'capture date/time from icounts.txt file - use it for checking to see if new quake records were collected
                        breakLine = strLine.Split("@")
                        If (breakLine.Length > 1) Then
                            ' The text after "@" is converted to a Date; text that cannot be
                            ' parsed throws and goes to the Catch.
                            dtTestDate = breakLine(1)
                            'now test to see if this date is greater than the last date(or last quake operation)
                            If (Date.Compare(dtTestDate, fswLastDate) > 0) Then
                                bGotNewQuakes = True
                                ' Advancing the date stops unchanged file contents from showing
                                ' again on the next change.
                                fswLastDate = dtTestDate
                            End If
                        End If
                    ElseIf (strLine.StartsWith("New records")) Then
                        'capture # of new quake records
                        breakLine = strLine.Split(":")
                        FP.sslblNumQuakes.Text = breakLine(1).Trim
                    ElseIf (strLine.StartsWith("Errors")) Then
                        ' in this case check for errors - if they occured then flag them in the status strip.
                        breakLine = strLine.Split(":")
                        ' Val reads the leading number, so a count that is not numeric counts as
                        ' no errors.
                        If (Val(breakLine(1)) > 0) Then

                            FP.StatusStrip1.BackColor = Color.LightCoral
                            bGotErrors = True
                        End If
                    ElseIf (bGotNewQuakes Or bGotErrors) Then
                        'need to suck in lines between <==> markers then build a data array containing the info
                        'the <==> characters toggle capturing of the data lines on and off.
                        If (strLine = "<==>") Then
                            ' Each "<==>" marker flips capture, so data lines are taken only
                            ' between a pair of markers.
                            If (bGrabLines = False) Then
                                bGrabLines = True
                            Else
                                bGrabLines = False
                            End If
                        ElseIf (bGrabLines) Then
                            ' you have a line you want to capture
                            oneline = strLine.Split("|")
                            ' A line with fewer than six "|" fields throws, and no dialog is
                            ' shown.
                            Dim dataRow As String() = {oneline(0), oneline(1), oneline(2), oneline(3), oneline(4), oneline(5)}
                            FP.dgvData.Rows.Add(dataRow)

                            ' Field 1 is the magnitude. The largest starts at 0, so only positive
                            ' magnitudes raise it.
                            If (Val(oneline(1)) > fLargestQuakeMag) Then
                                fLargestQuakeMag = Val(oneline(1))
                            End If
                        End If
                    End If
                End While

                'Assure the DataGridView column for 'mag' is center justified.
                FP.dgvData.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Catch ex As Exception
                m_bInErrorState = True
                ' Rows added before the failure stay unshown, and the last date seen goes back, so
                ' these quakes show once the file reads well.
                bGotNewQuakes = False           ' set this false so we won't show the dialog box.
                bGotErrors = False
                fswLastDate = dtLastDate
            Finally
                If Not sr Is Nothing Then sr.Close()
            End Try

            'if you got newquakes, display the msg dialog
            If ((bGotNewQuakes Or bGotErrors) AndAlso FP.dgvData.Rows.Count > 0) Then
                'system setting for popup window display mode
                FP.FullDisplayMode = False

                'now test for settings -- if sounds true, then play the appropriate file
                ' A sound that cannot be played does not stop the popup.
                Try
                    If (My.Settings.AudioOn) Then
                        ' Only the largest magnitude picks the sound. For example, 7.2 with
                        ' AlertMagnitude 6 plays Mag7Sound, while 5.5 plays nothing. A blank setting,
                        ' or a file that is no longer there, falls back to Klaxon-4.wav in the program
                        ' folder.
                        If (fLargestQuakeMag >= My.Settings.AlertMagnitude) Then
                            If (fLargestQuakeMag >= 8) Then
                                If (My.Computer.FileSystem.FileExists(My.Settings.Mag8Sound)) Then
                                    My.Computer.Audio.Play(My.Settings.Mag8Sound)
                                Else
                                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Klaxon-4.wav")
                                End If
                            ElseIf (fLargestQuakeMag >= 7 And fLargestQuakeMag < 8) Then
                                If (My.Computer.FileSystem.FileExists(My.Settings.Mag7Sound)) Then
                                    My.Computer.Audio.Play(My.Settings.Mag7Sound)
                                Else
                                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Klaxon-4.wav")
                                End If
                            ElseIf (fLargestQuakeMag >= 6 And fLargestQuakeMag < 7) Then
                                If (My.Computer.FileSystem.FileExists(My.Settings.Mag6Sound)) Then
                                    My.Computer.Audio.Play(My.Settings.Mag6Sound)
                                Else
                                    My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Klaxon-4.wav")
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                    m_bInErrorState = True
                End Try

                ' For example, 7.2 shows as "7.200".
                FP.sslblMagMag.Text = fLargestQuakeMag.ToString("0.000")
                If (Not FP.Crashed) Then
                    FP.ShowDialog()
                Else
                    m_bInErrorState = True
                End If
            End If
        End If
        FP.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        ' The file is read 5 seconds after a change is seen.
        delayTimer = New Timer(5000)
        AddHandler delayTimer.Elapsed, New ElapsedEventHandler(AddressOf DelayTimerTick)
        delayTimer.Enabled = False      ' don't begin counting down
        ' Each change that enables the timer yields a single read.
        delayTimer.AutoReset = False    ' we only want it to 'tick' once.

    End Sub

    Private Sub DelayTimerTick(sender As Object, e As System.Timers.ElapsedEventArgs)
        ShowPopupForm() ' when the timer expires show the popup form.
    End Sub


End Class
