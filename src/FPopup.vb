Imports System.Windows.Forms.Screen
Imports System.Drawing
Imports System.Drawing.Point
Imports QVSConfiguration.QVSConfigurationClass
Imports System.ComponentModel
Imports System.Windows.Forms
Imports QVSCommonRoutines.QVSCommonRoutinesClass
Imports QVSEventsHandlerClass.QVSEventsHandlerClass
Imports System.ServiceProcess
Imports System.Globalization.CultureInfo
Imports LordeNo.MAlertsGeneral

Public Class FPopup

    Private m_bAlreadyShown As Boolean = False
    Private m_intCount As Integer = 30
    Private m_bClosing As Boolean = False
    Private m_intFinalTop As Integer = 0 'This moves so it shows at last the full form
    Private m_intCurrentTop As Integer = 0 'The current position
    Private m_intPerHitMove As Integer = 0 'The amount to move per move event
    Private m_bErrors As Boolean = False
    Private m_bFullDisplay As Boolean = False
    Private m_bDialogOpen As Boolean = False 'Set to true if a dialog is open - now used for message boxes, but no dialog inside FPopup

    Private Const HEIGHT_LARGE = 242
    Private Const HEIGHT_SMALL = 120


    Public ReadOnly Property Crashed() As Boolean
        Get
            Return m_bErrors
        End Get
    End Property

    ''' <summary>
    ''' Must be set before the form is shown, because Load and Activated read it. When true the form
    ''' never slides in and tmrClose is never started, so it stays open until closed by the user.
    ''' </summary>
    Public WriteOnly Property FullDisplayMode() As Boolean
        Set(ByVal value As Boolean)
            m_bFullDisplay = value
        End Set
    End Property

    Private Sub ShutForm() Handles DasControlBox1.CloseForm

        Me.Close()

    End Sub
    
    Private Sub FPopup_Activated( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles Me.Activated

        'Prevent multiple calls to this event handler
        If m_bAlreadyShown Then
            ' Activated fires again each time the form regains focus, so without this guard the
            ' slide-in would restart.
            Exit Sub
        Else
            m_bAlreadyShown = True
            If Not m_bFullDisplay Then
                tmrLoad.Enabled = True
            End If
        End If

    End Sub

    Private Sub FPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim intSec As Integer = 0
        If Not m_bFullDisplay Then
            ' tmrClose ticks every 1000 ms, so this count is in seconds. A setting of zero or less
            ' keeps the default of 30.
            intSec = My.Settings.PopupDelay
            If intSec > 0 Then m_intCount = intSec

            Try
                Me.Opacity = 0.1 'This is part of the popup technique - it disappears from view by using transparency and location
                ' StartPosition is Manual, so Top here is the off-screen position set in New.
                m_intCurrentTop = Me.Top

                Select Case My.Settings.PopupPosition
                    Case PopupPositions.BR, PopupPositions.BM, PopupPositions.BL
                        ' For bottom positions the form starts at the working-area bottom. With a
                        ' bottom of 1040 and a height of 242, this is (1040 - 798) \ 10 = 24
                        ' pixels per tick upward.
                        m_intPerHitMove = (Me.Top - m_intFinalTop) \ 10 'Will need to move up the screen
                    Case Else
                        ' For top positions Top starts one form height above the final top, so this
                        ' result is negative and subtracting it moves the form down. With Top at
                        ' -242 and a final top of 0, this gives -24.
                        m_intPerHitMove = (Me.Top - m_intFinalTop) \ 10 'Will only move down the screen by 1 unit equiv to 10% of distance
                End Select


            Catch ex As Exception
                m_bErrors = True

            End Try
        Else
            Me.Opacity = 1

        End If


    End Sub

    Private Sub tmrLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoad.Tick

        'Sort out the movement and opaity changes based on the current position etc

        Try

            If Not m_bClosing Then
                'opening

                Me.TopMost = True 'force the top of the z order

                If Me.Opacity < 1 Then

                    ' Opacity climbs from 0.1 in steps of 0.1, so the slide lasts about nine
                    ' ticks.
                    Me.Opacity = Me.Opacity + 0.1
                    Me.Top = Me.Top - m_intPerHitMove
                    Refresh()

                Else
                    'finished loading
                    tmrLoad.Enabled = False 'Stop timing through the load part
                    ' The countdown starts only once the fade-in has finished, so the delay is
                    ' counted from full display.
                    tmrClose.Enabled = True

                End If
            Else
                'closing
                If m_bDialogOpen = False Then
                    'No dialogs open, so we can go ahead and shut down

                    If Me.Opacity > 0.1 Then

                        ' While a message box is open the fade-out pauses, so the form is not
                        ' closed under its own dialog.
                        Me.Opacity = Me.Opacity - 0.1
                        Refresh()

                    Else
                        'finished closing
                        tmrLoad.Enabled = False

                        Me.Close()

                    End If
                End If

            End If

        Catch ex As Exception
            m_bErrors = True

        End Try


    End Sub


    'Close form routines from Here
    Private Sub tmrClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClose.Tick

        m_intCount -= 1

        ' The timer is disabled below, so the count reaches zero only once and the close sequence
        ' is not restarted.
        If m_intCount = 0 Then

            tmrClose.Enabled = False 'Don't want to process this again!
            m_bClosing = True 'Called on same event handler to close the form through the timer1.tick event
            ' Closing reuses tmrLoad with m_bClosing set, so the same handler runs the fade-out.
            tmrLoad.Enabled = True

        End If

    End Sub


    Private Sub sslblbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sslblbtnSave.Click

        'iCount contents are copied across and saved to disk
        Dim strPath As String
        Dim strFile As String

        strPath = MAlertsGeneral.Config.ApplicationDataFolder & "\icounts.txt"
        ' The flag holds off the timed fade-out while the message box is up.
        m_bDialogOpen = True
        Try
            ' The timestamp is down to the second, so each save gets its own file. Overwrite only
            ' matters for two saves within one second.
            strFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\icounts" & Now().ToString("yyyyMMdd_HHmmss") & ".txt"

            'Copy the file
            My.Computer.FileSystem.CopyFile(strPath, strFile, True)
            MessageBox.Show("The details were copied to " & strFile, "QVS Alerts", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' For example icounts.txt is not there yet, or My Documents cannot be written.
            MessageBox.Show("The details could not be copied. " & ex.Message, "QVS Alerts", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        m_bDialogOpen = False

    End Sub

    Private Sub sslblbtnGoToQVS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sslblbtnGoToQVS.Click

        'Create procedures that open the QVSData app
        Dim blnGo As Boolean = True
        m_bDialogOpen = True
        Dim objProcess As Process
        'First check if we are running
        'We can only have one instance of the app
        For Each objProcess In Process.GetProcesses
            ' ProcessName has no extension, so the name is compared without ".exe".
            If objProcess.ProcessName.ToLower = "qvsdata" Then
                'Warning - already started!
                MessageBox.Show("QVSData is already running!", "QVSAlerts", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                blnGo = False
                Exit For
            End If
        Next
        m_bDialogOpen = False

        If blnGo Then
            'Check QVSData is present
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\QVSData.exe") Then
                ' If the executable is not beside this one, nothing happens and no message is
                ' shown.
                Process.Start(My.Application.Info.DirectoryPath & "\QVSData.exe", "/AL")
            End If
        End If

    End Sub

    Private Sub sslblbtnSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sslblbtnSave.MouseEnter
        sslblbtnSave.BackColor = Color.White
    End Sub

    Private Sub sslblbtnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sslblbtnSave.MouseLeave
        sslblbtnSave.BackColor = Color.Gainsboro
    End Sub


    Private Sub sslblbtnGoToQVS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sslblbtnGoToQVS.MouseEnter
        sslblbtnGoToQVS.BackColor = Color.White
    End Sub

    Private Sub sslblbtnGoToQVS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sslblbtnGoToQVS.MouseLeave
        sslblbtnGoToQVS.BackColor = Color.Gainsboro
    End Sub

    Sub New()

        InitializeComponent()

        Select Case My.Settings.PopupSize
            Case 0 'Large
                Me.Height = HEIGHT_LARGE
            Case 1 'Small
                Me.Height = HEIGHT_SMALL
            ' The size set in the designer is kept.
            Case 2 'Bare - nothing here

        End Select

        'Which desktop position?
        Dim pnt As System.Drawing.Point
        Dim rct As Rectangle
        Try

            ' rct is still an empty rectangle at the origin here, so this gets the working area of
            ' the screen at that point.
            rct = System.Windows.Forms.Screen.GetWorkingArea(rct)

            Select Case My.Settings.PopupPosition

                    'desktop bottom right
                Case PopupPositions.BR
                    ' Bottom positions start just below the working area. The final top leaves the
                    ' whole form visible above the bottom edge.
                    pnt.Y = (rct.Bottom)
                    pnt.X = (rct.Right - Me.Width)
                    m_intFinalTop = rct.Bottom - Me.Height

                    'desktop bottom
                Case PopupPositions.BM
                    pnt.Y = rct.Bottom
                    pnt.X = rct.Left + ((rct.Right - rct.Left) \ 2) - (Me.Width \ 2)
                    m_intFinalTop = rct.Bottom - Me.Height

                    'desktop bottom left
                Case PopupPositions.BL
                    pnt.Y = rct.Bottom
                    pnt.X = rct.Left
                    m_intFinalTop = rct.Bottom - Me.Height

                    'desktop top right
                Case PopupPositions.TR
                    ' Top positions start one form height above the working area and end flush
                    ' with its top.
                    pnt.Y = rct.Top - Me.Height
                    pnt.X = rct.Right - Me.Width
                    m_intFinalTop = rct.Top

                    'desktop top
                Case PopupPositions.TM
                    pnt.Y = rct.Top - Me.Height
                    pnt.X = rct.Left + ((rct.Right - rct.Left) \ 2) - (Me.Width \ 2)
                    m_intFinalTop = rct.Top

                    'desktop top left
                Case PopupPositions.TL
                    pnt.Y = rct.Top - Me.Height
                    pnt.X = rct.Left
                    m_intFinalTop = rct.Top

            End Select
            Me.Location = pnt

        Catch ex As Exception
            m_bErrors = True

        End Try

    End Sub


End Class
