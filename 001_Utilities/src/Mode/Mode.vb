Namespace Mode
''' <summary>
''' The camera's operating modes, as numbered by the mode commands (setCameraMode).
''' </summary>
Public Enum CameraMode
    Mode0 = 0
End Enum
End Namespace
