' TEMPORARY declaration skeleton (owner: controls); replaced by the real classes before merge.
Namespace TicControlLibrary
Public Class TicSpinner
    Inherits NumericUpDown
    Public LowerLimit As Integer
    Public UpperLimit As Integer
    Public Units As String
    Public ReadOnly Property IsOutofRange As Boolean
        Get
            Throw New NotImplementedException()
        End Get
    End Property
    Public Sub doValidate()
    End Sub
End Class
Public Class VoltageSpinner
    Inherits NumericUpDown
    Public Sub New(container As System.ComponentModel.IContainer)
    End Sub
    Public ConversionType As Utilities.Conversion.CountsToVolts
    Public Counts As Short
    Public LowerLimit As Short
    Public MilliVolts As Short
    Public UpperLimit As Short
End Class
Public Class VoltageTracker
    Inherits UserControl
    Public ConversionType As Utilities.Conversion.CountsToVolts
    Public Counts As Short
    Public MilliVoltsMax As Short
    Public MilliVoltsMin As Short
    Public Shadows ToolTip As String
    Public TrackBarLargeChange As Integer
    Public TrackBarSmallChange As Integer
    Public TrackBarTickFrequency As Integer
    Public VoltsValue As Short
    Public ReadOnly Property IsOutofRange As Boolean
        Get
            Throw New NotImplementedException()
        End Get
    End Property
    Public Sub doValidate()
    End Sub
    Public Sub FIDIni()
    End Sub
    Public Sub SkimIni()
    End Sub
End Class
Public Class TicButton
    Inherits Button
    Public BalloonContent As String
    Public BalloonTitle As String
    Public Sub showBalloonHelp()
    End Sub
End Class
Public Class NoCtxMnuUpDown
    Inherits NumericUpDown
End Class
Public Class TicTimer
    Public Sub start()
    End Sub
    Public Function getElaspedTimeinMilliSec() As Long
        Return 0
    End Function
End Class
Public Class userAboutControl
    Inherits UserControl
    Public buildVersion As String
    Public ImageVersion As String
    Public issueReference As String
    Public lnkLicense As Boolean
    Public releaseDate As String
    Public ShowLnkLicense As Boolean
    Public Title As String
End Class
End Namespace
Namespace Balloon.NET
Public Class BalloonHelp
    Public Caption As String
    Public CloseOnDeactivate As Boolean
    Public Content As String
    Public EnableTimeout As Boolean
    Public Icon As System.Drawing.Icon
    Public ShowCloseButton As Boolean
    Public Timeout As Integer
    Public Sub ShowBalloon(control As Control)
    End Sub
End Class
End Namespace
Namespace Balloon.NET.Hooks
Public Class WindowsHook
    Inherits System.ComponentModel.Component
    Public Sub New(container As System.ComponentModel.IContainer)
    End Sub
    Public ThreadID As Integer
End Class
End Namespace
