Imports TIC

''' <summary>
''' The camera link: Notify.connect with the camera stand-in beside the tests, commands through
''' TicCommands, and the framing rules of UsbIOWrapper against a scripted connection.
''' </summary>
<Collection("Camera link")>
Public Class LinkTests

    ''' <summary>
    ''' Takes the notifier that the main window owns from the GuiFactory singleton and connects it,
    ''' so the state, configuration and button checks that follow see what the main window sees.
    ''' </summary>
    Private Shared Function connectMainWindowNotifier() As Notify
        Dim notifier As Notify = GuiFactory.getInstance().getNotifier
        notifier.connect(True)
        Return notifier
    End Function

    ''' <summary>
    ''' Reads whether the main window's download button is enabled, using part; the two connect
    ''' tests treat it as the sign that camera features were switched on or left off.
    ''' </summary>
    Private Shared Function featuresEnabled() As Boolean
        Return CType(part(GuiFactory.getInstance(), "btnDownloadImages"), Button).Enabled
    End Function

    <Fact>
    Public Sub ConnectOpensTheCameraAndCommandsReadBackWhatTheyWrite()
        Dim notifier As Notify = connectMainWindowNotifier()
        Assert.Equal(ConnectionState.State.connected, ConnectionState.CurrentState)
        Assert.Equal("P7130", Utilities.TicBuild.Config.model)
        Assert.True(featuresEnabled())
        Dim cmd As TicCommands = Notify.TicCmdObj

        Dim status As TicBuildStatus = cmd.getBuildStatus()
        Assert.Equal("1.06", status.microCodeMajorVersion & "." & status.microCodeMinorVersion)

        Dim display As DisplaySettings = cmd.getDisplaySettings(True)
        display.Brightness = 6
        cmd.setDisplaySettings(True, display.compile())
        Assert.Equal(6, cmd.getDisplaySettings(True).Brightness)

        ' The shutter motor as frmSelectShutterMotor sets it: table TIC1 read, bit 4 of entry 3.
        Dim table As New ArrayList
        cmd.getParameterTable(TicIICTypes.DSP.TIC1, table)
        ' The first element that getParameterTable puts in the list is dropped before the list is
        ' written back; then Or &H10 sets bit 4 of entry 3 and keeps that entry's other bits.
        table.RemoveAt(0)
        table(3) = CByte(table(3)) Or &H10
        cmd.setParameterTable(TicIICTypes.DSP.TIC1, table)
        Dim calibration As New CalibrationParameters
        calibration.refresh()
        Assert.Equal(1, calibration.ShutterMotor)

        Dim block As New ArrayList
        ' Builds 4096 bytes that count from 0 to 255 over and over; for example, i = 300 gives 300
        ' And 255 = 44.
        For i As Integer = 0 To 4095
            block.Add(CByte(i And 255))
        Next
        Dim result As New ArrayList
        cmd.sendBlockToDsp(block, result)
        ' The expected array mixes a Byte 0 and an Integer 6, so the element types in the result
        ' are checked as well as their values.
        Assert.Equal(New Object() {CByte(0), 6}, result.ToArray())

        cmd.captureImage()
        ' getnumPics is passed as the picture number, so the capture just taken is the one read
        ' back.
        Dim picture As TicImage = cmd.getPicture(cmd.getnumPics())
        Assert.Equal(76800, picture.Temperature.Count)
        Assert.Equal(cmd.getRTC().Years, picture.Header.DateYears)
    End Sub

    <Fact>
    Public Sub WithoutCameraConnectLeavesFeaturesOffAndStateDisconnected()
        Environment.SetEnvironmentVariable("TIC_CAMERA", "none")
        Try
            Dim notifier As Notify = connectMainWindowNotifier()
            Assert.Equal(ConnectionState.State.disconnected, ConnectionState.CurrentState)
            Assert.Null(notifier.USBWrapperObj)
            Assert.False(featuresEnabled())
        Finally
            Environment.SetEnvironmentVariable("TIC_CAMERA", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' A connection that answers each write with the bytes set in Reply.
    ''' </summary>
    Private Class ScriptedConnection
        Implements UsbConnection
        ''' <summary>
        ''' Reply is copied into the read queue on every write, so two writes without a read leave
        ''' two replies queued.
        ''' </summary>
        Public Reply As Byte() = New Byte() {}
        Public Written As New List(Of Byte)
        Private queue As New List(Of Byte)

        Public Function writeData(ByRef payload As ArrayList) As Integer Implements UsbConnection.writeData
            For Each b As Byte In payload
                Written.Add(b)
            Next
            queue.AddRange(Reply)
            Return payload.Count
        End Function
        Public Function getReadQueueLength() As Integer Implements UsbConnection.getReadQueueLength
            Return queue.Count
        End Function
        Public Sub readData(ByRef payload As ArrayList) Implements UsbConnection.readData
            ' Throwing on an empty queue makes any read that writeRead issues without a queued
            ' reply fail the test, instead of returning nothing.
            If queue.Count = 0 Then Throw New InvalidOperationException("read of an empty queue")
            payload.AddRange(queue)
            queue.Clear()
        End Sub
        Public Sub flushReadBuffer() Implements UsbConnection.flushReadBuffer
            queue.Clear()
        End Sub
        Public Function open() As Long Implements UsbConnection.open
        End Function
        Public Sub close() Implements UsbConnection.close
        End Sub
        Public Sub initialise() Implements UsbConnection.initialise
        End Sub
        Public Sub setBaud(ByVal baud As Integer) Implements UsbConnection.setBaud
        End Sub
        Public Sub flushWriteBuffer() Implements UsbConnection.flushWriteBuffer
        End Sub
        Public Function eepromGetVendorID() As String Implements UsbConnection.eepromGetVendorID
            Return ""
        End Function
        Public Function eepromGetProductID() As String Implements UsbConnection.eepromGetProductID
            Return ""
        End Function
        Public Sub eepromSetVendorID(ByVal vidnum As UShort) Implements UsbConnection.eepromSetVendorID
        End Sub
        Public Sub eepromSetProductID(ByVal pidnum As UShort) Implements UsbConnection.eepromSetProductID
        End Sub
        Public Sub eepromOpen() Implements UsbConnection.eepromOpen
        End Sub
        Public Sub eepromClose() Implements UsbConnection.eepromClose
        End Sub
        Public Sub eepromReset() Implements UsbConnection.eepromReset
        End Sub
        Public Sub setLineControl(ByVal lineControl As Integer) Implements UsbConnection.setLineControl
        End Sub
        Public Sub setFlowControl(ByVal a As Byte, ByVal b As Byte, ByVal c As Byte, ByVal d As Byte, ByVal e As Byte, ByVal f As Byte) Implements UsbConnection.setFlowControl
        End Sub
        Public Sub getBaudRateconfig() Implements UsbConnection.getBaudRateconfig
        End Sub
    End Class

    ''' <summary>
    ''' Builds a frame in the form the wrapper is expected to use: 55 AA, two zero bytes, the
    ''' payload length, the type, the payload, AA 55 0D, then the XOR of all those bytes and 255
    ''' minus that XOR. For frame(95, 255) the XOR is AC and the last byte is 53. A payload longer
    ''' than 255 bytes makes CByte throw OverflowException.
    ''' </summary>
    Private Shared Function frame(ByVal type As Byte, ByVal ParamArray payload As Byte()) As Byte()
        Dim f As New List(Of Byte) From {&H55, &HAA, 0, 0, CByte(payload.Length), type}
        f.AddRange(payload)
        f.AddRange(New Byte() {&HAA, &H55, &HD})
        Dim x As Byte = 0
        For Each b As Byte In f
            x = x Xor b
        Next
        f.Add(x)
        f.Add(CByte(255 - x))
        Return f.ToArray()
    End Function

    <Fact>
    Public Sub WriteReadFramesTheCommandAndGivesTheReplyPayloadOnly()
        Dim conn As New ScriptedConnection
        ' The scripted reply is a byte 6, then a framed answer of type 95 that carries 7 and 8.
        Dim reply As New List(Of Byte) From {6}
        reply.AddRange(frame(95, 7, 8))
        conn.Reply = reply.ToArray()
        Dim read As New ArrayList From {99}

        ' The command list holds the type 95 and True; the expected frame below holds True as the
        ' payload byte 255, which is True converted to Byte in Visual Basic.
        Call New UsbIOWrapper(conn).writeRead(New ArrayList From {95, True}, read, 2, False, 1)

        Assert.Equal(frame(95, 255), conn.Written.ToArray())
        ' read started with 99, so this shows that writeRead clears the list and keeps only the
        ' reply's payload, without the header, length, type, trailer or check bytes.
        Assert.Equal(New Object() {CByte(7), CByte(8)}, read.ToArray())
    End Sub

    <Theory>
    <InlineData("nak", ValmeRixException.Reason.NAK_RECEIVED)>
    <InlineData("silent", ValmeRixException.Reason.READ_TIME_OUT)>
    <InlineData("parity", ValmeRixException.Reason.INCORRECT_CHECKSUM_RECEIVED)>
    Public Sub WriteReadReportsTheFaultOfTheAnswer(ByVal answer As String, ByVal reason As ValmeRixException.Reason)
        Dim conn As New ScriptedConnection
        Dim bad As New List(Of Byte) From {6}
        bad.AddRange(frame(1, 1, 2))
        ' Flipping the low bit of the last byte means it no longer equals 255 minus the XOR, so
        ' the checksum test must fail.
        bad(bad.Count - 1) = CByte(bad(bad.Count - 1) Xor 1)
        ' The "silent" case sets no reply, so the queue stays empty after the write.
        Select Case answer
            Case "nak" : conn.Reply = New Byte() {&H15}
            Case "parity" : conn.Reply = bad.ToArray()
        End Select

        Dim ex As ValmeRixException = Assert.Throws(Of ValmeRixException)(
            Sub() Call New UsbIOWrapper(conn).writeRead(New ArrayList From {1}, New ArrayList, 1, False, 1))
        Assert.Equal(reason, ex.getReason())
    End Sub

End Class
