''' <summary>
''' Holds the alerts tool's shared state: one configuration object, one event-log handler, the
''' application title and a cached handle to the machine-wide Run registry key. OpenStartupKey opens
''' or creates that key once and reuses the handle on later calls. CloseStartupKey closes it and
''' clears the cache, so the next open gets a fresh handle. NameFromPathAndFilename splits a full
''' path at its last backslash into folder or file name.
''' </summary>
Module MAlertsGeneral

    Private WithEvents classCommon As QVSCR.CommonRoutines
    Private Const m_AppTitle As String = "Alerts Tool"

    Private HKLM_STARTUP As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
    Private hklmStartupKey As Microsoft.Win32.RegistryKey = Nothing


    Private m_listMagnitude6 As New List(Of String)

    Private classConfig As New QVSConfiguration.QVSConfig

    Private classEventLog As New QVSEventsHandler.QVSEventsHandler

    Friend Enum RequiredKeyEnum
        keyRoot = 0
        keyAlert = 1
    End Enum

    ' The popup positions in the order FPopup reads PopupPosition.
    Friend Enum PopupPositions
        BR = 0
        BM = 1
        BL = 2
        TR = 3
        TM = 4
        TL = 5
    End Enum

    Friend Sub InitialiseEventsHandler()

        classEventLog.InitialiseEventLog("QVSAlerts")

    End Sub

    Friend Function OpenStartupKey() As Microsoft.Win32.RegistryKey

        Try

            'Get the Startup registry key
            'Will create if it does not exist
            If hklmStartupKey Is Nothing Then
                ' CreateSubKey opens the key if it exists or creates it, returning a writable
                ' handle. Writing under LocalMachine usually needs administrator rights.
                hklmStartupKey = My.Computer.Registry.LocalMachine.CreateSubKey(HKLM_STARTUP, Microsoft.Win32.RegistryKeyPermissionCheck.Default, Microsoft.Win32.RegistryOptions.None)
            End If

        Catch ex As Exception
            MessageBox.Show("A problem has arisen: " & ex.Message, "Registry connect failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' After a failure the user is told and Nothing is returned, so callers must check for
            ' Nothing before using the key.
            hklmStartupKey = Nothing
        End Try

        Return hklmStartupKey

    End Function

    Friend Sub CloseStartupKey()

        If hklmStartupKey IsNot Nothing Then
            hklmStartupKey.Close()
            hklmStartupKey = Nothing
        End If

    End Sub

    ''' <summary>
    ''' InStrRev is 1-based: for "C:\dir\file.txt" it gives 7, so the path is Substring(0, 6) =
    ''' "C:\dir" and the name is Substring(7) = "file.txt". With no backslash, the input comes back
    ''' unchanged either way.
    ''' </summary>
    Friend Function NameFromPathAndFilename(ByVal PathAndFileName As String, ByVal ExtractPath As Boolean) As String

        Dim NamePos As Integer = 0
        Dim PathOrName As String = ""

        NamePos = InStrRev(PathAndFileName, "\")
        If NamePos > 0 Then
            If ExtractPath Then
                PathOrName = PathAndFileName.Substring(0, NamePos - 1)
            Else
                PathOrName = PathAndFileName.Substring(NamePos)
            End If
        Else
            PathOrName = PathAndFileName
        End If

        Return PathOrName
    End Function


    ''' <summary>
    ''' Each call returns the same shared instance, so settings changed through it are seen by every
    ''' caller.
    ''' </summary>
    Friend Function Config() As QVSConfiguration.QVSConfig
        Return classConfig
    End Function

    Friend Function QVSEventsLog() As QVSEventsHandler.QVSEventsHandler
        Return classEventLog
    End Function

    Friend Function AppTitle() As String

        Return m_AppTitle
    End Function

    
End Module
