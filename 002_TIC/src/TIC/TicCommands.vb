' Builds byte payloads for camera and DSP commands and exchanges them with the device through a
' UsbIOWrapper. In most commands the first payload byte selects the command and the remaining
' bytes carry its arguments, with 16-bit values split high byte first. writePayload and
' readPayload are two lists that every command shares, so a command must finish with the reply
' before the next command starts, and a list returned from readPayload changes when the next
' command runs. Commands that need an idle DSP first poll command 46 through isDSPReady. Image
' fetches and the splash and DSP-code uploads switch video streaming off for the transfer and then
' set it back to its earlier state. The uploads wrap the data in framing bytes with XOR checksums,
' switch the link to pass-through mode and send the data in chunks.
Imports Utilities
Imports Utilities.Conversion.DataType
Imports TicControlLibrary

Namespace TIC
''' <summary>
''' Command class defining the set of TIC commands using operations defined by the underlying IO classes
''' </summary>
''' <remarks></remarks>
Public Class TicCommands
    ''' <summary>
    ''' Status values read from byte 0 of the command 23 reply. The polling loops in
    ''' processCalibScene and exitCalibration stop only on DSP_OK or DSP_ERROR, so DSP_BUSY and any
    ''' value not listed here keep them polling until the 60 s limit.
    ''' </summary>
    Enum CAL_STATUS
        DSP_OK = &H0
        DSP_BUSY = &H2
        DSP_ERROR = &H4
    End Enum

    '================================ Instance Variables and Properties ===========================
#Region "Instance Variables and Properties"
    ''' <summary>
    ''' Transport for every command. It is set only by the constructor, and isConnected only checks
    ''' that it is not Nothing.
    ''' </summary>
    Private usbIO As UsbIOWrapper
    ''' <summary>
    ''' VB gives each name its own New ArrayList here. Both lists are created once and reused by
    ''' every command. getAllTemperatures, getKilledPixels, getDeadPixelData, getStatusReport and
    ''' getCameraUSBIdentification return readPayload itself, so callers must copy it before sending
    ''' another command. The upload routines also pass writePayload to readData to receive the
    ''' reply.
    ''' </summary>
    Private writePayload, readPayload As New ArrayList
    ''' <summary>
    ''' bytesWritten is reset at the start of each upload and adds up the byte counts that
    ''' writeDataSegment reports for each chunk.
    ''' </summary>
    Private bytesWritten, messageId As Integer

#End Region
    '================================ Constants ==========================================
#Region "Constants"
    Private Const MAX_DATA_LENGTH As Integer = 80000
    Private Const ACK_CHARACTER As Integer = &H6
    Private Const TYPE_POSITION As Integer = 5
#End Region
    '================================ Constructors ==========================================
#Region "Constructors"
    ''' <summary>
    ''' The wrapper is stored as given. Passing Nothing is allowed here, and isConnected then
    ''' returns False.
    ''' </summary>
    Public Sub New(ByVal usbIO As UsbIOWrapper)
        Me.usbIO = usbIO

    End Sub
