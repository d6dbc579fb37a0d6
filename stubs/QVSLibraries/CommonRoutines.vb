' Stand-in for the QVS suite's common routines library (QVSCR), which is outside this program. The
' Alerts Tool declares it but calls none of its members.
Namespace QVSCR

    Public Class CommonRoutines
    End Class

End Namespace
