Namespace TIC
''' <summary>
''' The exception of the camera link. The first reasons carry the status codes of the USB bridge
''' library (SI_ and CP210x_ calls), so a call's status can be cast to a Reason; the later ones are
''' found by the link itself (UsbIOWrapper, TicCommands).
''' </summary>
Public Class ValmeRixException
    Inherits ApplicationException

    Enum Reason
        ' Status codes of the bridge library
        INVALID_HANDLE = &H1
        READ_ERROR = &H2
        RX_QUEUE_NOT_READY = &H3
        WRITE_ERROR = &H4
        RESET_ERROR = &H5
        INVALID_PARAMETER = &H6
        INVALID_REQUEST_LENGTH = &H7
        DEVICE_IO_FAILED = &H8
        INVALID_BAUDRATE = &H9
        FUNCTION_NOT_SUPPORTED = &HA
        GLOBAL_DATA_ERROR = &HB
        SYSTEM_ERROR_CODE = &HC
        READ_TIMED_OUT = &HD
        WRITE_TIMED_OUT = &HE
        IO_PENDING = &HF
        DEVICE_NOT_FOUND = &HFF
        ' Found by the link
        INCORRECT_HEADER_RECEIVED = &H100
        INCORRECT_FOOTER_RECEIVED
        INCORRECT_CHECKSUM_RECEIVED
        INCORRECT_TYPE_RECEIVED
        NAK_RECEIVED
        READ_TIME_OUT
        NOT_ALL_DATA_REQUESTED_WAS_WRITTEN
        DSP_NOT_READY_TIME_OUT
    End Enum

    Private r As Reason

    ''' <summary>
    ''' Takes a Reason or a bridge status code (Option Strict Off converts the Integer).
    ''' </summary>
    Public Sub New(ByVal reas As Reason)
        r = reas
    End Sub

    Public Function getReason() As Reason
        Return r
    End Function

    ''' <summary>
    ''' The reason's name, or its number for a status code the enumeration does not list.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return r.ToString()
    End Function

End Class
End Namespace
