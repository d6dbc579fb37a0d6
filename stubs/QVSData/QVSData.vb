' Stand-in for QVSData.exe, the QVS suite's data program, which is outside this program. The Alerts
' Tool starts it from its own folder with /AL; this shows the arguments it was started with and
' stays open until it is closed.
Module QVSData

    Sub Main(ByVal args() As String)
        Dim frmMain As New Form With {.Text = "QVSData", .Size = New Size(360, 120)}
        frmMain.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                             .Text = "QVSData started with: " & String.Join(" ", args)})
        Application.Run(frmMain)
    End Sub

End Module
