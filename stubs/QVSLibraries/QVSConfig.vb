' Stand-in for the QVS suite's configuration library (QVSConfiguration), which is outside this
' program. It holds only the member that the Alerts Tool reads.
Namespace QVSConfiguration

    Public Class QVSConfig

        ''' <summary>
        ''' The folder where the QVS data service writes icounts.txt: the one named by the
        ''' environment variable QVS_DATA_FOLDER, else QVSData under the user's local application
        ''' data. It is read at each call and made when missing, as the data service makes it.
        ''' </summary>
        Public ReadOnly Property ApplicationDataFolder() As String
            Get
                Dim strFolder As String = Environment.GetEnvironmentVariable("QVS_DATA_FOLDER")
                If String.IsNullOrEmpty(strFolder) Then
                    strFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "QVSData")
                End If
                IO.Directory.CreateDirectory(strFolder)
                Return strFolder
            End Get
        End Property

    End Class

End Namespace
