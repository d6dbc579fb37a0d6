' Stand-in for the QVS suite's event log library (QVSEventsHandler), which is outside this program.
' It holds only the member that the Alerts Tool calls.
Namespace QVSEventsHandler

    Public Class QVSEventsHandler

        ''' <summary>
        ''' Registers the named source in the Application event log when it is not there yet.
        ''' </summary>
        Public Sub InitialiseEventLog(ByVal Source As String)
            If Not EventLog.SourceExists(Source) Then
                EventLog.CreateEventSource(Source, "Application")
            End If
        End Sub

    End Class

End Namespace
