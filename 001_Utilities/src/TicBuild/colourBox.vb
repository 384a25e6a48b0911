' Holds a single Shared Boolean, False until set, readable by any caller.
Namespace TicBuild
Public Class colourBox
    Public Shared firstTimePopUp As Boolean
End Class
End Namespace
