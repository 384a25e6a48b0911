' Reports a failure from the FTDI USB link, or from its framed serial exchange, as an exception
' that carries one Reason code. The constructor stores the code and getReason hands it back so
' callers can branch on it. ToString turns the code into the matching member name. No message is
' passed to the base ApplicationException, so ToString is the only readable form of the error.
Namespace TIC
Public Class FtdiException
    Inherits ApplicationException

    ''' <summary>
    ''' Codes start at 1 and each following member is one higher, so FT_DEVICE_NOT_FOUND is 2 and
    ''' READ_TIME_OUT is 27. The FT_ members mirror the FTDI driver status names, and the rest
    ''' describe bad received frames or failed reads and writes. Inserting a member renumbers every
    ''' member after it.
    ''' </summary>
    Enum Reason
        FT_INVALID_HANDLE = 1
        FT_DEVICE_NOT_FOUND
        FT_DEVICE_NOT_OPENED
        FT_IO_ERROR
        FT_INSUFFICIENT_RESOURCES
        FT_INVALID_PARAMETER
        FT_INVALID_BAUD_RATE
        FT_DEVICE_NOT_OPENED_FOR_ERASE
        FT_DEVICE_NOT_OPENED_FOR_WRITE
        FT_FAILED_TO_WRITE_DEVICE
        FT_EEPROM_READ_FAILED
        FT_EEPROM_WRITE_FAILED
        FT_EEPROM_ERASE_FAILED
        FT_EEPROM_NOT_PRESENT
        FT_EEPROM_NOT_PROGRAMMED
        FT_INVALID_ARGS
        FT_OTHER_ERROR
        UNKNOWN_ERROR
        INCORRECT_HEADER_RECEIVED
        INCORRECT_FOOTER_RECEIVED
        INCORRECT_CHECKSUM_RECEIVED
        READ_FAIL
        NAK_RECEIVED
        BYTE_STUFFING_ERROR_RECEIVED
        READ_BYTE_LIMIT_REACHED
        WRITE_FAIL
        READ_TIME_OUT
    End Enum

    ''' <summary>
    ''' Set only by the constructor and never changed afterwards, so the code stays fixed for the
    ''' exception's lifetime.
    ''' </summary>
    Private r As Reason

    Public Sub New(ByVal reas As Reason)
        r = reas
    End Sub

    Public Function getReason() As Reason
        Return r
    End Function

    ''' <summary>
    ''' Overrides Exception.ToString, so the result is only the code's name, with no type name,
    ''' message or stack trace. A value outside the enum, for example CType(0, Reason), reaches Case
    ''' Else and returns the fallback text.
    ''' </summary>
    Public Overrides Function ToString() As String

        Select Case r

            Case Reason.FT_INVALID_HANDLE
                ToString = "FT_INVALID_HANDLE"

            Case Reason.FT_DEVICE_NOT_FOUND
                ToString = "FT_DEVICE_NOT_FOUND"
            Case Reason.FT_DEVICE_NOT_OPENED
                ToString = "FT_DEVICE_NOT_OPENED"
            Case Reason.FT_INSUFFICIENT_RESOURCES
                ToString = "FT_INSUFFICIENT_RESOURCES"
            Case Reason.FT_INVALID_PARAMETER
                ToString = "FT_INVALID_PARAMETER"
            Case Reason.FT_INVALID_BAUD_RATE
                ToString = "FT_INVALID_BAUD_RATE"
            Case Reason.FT_DEVICE_NOT_OPENED_FOR_ERASE
                ToString = "FT_DEVICE_NOT_OPENED_FOR_ERASE"
            Case Reason.FT_DEVICE_NOT_OPENED_FOR_WRITE
                ToString = "FT_DEVICE_NOT_OPENED_FOR_WRITE"
            Case Reason.FT_FAILED_TO_WRITE_DEVICE
                ToString = "FT_FAILED_TO_WRITE_DEVICE"
            Case Reason.FT_IO_ERROR
                ToString = "FT_IO_ERROR"
            Case Reason.FT_EEPROM_READ_FAILED
                ToString = "FT_EEPROM_READ_FAILED"
            Case Reason.FT_EEPROM_WRITE_FAILED
                ToString = "FT_EEPROM_WRITE_FAILED"
            Case Reason.FT_EEPROM_ERASE_FAILED
                ToString = "FT_EEPROM_ERASE_FAILED"
            Case Reason.FT_EEPROM_NOT_PRESENT
                ToString = "FT_EEPROM_NOT_PRESENT"
            Case Reason.FT_EEPROM_NOT_PROGRAMMED
                ToString = "FT_EEPROM_NOT_PROGRAMMED"
            Case Reason.FT_INVALID_ARGS
                ToString = "FT_INVALID_ARGS"
            Case Reason.FT_OTHER_ERROR
                ToString = "FT_OTHER_ERROR"
            Case Reason.UNKNOWN_ERROR
                ToString = "UNKNOWN_ERROR"
            Case Reason.INCORRECT_HEADER_RECEIVED
                ToString = "INCORRECT_HEADER_RECEIVED"
            Case Reason.INCORRECT_FOOTER_RECEIVED
                ToString = "INCORRECT_FOOTER_RECEIVED"
            Case Reason.INCORRECT_CHECKSUM_RECEIVED
                ToString = "INCORRECT_CHECKSUM_RECEIVED"
            Case Reason.READ_FAIL
                ToString = "READ_FAIL"
            Case Reason.NAK_RECEIVED
                ToString = "NAK_RECEIVED"
            Case Reason.BYTE_STUFFING_ERROR_RECEIVED
                ToString = "BYTE_STUFFING_ERROR_RECEIVED"
            Case Reason.READ_BYTE_LIMIT_REACHED
                ToString = "READ_BYTE_LIMIT_REACHED"
            Case Reason.WRITE_FAIL
                ToString = "WRITE_FAIL"
            Case Reason.READ_TIME_OUT
                ToString = "READ_TIME_OUT"
            Case Else
                ToString = "Not defined in Exception Sepecification"
        End Select

    End Function

End Class
End Namespace
