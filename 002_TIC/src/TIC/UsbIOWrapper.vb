Imports System.Threading

Namespace TIC
''' <summary>
''' The framing layer between TicCommands and a UsbConnection: it frames commands, waits for the
''' camera's ACK or NAK, reads and checks the reply frames, reads image packets at the image
''' download baud rate and carries the pass-through uploads. Calls never overlap (one lock).
''' </summary>
''' <remarks>
''' Wire format (the camera stand-in in stubs/camera follows it):
''' <list type="bullet">
''' <item>Frame: header 0x55, 0xAA, L2, L1, L0, TYPE (L = payload length, 24-bit big-endian; TYPE
''' at index 5), the payload, footer 0xAA, 0x55, 0x0D, then the parity pair X, 255 - X, where X is
''' the XOR of every byte of header, payload and footer.</item>
''' <item>A command [cmd, args...] goes out as a frame with TYPE = cmd and payload = args. The
''' camera answers ACK 0x06 and a reply frame of the same TYPE whose payload is the reply (maybe
''' empty), or NAK 0x15 alone for a bad frame or a value out of range.</item>
''' <item>Image packet (command 7): ACK, then exactly count raw bytes, no frame. They are read at
''' Config.imageDownloadBaudRate; the link switches after the ACK (waiting for it first where
''' Config.waitForACKtoSwitchBaudRate) and back to 115200 after.</item>
''' <item>Pass-through upload: after command 13 the camera takes one framed upload written raw by
''' writeDataSegment (type 10 splash quarter, type 84 DSP code block) and answers ACK and a frame
''' of that type with payload [status], 0 = stored; NAK if the upload frame is bad.</item>
''' </list>
''' List items are sent as their Byte conversions, so a Boolean goes as 255 (True) or 0.
''' </remarks>
Public Class UsbIOWrapper

#Region "Constants"
    Private Const HEADER_LENGTH As Integer = 6
    Private Const FOOTER_LENGTH As Integer = 3
    Private Const PARITY_LENGTH As Integer = 2
    Private Const TYPE_POSITION As Integer = 5
    Private Const MAX_DATA_LENGTH As Integer = 80000
    ''' <summary>
    ''' Seconds readData waits for the camera to answer an upload.
    ''' </summary>
    Private Const UPLOAD_PATIENCE As Integer = 5
#End Region

#Region "Instance Variables"
    Private connection As UsbConnection
    ''' <summary>
    ''' Bytes read from the connection and not used yet.
    ''' </summary>
    Private received As New ArrayList
    Private ioLock As New Object
    Private uploadResult As Integer = NAK_CHARACTER
#End Region

    Public Sub New(ByVal connection As UsbConnection)
        Me.connection = connection
    End Sub

#Region "Commands"
    ''' <summary>
    ''' Sends writePayload ([cmd, args...]) as one frame and reads the answer into readPayload,
    ''' which is cleared first and gets the reply payload bytes only. patience is the seconds to
    ''' wait without a byte arriving. bulk = an image packet of exactly count raw bytes; otherwise
    ''' count is not needed, as the reply frame gives its own length.
    ''' </summary>
    Public Sub writeRead(ByVal writePayload As ArrayList, ByRef readPayload As ArrayList, ByVal patience As Integer, ByVal bulk As Boolean, ByVal count As Integer)
        SyncLock ioLock
            Dim type As Byte = CByte(writePayload(0))
            Dim frame As New ArrayList
            For i As Integer = 1 To writePayload.Count - 1
                frame.Add(CByte(writePayload(i)))
            Next
            addRS232Header(type, frame)
            addRS232Footer(frame)
            addParity(frame)

            ' A reply left over from an earlier failed call must not be taken for this one.
            discard()
            readPayload.Clear()
            connection.writeData(frame)

            If bulk Then
                readImagePacket(readPayload, patience, count)
            Else
                waitForAck(patience)
                readFrame(readPayload, type, patience)
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Reads the camera's answer to a pass-through upload: ACK and a frame of the given type,
    ''' whose payload goes into payload. The ACK or NAK is kept for dspUpLoadResult; a NAK throws
    ''' NAK_RECEIVED as in writeRead.
    ''' </summary>
    Public Sub readData(ByRef payload As ArrayList, ByVal type As Integer, ByVal bulk As Boolean, ByVal count As Integer)
        SyncLock ioLock
            payload.Clear()
            uploadResult = NAK_CHARACTER
            waitForAck(UPLOAD_PATIENCE)
            uploadResult = ACK_CHARACTER
            readFrame(payload, CByte(type), UPLOAD_PATIENCE)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Writes the list raw, no framing (the pass-through stream); bytesWritten gets the count.
    ''' </summary>
    Public Sub writeDataSegment(ByVal payload As ArrayList, ByRef bytesWritten As Integer)
        SyncLock ioLock
            Dim data As New ArrayList
            For Each item As Object In payload
                data.Add(CByte(item))
            Next
            bytesWritten = 0
            If data.Count > 0 Then
                bytesWritten = connection.writeData(data)
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' The ACK (6) or NAK (21) that came with the last upload reply read by readData.
    ''' </summary>
    Public Function dspUpLoadResult() As Integer
        Return uploadResult
    End Function

    Public Sub flushReadBuffer()
        SyncLock ioLock
            discard()
        End SyncLock
    End Sub

    Public Sub flushWriteBuffer()
        SyncLock ioLock
            connection.flushWriteBuffer()
        End SyncLock
    End Sub
#End Region

#Region "Framing"
    ''' <summary>
    ''' Inserts the 6-byte header at index 0, with L = the list's count before the insert.
    ''' </summary>
    Public Sub addRS232Header(ByVal type As Integer, ByRef dataList As ArrayList)
        Dim length As Integer = dataList.Count
        dataList.InsertRange(0, New Byte() {&H55, &HAA, CByte((length >> 16) And 255), CByte((length >> 8) And 255), CByte(length And 255), CByte(type)})
    End Sub

    Public Sub addRS232Footer(ByRef dataList As ArrayList)
        dataList.AddRange(New Byte() {&HAA, &H55, &HD})
    End Sub

    Private Sub addParity(ByVal dataList As ArrayList)
        Dim x As Integer = 0
        For Each b As Byte In dataList
            x = x Xor b
        Next
        dataList.Add(CByte(x))
        dataList.Add(CByte(255 - x))
    End Sub
#End Region

#Region "Reading"
    Private Sub waitForAck(ByVal patience As Integer)
        Dim answer As Byte = take(1, patience)(0)
        If answer = NAK_CHARACTER Then
            Throw New ValmeRixException(ValmeRixException.Reason.NAK_RECEIVED)
        ElseIf answer <> ACK_CHARACTER Then
            discard()
            Throw New ValmeRixException(ValmeRixException.Reason.INCORRECT_HEADER_RECEIVED)
        End If
    End Sub

    ''' <summary>
    ''' Reads one frame, checks header, type, footer and parity, and puts its payload into target.
    ''' </summary>
    Private Sub readFrame(ByVal target As ArrayList, ByVal type As Byte, ByVal patience As Integer)
        Dim header As Byte() = take(HEADER_LENGTH, patience)
        Dim length As Integer = (CInt(header(2)) << 16) Or (CInt(header(3)) << 8) Or header(4)
        If header(0) <> &H55 Or header(1) <> &HAA Or length > MAX_DATA_LENGTH Then
            discard()
            Throw New ValmeRixException(ValmeRixException.Reason.INCORRECT_HEADER_RECEIVED)
        End If
        Dim rest As Byte() = take(length + FOOTER_LENGTH + PARITY_LENGTH, patience)

        Dim x As Integer = 0
        For Each b As Byte In header
            x = x Xor b
        Next
        For i As Integer = 0 To length + FOOTER_LENGTH - 1
            x = x Xor rest(i)
        Next
        If rest(length) <> &HAA Or rest(length + 1) <> &H55 Or rest(length + 2) <> &HD Then
            Throw New ValmeRixException(ValmeRixException.Reason.INCORRECT_FOOTER_RECEIVED)
        End If
        If rest(length + 3) <> x Or rest(length + 4) <> 255 - x Then
            Throw New ValmeRixException(ValmeRixException.Reason.INCORRECT_CHECKSUM_RECEIVED)
        End If
        If header(TYPE_POSITION) <> type Then
            Throw New ValmeRixException(ValmeRixException.Reason.INCORRECT_TYPE_RECEIVED)
        End If
        For i As Integer = 0 To length - 1
            target.Add(rest(i))
        Next
    End Sub

    ''' <summary>
    ''' ACK, then count raw bytes at the image download baud rate. The main window's progress bar
    ''' advances one step for every four bytes, so a picture (four packets) counts count steps.
    ''' </summary>
    Private Sub readImagePacket(ByVal target As ArrayList, ByVal patience As Integer, ByVal count As Integer)
        If Utilities.TicBuild.Config.waitForACKtoSwitchBaudRate Then
            waitForAck(patience)
            connection.setBaud(Utilities.TicBuild.Config.imageDownloadBaudRate)
        Else
            connection.setBaud(Utilities.TicBuild.Config.imageDownloadBaudRate)
            waitForAck(patience)
        End If
        Try
            Dim done As Integer = 0
            Do While done < count
                Dim part As Byte() = take(Math.Min(count - done, Math.Max(received.Count, 1)), patience)
                target.AddRange(part)
                advanceProgress((done + part.Length) \ 4 - done \ 4)
                done += part.Length
            Loop
        Finally
            connection.setBaud(BAUDRATE_115k2)
        End Try
    End Sub

    ''' <summary>
    ''' Takes n bytes, reading the connection whenever its queue holds bytes (never when it is
    ''' empty). Throws READ_TIME_OUT after patience seconds without a byte arriving.
    ''' </summary>
    Private Function take(ByVal n As Integer, ByVal patience As Integer) As Byte()
        Dim idle As Stopwatch = Stopwatch.StartNew()
        Do While received.Count < n
            If connection.getReadQueueLength() > 0 Then
                Dim chunk As New ArrayList
                connection.readData(chunk)
                received.AddRange(chunk)
                idle.Restart()
            ElseIf idle.ElapsedMilliseconds >= patience * 1000 Then
                discard()
                Throw New ValmeRixException(ValmeRixException.Reason.READ_TIME_OUT)
            Else
                Thread.Sleep(1)
            End If
        Loop
        Dim result As Byte() = CType(received.GetRange(0, n).ToArray(GetType(Byte)), Byte())
        received.RemoveRange(0, n)
        Return result
    End Function

    Private Sub discard()
        received.Clear()
        connection.flushReadBuffer()
    End Sub

    Private Sub advanceProgress(ByVal steps As Integer)
        If steps <= 0 Then
            Exit Sub
        End If
        Dim bar As ProgressBar = GuiFactory.getInstance.getProgressBar
        If bar.InvokeRequired Then
            bar.BeginInvoke(New advanceProgressCallBack(AddressOf advanceProgress), New Object() {steps})
        Else
            bar.Value = Math.Min(bar.Maximum, bar.Value + steps)
        End If
    End Sub
    Private Delegate Sub advanceProgressCallBack(ByVal steps As Integer)
#End Region

End Class
End Namespace
