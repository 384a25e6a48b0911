Namespace TIC
''' <summary>
''' One set of the camera's settings: display settings and the four parameter groups, as the
''' engineering form shows them and XmlSettings saves and loads them. Every member is there from
''' the start; refresh the groups to fill them from the camera.
''' </summary>
Public Class ParameterStore

    Public Property DisplaySettings As New DisplaySettings
    Public ReadOnly Property DSPParameters As New DSPParameters
    Public ReadOnly Property ModeParameters As New ModeParameters
    Public ReadOnly Property CalibrationParameters As New CalibrationParameters
    Public ReadOnly Property TemperatureParameters As New TemperatureParameters

End Class
End Namespace
