''' <summary>
''' Declares a class visible only within its assembly, with no members or state.
''' </summary>
Friend Class CQuakeInfoLite

End Class
