Imports System.ComponentModel
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.IO


Namespace TIC
''' <summary>
''' Form for loading a 320×240 bitmap, converting it to 16-bit RGB 565 and sending it to the camera
''' in four quarters. It can also preview the splash, switch it on or off and return to live video.
''' </summary>
Public Class frmCameraSplash
    Private LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    ' The splash image chosen by the user, or retrieved from the camera
    Private image As Image
    Private settings As New DisplaySettings
    ''' <summary>
    ''' Holds two bytes per pixel, high byte first, so a 320×240 image gives 153600 bytes.
    ''' </summary>
    Dim rgbData As ArrayList
    ' quarters of the image
    Dim rgbData0, rgbData1, rgbData2, rgbData3 As ArrayList
    ''' <summary>
    ''' Filled only for 8bpp indexed images: pixelData holds one palette index per pixel.
    ''' </summary>
    Dim pixelData, colPalette As ArrayList
    ''' <summary>
    ''' Filled for all images other than 8bpp indexed, as 24bpp data with one byte per channel per pixel.
    ''' </summary>
    Dim rArray, gArray, bArray As ArrayList
    Private Const QUARTER0 As Integer = 0
    Private Const QUARTER1 As Integer = 1
    Private Const QUARTER2 As Integer = 2
    Private Const QUARTER3 As Integer = 3

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ' this default menu item is not used for now since the TIC does not support sending both default and custom splash simultaneously
        ' we only use this to store the BMP Open dialog result
        mItmDefaultSplash.Visible = False


        ' read the current splash setting
        readSplashSetting()

    End Sub

#Region " INPUT "

    Public Property SplashImage() As Image
        Get
            Return image
        End Get
        Set(ByVal Value As Image)
            image = Value
        End Set
    End Property

#End Region

#Region " File|Open BMP... "

    Private Sub mItmOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmOpen.Click

        Dim openDialog As New OpenFileDialog

        With openDialog
            .DefaultExt = "bmp"
            .Filter = LocRM.GetString("ImageFileFormat") & " (*.BMP)|*.BMP"
            .Title = LocRM.GetString("SelectSplashImage")
        End With

        ' Set the style of message box and title to show
        Dim choice As DialogResult

        ' display the file choose dialog
        choice = openDialog.ShowDialog()

        If choice <> DialogResult.OK Then
            Return
        End If

        Try

            Dim loaded As Image = Image.FromFile(openDialog.FileName.ToString())
            ' The camera splash is fixed at 320×240. The byte counts in splitRgbData and the row
            ' layout assumed in getImageData both depend on this size.
            If (loaded.Size.Width <> 320) Or (loaded.Size.Height <> 240) Then
                MsgBox(LocRM.GetString("MsgBoxSplashNotCorrectSize"), 64, LocRM.GetString("ImageFormatErrorTitle"))
                Return
            Else
                image = loaded
                splashBox.Image = image
                ' Both send items start disabled and are enabled only here, after an image of the
                ' correct size has loaded.
                mItmCustomSend.Enabled = True
                mItmDefaultSend.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(LocRM.GetString("MsgBoxLoadImageFromFileError"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Return
        End Try

    End Sub

#End Region

#Region " Custom_Splash|Send_Splash_to_Camera (F1) - Default_Splash|Send_Splash_to_Camera (F2)"

    Public Sub mItmDefaultSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmDefaultSend.Click

        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then

            ' A single Try covers all four quarters, so the first ValmeRixException skips the
            ' quarters that are still left.
            Try
                Dim i As Integer
                For i = 0 To 3
                    sendSplash(i, False)
                Next
                System.Windows.Forms.Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)

            Catch ex As ValmeRixException
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, 48, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Finally
                GuiFactory.getInstance().getProgressBar().Visible = False
                GuiFactory.getInstance().getProgInfoBar().Text = ""
                GuiFactory.getInstance.Refresh()
            End Try
        Else

            'Error message "Device not connected"
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)

        End If

    End Sub

    Public Sub mItmCustomSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmCustomSend.Click

        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then

            Dim i As Integer
            Dim failed As Boolean = False
            For i = 0 To 3
                ' Each quarter has its own Try, so a failed quarter shows an error and the loop
                ' moves on to the next one.
                Try

                    sendSplash(i, True)
                    ' The success popup appears only if every quarter was sent without an exception.
                    If i = 3 AndAlso Not failed Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
                    End If

                Catch ex As ValmeRixException

                    failed = True
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgBox(ex.ToString, 48, LocRM.GetString("MsgBoxStandardErrorHeader"))

                Finally
                    ' The progress bar is cleared once, on the last pass, whether that pass
                    ' succeeded or failed.
                    If i = 3 Then
                        GuiFactory.getInstance().getProgressBar().Visible = False
                        GuiFactory.getInstance().getProgInfoBar().Text = ""
                        GuiFactory.getInstance.Refresh()
                    End If

                End Try
            Next
        Else

            'Error message "Device not connected"
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)

        End If
    End Sub

#End Region

#Region " Default_Splash|View_on_Camera - Custom_Splash|View_on_Camera "

    Private Sub mItmDefaultView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmDefaultView.Click
        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then

            showSplash(False)

        Else

            'Error message "Device not connected"
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)

        End If
    End Sub

    Private Sub mItmCustomView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmCustomView.Click
        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then

            showSplash(True)

        Else

            'Error message "Device not connected"
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)

        End If
    End Sub

    '  Sends the splash image data to the TIC non-volatile memory
    Public Sub sendSplash(ByVal quarter As Integer, ByVal custom As Boolean)

        ' Every call rebuilds the buffers from scratch. Otherwise convert16bppRgb565 would append
        ' to the data left by the previous quarter.
        rgbData = New ArrayList
        rgbData0 = New ArrayList
        rgbData1 = New ArrayList
        rgbData2 = New ArrayList
        rgbData3 = New ArrayList
        pixelData = New ArrayList
        colPalette = New ArrayList
        rArray = New ArrayList
        gArray = New ArrayList
        bArray = New ArrayList

        ' convert the image to a bitmap stream
        Using stream As MemoryStream = convertImageToStream(image), bmp As New Bitmap(stream)

            ' erase the current splash screen, if any
            If Notify.TicCmdObj.splashSaved(custom) Then
                Notify.TicCmdObj.eraseDSPSplash(custom)
            End If

            GuiFactory.getInstance().getProgInfoBar().Text = LocRM.GetString("SendingSplash")
            GuiFactory.getInstance.Refresh()
            GuiFactory.getInstance().getProgressBar().Visible = True

            ' set cursor to wait
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' 8bpp indexed and 24bpp images are read directly. Any other format is first converted
            ' to 24bpp and then read into the same arrays.
            If bmp.PixelFormat = Imaging.PixelFormat.Format8bppIndexed Then
                getImageData(bmp, pixelData, colPalette)
            ElseIf bmp.PixelFormat = Imaging.PixelFormat.Format24bppRgb Then
                getImageData(bmp, rArray, gArray, bArray)
            Else
                Using bmp24 As Bitmap = bmp.Clone(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.PixelFormat.Format24bppRgb)
                    getImageData(bmp24, rArray, gArray, bArray)
                End Using
            End If

            ' convert to 16bpp 5-6-5 format
            convert16bppRgb565(bmp.PixelFormat)

            ' send rgbData to camera
            splitRgbData()
            ' The whole image is converted on every call, but only the requested quarter is sent.
            If quarter = QUARTER0 Then
                Notify.TicCmdObj.setSplashScreen(quarter, custom, rgbData0)
            ElseIf quarter = QUARTER1 Then
                Notify.TicCmdObj.setSplashScreen(quarter, custom, rgbData1)
            ElseIf quarter = QUARTER2 Then
                Notify.TicCmdObj.setSplashScreen(quarter, custom, rgbData2)
            Else
                Notify.TicCmdObj.setSplashScreen(quarter, custom, rgbData3)

                ' set cursor to default
                System.Windows.Forms.Cursor.Current = Cursors.Default
            End If
        End Using

    End Sub

    Private Sub splitRgbData()
        Dim i As Integer
        Dim len As Integer = rgbData.Count
        ' For example, 153600 bytes / 4 = 38400 bytes per quarter, which is 60 rows of 320 pixels
        ' at 2 bytes each.
        Dim incr As Integer = len / 4
        rgbData0.Clear()
        rgbData1.Clear()
        rgbData2.Clear()
        rgbData3.Clear()
        For i = 0 To len - 1 Step +1
            If i < incr * 1 Then
                rgbData0.Add(rgbData.Item(i))
            ElseIf i < incr * 2 Then
                rgbData1.Add(rgbData.Item(i))
            ElseIf i < incr * 3 Then
                rgbData2.Add(rgbData.Item(i))
            Else
                rgbData3.Add(rgbData.Item(i))
            End If
        Next i

    End Sub

    Private Sub showSplash(ByVal custom As Boolean)

        Try
            ' set cursor to wait
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim userInputSettings As DisplaySettings
            userInputSettings = Notify.TicCmdObj.getDisplaySettings(True)
            userInputSettings.CustomSplash = custom
            ' Unlike saveCustomSplashSetting, no saveDisplaySettings call follows, so this only
            ' changes the settings to show the splash.
            Notify.TicCmdObj.setDisplaySettings(True, userInputSettings.compile())
            Notify.TicCmdObj.showSplashOnCam(custom)

            ' set cursor to default
            System.Windows.Forms.Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("Applied"), 1000)

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, 48, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    '  Converts the image data to 16bpp RGB 565 format
    Private Function convert16bppRgb565(ByVal format As Imaging.PixelFormat)
        If format = Imaging.PixelFormat.Format8bppIndexed Then
            Dim p As Byte
            ' p is a Byte palette index, so it can address at most 256 palette entries.
            For Each p In pixelData

                ' extract red, green, and blue values from the pallet
                Dim pixelColor As System.Drawing.Color = colPalette.Item(p)

                ' pad the RGB values to create RGB 565 format
                Dim redTemp As Byte = pixelColor.R >> 3    ' 1F
                ' Green keeps 6 bits and red and blue keep 5, so bright green loses less
                ' precision.
                Dim greenTemp As Byte = pixelColor.G >> 2  ' 3F
                Dim blueTemp As Byte = pixelColor.B >> 3   ' 1F

                ' shift the red bits left by 3, green 5bits right by 3 then 3 left by 5, blue no shift
                Dim redOut As Byte = redTemp << 3
                Dim greenOutHigh As Byte = greenTemp >> 3
                ' Shifting a Byte drops the bits pushed past bit 7, which keeps only green's low 3
                ' bits in the top of the second byte.
                Dim greenOutLow As Byte = greenTemp << 5
                Dim blueOut As Byte = blueTemp
                Dim rgb() As Byte = {0, 0}

                ' or component bits together
                rgb(0) = redOut Or greenOutHigh
                ' For example, (200,100,50) gives red 25, green 25 and blue 6. That makes bytes
                ' &HCB and &H26, which is 25<<11 | 25<<5 | 6 = &HCB26.
                rgb(1) = greenOutLow Or blueOut

                ' save image data for sending to the camera
                rgbData.Add(rgb(0))
                rgbData.Add(rgb(1))

            Next
        Else
            Dim i As Integer
            For i = 0 To rArray.Count - 1

                ' pad the RGB values to create RGB 565 format
                Dim redTemp As Byte = (rArray.Item(i) >> 3)   ' 1F
                Dim greenTemp As Byte = (gArray.Item(i) >> 2) ' 3F
                Dim blueTemp As Byte = (bArray.Item(i) >> 3)  ' 1F

                ' shift the red bits left by 3, green 5bits right by 3 then 3 left by 5, blue no shift
                Dim redOut As Byte = redTemp << 3
                Dim greenOutHigh As Byte = greenTemp >> 3
                Dim greenOutLow As Byte = greenTemp << 5
                Dim blueOut As Byte = blueTemp
                Dim rgb() As Byte = {0, 0}

                ' or component bits together
                rgb(0) = redOut Or greenOutHigh
                rgb(1) = greenOutLow Or blueOut

                ' save image data for sending to the camera
                rgbData.Add(rgb(0))
                rgbData.Add(rgb(1))
            Next
        End If
    End Function

    '  gets image data from an 8bit indexed bitmap
    Private Sub getImageData(ByVal bmp As Bitmap, ByRef pixelData As ArrayList, ByRef colourPal As ArrayList)

        ' get the color palette of the bitmap
        Dim thisColor As Color
        ' Palette entries are stored in order, so a pixel's index value selects its colour in
        ' convert16bppRgb565.
        For Each thisColor In bmp.Palette.Entries()
            colPalette.Add(thisColor)
        Next

        Dim bmpWidth As Integer = bmp.Width
        Dim bmpHeight As Integer = bmp.Height
        Dim rect As New Rectangle(0, 0, bmpWidth, bmpHeight)
        Dim bmpData As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmpWidth, bmpHeight), ImageLockMode.ReadOnly, bmp.PixelFormat)
        Dim ptr As IntPtr = bmpData.Scan0
        ' Copying Width*Height bytes as one block relies on rows having no padding. A 320-pixel
        ' row is 320 bytes, already a multiple of 4.
        Dim bytes As Integer = bmpWidth * bmpHeight

        ' 8bit values array
        Dim values(bytes - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(ptr, values, 0, bytes)
        bmp.UnlockBits(bmpData)

        Dim i As Integer
        For i = 0 To values.Length - 1 Step +1
            pixelData.Add(values(i))
        Next
    End Sub

    '  gets image data from the passed bitmap, 24bits per pixel (determined by PixelFormat), 1 byte per color channel (R, G, B)
    Private Sub getImageData(ByVal bmp As Bitmap, ByVal r As ArrayList, ByVal g As ArrayList, ByVal b As ArrayList)
        Dim bmpWidth As Integer = bmp.Width
        Dim bmpHeight As Integer = bmp.Height
        Dim rect As New Rectangle(0, 0, bmpWidth, bmpHeight)
        Dim bmpData As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmpWidth, bmpHeight), ImageLockMode.ReadOnly, bmp.PixelFormat)
        Dim ptr As IntPtr = bmpData.Scan0

        ' 24bits per pixel, 1 byte per color channel (R, G, B)
        Dim bytes As Integer = (bmp.Width * bmp.Height * 3)

        ' 24bit values bitmap array
        Dim values(bytes - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(ptr, values, 0, bytes)
        bmp.UnlockBits(bmpData)

        Dim i As Integer
        ' GDI+ stores 24bpp pixels in blue, green, red byte order, which is why red is taken from
        ' offset 2.
        For i = 0 To values.Length - 1 Step +3
            bArray.Add(values(i))
            gArray.Add(values(i + 1))
            rArray.Add(values(i + 2))
        Next

    End Sub

    '  Saves the passed image as a bitmap into a memory stream
    Private Function convertImageToStream(ByVal image As Image) As MemoryStream
        Dim data As New ArrayList
        Dim stream As New MemoryStream
        image.Save(stream, ImageFormat.Bmp)
        Return stream
    End Function

#End Region

#Region "Normal Display|Show_Normal_Display - Enable_Splash..."

    Private Sub mItmVideoDisplayCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmVideoDisplayCustom.Click
        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then

            normalDisplay()

        Else

            'Error message "Device not connected"
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)

        End If
    End Sub

    Private Sub mItmEnableSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmEnableSplash.Click
        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then

            ' The click does not toggle Checked itself. The opposite of the current state is
            ' written to the camera, and the camera's value is then read back to set the check
            ' mark.
            saveCustomSplashSetting(Not mItmEnableSplash.Checked)

            ' refresh the image display
            readSplashSetting()
        Else

            'Error message "Device not connected"
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)

        End If

    End Sub

    Private Sub readSplashSetting()
        Try
            ' set cursor to wait
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            settings = Notify.TicCmdObj.getDisplaySettings(True)

            ' The check mark always reflects the camera's stored setting, not the last click.
            mItmEnableSplash.Checked = settings.CustomSplash

            ' set cursor to default
            System.Windows.Forms.Cursor.Current = Cursors.Default

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, 48, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    Private Sub saveCustomSplashSetting(ByVal enable As Boolean)

        Try
            ' set cursor to wait
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            settings = Notify.TicCmdObj.getDisplaySettings(True)
            settings.CustomSplash = enable
            Notify.TicCmdObj.setDisplaySettings(True, settings.compile())

            ' Persisting this is what keeps the enable or disable after the camera restarts.
            ' showSplash skips this step.
            Notify.TicCmdObj.saveDisplaySettings(True)

            ' set cursor to default
            System.Windows.Forms.Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, 48, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    '  Restores the normal video display on the TIC
    Private Sub normalDisplay()

        Try
            Me.Refresh()

            ' set cursor to wait
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' show the normal video on the camera
            Notify.TicCmdObj.showVideoOnCam()

            ' set cursor to default
            System.Windows.Forms.Cursor.Current = Cursors.Default

        Catch ex As ValmeRixException
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, 48, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

#End Region

#Region " Window Frame Handlers "
    Private Sub frmCameraSplash_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Closing the window returns the camera from any splash preview to live video.
        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then
            normalDisplay()
        End If

    End Sub

    Private Sub frmCameraSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mnuFile.Text = LocRM.GetString("mnuFile")
        mItmOpen.Text = LocRM.GetString("mItmOpen")
        mItmClose.Text = LocRM.GetString("mItmClose")
        mCustomSplash.Text = LocRM.GetString("StatusReportCustomSplash")
        ' The custom and default items share the same resource strings for their labels.
        mItmCustomSend.Text = LocRM.GetString("mItmDefaultSend")
        mItmCustomView.Text = LocRM.GetString("mItmDefaultView")
        mItmVideoDisplayCustom.Text = LocRM.GetString("mItmVideoDisplay")
        mItmVideoDisplayDefault.Text = LocRM.GetString("mItmVideoDisplay")
        mItmEnableSplash.Text = LocRM.GetString("mItmEnableSplash")
        mItmDefaultSplash.Text = LocRM.GetString("mItmDefaultSplash")
        mItmDefaultSend.Text = LocRM.GetString("mItmDefaultSend")
        mItmDefaultView.Text = LocRM.GetString("mItmDefaultView")

    End Sub

#End Region

#Region " Default_Splash|Show_Normal_Display "

    Private Sub mItmVideoDisplayDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmVideoDisplayDefault.Click
        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then

            normalDisplay()

        Else

            'Error message "Device not connected"
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)

        End If
    End Sub

#End Region


#Region " Close menu "
    Private Sub mItmClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmClose.Click
        Me.Close()
    End Sub

#End Region
End Class
End Namespace
