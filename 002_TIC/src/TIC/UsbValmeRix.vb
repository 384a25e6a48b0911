' Wraps two native libraries for a USB-to-serial bridge: one for data transfer (open, close,
' timeouts, line settings, read, write, flush) and one for device configuration (vendor and
' product IDs, baud-rate table, reset). Both sets of calls share the single deviceHandle field, so
' the most recent successful open or eepromOpen decides which handle every other method uses. Each
' native call stores its return code in the shared status field, and checked calls throw
' ValmeRixException when it is nonzero. open and close read and update the shared ConnectionState,
' so they do nothing unless the current state allows the change. open calls initialise to set
' timeouts before it marks the connection as connected.
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Collections

Namespace TIC
Public Class UsbValmeRix
    Implements UsbConnection

#Region "writing and reading to the USB device "
    ''' <summary>
    ''' Incremented once per byte copied into a transmit buffer by writeData, across all calls.
    ''' Nothing shown reads it back.
    ''' </summary>
    Private writeCount As Integer = 0
    ''' <summary>
    ''' Incremented once per byte copied back in readData's second loop.
    ''' </summary>
    Private readCount As Integer = 0
#End Region

#Region "Declare all the OS (ValmeRixLib) functions"
    ''' <summary>
    ''' Fills numDevices with the attached device count. open and eepromOpen use count minus one as
    ''' the device index.
    ''' </summary>
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_GetNumDevices(ByRef numDevices As Integer) As Integer
    End Function

    ''' <summary>
    ''' VBByRefStr passes the VB string's own storage, so its existing length sets the space the
    ''' native side can write the product string into.
    ''' </summary>
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_GetProductString(ByVal deviceNum As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef deviceString As String, ByVal options As Integer) As Integer
    End Function

    ' OK
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_Open(ByVal numDevices As Integer, ByRef deviceHandle As Integer) As Integer
    End Function

    ''' <summary>
    ''' Releases a handle obtained from SI_Open. close passes the shared deviceHandle.
    ''' </summary>
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_Close(ByVal deviceHandle As Integer) As Integer
    End Function

    ' OK
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_Read(ByVal deviceHandle As Integer, ByRef lpvBuffer As Byte, ByVal lngBufferSize As Integer, ByRef lngBytesReturned As Integer, ByVal lpOverlapped As Integer) As Integer
    End Function

    ' OK
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_Write(ByVal deviceHandle As Integer, ByRef lpvBuffer As Byte, ByVal lngBufferSize As Integer, ByRef lngBytesReturned As Integer, ByVal lpOverlapped As Integer) As Integer
    End Function

    '  OK
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_FlushBuffers(ByVal deviceHandle As Integer, ByVal write As [Byte], ByVal read As [Byte]) As Integer
    End Function

    ' OK
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_SetTimeouts(ByVal ReadTimeout As Integer, ByVal WriteTimeout As Integer) As Integer
    End Function

    ''' <summary>
    ''' Returns the current read and write timeouts through its ByRef arguments. Like
    ''' SI_SetTimeouts, it takes no device handle.
    ''' </summary>
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_GetTimeouts(ByRef ReadTimeout As Integer, ByRef WriteTimeout As Integer) As Integer
    End Function

    ' OK
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_CheckRXQueue(ByVal deviceHandle As Integer, ByRef NumBytesInQueue As UInteger, ByRef QueueStatus As UInteger) As Integer
    End Function

    ' OK
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_SetBaudRate(ByVal deviceHandle As Integer, ByVal baud As Integer) As Integer
    End Function

    ' OK
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_SetLineControl(ByVal deviceHandle As Integer, ByVal lineControl As Int16) As Integer
    End Function

    ''' <summary>
    ''' Takes one mask byte per handshake line plus an XON/XOFF flag. setFlowControl passes its
    ''' arguments through unchanged.
    ''' </summary>
    <DllImport("SiUSBXp.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function SI_SetFlowControl(ByVal deviceHandle As Integer, ByVal CTS_MASKCODE As Byte, ByVal RTS_MASKCODE As Byte, ByVal DTR_MASKCODE As Byte, ByVal DSR_MASKCODE As Byte, ByVal DCD_MASKCODE As Byte, ByVal FLOWXONXOFF As Byte) As Integer
    End Function

    ' EEProm Functions
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_Open(ByVal numDevices As Integer, ByRef deviceHandle As Integer) As Integer
    End Function

    ''' <summary>
    ''' Unlike SI_Close, this takes the handle ByRef.
    ''' </summary>
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_Close(ByRef deviceHandle As Integer) As Integer
    End Function

    ' OK
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_SetVid(ByVal deviceHandle As Integer, ByVal vid As UInt16) As Integer
    End Function

    ' OK
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_SetPid(ByVal deviceHandle As Integer, ByVal pid As UInt16) As Integer
    End Function

    ''' <summary>
    ''' eepromReset ignores this call's return value.
    ''' </summary>
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_Reset(ByVal deviceHandle As Integer) As Integer
    End Function
    ''' <summary>
    ''' The ByRef element is the start of a table. getBaudRateconfig passes element 0 of a 32-entry
    ''' array and relies on the native side using the whole table from there.
    ''' </summary>
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_SetBaudRateConfig(ByVal deviceHandle As Integer, ByRef baudConfigData As baudConfig) As Integer
    End Function

    ''' <summary>
    ''' Same count query as SI_GetNumDevices, through the configuration library. eepromOpen uses it.
    ''' </summary>
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_GetNumDevices(ByRef numDevices As Integer) As Integer
    End Function

    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_GetProductString(ByVal deviceNum As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef deviceString As String, ByVal options As Integer) As Integer
    End Function

    ' OK
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_GetDeviceVid(ByVal deviceHandle As Integer, ByRef vid As Short) As Integer
    End Function

    ' OK
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_GetDevicePid(ByVal deviceHandle As Integer, ByRef pid As Short) As Integer
    End Function

    ''' <summary>
    ''' Fills the table that begins at baudConfigData. getBaudRateconfig reads it and then inspects
    ''' the last entry.
    ''' </summary>
    <DllImport("CP210xManufacturing.dll", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CP210x_GetBaudRateConfig(ByVal deviceHandle As Integer, ByRef baudConfigData As baudConfig) As Integer
    End Function
#End Region

#Region "definitions and constants used by ValmeRix functions"
    ''' <summary>
    ''' Shared by the data-transfer and configuration calls. Whichever open ran last decides what it
    ''' holds.
    ''' </summary>
    Private deviceHandle As Integer ' used for ValmeRix functions throughout this class

    ' ValmeRix Constants ' 
    Private Const SI_RETURN_SERIAL_NUMBER As Integer = &H0
    ''' <summary>
    ''' Option values for the options argument of the product-string functions. They select which
    ''' descriptor string comes back.
    ''' </summary>
    Private Const SI_RETURN_DESCRIPTION As Integer = &H1
    Private Const SI_RETURN_LINK_NAME As Integer = &H2
    Private Const SI_RETURN_VID As Integer = &H3
    Private Const SI_RETURN_PID As Integer = &H4

    ''' <summary>
    ''' Same value as STATUS_OK, which is the constant the checks actually compare against.
    ''' </summary>
    Private Const SI_SUCCESS As Integer = &H0
    ''' <summary>
    ''' Queue-status values reported by SI_CheckRXQueue. getReadQueueLength reads the status into a
    ''' local and keeps only the byte count.
    ''' </summary>
    Private Const SI_RX_NO_OVERRUN As Integer = &H0
    Private Const SI_RX_EMPTY As Integer = &H0
    ''' <summary>
    ''' readData, flushReadBuffer and flushWriteBuffer compare call statuses with this value (1)
    ''' and do not throw for it; writeData flushes the transmit buffer and throws it.
    ''' </summary>
    Private Const SI_RX_OVERRUN As Integer = &H1
    Private Const SI_RX_READY As Integer = &H2

    ''' <summary>
    ''' Maximum length of a device string, which sizes the text buffer for the product-string calls.
    ''' </summary>
    Private Const SI_MAX_DEVICE_STRLEN = 256
    Private Const SI_MAX_READ_SIZE = 65536 'Max no. of bytes supported by Si_Read()
    Private Const SI_MAX_WRITE_SIZE = 4096 'Max no. of bytes supported by Si_Write()

    ''' <summary>
    ''' Overwritten by every native call, so after a nested call such as a flush it holds that
    ''' call's result, not the earlier one.
    ''' </summary>
    Dim status As Integer = STATUS_OK
    ''' <summary>
    ''' Zero means success for both native libraries, so one constant serves every check in the
    ''' class.
    ''' </summary>
    Private Const STATUS_OK As Integer = &H0    ' VALMERIX IT'S 0 WHERE SI_SUCCESS IS 0

    ''' <summary>
    ''' Used as the array upper bound, so the baud table has 32 entries (0 to 31). Index 31 is the
    ''' last entry.
    ''' </summary>
    Private Const CP2102_SUPPORTTED_BAUDRATES As Integer = 31

#End Region

#Region "EEPROM comms"

#Region "baud config data"
    ''' <summary>
    ''' Field order and sizes must match the native structure, because instances are passed by
    ''' reference to the configuration library.
    ''' </summary>
    Public Structure baudConfig
        Dim BaudGen As UInt16
        Dim Timer0Reload As UInt16
        Dim Prescaler As Byte
        Dim BaudRate As Integer
    End Structure
#End Region
    ' Eeprom Open
    Public Sub eepromOpen() Implements UsbConnection.eepromOpen
        ' Nothing gives an Integer 0. The native call overwrites it.
        Dim numDevices As Integer = Nothing
        status = CP210x_GetNumDevices(numDevices)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If
        ' Opens the last enumerated device. With three devices the index is 2; with none it is -1,
        ' and the native status decides the outcome.
        status = CP210x_Open(numDevices - 1, deviceHandle)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If

    End Sub
    ' Eeprom Close
    Public Sub eepromClose() Implements UsbConnection.eepromClose
        ' Throws on failure without changing deviceHandle. The same handle remains in the field
        ' for the next call.
        status = CP210x_Close(deviceHandle)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If
    End Sub
    ' Eeprom Reset
    Public Sub eepromReset() Implements UsbConnection.eepromReset
        ' Dangerous Action - resets ValmeRix chip.
        CP210x_Reset(deviceHandle)
        ' The close result is kept in status but never thrown. Any failure from the reset or the
        ' close is silent to the caller.
        status = CP210x_Close(deviceHandle)
    End Sub
    ' Eeprom - Get Vendor ID
    Public Function eepromGetVendorID() As String Implements UsbConnection.eepromGetVendorID
        Dim vid As Short
        status = CP210x_GetDeviceVid(deviceHandle, vid)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If
        ' Formats lowercase hex, uppercases it and prefixes a fixed "0x0". For example, 0x1A2B
        ' gives "0x01A2B" and 0x0ABC gives "0x0ABC". A value of 0x8000 or more is negative as a
        ' Short but still formats as four hex digits, so -1 gives "0x0FFFF".
        Return "0x0" + vid.ToString("x").ToUpper
    End Function
    ' Eeprom - Get ProductID
    Public Function eepromGetProductID() As String Implements UsbConnection.eepromGetProductID
        Dim pid As Short
        status = CP210x_GetDevicePid(deviceHandle, pid)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If
        ' Same formatting as eepromGetVendorID, applied to the product ID.
        Return "0x0" + pid.ToString("x").ToUpper
    End Function
    ' Eeprom - Sets Product ID
    Public Sub eepromSetProductID(ByVal pidnum As UInt16) Implements UsbConnection.eepromSetProductID
        ' assumes that a check has been done to discover what the current product ID is
        status = CP210x_SetPid(deviceHandle, pidnum)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If
    End Sub

    ' Eeprom - Sets Vendor ID
    Public Sub eepromSetVendorID(ByVal vidnum As UInt16) Implements UsbConnection.eepromSetVendorID
        ' assumes that a check has been done to discover what the current vendor ID is
        status = CP210x_SetVid(deviceHandle, vidnum)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If
    End Sub

#End Region

#Region "Main Functions for USB Operations OPEN, CLOSE, SET, READ, WRITE, (FLUSH)"
    ''' <summary>
    ''' Acts only from the disconnected or problem state. From any other state it does nothing. No
    ''' value is ever assigned to the Long result, so every call returns 0.
    ''' </summary>
    Public Function open() As Long Implements UsbConnection.open

        If ConnectionState.CurrentState = ConnectionState.State.disconnected Or ConnectionState.CurrentState = ConnectionState.State.problem Then
            Log.write("Attempting USB Open...")

            Dim numDevices As Integer = Nothing

            ' This status is replaced by SI_Open's before any check, so only the open result
            ' decides whether an exception is thrown.
            status = SI_GetNumDevices(numDevices)

            ' Uses the last device index. With numDevices = 2 the call opens device 1.
            status = SI_Open(numDevices - 1, deviceHandle)


            If Not (status = STATUS_OK) Then
                Dim usbEx As New ValmeRixException(status)
                Log.write("Open Failed " + usbEx.ToString + " [HANDLE=" + CStr(deviceHandle) + "]")
                ' Reads the registry value Handle from section USB of application TIC, defaulting
                ' to empty. It is only logged as a diagnostic.
                Log.write("Last Saved Good Handle=" + GetSetting("TIC", "USB", "Handle", "").ToString)
                Throw usbEx
            End If

            ' Timeouts are set before the state becomes connected. If initialise throws, the state
            ' is left as it was.
            Me.initialise()
            Log.write("USB Opened successfully")
            ConnectionState.CurrentState = ConnectionState.State.connected
        End If

    End Function

    Public Sub close() Implements UsbConnection.close
        ' Acts only from connected or connected_no_response. A failed close throws and leaves the
        ' state unchanged.
        If ConnectionState.CurrentState = ConnectionState.State.connected Or ConnectionState.CurrentState = ConnectionState.State.connected_no_response Then
            Log.write("Attempting USB Close...")
            status = SI_Close(deviceHandle)

            If Not (status = STATUS_OK) Then
                Dim usbEx As New ValmeRixException(status)
                Log.write("Close Failed " + usbEx.ToString + " [HANDLE=" + CStr(deviceHandle) + "]")
                Throw usbEx
            End If
            Log.write("USB Closed successfully")
            ConnectionState.CurrentState = ConnectionState.State.disconnected
        End If

    End Sub

    ''' <summary>
    ''' Returns the number of bytes waiting in the receive queue. The count goes through
    ''' Convert.ToString and is converted back to Integer by the implicit return conversion.
    ''' </summary>
    Public Function getReadQueueLength() As Integer Implements UsbConnection.getReadQueueLength
        Dim bytesRead As UInteger = Nothing
        Dim queueStatus As UInteger = Nothing

        status = SI_CheckRXQueue(deviceHandle, bytesRead, queueStatus)

        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(CType(status, ValmeRixException.Reason))
        End If

        Return Convert.ToString(bytesRead)
    End Function

    Public Sub initialise() Implements UsbConnection.initialise
        ' Read and write timeouts of 1000 each. This call takes no handle, so it is not tied to
        ' one opened device.
        status = SI_SetTimeouts(1000, 1000)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If
    End Sub

    ''' <summary>
    ''' Reads exactly the bytes queued at the moment of the call and appends them, in order, to the
    ''' caller's list. It never waits for more than are already queued.
    ''' </summary>
    Public Sub readData(ByRef dataStore As ArrayList) Implements UsbConnection.readData

        Dim bytesRequested As Long = 0
        Dim numBytesInRxQ As Long = Me.getReadQueueLength()
        ' The upper bound is the count minus one. If the queue is empty the array is empty, and
        ' the next line's rxBuffer(0) raises IndexOutOfRangeException.
        Dim rxBuffer(numBytesInRxQ - 1) As Byte
        Dim i As Integer

        ' Passing rxBuffer(0) ByRef hands the native side the start of the array, with the queue
        ' length as its size. The 1000 timeout from initialise bounds the wait.
        status = SI_Read(deviceHandle, rxBuffer(0), numBytesInRxQ, bytesRequested, 0)
        If Not (status = STATUS_OK) Then
            flushReadBuffer()
            If (status <> SI_RX_OVERRUN) Then
                Throw New ValmeRixException(CType(status, ValmeRixException.Reason))
            End If
        End If

        ' A short read is reported as READ_TIME_OUT after the receive buffer is flushed, so a
        ' partial read discards the leftover bytes.
        If Not (bytesRequested = numBytesInRxQ) Then
            flushReadBuffer()
            Throw New ValmeRixException(ValmeRixException.Reason.READ_TIME_OUT)
        End If

        For i = 0 To UBound(rxBuffer) Step 1
            dataStore.Add(rxBuffer(i))
        Next i

        ' Copies the just-appended bytes back from dataStore. If dataStore held 5 items and 3 were
        ' read, the count is 8 and rxBuffer(i) takes dataStore(5 + i).
        For i = 0 To UBound(rxBuffer) Step 1
            readCount += 1 ' not used. the read count that comes direct from the USB device
            rxBuffer(i) = dataStore(dataStore.Count - rxBuffer.Length + i)
        Next

    End Sub

    ''' <summary>
    ''' The baud value is passed to the driver unchanged. A nonzero status is cast to
    ''' ValmeRixException.Reason.
    ''' </summary>
    Public Sub setBaud(ByVal baud As Integer) Implements UsbConnection.setBaud
        status = SI_SetBaudRate(deviceHandle, baud)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(CType(status, ValmeRixException.Reason))
        End If
    End Sub
    Public Sub setLineControl(ByVal lineControl As Integer) Implements UsbConnection.setLineControl
        ' The Integer is narrowed to Int16 for the native call. Values outside -32768 to 32767
        ' raise OverflowException before the driver is reached.
        status = SI_SetLineControl(deviceHandle, lineControl)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(CType(status, ValmeRixException.Reason))
        End If
    End Sub
    Public Sub setFlowControl(ByVal ctsMaskCode As Byte, ByVal rtsMaskCode As Byte, ByVal dtrMaskCode As Byte, ByVal dsrMaskCode As Byte, ByVal dcdMaskCode As Byte, ByVal flowXonXoff As Byte) Implements UsbConnection.setFlowControl
        status = SI_SetFlowControl(deviceHandle, ctsMaskCode, rtsMaskCode, dtrMaskCode, dsrMaskCode, dcdMaskCode, flowXonXoff)
        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(CType(status, ValmeRixException.Reason))
        End If
    End Sub
    ''' <summary>
    ''' The second argument selects the transmit buffer and the third the receive buffer, so this
    ''' flushes only received data. A status of 1 is accepted without throwing.
    ''' </summary>
    Public Sub flushReadBuffer() Implements UsbConnection.flushReadBuffer
        status = SI_FlushBuffers(deviceHandle, 0, 1)
        If Not (status = STATUS_OK) AndAlso Not (status = SI_RX_OVERRUN) Then
            Throw New ValmeRixException(CType(status, ValmeRixException.Reason))
        End If
    End Sub
    Public Sub flushWriteBuffer() Implements UsbConnection.flushWriteBuffer
        ' Mirror of flushReadBuffer: flushes only the transmit buffer and also accepts a status of
        ' 1.
        status = SI_FlushBuffers(deviceHandle, 1, 0)
        If Not (status = STATUS_OK) AndAlso Not (status = SI_RX_OVERRUN) Then
            Throw New ValmeRixException(CType(status, ValmeRixException.Reason))
        End If
    End Sub

    ''' <summary>
    ''' Reads the device's baud-rate table and, when the last entry is not 625000, rewrites that
    ''' entry and writes the whole table back. The other 31 entries are written back exactly as they
    ''' were read.
    ''' </summary>
    Public Sub getBaudRateconfig() Implements UsbConnection.getBaudRateconfig
        Dim bConfig(CP2102_SUPPORTTED_BAUDRATES) As baudConfig

        status = CP210x_GetBaudRateConfig(deviceHandle, bConfig(0))

        If Not (status = STATUS_OK) Then
            Throw New ValmeRixException(status)
        End If

        If (bConfig(CP2102_SUPPORTTED_BAUDRATES).BaudRate <> 625000) Then
            ' 65536 - 38 = 65498 and 65536 - 30000 = 35536. Both fit in UInt16, so
            ' Convert.ToUInt16 does not overflow.
            bConfig(CP2102_SUPPORTTED_BAUDRATES).BaudGen = Convert.ToUInt16(65536 - 38)
            bConfig(CP2102_SUPPORTTED_BAUDRATES).BaudRate = 625000
            bConfig(CP2102_SUPPORTTED_BAUDRATES).Prescaler = 1
            bConfig(CP2102_SUPPORTTED_BAUDRATES).Timer0Reload = Convert.ToUInt16(65536 - 30000)

            ' Writes only after the table changed. A table that already has 625000 in its last
            ' entry causes no write.
            status = CP210x_SetBaudRateConfig(deviceHandle, bConfig(0))

            If Not (status = STATUS_OK) Then
                Throw New ValmeRixException(status)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the list into a byte array, writes it in one native call and returns the byte count
    ''' on success. Each item is implicitly converted to Byte, so any value outside 0 to 255 throws
    ''' during the copy.
    ''' </summary>
    Public Function writeData(ByRef payload As ArrayList) As Integer Implements UsbConnection.writeData

        Dim bytesWritten As Integer
        ' An empty payload gives an empty array, and txBuffer(0) in the native call then raises
        ' IndexOutOfRangeException.
        Dim txBuffer(payload.Count - 1) As Byte
        Dim i As Long
        For i = 0 To payload.Count - 1 Step 1
            writeCount += 1
            txBuffer(i) = payload(i)
        Next

        ' Sends payload.Count bytes starting at txBuffer(0). bytesWritten receives how many the
        ' driver accepted within the write timeout.
        status = SI_Write(deviceHandle, txBuffer(0), payload.Count, bytesWritten, 0)

        If status = STATUS_OK Then
            ' A partial write flushes what remains in the transmit buffer and throws
            ' NOT_ALL_DATA_REQUESTED_WAS_WRITTEN, so nothing is left queued for the next write.
            If Not (bytesWritten = payload.Count) Then
                flushWriteBuffer()
                Throw New ValmeRixException(ValmeRixException.Reason.NOT_ALL_DATA_REQUESTED_WAS_WRITTEN)
            Else
                Return bytesWritten
            End If
        Else
            ' On a status of 1 the transmit buffer is flushed and that status is then thrown.
            If status = SI_RX_OVERRUN Then
                flushWriteBuffer()
                Throw New ValmeRixException(CType(SI_RX_OVERRUN, ValmeRixException.Reason))
            Else
                ' Any other nonzero status is thrown as its ValmeRixException.Reason without
                ' flushing.
                Throw New ValmeRixException(CType(status, ValmeRixException.Reason))
            End If
        End If

    End Function

#End Region
End Class

End Namespace
