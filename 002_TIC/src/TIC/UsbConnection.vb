' Declares what a USB serial connection must provide. It covers opening and closing the link,
' sending and receiving data as ArrayList payloads, and setting baud rate, line control and flow
' control. It also covers reading and writing the EEPROM vendor and product IDs. Each
' implementation decides the call order, since an interface enforces none.
Namespace TIC

    Public Interface UsbConnection
        'Connection commands
        Function open() As Long
        Sub close()

        'Data transfer
        Function writeData(ByRef payload As ArrayList) As Integer
        Function getReadQueueLength() As Integer
        ''' <summary>
        ''' The payload is passed ByRef, so an implementation may fill the caller's list or replace
        ''' it with a new one.
        ''' </summary>
        Sub readData(ByRef payload As ArrayList)

        'Miscellaneous
        Sub initialise()
        Sub setBaud(ByVal baud As Integer)
        Sub flushReadBuffer()
        Sub flushWriteBuffer()

        'EEPROM commands
        Function eepromGetVendorID() As String
        Function eepromGetProductID() As String
        Sub eepromSetVendorID(ByVal vidnum As UInt16)
        Sub eepromSetProductID(ByVal pidnum As UInt16)
        Sub eepromOpen()
        Sub eepromClose()
        Sub eepromReset()

        'Baud Rate
        Sub setLineControl(ByVal lineControl As Integer)

        Sub setFlowControl(ByVal CTS_MASKCODE As Byte, _
                                     ByVal RTS_MASKCODE As Byte, _
                                     ByVal DTR_MASKCODE As Byte, _
                                     ByVal DSR_MASKCODE As Byte, _
                                     ByVal DCD_MASKCODE As Byte, _
                                     ByVal FLOWXONXOFF As Byte)

        Sub getBaudRateconfig()
    End Interface


End Namespace