#End Region
    '================================ Methods ==========================================

    Public Function getBuildStatus() As TicBuildStatus
        ' Command 1 returns a reply of at least 14 bytes, and each field comes from a fixed index.
        ' Indexes 2-3 and 4-5 are joined into 16-bit checksums, with the first byte of each pair
        ' passed first to unsignedWordToInt. Byte 9 holds the camera mode, and bytes 10-11 come
        ' after it. A shorter reply makes one of these index reads throw.
        Dim buildStatus As New TicBuildStatus
        writePayload.Clear()
        writePayload.Add(1)
        Log.writeHeader("getBuildStatus")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        buildStatus.DSPCodeMajorVersion = CInt(readPayload(0))
        buildStatus.SetDSPCodeMinorVersion = CInt(readPayload(1))
        buildStatus.DSPChecksum = unsignedWordToInt(CByte(readPayload(2)), CByte(readPayload(3)))
        buildStatus.microChecksum = unsignedWordToInt(CByte(readPayload(4)), CByte(readPayload(5)))
        buildStatus.FPGACodeVersion = CInt(readPayload(6))
        buildStatus.ErrorByte1 = CByte(readPayload(7))
        buildStatus.ErrorByte2 = CByte(readPayload(8))
        buildStatus.microCodeMajorVersion = CInt(readPayload(10))
        buildStatus.SetMicroCodeMinorVersion = CInt(readPayload(11))
        buildStatus.InternalFlags = CByte(readPayload(12))
        buildStatus.WarningByte = CByte(readPayload(13))

        ' No second command is sent. The camera mode comes from the same build-status reply. The
        ' header is written only so the log shows a getCameraMode entry.
        Log.writeHeader("getCameraMode")
        ' Only the low two bits count, so the mode is 0 to 3. For example, a byte value of 14
        ' (binary 1110) And 3 gives mode 2.
        buildStatus.currentMode = CInt(readPayload(9) And 3)

        Return buildStatus
    End Function

    Public Sub saveCurrentSettings()
        ' saveCurrentSettings, captureImage and the splash, image and erase commands wait for the
        ' DSP first. isDSPReady throws ValmeRixException after 5 s.
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(2)
        Log.writeHeader("saveCurrentSettings")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub saveCalibrationData(ByVal mode As Integer)
        writePayload.Clear()
        writePayload.Add(3)
        ' The mode is sent as one byte after command 3.
        writePayload.Add(mode)
        Log.writeHeader("saveCalibrationData")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' The reply goes into the caller's dataList, not the shared readPayload, so the table the
    ''' caller gets back is not overwritten by later commands.
    ''' </summary>
    Public Sub getParameterTable(ByVal tableNum As Integer, ByRef dataList As ArrayList)
        writePayload.Clear()
        writePayload.Add(4)
        writePayload.Add(tableNum)

        Log.writeHeader("getParameterTable")
        usbIO.writeRead(writePayload, dataList, 2, False, 1)

    End Sub

    Public Sub setParameterTable(ByVal tableNum As Integer, ByRef dataList As ArrayList)
        writePayload.Clear()
        writePayload.Add(5)
        writePayload.Add(tableNum)
        ' Every element of dataList is copied into the payload after the command byte and table
        ' number. This happens before dataList is passed to writeRead as the receive list.
        For i As Integer = 0 To dataList.Count - 1
            writePayload.Add(dataList(i))
        Next

        Log.writeHeader("setParameterTable")
        usbIO.writeRead(writePayload, dataList, 2, False, 2)
    End Sub

    Public Sub restoreHardCodedDefaults()
        writePayload.Clear()
        writePayload.Add(6)
        Log.writeHeader("restoreHardCodedDefaults")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub


    ''' <summary>
    ''' The current streaming state is read from freshly refreshed DSP parameters and streaming is
    ''' turned off. The image is then fetched as four packets numbered 0 to 3 and joined into one
    ''' list. Streaming is set back to its saved state after the TicImage is built.
    ''' </summary>
    Public Function getPicture(ByVal pictureNum As Integer) As TicImage
        Dim imageArray As New ArrayList
        Dim flags As Byte
        ' When changing modes, we need to disable MPEG4 streaming
        Dim tempParams As New DSPParameters
        Dim standardMode As Boolean
        Dim pic As TicImage = Nothing
        Dim isStreaming As Boolean
        Try
            tempParams.refresh()
            isStreaming = tempParams.MPEG4StreamingVideo
            setStreamingStatus(False)
        Catch ex As Exception
            Throw
        End Try
        ' Packet flags come from the GUI option button and not from the DSP system mode.
        ' standardMode is True when optStandard is not checked.
        standardMode = Not GuiFactory.getInstance.optStandard.Checked  'ignore _dspParams.SystemMode
        imageArray.Clear()
        For pacNum As Integer = 0 To 3
            writePayload.Clear()
            writePayload.Add(7)
            writePayload.Add(pictureNum)
            ' The 0x04 byte below is the bit to set RGB false
            flags = CByte(IIf(standardMode, 4 + pacNum, pacNum))
            If Utilities.TicBuild.Config.imageRawData Then
                flags = CByte(flags Or &H4)
            End If
            writePayload.Add(flags)
            If pacNum = 0 Then
                Log.writeHeader("getPicture")
            End If
            ' Each packet reply lands in the shared readPayload. It must be copied into imageArray
            ' before the next pass of the loop sends another request and overwrites it.
            usbIO.writeRead(writePayload, readPayload, 1, True, 38436)
            If pacNum = 0 Then
                ' Packet 0 is kept whole, including its first 36 bytes, so the joined list starts
                ' with those 36 bytes followed by image data.
                For i As Integer = 0 To readPayload.Count - 1
                    imageArray.Add(readPayload(i))
                Next
            Else
                ' Packets 1 to 3 drop their first 36 bytes, so only their data follows packet 0 in
                ' imageArray.
                For i As Integer = 36 To readPayload.Count - 1
                    imageArray.Add(readPayload(i))
                Next
            End If
            ' The image is built only after the fourth packet is appended. If the loop leaves
            ' early, pic stays Nothing.
            If pacNum = 3 Then
                If Utilities.TicBuild.Config.imageRawData Then
                    writeRawImageToFile(imageArray, pictureNum)
                End If
                pic = New TicImage(imageArray)
                pic.Name = "Camera Location " & pictureNum.ToString

            End If
        Next
        ' Restores whatever streaming state was in place before the fetch, which may be on or off.
        setStreamingStatus(isStreaming)
        Return pic
    End Function

    ''' <summary>
    ''' Writes the joined image bytes, minus the first 36, to a .raw file. The file is named after
    ''' the configured raw image file name, and any error is shown in a message box instead of being
    ''' passed to the caller.
    ''' </summary>
    Public Sub writeRawImageToFile(ByRef imageArrary As ArrayList, ByVal pictureNum As Integer)
        Try
            Dim FileStream1 As IO.FileStream
            Dim i As Integer
            Dim fileName As String
            Dim startPos, size As Integer
            fileName = TicBuild.Config.rawImageFileName

            ' The name keeps only the part between the last backslash and the last dot, then has
            ' _N.raw added. For example, C:\data\img.bin with picture 3 gives startPos 8 and size
            ' 11 - 1 - 7 = 3, which produces img_3.raw in the current directory. A name without a
            ' dot gives a negative size, so Substring throws and the catch block runs.
            startPos = fileName.LastIndexOf("\") + 1
            size = fileName.LastIndexOf(".") - 1 - fileName.LastIndexOf("\")
            fileName = fileName.Substring(startPos, size)
            fileName &= "_" & System.Convert.ToString(pictureNum) & ".raw"


            ' FileMode.CreateNew fails if the file already exists, so an earlier file with the
            ' same name is deleted first.
            If System.IO.File.Exists(fileName) Then
                System.IO.File.Delete(fileName)
            End If
            FileStream1 = New System.IO.FileStream(fileName, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)

            ' Skipping index 0 to 35 leaves out packet 0's leading 36 bytes. Each element must fit
            ' in a byte for CByte.
            For i = 36 To imageArrary.Count - 1
                FileStream1.WriteByte(CByte(imageArrary(i)))
            Next
            FileStream1.Close()

        Catch ex As Exception
            ' The exception is shown and not rethrown, so getPicture goes on to build and return
            ' the image even when the file could not be written.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    Public Sub setBootloaderMode()
        writePayload.Clear()
        writePayload.Add(8)
        Log.writeHeader("setBootloaderMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub
    Public Sub resetTarget()
        writePayload.Clear()
        writePayload.Add(9)
        Log.writeHeader("resetTarget")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub
    ''' <summary>
    ''' Uploads one quarter of a splash image. The steps are: save the streaming state and turn
    ''' streaming off, wait for the DSP, frame dataList in place, switch to pass-through mode, send
    ''' the framed bytes in chunks, read the reply, wait until 5 s have passed, then restore
    ''' streaming. The caller's dataList is changed by the framing.
    ''' </summary>
    Public Sub setSplashScreen(ByVal quarter As Integer, ByVal customSplash As Boolean, ByRef dataList As ArrayList)
        Dim splashtimer As New TicTimer
        Dim VideoStatus As Boolean

        Dim tempParams As New DSPParameters
        tempParams.refresh()
        VideoStatus = tempParams.MPEG4StreamingVideo
        setStreamingStatus(False)
        isDSPReady()

        Dim i, byteCount, segmentBytesWritten As Integer

        byteCount = 0
        segmentBytesWritten = 0

        'Create the upload payload
        createSplashPayload(quarter, customSplash, dataList)
        ' 9606 is sent as high byte 37 and low byte 134 (9606 = 37 * 256 + 134). The timer starts
        ' after this command, so the 5 s wait below is counted from here.
        setPassThroughMode(9606)
        splashtimer.start()

        writePayload.Clear()
        usbIO.flushReadBuffer()
        ' The read buffer is flushed and a 100 ms pause follows before any data is streamed.
        System.Threading.Thread.Sleep(100)
        ' Progress is counted over all four quarters. Each quarter starts at quarter * 9606 * 4,
        ' and the maximum 153696 equals 16 * 9606. For example, quarter 2 starts the bar at 76848.
        GuiFactory.getInstance.getProgressBar.Value = quarter * 9606 * 4
        GuiFactory.getInstance.getProgressBar.Maximum = 153696
        ' segmentBytesWritten is still 0 here, so this resets the running count for this upload.
        bytesWritten = segmentBytesWritten
        GuiFactory.getInstance.getProgressBar.Value = quarter * 9606 * 4 + bytesWritten
        For i = 0 To dataList.Count - 1
            writePayload.Add(dataList(i))

            ' A chunk is sent after adding element i when i is a nonzero multiple of 1000. The
            ' first chunk therefore holds 1001 elements (0 to 1000) and the later ones hold 1000.
            ' For example, 2500 elements go out as 1001, 1000 and then the final 499 below.
            If (i Mod 1000) = 0 And i <> 0 Then
                usbIO.writeDataSegment(writePayload, segmentBytesWritten)
                bytesWritten += segmentBytesWritten
                GuiFactory.getInstance.getProgressBar.Value = quarter * 9606 * 4 + bytesWritten

                writePayload.Clear()
            End If
        Next
        'send remaining payload (< 1000 bytes) if any
        usbIO.writeDataSegment(writePayload, segmentBytesWritten)
        bytesWritten += segmentBytesWritten
        GuiFactory.getInstance.getProgressBar.Value = quarter * 9606 * 4 + bytesWritten
        writePayload.Clear()
        ' writePayload has just been cleared and is reused here as the receive list for the upload
        ' reply.
        usbIO.readData(writePayload, 10, False, 1)

        ' Busy-waits without sleeping until 5 s have passed since pass-through mode was set. This
        ' blocks the calling thread and, if it is the UI thread, the progress bar as well.
        Do While splashtimer.getElaspedTimeinMilliSec < 5000

        Loop
        setStreamingStatus(VideoStatus)

    End Sub

    Public Function getAllTemperatures() As ArrayList
        writePayload.Clear()
        writePayload.Add(11)
        Log.writeHeader("getAllTemperatures")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        ' Returns the shared readPayload itself. The next command sent through this object
        ' replaces its contents.
        Return readPayload
    End Function

    Public Sub setPeltierController(ByVal enable As Boolean, ByVal giveUpSensor As Integer, ByVal giveUpHeatsink As Integer, ByVal setPoint As Integer)
        writePayload.Clear()
        writePayload.Add(12)
        ' IIf returns an Object, so 1 or 0 is added as a boxed Integer. The same pattern is used
        ' wherever an enable flag is sent.
        writePayload.Add(IIf(enable, 1, 0))
        writePayload.Add(giveUpSensor + 50)   'Need to convert in milliVolts, therefore add 50.
        writePayload.Add(giveUpHeatsink)
        ' The set point is sent as two bytes, high byte first. For example, 1000 is sent as 3 and
        ' 232.
        writePayload.Add(getHiByte(setPoint))
        writePayload.Add(getLoByte(setPoint))
        Log.writeHeader("setPeltierController")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Tells the device how much data will follow in pass-through mode. The length is sent as a
    ''' 16-bit value, high byte first, and the log rebuilds the number from the same two bytes. For
    ''' example, 8198 is sent as 32 and 6.
    ''' </summary>
    Private Sub setPassThroughMode(ByVal length As Integer)
        writePayload.Clear()
        writePayload.Add(13)
        writePayload.Add(getHiByte(length))
        writePayload.Add(getLoByte(length))
        Log.writeHeader("setPassThroughMode [Length : " & unsignedWordToInt(getHiByte(length), getLoByte(length)).ToString & " Packets]")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Send the Histogram start and stop commands
    ''' </summary>
    ''' <param name="enable">True to Start Histogram</param>
    ''' <param name="gain">True - High Gain, False - Low Gain</param>
    ''' <remarks></remarks>
    Public Sub histogram(ByVal enable As Boolean, ByVal gain As Boolean)

        ' Starting the histogram first forces the lens open, since forceLensState(True) sends 0.
        ' The 1 s pause that follows runs on both start and stop.
        If (enable) Then
            forceLensState(True)
        End If
        Threading.Thread.Sleep(1000)
        writePayload.Clear()
        writePayload.Add(27)
        writePayload.Add(IIf(enable, 1, 0))
        ' The gain byte is 1 for high gain and 2 for low gain. There is no 0 value.
        writePayload.Add(IIf(gain, 1, 2)) 'high Gain
        Log.writeHeader("Histogram")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setDspParameters(ByRef dataList As ArrayList)
        writePayload.Clear()
        writePayload.Add(14)

        ' The first six list items are sent as 16-bit words, high byte first, and the rest as
        ' single items. For example, an 8-item list gives 1 + 12 + 2 = 15 payload entries.
        For i As Integer = 0 To dataList.Count - 1
            If i < 6 Then
                writePayload.Add(getHiByte(CInt(dataList(i))))
                writePayload.Add(getLoByte(CInt(dataList(i))))
            Else
                writePayload.Add(dataList(i))
            End If

        Next

        Log.writeHeader("setDspParameters")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        ' Setters that change persisted settings raise this shared flag after their command is
        ' sent. This class never clears it.
        SaveSettingsPending.State = True
    End Sub

    Public Sub forceDynamicCal()
        writePayload.Clear()
        writePayload.Add(15)
        Log.writeHeader("forceDynamicCal")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setDynamicCalRate(ByVal rate1 As Integer, ByVal rate2 As Integer, ByVal rate3 As Integer, ByVal rate4 As Integer)
        writePayload.Clear()
        writePayload.Add(17)
        writePayload.Add(rate1)
        writePayload.Add(rate2)
        writePayload.Add(rate3)
        writePayload.Add(rate4)
        Log.writeHeader("setDynamicCalRate")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        SaveSettingsPending.State = True
    End Sub

    ''' <summary>
    ''' Sends command 18 for a scene (0 cold, 1 hot), then polls getCalibrationStatus with no delay.
    ''' It returns the last status seen, which is DSP_OK or DSP_ERROR, or after 60 s whatever the
    ''' DSP last reported, usually DSP_BUSY.
    ''' </summary>
    Public Function processCalibScene(ByVal scene As Integer) As CAL_STATUS
        Dim calibStatus As CAL_STATUS
        Dim dspTimer As New TicTimer
        writePayload.Clear()
        writePayload.Add(18)
        writePayload.Add(scene) ' 0 for cold; 1 for hot
        Log.writeHeader("processCalibScene")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        ' start Timer
        dspTimer.start()
        ' Each poll sends command 23 and so overwrites both shared lists. Nothing from command
        ' 18's reply is still available after the loop.
        Do
            calibStatus = getCalibrationStatus()
            If calibStatus = CAL_STATUS.DSP_OK Or calibStatus = CAL_STATUS.DSP_ERROR Then
                Exit Do
            ElseIf dspTimer.getElaspedTimeinMilliSec >= 60000 Then
                ' 60 second timeout
                Log.writeHeader("DSP BUSY TIMEOUT, Time Elapsed (ms): " & dspTimer.getElaspedTimeinMilliSec)
                Exit Do
            End If
        Loop
        ' Any status other than these three is returned without a log line.
        If calibStatus = CAL_STATUS.DSP_OK Then
            Log.writeHeader("DSP_OK")
        ElseIf calibStatus = CAL_STATUS.DSP_BUSY Then
            Log.writeHeader("DSP_BUSY")
        ElseIf calibStatus = CAL_STATUS.DSP_ERROR Then
            Log.writeHeader("DSP_ERROR")
        End If

        Return calibStatus
    End Function


    ''' <summary>
    ''' Three 16-bit values are sent, each high byte first, in the order vfid, vskimming,
    ''' peltierSetPoint, giving a 7-byte payload.
    ''' </summary>
    Public Sub setBiasLevels(ByVal vfid As Integer, ByVal vskimming As Integer, ByVal peltierSetPoint As Integer)
        writePayload.Clear()
        writePayload.Add(20)
        writePayload.Add(getHiByte(vfid))
        writePayload.Add(getLoByte(vfid))
        writePayload.Add(getHiByte(vskimming))
        writePayload.Add(getLoByte(vskimming))
        writePayload.Add(getHiByte(peltierSetPoint))
        writePayload.Add(getLoByte(peltierSetPoint))
        Log.writeHeader("setBiasLevels")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        SaveSettingsPending.State = True
    End Sub

    Public Function getCalibrationStatus() As CAL_STATUS
        writePayload.Clear()
        writePayload.Add(23)
        Log.writeHeader("getCalibrationStatus")
        usbIO.writeRead(writePayload, readPayload, 20, False, 1)
        ' Only reply byte 0 is used. It is converted to CAL_STATUS whether or not it matches a
        ' listed member.
        Return CType(readPayload(0), CAL_STATUS)
    End Function

    ''' <summary>
    ''' Wraps the query in enterCalibration and simpleExitCal. Unlike the methods that return
    ''' readPayload, it copies each reply element into a new list, so the result survives later
    ''' commands.
    ''' </summary>
    Public Function getDeadPixelCount() As ArrayList
        Dim deadCount As Integer
        Dim listofCount As New ArrayList

        Me.enterCalibration()
        writePayload.Clear()
        writePayload.Add(23)
        Log.writeHeader("getDeadPixelCount - (get system calibration status")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        ' For Each with an Integer loop variable converts each reply element to Integer as it is
        ' copied.
        For Each val As Integer In readPayload
            deadCount = val
            listofCount.Add(deadCount)
        Next

        Me.simpleExitCal()

        Return listofCount

    End Function

    ''' <summary>
    ''' Pixel commands share command 24 and a six-byte layout: row, column high byte, column low
    ''' byte, an action byte, then 1. The action byte is 0 in reviewPixel, 1 in restorePixel and 2
    ''' in killPixel. For example, column 300 is sent as 1 and 44.
    ''' </summary>
    Public Sub reviewPixel(ByVal row As Integer, ByVal col As Integer)

        writePayload.Clear()
        writePayload.Add(24)
        writePayload.Add(row)
        ' Integer division and Mod split the column into its high and low byte, which lets column
        ' numbers above 255 be sent.
        writePayload.Add(col \ 256)
        writePayload.Add(col Mod 256)
        writePayload.Add(0)
        writePayload.Add(1)
        Log.writeHeader("reviewPixel")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub restorePixel(ByVal row As Integer, ByVal col As Integer)

        writePayload.Clear()
        writePayload.Add(24)
        writePayload.Add(row)
        writePayload.Add(col \ 256)
        writePayload.Add(col Mod 256)
        writePayload.Add(1)
        writePayload.Add(1)
        Log.writeHeader("restorePixel")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub killPixel(ByVal row As Integer, ByVal col As Integer)

        writePayload.Clear()
        writePayload.Add(24)
        writePayload.Add(row)
        writePayload.Add(col \ 256)
        writePayload.Add(col Mod 256)
        writePayload.Add(2)
        writePayload.Add(1)
        Log.writeHeader("killPixel")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Uses the pixel layout with fixed row 119, column 159 and action 0. It differs from
    ''' exitKillPixelMode only in the last byte, which is 1 here and 0 there.
    ''' </summary>
    Public Sub enterKillPixelMode()

        writePayload.Clear()
        writePayload.Add(24)
        writePayload.Add(119)
        writePayload.Add(0)
        writePayload.Add(159)
        writePayload.Add(0)
        writePayload.Add(1)
        Log.writeHeader("enterKillPixelMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub exitKillPixelMode()

        writePayload.Clear()
        writePayload.Add(24)
        writePayload.Add(119)
        writePayload.Add(0)
        writePayload.Add(159)
        writePayload.Add(0)
        writePayload.Add(0)
        Log.writeHeader("exitKillPixelMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Function getKilledPixels() As ArrayList
        writePayload.Clear()
        writePayload.Add(25)
        Log.writeHeader("getKilledPixels")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        ' Returns the shared readPayload itself, so the caller must copy it before sending another
        ' command.
        Return readPayload
    End Function

    Public Sub setCorrectionTable(ByVal enable As Boolean)
        writePayload.Clear()
        writePayload.Add(26)
        writePayload.Add(IIf(enable, 1, 0))
        Log.writeHeader("setCorrectionTable")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Command 28 is paired with command 29, which both exitCalibration and simpleExitCal send to
    ''' leave calibration.
    ''' </summary>
    Public Sub enterCalibration()
        writePayload.Clear()
        writePayload.Add(28)
        Log.writeHeader("enterCalibration")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Polls the calibration status first, logging each busy reading. It then sends command 29
    ''' whatever the result, including after the 60 s timeout. The status returned is the one from
    ''' before the exit command was sent.
    ''' </summary>
    Public Function exitCalibration() As CAL_STATUS
        Dim calibStatus As CAL_STATUS
        Dim dspTimer As New TicTimer

        dspTimer.start()
        Do
            calibStatus = getCalibrationStatus()
            If calibStatus = CAL_STATUS.DSP_OK Or calibStatus = CAL_STATUS.DSP_ERROR Then
                Exit Do
            Else
                Log.writeHeader("DSP STILL BUSY, Time Elapsed (ms): " & dspTimer.getElaspedTimeinMilliSec)
                ' The timeout check runs only after a non-final status, so a DSP that keeps
                ' answering DSP_BUSY is polled for 60 s before the method gives up.
                If (dspTimer.getElaspedTimeinMilliSec >= 60000) Then
                    Log.writeHeader("DSP BUSY TIMEOUT, Time Elapsed (ms): " & dspTimer.getElaspedTimeinMilliSec)
                    Exit Do
                End If
            End If
        Loop
        If calibStatus = CAL_STATUS.DSP_OK Then
            Log.writeHeader("DSP_OK")
        ElseIf calibStatus = CAL_STATUS.DSP_BUSY Then
            Log.writeHeader("DSP_BUSY")
        ElseIf calibStatus = CAL_STATUS.DSP_ERROR Then
            Log.writeHeader("DSP_ERROR")
        End If
        writePayload.Clear()
        writePayload.Add(29)
        Log.writeHeader("simpleExitCalibration")
        usbIO.writeRead(writePayload, readPayload, 20, False, 1)
        Return calibStatus

    End Function

    ''' <summary>
    ''' Sends command 29 at once without checking calibration status. getDeadPixelCount uses it to
    ''' leave calibration.
    ''' </summary>
    Public Function simpleExitCal() As Object
        writePayload.Clear()
        writePayload.Add(29)
        Log.writeHeader("exitCalibration")
        usbIO.writeRead(writePayload, readPayload, 20, False, 1)

    End Function
    Public Sub setDeadPixelStatus(ByVal enable As Boolean)
        writePayload.Clear()
        writePayload.Add(30)
        writePayload.Add(IIf(enable, 1, 0))
        Log.writeHeader("setDeadPixelStatus")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub setRangeOptimisation(ByVal enable As Boolean)
        writePayload.Clear()
        writePayload.Add(31)
        writePayload.Add(IIf(enable, 1, 0))
        Log.writeHeader("setRangeOptimisation")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Spatial, temporal and gamma setters share one layout: command byte, enable byte 1 or 0, then
    ''' the mode byte. Each marks settings as pending save.
    ''' </summary>
    Public Sub setSpatialFilter(ByVal enable As Boolean, ByVal mode As Integer)
        writePayload.Clear()
        writePayload.Add(32)
        writePayload.Add(IIf(enable, 1, 0))
        writePayload.Add(mode)
        Log.writeHeader("setSpatialFilter")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        SaveSettingsPending.State = True
    End Sub

    Public Sub setTemporalFilter(ByVal enable As Boolean, ByVal mode As Integer)
        writePayload.Clear()
        writePayload.Add(33)
        writePayload.Add(IIf(enable, 1, 0))
        writePayload.Add(mode)
        Log.writeHeader("setTemporalFilter")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        SaveSettingsPending.State = True
    End Sub


    Public Sub setGamma(ByVal enable As Boolean, ByVal mode As Integer)
        writePayload.Clear()
        writePayload.Add(34)
        writePayload.Add(IIf(enable, 1, 0))
        writePayload.Add(mode)
        Log.writeHeader("setGamma")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        SaveSettingsPending.State = True
    End Sub


    Public Function setRTC(ByRef rtc As Utilities.Time.Rtc) As Boolean
        ' The year goes out as an offset from 2000 in one byte, so years before 2000 are refused
        ' with False and nothing is sent. The fields are sent in the order hours, minutes,
        ' seconds, days, months, year.
        If (rtc.Years >= 2000) Then
            writePayload.Clear()
            writePayload.Add(35)
            writePayload.Add(rtc.Hours)
            writePayload.Add(rtc.Minutes)
            writePayload.Add(rtc.Seconds)
            writePayload.Add(rtc.Days)
            writePayload.Add(rtc.Months)
            writePayload.Add(rtc.Years - 2000)
            Log.writeHeader("setRTC")
            usbIO.writeRead(writePayload, readPayload, 2, False, 1)
            Return True
        Else
            Return False
        End If

    End Function

    Public Function getDeadPixelData(ByVal col As Integer) As ArrayList
        writePayload.Clear()
        writePayload.Add(36)
        ' The column is split into a high byte and a low byte, like in the pixel commands. The
        ' reply is returned as the shared readPayload.
        writePayload.Add(col \ 256)
        writePayload.Add(col Mod 256)
        Log.writeHeader("getDeadPixelData column num =" & col.ToString)
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        Return readPayload

    End Function

    Public Sub setCameraMode(ByVal mode As Integer)
        writePayload.Clear()
        writePayload.Add(37)
        writePayload.Add(mode)
        Log.writeHeader("setCameraMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setIntegrationTime(ByVal setAsLong As Boolean)
        writePayload.Clear()
        writePayload.Add(38)
        ' The integration byte is 1 for long and 0 for short. setIntegrationAllModes sets the same
        ' choice for all four modes at once.
        If setAsLong Then
            writePayload.Add(1)
            Log.writeHeader("setIntegration Time - Long")
        Else
            writePayload.Add(0)
            Log.writeHeader("setIntegration Time - Short")
        End If
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        SaveSettingsPending.State = True
    End Sub

    Public Sub setAutoSensitivity(ByVal autoSensitivity As Boolean, ByVal DspPolling As Boolean, ByVal dspReset As Boolean)
        Dim flags As Byte = 0
        ' The flag bits are inverted. Bit 0 is set when DspPolling is False and bit 1 is set when
        ' dspReset is False. For example, polling on with reset off gives flags 2, and both off
        ' gives 3.
        Dim senisitivity As Integer = CInt(IIf(autoSensitivity, 1, 0))
        flags = CByte(flags Or CInt(IIf(DspPolling, 0, 1)))
        flags = CByte(flags Or CInt(IIf(dspReset, 0, 2)))
        writePayload.Clear()
        writePayload.Add(40)  'command
        writePayload.Add(senisitivity)
        writePayload.Add(flags)
        Log.writeHeader("setSenistivityMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        SaveSettingsPending.State = True
    End Sub

    ''' <summary>
    ''' Sets the mode symbol flag on both display-setting sets, customer first and then factory.
    ''' Each set is read, changed and written back in turn, because every get and set overwrites the
    ''' shared payload lists.
    ''' </summary>
    Public Sub setSensitivityModeStatus(ByVal visible As Boolean)
        Dim disp As DisplaySettings
        disp = getDisplaySettings(True)
        disp.ModeSymbolVisible = visible
        Log.writeHeader("setSenistivityModeStatus")
        setDisplaySettings(True, disp.compile)

        disp = getDisplaySettings(False)
        disp.ModeSymbolVisible = visible
        setDisplaySettings(False, disp.compile)

    End Sub
    Public Sub setCalibTemps(ByVal coldTemp As Integer, ByVal hotTemp As Integer)
        writePayload.Clear()
        writePayload.Add(42)
        writePayload.Add(coldTemp)
        writePayload.Add(hotTemp)
        Log.writeHeader("setCalibTemps")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub captureImage()
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(43)
        Log.writeHeader("captureImage")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Command 44 selects what the camera displays. The bytes after it are 1 or 2, then 1, then 0
    ''' for a splash. showVideoOnCam sends 0, 0, 1 and showImageOnCam sends 0, 1 and the image
    ''' number.
    ''' </summary>
    Public Sub showSplashOnCam(ByVal custom As Boolean)
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(44)
        If (custom = True) Then
            writePayload.Add(2)
        Else
            writePayload.Add(1)
        End If
        writePayload.Add(1)             ' This is a splash image
        writePayload.Add(0)
        Log.writeHeader("showSplashOnCam")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub showVideoOnCam()
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(44)
        writePayload.Add(0)
        writePayload.Add(0)                     ' Unused
        writePayload.Add(1)                     ' Show Video
        Log.writeHeader("showVideoOnCam")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Function showImageOnCam(ByVal imgNum As Integer) As Boolean
        ' getnumPics polls command 46 itself and can throw on timeout before any display command
        ' is sent. A number above the stored count returns False without sending.
        If imgNum <= getnumPics() Then
            isDSPReady()
            writePayload.Clear()
            writePayload.Add(44)
            writePayload.Add(0)
            writePayload.Add(1)
            writePayload.Add(imgNum)
            Log.writeHeader("showImageOnCam")
            usbIO.writeRead(writePayload, readPayload, 2, False, 1)
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Command 45 erases flash. Its four bytes after the command are 1 or 2, 0, 0, 0 for a splash
    ''' (2 for customer). eraseDSPImage sends 0, the image number, 0, 0, and formatFlash sends 0, 0,
    ''' 1, 0.
    ''' </summary>
    Public Sub eraseDSPSplash(ByVal customer As Boolean)
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(45)
        writePayload.Add(IIf(customer, 2, 1))
        writePayload.Add(0)
        writePayload.Add(0)
        writePayload.Add(0)
        Log.writeHeader("eraseDSPSplash")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub eraseDSPImage(ByVal imageNum As Integer)
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(45)
        writePayload.Add(0)
        writePayload.Add(imageNum)
        writePayload.Add(0)
        writePayload.Add(0)
        Log.writeHeader("eraseDSPImage")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub formatFlash()
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(45)
        writePayload.Add(0)
        writePayload.Add(0)
        writePayload.Add(1)
        writePayload.Add(0)
        Log.writeHeader("formatFlash")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' After waiting for the DSP, it sends command 46 again and copies reply bytes 1 and 2 into a
    ''' new list. The result therefore survives later commands.
    ''' </summary>
    Public Function getImageInfo() As ArrayList
        Dim Results As New ArrayList
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(46)
        Log.writeHeader("getDSPImageStatus")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        Results.Add(readPayload(1))
        Results.Add(readPayload(2))
        Return Results
    End Function

    ''' <summary>
    ''' Runs the same readiness loop as isDSPReady. When the DSP reports ready in byte 0, it returns
    ''' byte 1 of that same reply as the picture count.
    ''' </summary>
    Public Function getnumPics() As Integer
        Dim DspReadyTimer As New TicTimer
        Dim result As Boolean
        result = False
        Log.writeHeader("getnumPics")
        DspReadyTimer.start()
        Do
            ' Polls command 46 with no pause and throws ValmeRixException once 5 s have passed. The
            ' loop ends only when reply byte 0 is 1.
            If DspReadyTimer.getElaspedTimeinMilliSec >= 5000 Then
                Log.writeHeader("DSP Ready TIMEOUT, Time Elapsed (ms): " & DspReadyTimer.getElaspedTimeinMilliSec)
                Throw New ValmeRixException(ValmeRixException.Reason.DSP_NOT_READY_TIME_OUT)
            Else
                Log.writeHeader("isDSPReady")
                writePayload.Clear()
                writePayload.Add(46)
                usbIO.writeRead(writePayload, readPayload, 2, False, 1)
                If (readPayload(0) = 1) Then
                    Exit Do
                Else
                    Log.writeHeader("DSP Not Ready, Time Elapsed (ms): " & DspReadyTimer.getElaspedTimeinMilliSec)
                End If
            End If
        Loop
        Log.writeHeader("DSP Ready, Time Elapsed (ms): " & DspReadyTimer.getElaspedTimeinMilliSec)
        Return CInt(readPayload(1))
    End Function

    ''' <summary>
    ''' Polls command 46 until reply byte 0 equals 1. Each poll overwrites both shared lists.
    ''' Callers therefore call this before clearing and filling writePayload for their own command,
    ''' never after.
    ''' </summary>
    Public Sub isDSPReady()
        Dim DspReadyTimer As New TicTimer
        Dim result As Boolean
        result = False
        DspReadyTimer.start()
        Do
            If DspReadyTimer.getElaspedTimeinMilliSec >= 5000 Then
                Log.writeHeader("DSP Ready TIMEOUT, Time Elapsed (ms): " & DspReadyTimer.getElaspedTimeinMilliSec)
                Throw New ValmeRixException(ValmeRixException.Reason.DSP_NOT_READY_TIME_OUT)
            Else
                Log.writeHeader("isDSPReady")
                writePayload.Clear()
                writePayload.Add(46)
                usbIO.writeRead(writePayload, readPayload, 2, False, 1)
                If (readPayload(0) = 1) Then
                    Exit Do
                Else
                    Log.writeHeader("DSP Not Ready, Time Elapsed (ms): " & DspReadyTimer.getElaspedTimeinMilliSec)
                End If
            End If
        Loop
        Log.writeHeader("DSP Ready, Time Elapsed (ms): " & DspReadyTimer.getElaspedTimeinMilliSec)
    End Sub

    ''' <summary>
    ''' Reply byte 3 records which splash images are stored. Value 1 means the default one, 2 the
    ''' customer one, and 3 both. For example, a value of 3 returns True for either argument.
    ''' </summary>
    Public Function splashSaved(ByVal customer As Boolean) As Boolean
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(46)
        Log.writeHeader("isSplashSaved?")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        If customer Then
            Return CBool((readPayload(3) = 2) Or (readPayload(3) = 3))
        Else
            Return CBool((readPayload(3) = 1) Or (readPayload(3) = 3))
        End If


    End Function

    ''' <summary>
    ''' Each reply byte holds two decimal digits, one per nibble: tens in the high nibble and units
    ''' in the low nibble. For example, a byte of hexadecimal 45 gives 4 * 10 + 5 = 45. The year
    ''' byte is added to 2000.
    ''' </summary>
    Public Function getRTC() As Utilities.Time.Rtc
        Dim rtcTime As New Utilities.Time.Rtc

        writePayload.Clear()
        writePayload.Add(52)
        Log.writeHeader("getRTC")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        rtcTime.Hours = getHiNibble(CInt(readPayload(0))) * 10 + getLoNibble(CInt(readPayload(0)))
        rtcTime.Minutes = getHiNibble(CInt(readPayload(1))) * 10 + getLoNibble(CInt(readPayload(1)))
        rtcTime.Seconds = getHiNibble(CInt(readPayload(2))) * 10 + getLoNibble(CInt(readPayload(2)))
        rtcTime.Days = getHiNibble(CInt(readPayload(3))) * 10 + getLoNibble(CInt(readPayload(3)))
        rtcTime.Months = getHiNibble(CInt(readPayload(4))) * 10 + getLoNibble(CInt(readPayload(4)))
        rtcTime.Years = 2000 + getHiNibble(CInt(readPayload(5))) * 10 + getLoNibble(CInt(readPayload(5)))
        Return rtcTime
    End Function

    Public Sub setSerialNumber(ByVal serialNum As Integer)
        writePayload.Clear()
        writePayload.Add(53)
        ' The serial number is sent as a 16-bit value, high byte first. For example, 1234 goes out
        ' as 4 and 210.
        writePayload.Add(getHiByte(serialNum))
        writePayload.Add(getLoByte(serialNum))
        Log.writeHeader("setSerialNumber")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setHumidityThreshold(ByVal warningTheshold As Integer, ByVal ResetThreshold As Integer)
        writePayload.Clear()
        writePayload.Add(54)
        writePayload.Add(warningTheshold)
        writePayload.Add(ResetThreshold)
        Log.writeHeader("setHumidityThreshold")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Function getStatusReport() As ArrayList
        writePayload.Clear()
        writePayload.Add(55)
        Log.writeHeader("getStatusReport")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        Return readPayload
    End Function

    ''' <summary>
    ''' Each reset command here, and the others down to resetNoColdStarts, sends only its command
    ''' byte.
    ''' </summary>
    Public Sub resetRuntimeCounter()
        writePayload.Clear()
        writePayload.Add(56)
        Log.writeHeader("resetRuntimeCounter")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestAmbientTemp()
        writePayload.Clear()
        writePayload.Add(57)
        Log.writeHeader("resetHighestAmbientTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestHeatsinkTemp()
        writePayload.Clear()
        writePayload.Add(58)
        Log.writeHeader("resetHighestHeatsinkTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestHumidity()
        writePayload.Clear()
        writePayload.Add(59)
        Log.writeHeader("resetHighestHumidity")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestInternalTemp()
        writePayload.Clear()
        writePayload.Add(60)
        Log.writeHeader("resetHighestInternalTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestSensorTemp()
        writePayload.Clear()
        writePayload.Add(63)
        Log.writeHeader("resetHighestSensorTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetNoColdStarts()
        writePayload.Clear()
        writePayload.Add(64)
        Log.writeHeader("resetNoColdStarts")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub iniStatusReportDefault(ByVal resetSerial As Boolean)
        writePayload.Clear()
        writePayload.Add(65)
        ' The second byte is 1 when the serial number is also to be reset, and 0 otherwise.
        If resetSerial Then
            writePayload.Add(1)
        Else
            writePayload.Add(0)
        End If
        Log.writeHeader("initAllStatusReportDefault")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub forceStatusReportUpdate()
        writePayload.Clear()
        writePayload.Add(66)
        Log.writeHeader("forceStatusReportUpdate")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setDspResetProcess(ByVal resetTime As Integer)
        writePayload.Clear()
        writePayload.Add(67)
        writePayload.Add(getHiByte(resetTime))
        writePayload.Add(getLoByte(resetTime))
        Log.writeHeader("setDspResetProcess")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setMAC_IP_Address(ByVal macAddress As ArrayList, ByVal ipAddress As ArrayList, ByVal streamingEnabled As Boolean)
        writePayload.Clear()
        writePayload.Add(68)
        ' For Each with a Byte loop variable converts every list element. A value above 255 throws
        ' before anything is sent. The payload is the command byte, all MAC bytes, all IP bytes,
        ' then the streaming flag. For example, 6 MAC and 4 IP bytes give 12 entries.
        For Each mac As Byte In macAddress
            writePayload.Add(mac)
        Next
        For Each ip As Byte In ipAddress
            writePayload.Add(ip)
        Next
        writePayload.Add(IIf(streamingEnabled, 1, 0))
        Log.writeHeader("setMAC_IP_Address")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' getPicture, setSplashScreen and sendBlockToDsp use this to turn streaming off for a transfer
    ''' and then restore the saved state.
    ''' </summary>
    Public Sub setStreamingStatus(ByVal streamingEnabled As Boolean)
        writePayload.Clear()
        writePayload.Add(69)
        writePayload.Add(IIf(streamingEnabled, 1, 0))
        Log.writeHeader("setStreamingStatus")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Four 16-bit timeouts are sent, one per mode from 0 to 3, each high byte first, giving a
    ''' 9-byte payload.
    ''' </summary>
    Public Sub setDynamicCalTimeout(ByVal mode0 As Integer, ByVal mode1 As Integer, ByVal mode2 As Integer, ByVal mode3 As Integer)
        writePayload.Clear()
        writePayload.Add(70)
        writePayload.Add(getHiByte(mode0))
        writePayload.Add(getLoByte(mode0))
        writePayload.Add(getHiByte(mode1))
        writePayload.Add(getLoByte(mode1))
        writePayload.Add(getHiByte(mode2))
        writePayload.Add(getLoByte(mode2))
        writePayload.Add(getHiByte(mode3))
        writePayload.Add(getLoByte(mode3))

        Log.writeHeader("setDynamicCalTimeout")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setIntegrationAllModes(ByVal mode0Long As Boolean, ByVal mode1Long As Boolean, ByVal mode2Long As Boolean, ByVal mode3Long As Boolean)
        writePayload.Clear()
        writePayload.Add(71)
        Dim flags As Byte = 0
        ' One bit per mode: mode 0 uses bit value 1, mode 1 uses 2, mode 2 uses 4 and mode 3 uses
        ' 8. For example, long integration for modes 0 and 2 only gives flags 5.
        flags = CByte(flags Or CInt(IIf(mode0Long, 1, &H0)))
        flags = CByte(flags Or CInt(IIf(mode1Long, 2, &H0)))
        flags = CByte(flags Or CInt(IIf(mode2Long, 4, &H0)))
        flags = CByte(flags Or CInt(IIf(mode3Long, 8, &H0)))
        writePayload.Add(flags)
        Log.writeHeader("setIntegrationAllModes")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Same word layout as setDynamicCalTimeout, with one 16-bit value per mode, high byte first.
    ''' </summary>
    Public Sub setFIDAllModes(ByVal mode0 As Integer, ByVal mode1 As Integer, ByVal mode2 As Integer, ByVal mode3 As Integer)
        writePayload.Clear()
        writePayload.Add(72)
        writePayload.Add(getHiByte(mode0))
        writePayload.Add(getLoByte(mode0))
        writePayload.Add(getHiByte(mode1))
        writePayload.Add(getLoByte(mode1))
        writePayload.Add(getHiByte(mode2))
        writePayload.Add(getLoByte(mode2))
        writePayload.Add(getHiByte(mode3))
        writePayload.Add(getLoByte(mode3))
        Log.writeHeader("setFIDAllModes")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setSKIMAllModes(ByVal mode0 As Integer, ByVal mode1 As Integer, ByVal mode2 As Integer, ByVal mode3 As Integer)
        writePayload.Clear()
        writePayload.Add(73)
        writePayload.Add(getHiByte(mode0))
        writePayload.Add(getLoByte(mode0))
        writePayload.Add(getHiByte(mode1))
        writePayload.Add(getLoByte(mode1))
        writePayload.Add(getHiByte(mode2))
        writePayload.Add(getLoByte(mode2))
        writePayload.Add(getHiByte(mode3))
        writePayload.Add(getLoByte(mode3))
        Log.writeHeader("setSKIMAllModes")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub forceLensState(ByVal open As Boolean)
        writePayload.Clear()
        writePayload.Add(79)
        ' The lens byte is inverted: open sends 0 and closed sends 1.
        writePayload.Add(IIf(open, 0, 1))
        Log.writeHeader("forceLensState")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestLensTemp()
        writePayload.Clear()
        writePayload.Add(80)
        Log.writeHeader("resetHighestLensTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Unlike the flash erase commands, this one is sent without waiting for DSP readiness.
    ''' </summary>
    Public Sub eraseDspProgramMemory()
        writePayload.Clear()
        writePayload.Add(81)
        Log.writeHeader("EraseDspProgramMemory")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setColourTempParameters(ByVal tempWord0 As Integer, ByVal tempWord1 As Integer, ByVal tempWord2 As Integer, ByVal tempWord3 As Integer)
        writePayload.Clear()
        writePayload.Add(82)
        writePayload.Add(getHiByte(tempWord0))
        writePayload.Add(getLoByte(tempWord0))
        writePayload.Add(getHiByte(tempWord1))
        writePayload.Add(getLoByte(tempWord1))
        writePayload.Add(getHiByte(tempWord2))
        writePayload.Add(getLoByte(tempWord2))
        writePayload.Add(getHiByte(tempWord3))
        writePayload.Add(getLoByte(tempWord3))
        Log.writeHeader("setColourTempParameters")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub
    Public Sub setProductionTestModes(ByVal showMTFTest As Boolean, ByVal showSensitivityTest As Boolean)
        writePayload.Clear()
        writePayload.Add(83)
        Dim flags As Byte = 0
        ' Bit value 1 selects the MTF test view and 2 the sensitivity test view, so enabling both
        ' sends 3.
        flags = CByte(flags Or CInt(IIf(showMTFTest, 1, &H0)))
        flags = CByte(flags Or CInt(IIf(showSensitivityTest, 2, &H0)))
        writePayload.Add(flags)
        Log.writeHeader("setProductionTestModes")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Sends the same command 11 as getAllTemperatures but returns nothing. The reply stays in
    ''' readPayload only until the next command.
    ''' </summary>
    Public Sub getAllTemperaturesTest()
        writePayload.Clear()
        writePayload.Add(11)
        Log.writeHeader("getAllTemperaturesTest")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub


    Public Function getCameraUSBIdentification() As ArrayList
        writePayload.Clear()
        writePayload.Add(85)
        Log.writeHeader("getCameraUSBIdentification")
        ' The same command exchange as the other queries, except the last writeRead argument is 4
        ' instead of 1. The shared readPayload is returned.
        usbIO.writeRead(writePayload, readPayload, 2, False, 4)
        Return readPayload
    End Function

    ''' <summary>
    ''' Command 51 reads the customer set and 50 the factory set. DisplaySettings.parse reads
    ''' straight from the shared reply, so parsing must happen before any other command is sent.
    ''' </summary>
    Public Function getDisplaySettings(ByVal customer As Boolean) As DisplaySettings
        Dim settings As New DisplaySettings

        writePayload.Clear()
        If customer Then
            writePayload.Add(51)
        Else
            writePayload.Add(50)
        End If
        Log.writeHeader("getDisplaySettings")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        settings.parse(readPayload)
        Return settings
    End Function

    ''' <summary>
    ''' Command 41 writes the customer set and 19 the factory set, followed by every element of
    ''' dataList converted to Integer.
    ''' </summary>
    Public Sub setDisplaySettings(ByVal customer As Boolean, ByRef dataList As ArrayList)
        writePayload.Clear()
        If customer Then
            writePayload.Add(41)
            Log.writeHeader("setDisplaySettings - Customer")
        Else
            writePayload.Add(19)
            Log.writeHeader("setDisplaySettings - Factory")
        End If
        For Each value As Integer In dataList
            writePayload.Add(value)
        Next

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Waits for the DSP, then sends 48 to store the customer set or 47 to store the factory set.
    ''' </summary>
    Public Sub saveDisplaySettings(ByVal customer As Boolean)
        isDSPReady()
        writePayload.Clear()
        If customer Then
            Log.writeHeader("SaveDisplaySettings-Customer")
            writePayload.Add(48)
        Else
            Log.writeHeader("SaveDisplaySettings - Factory")
            writePayload.Add(47)
        End If

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Sends 22 to restore customer defaults or 21 to restore factory defaults, without waiting for
    ''' the DSP.
    ''' </summary>
    Public Sub restoreDisplayDefaults(ByVal customer As Boolean)
        writePayload.Clear()
        If customer Then
            writePayload.Add(22)
            Log.writeHeader("restoreDisplayDefaults - Customer")
        Else
            writePayload.Add(21)
            Log.writeHeader("restoreDisplayDefaults - Factory")
        End If

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub


    Public Function getImageDownloadBaudrate() As Integer
        writePayload.Clear()
        writePayload.Add(86)
        Log.writeHeader("getCameraUSBIdentification")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        ' Only reply byte 0 is returned.
        Return CInt(readPayload(0))
    End Function

    ''' <summary>
    ''' Turn On Dynamic Cal (Rates to 3,15,60,150) or off (rates to 0,0,0,0)
    ''' </summary>
    ''' <param name="turnOn"> True turns on the calibration (very fast smart rates)</param>
    ''' <remarks></remarks>
    Public Sub setDynamicCalOn(ByVal turnOn As Boolean)
        ' Both branches go through setDynamicCalRate, so turning the feature on or off also marks
        ' settings as pending save.
        If turnOn Then
            setDynamicCalRate(3, 15, 60, 150) 'Speed on rates
        Else
            setDynamicCalRate(0, 0, 0, 0) 'Speed rates
        End If

    End Sub

    ''' <summary>
    ''' Frames the splash data in two layers. The inner upload frame comes first, then the header
    ''' (type 10) and footer from the wrapper around it. Last comes an XOR of every element then in
    ''' the list, followed by that value and 255 minus it. For example, an XOR of 90 appends 90 and
    ''' 165.
    ''' </summary>
    Private Sub createSplashPayload(ByVal quarter As Integer, ByVal customSplash As Boolean, ByRef dataList As ArrayList)
        Dim chkSum As Integer = 0
        ' The inner frame must be complete before the wrapper header is added, because the header
        ' goes in front of the whole inner frame.
        createUploadwritePayload(quarter, customSplash, dataList)
        'Create generic rs232 header
        usbIO.addRS232Header(10, dataList)

        'Create generic rs232 footer
        usbIO.addRS232Footer(dataList)

        'Calculate the Check sum bytes XOR'ing all bytes starting from RS232 Header (type) and ending before General protocol footer (parity)
        For Each val As Integer In dataList
            ' The XOR runs over the whole list, including the header and footer items the wrapper
            ' just added.
            chkSum = chkSum Xor val
        Next
        dataList.Add(chkSum)
        dataList.Add(255 - chkSum)
    End Sub


    ''' <summary>
    ''' Inserts six header items at the front of dataList, which shifts the caller's data up by six.
    ''' The last header item is 2 * quarter for a custom splash and 2 * quarter + 1 for the default
    ''' one, so custom quarter 1 gives 2. Then it appends three zero bytes, two footer markers and
    ''' the checksum pair, so n data items become n + 13.
    ''' </summary>
    Private Sub createUploadwritePayload(ByVal quarter As Integer, ByVal customSplash As Boolean, ByRef dataList As ArrayList)

        Dim chkSum As Integer = 0
        'Create Header Bytes
        dataList.Insert(0, 0)                              'Payload expected low byte
        dataList.Insert(1, SPI_HEADER_CC)
        dataList.Insert(2, SPI_HEADER_FF)
        dataList.Insert(3, SPI_HEADER_2F)
        dataList.Insert(4, SPI_HEADER_FF)  'Set DSP Code Upload mode to Splash screen upload
        If customSplash Then
            dataList.Insert(5, 0 + 2 * quarter)
        Else
            dataList.Insert(5, 1 + 2 * quarter)
        End If
        ' This checksum covers only the six header items and the data. The zero bytes and footer
        ' markers are added afterwards and are not part of it.
        For Each val As Integer In dataList
            chkSum = chkSum Xor val
        Next
        'Add switch payload to packet
        dataList.Add(0)
        dataList.Add(0)
        dataList.Add(0)

        'Add checksum to packet for switch app
        dataList.Add(SPI_FOOTER_CC)
        dataList.Add(SPI_FOOTER_F0)
        dataList.Add(chkSum)
        ' The second checksum item is 255 minus the first. For byte-sized values this equals the
        ' bitwise complement.
        dataList.Add(255 - chkSum)

    End Sub

    ''' <summary>
    ''' Only checks that a wrapper object was supplied. No command is sent to the device.
    ''' </summary>
    Public Function isConnected() As Boolean
        Return (usbIO IsNot Nothing)
    End Function

    Public Sub flushWriteBuffer()
        usbIO.flushWriteBuffer()
    End Sub
    Public Sub flushreadBuffer()
        usbIO.flushReadBuffer()
    End Sub
    ''' <summary>
    ''' Uploads a block of DSP code. The flow is the same as setSplashScreen: streaming off, wait
    ''' for the DSP, frame the data in place, then pass-through mode with length 8198 and chunked
    ''' sending. returnedStatus gets the reply items first and then one upload result from the
    ''' wrapper, both added to whatever it already held.
    ''' </summary>
    Public Sub sendBlockToDsp(ByRef dataList As ArrayList, ByRef returnedStatus As ArrayList)
        Dim i, byteCount, segmentBytesWritten, j As Integer
        Dim dspDownLoadTimeOut As New TicTimer
        Dim VideoStatus As Boolean

        Dim tempParams As New DSPParameters
        byteCount = 0
        segmentBytesWritten = 0

        tempParams.refresh()
        VideoStatus = tempParams.MPEG4StreamingVideo
        setStreamingStatus(False)
        isDSPReady()

        'Create generic rs232 header and footer
        Me.encapsulateHeaderFooter(dataList)
        ' The length 8198 is sent as bytes 32 and 6. After this command comes a 100 ms pause, and
        ' the 5 s timer starts after that pause.
        setPassThroughMode(8198)
        System.Threading.Thread.Sleep(100)
        dspDownLoadTimeOut.start()

        writePayload.Clear()
        usbIO.flushReadBuffer()
        bytesWritten = segmentBytesWritten


        For i = 0 To dataList.Count - 1
            writePayload.Add(dataList(i))
            ' Same chunk rule as the splash upload: the first chunk holds 1001 elements and each
            ' later one 1000. The remainder is sent after the loop.
            If (i Mod 1000) = 0 And i <> 0 Then
                usbIO.writeDataSegment(writePayload, segmentBytesWritten)
                bytesWritten += segmentBytesWritten
                writePayload.Clear()
            End If
        Next
        'send remaining payload (< 1000 bytes) if any
        usbIO.writeDataSegment(writePayload, segmentBytesWritten)
        bytesWritten += segmentBytesWritten
        writePayload.Clear()
        ' The cleared writePayload receives the upload reply, which is then copied element by
        ' element into returnedStatus.
        usbIO.readData(writePayload, 84, False, 1)


        For j = 0 To writePayload.Count - 1
            returnedStatus.Add(writePayload(j))
        Next

        ' Spins until 5 s have passed since the timer started, and only then asks the wrapper for
        ' the upload result and restores streaming.
        Do While dspDownLoadTimeOut.getElaspedTimeinMilliSec < 5000
        Loop
        returnedStatus.Add(usbIO.dspUpLoadResult())
        setStreamingStatus(VideoStatus)
    End Sub
    ''' <summary>
    ''' Same two-layer framing as the splash path, with five header items, two zero bytes and
    ''' wrapper header type 84. Here the inner checksum pair is appended before the wrapper header
    ''' and footer are added.
    ''' </summary>
    Private Sub encapsulateHeaderFooter(ByRef dataList As ArrayList)
        Dim chkSum As Integer = 0

        dataList.Insert(0, 0)                              'Payload expected low byte
        dataList.Insert(1, SPI_HEADER_CC)
        dataList.Insert(2, SPI_HEADER_FF)
        dataList.Insert(3, SPI_HEADER_3A)  'Sets Binary DSP Code Image Upload
        dataList.Insert(4, SPI_HEADER_FE)                     'Factory Image

        For Each val As Integer In dataList
            chkSum = chkSum Xor val
        Next
        dataList.Add(0)
        dataList.Add(0)
        dataList.Add(SPI_FOOTER_CC)
        dataList.Add(SPI_FOOTER_F0)
        dataList.Add(chkSum)
        dataList.Add(255 - chkSum)

        'Create generic rs232 header
        usbIO.addRS232Header(84, dataList)

        'Create generic rs232 footer
        usbIO.addRS232Footer(dataList)

        ' The total is reset so the outer XOR covers the final list from scratch, including the
        ' inner checksum pair and the wrapper's header and footer.
        chkSum = 0
        For Each val As Integer In dataList
            chkSum = chkSum Xor val
        Next
        dataList.Add(chkSum)
        dataList.Add(255 - chkSum)

    End Sub

    Public Sub dSPEnter9HzOperationalMode(ByVal mode9Hz As Boolean)
        writePayload.Clear()
        writePayload.Add(95)
        ' The Boolean argument is added to the payload directly, not converted to 1 or 0 like the
        ' other enable flags.
        writePayload.Add(mode9Hz)
        Log.writeHeader("configureCamera9HzOperation")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

End Class
End Namespace
