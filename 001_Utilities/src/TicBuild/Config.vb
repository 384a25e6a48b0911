Namespace TicBuild
''' <summary>
''' All fields are Shared, so every form in the process reads and writes the same values. Fields
''' without an initializer start as Nothing, False or 0.
''' </summary>
Public Class Config
    Public Shared blockGUIRestart As Boolean = False
    Public Shared detectCameraModelChange As String = ""
    Public Shared model As String
    Public Shared customSplashScreenPath As String
    Public Shared customInitFilePath As String
    Public Shared imageDownloadBaudRate As Integer
    'Baud rate at which images are to be downloaded from PICmicro
    'Download will be made at this baud rate
    Public Shared waitForACKtoSwitchBaudRate As Boolean
    'Wait for ACK before IBEX switch the baud-rate.
    'Set TRUE for PICmicro 922, FALSE for the rest
    Public Shared enteredBootloaderMode As Boolean = False
    Public Shared imageRawData As Boolean
    'Whether the imaging data to be written into files is raw counts
    Public Shared rawImageFileName As String
    'Generic Raw Image File Name - can be used for LR57
End Class
End Namespace
