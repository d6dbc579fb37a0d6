Imports System.Reflection
Imports LordeNo

''' <summary>
''' Starts the program's main form the way My.MyApplication does: OnCreateMainForm makes it, and
''' showing it runs FStartup_Load.
''' </summary>
Friend Class ProgramStart
    Inherits Global.LordeNo.My.MyApplication

    ''' <summary>
    ''' Starts the main form, hands it to act, and disposes it after.
    ''' </summary>
    Friend Shared Sub WithMainForm(ByVal act As Action(Of FStartup))
        Dim app As New ProgramStart
        app.OnCreateMainForm()
        Dim frm As FStartup = CType(app.MainForm, FStartup)
        Try
            frm.Show()
            Application.DoEvents()
            act(frm)
        Finally
            frm.Dispose()
        End Try
    End Sub

End Class

Friend Module Helpers

    Friend ReadOnly Settings As Global.LordeNo.My.MySettings = Global.LordeNo.My.MySettings.Default
    Private m_strSoundOut As String = Nothing

    ''' <summary>
    ''' Gives each test its own QVS data folder and the settings' defaults, and sends the sound that
    ''' the program plays to a file through ALSA's file plugin.
    ''' </summary>
    Friend Function Fresh() As String
        Dim strFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "lordeno-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strFolder)
        Environment.SetEnvironmentVariable("QVS_DATA_FOLDER", strFolder)
        If m_strSoundOut Is Nothing Then
            m_strSoundOut = IO.Path.Combine(strFolder, "alsa-out.raw")
            Dim strConf As String = IO.Path.Combine(strFolder, "alsa.conf")
            IO.File.WriteAllText(strConf, "pcm.!default { type file; slave.pcm { type null }; file """ & m_strSoundOut & """; format ""raw"" }" & vbLf)
            Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", strConf)
        End If
        Settings.Reset()
        Return strFolder
    End Function

    ''' <summary>
    ''' Writes icounts.txt as the QVS data service does, stamped after "@".
    ''' </summary>
    Friend Sub WriteICounts(ByVal stamp As Date, ByVal errors As Integer, ByVal ParamArray rows() As String)
        Dim lines As New List(Of String) From {"Source: USGS feed", "Run completed @ " & stamp.ToString("yyyy-MM-dd HH:mm:ss"),
            "UTC time: 20:00:05", "New records: " & rows.Length, "Errors: " & errors, "<==>"}
        lines.AddRange(rows)
        lines.Add("<==>")
        IO.File.WriteAllLines(IO.Path.Combine(MAlertsGeneral.Config().ApplicationDataFolder, "icounts.txt"), lines)
    End Sub

    Friend Function Quake(ByVal magnitude As String) As String
        Return "2026-12-15 19:40:11|" & magnitude & "|Off the coast of Honshu|us7000a|us|feed1"
    End Function

    ''' <summary>
    ''' Runs CPopupDisplay's read of icounts.txt, as its delay timer does 5 s after a change.
    ''' </summary>
    Friend Sub ReadICounts(ByVal display As CPopupDisplay)
        GetType(CPopupDisplay).GetMethod("ShowPopupForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(display, Nothing)
    End Sub

    ''' <summary>
    ''' Runs act while answering, in turn, each modal form that it opens. Returns how many were answered.
    ''' </summary>
    Friend Function Answering(ByVal act As Action, ByVal ParamArray answers() As Action(Of Form)) As Integer
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim intUsed As Integer = 0
        Dim poll As New Timer With {.Interval = 100}
        AddHandler poll.Tick, Sub()
                                  For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                      If frm.Modal AndAlso frm.Visible AndAlso Not seen.Contains(frm) AndAlso intUsed < answers.Length Then
                                          seen.Add(frm)
                                          Dim answer As Action(Of Form) = answers(intUsed)
                                          intUsed += 1
                                          ' Answered after the tick, so a dialog that this answer opens is answered too.
                                          frm.BeginInvoke(Sub() answer(frm))
                                      End If
                                  Next
                              End Sub
        poll.Start()
        Try
            act()
        Finally
            poll.Dispose()
        End Try
        Return intUsed
    End Function

    ''' <summary>
    ''' Runs act and closes the popup that it shows. Returns that popup, or Nothing when none showed.
    ''' </summary>
    Friend Function PopupOf(ByVal act As Action) As FPopup
        Dim popup As FPopup = Nothing
        Answering(act, Sub(f)
                           popup = CType(f, FPopup)
                           f.Close()
                       End Sub)
        Return popup
    End Function

    ''' <summary>
    ''' Runs act, answers the message box that it shows with OK, and returns the message.
    ''' </summary>
    Friend Function MessageOf(ByVal act As Action) As String
        Dim strMessage As String = Nothing
        Answering(act, Sub(f)
                           ' Mono's message box form holds its text in msgbox_text.
                           strMessage = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                           Pressing("OK")(f)
                       End Sub)
        Return strMessage
    End Function

    Friend Function Pressing(ByVal buttonText As String) As Action(Of Form)
        Return Sub(frm) frm.Controls.OfType(Of Button)().First(Function(b) b.Text = buttonText).PerformClick()
    End Function

    ''' <summary>
    ''' Answers an InputBox: types the text and presses OK.
    ''' </summary>
    Friend Function Typing(ByVal text As String) As Action(Of Form)
        Return Sub(frm)
                   frm.Controls.OfType(Of TextBox)().First().Text = text
                   Pressing("OK")(frm)
               End Sub
    End Function

    ''' <summary>
    ''' Answers an open file dialog with the given file.
    ''' </summary>
    Friend Function Choosing(ByVal path As String) As Action(Of Form)
        Return Sub(frm)
                   frm.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Pressing("Open")(frm)
               End Sub
    End Function

    ''' <summary>
    ''' The names that a file dialog lists in its file view.
    ''' </summary>
    Friend Function FilesListed(ByVal frm As Control) As String()
        Dim view As ListView = Nothing
        Dim find As Action(Of Control) = Sub(c)
                                             If TypeOf c Is ListView Then view = CType(c, ListView)
                                             For Each child As Control In c.Controls
                                                 find(child)
                                             Next
                                         End Sub
        find(frm)
        Return view.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    Friend Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Double) As Boolean
        Dim dtEnd As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > dtEnd Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function

    Friend Function OpenPopup() As FPopup
        Return Application.OpenForms.OfType(Of FPopup)().FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>
    ''' Writes a one-second 8 kHz 8-bit WAV whose every sample is the given byte.
    ''' </summary>
    Friend Function Wav(ByVal sample As Byte) As String
        Dim strPath As String = IO.Path.Combine(MAlertsGeneral.Config().ApplicationDataFolder, "sound" & sample & ".wav")
        Using w As New IO.BinaryWriter(IO.File.Create(strPath))
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 8000) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(8000) : w.Write(Enumerable.Repeat(sample, 8000).ToArray())
        End Using
        Return strPath
    End Function

    ''' <summary>
    ''' Clears the sound output; ALSA makes the file again when the next sound starts.
    ''' </summary>
    Friend Sub Hush()
        IO.File.Delete(m_strSoundOut)
    End Sub

    ''' <summary>
    ''' The first sample of the sound played since Hush, or Nothing when none played within 3 s.
    ''' </summary>
    Friend Function Played() As Byte?
        If WaitFor(Function() IO.File.Exists(m_strSoundOut) AndAlso New IO.FileInfo(m_strSoundOut).Length > 0, 3) Then
            Using s As IO.Stream = New IO.FileStream(m_strSoundOut, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Return CByte(s.ReadByte())
            End Using
        End If
        Return Nothing
    End Function

End Module
