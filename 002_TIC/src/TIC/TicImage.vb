Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Utilities
Imports Utilities.Conversion
Imports Utilities.Conversion.DataType
Imports TIC.ColourPalette
Imports Utilities.TicBuild

Namespace TIC
Public Class TicImage

#Region " Class Variables "

    Public Const CURRENT_ISSUE_MAJOR As Integer = 0
    Public Const CURRENT_ISSUE_MINOR As Integer = 2

    Private Const PALETTE_TYPE_LENGTH As Integer = 2        'bytes
    Private Const HEADER_LENGTH As Integer = 36             'bytes
    Private Const TEMPERATURE_DATA_LENGTH As Integer = 76800 'bytes
    Private Const PICTURE_DATA_LENGTH As Integer = 76800    'bytes

    Private m_issuenumMajor As Integer
    Private m_issuenumMinor As Integer

    Private m_name As String
    Private m_filePath As String = String.Empty
    Private m_temperatureData As New ArrayList
    Private m_pictureData As New ArrayList
    Private m_rawHeader As New ArrayList
    Private m_image As Image
    Private m_heatmarkerImage As Image

    Private m_header As TicImageHeader
    Private m_palette As COLOUR_THEMES

#End Region

#Region " Constructors "

    Public Sub New(ByRef payload As ArrayList)
        m_issuenumMajor = CURRENT_ISSUE_MAJOR
        m_issuenumMinor = CURRENT_ISSUE_MINOR
        initialiseCameraData(payload)
        m_image = createImage(m_pictureData, New Size(IMAGE_WIDTH, IMAGE_HEIGHT))
        m_header = New TicImageHeader(m_rawHeader)
        m_palette = Colourpalette.COLOUR_THEMES.GREYSCALE_WHITEHOT
    End Sub

    Public Sub New(ByVal filePath As String)
        m_filePath = filePath
        initialiseFileData(filePath)
        m_name = ExtractFileName(filePath)
        m_image = createImage(m_pictureData, New Size(IMAGE_WIDTH, IMAGE_HEIGHT))
        m_header = New TicImageHeader(m_rawHeader)
    End Sub

    Public Sub clear()
        m_image.Dispose()
        m_pictureData.Clear()
        m_rawHeader.Clear()
    End Sub

#End Region

#Region " Properties "

    Public Property Name() As String
        Get
            Return m_name
        End Get
        Set(ByVal value As String)
            m_name = value
        End Set
    End Property

    Public ReadOnly Property MajorIssue() As Integer
        Get
            Return m_issuenumMajor
        End Get
    End Property

    Public ReadOnly Property MinorIssue() As Integer
        Get
            Return m_issuenumMinor
        End Get
    End Property

    Public ReadOnly Property FilePath() As String
        Get
            Return m_filePath
        End Get
    End Property

    Public Property IndexedFormatImage() As Image
        Get
            Return ImageScaledForDisplay(m_image)
        End Get
        Set(ByVal value As Image)
            m_image = value
        End Set
    End Property

    Private Function ImageScaledForDisplay(ByRef originalImage As Image) As Image
        Dim scaledImage As New System.Drawing.Bitmap(originalImage, CInt(640 / 2), CInt(480 / 2))
        Return scaledImage
    End Function

    Public ReadOnly Property HeatMarkerImage() As Object
        Get
            Return ImageScaledForDisplay(m_heatmarkerImage)
        End Get
    End Property

    Public ReadOnly Property ImageforDisplay() As Object
        Get
            If Me.Palette = ColourPalette.COLOUR_THEMES.HEATMARKER_RED Or Me.Palette = ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED Then
                Return (HeatMarkerImage)
            Else
                Return (Me.IndexedFormatImage)
            End If
        End Get
    End Property

    Public ReadOnly Property Header() As TicImageHeader
        Get
            Return m_header
        End Get
    End Property

    Public ReadOnly Property Temperature() As ArrayList
        Get
            Return m_temperatureData
        End Get
    End Property

    Public Property Palette() As ColourPalette.COLOUR_THEMES
        Get
            Return m_palette
        End Get
        Set(ByVal value As ColourPalette.COLOUR_THEMES)
            m_palette = value
            m_image = applyPalette(m_image, value)
        End Set
    End Property

#End Region

#Region " Internal Methods "

    'STC2-41 change palette name
    'returns palette for seekcool.bmp
    Private Function setSCremappedColourPalette(ByVal value As ColourPalette.COLOUR_THEMES) As ColourPalette.COLOUR_THEMES
        ' HEATFINDER palette switch to NEW 
        Select Case value
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
                value = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT
                value = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
                value = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
                value = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT
            Case ColourPalette.COLOUR_THEMES.HEATMARKER_RED
                value = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED
                value = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
            Case ColourPalette.COLOUR_THEMES.HALFCOLOUR_WHITEHOT
                value = ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
                value = ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
                value = ColourPalette.COLOUR_THEMES.FULLCOLOUR3_WHITEHOT
        End Select
        Return value
    End Function

    ' reveerse mapping of above function
    ' produce colour pallete for v3.0 software - the designers wanted the HEATFINDER with pallete and NOT NIGHTSEEKER when loaded from disk iso your camera !!!!!
    Private Sub getSCremappedColourPalette()
        Select Case m_palette
            Case ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT
                If m_palette <> COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
                End If
            Case ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT
                If m_palette <> COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT
                End If
            Case ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT
                If m_palette <> COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
                End If
            Case ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT
                If m_palette <> COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
                End If
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
                If m_palette <> COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.HEATMARKER_RED
                End If
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT
                If m_palette <> COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED
                End If
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
                If m_palette <> COLOUR_THEMES.FULLCOLOUR1_WHITEHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.HALFCOLOUR_WHITEHOT
                End If
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
                If m_palette <> COLOUR_THEMES.FULLCOLOUR2_WHITEHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
                End If
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR3_WHITEHOT
                If m_palette <> COLOUR_THEMES.FULLCOLOUR3_WHITEHOT Or colourBox.firstTimePopUp Then
                    m_palette = ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
                End If
        End Select
    End Sub

    Private Function ExtractFileName(ByVal FullPath As String) As String
        Dim m_ShortFileName As String
        m_ShortFileName = FullPath
        Dim FilePos As Integer
        'Find start of filename
        FilePos = InStrRev(FullPath.Replace("/", "\"), "\")
        If FilePos > 0 Then
            'Chop off name at end of path
            m_ShortFileName = Mid(FullPath, FilePos + 1)
            'Chop off extension if necessary 
            m_ShortFileName = Mid(m_ShortFileName, 1, m_ShortFileName.Length - 4)
        End If
        ExtractFileName = m_ShortFileName

    End Function

    Private Sub initialiseCameraData(ByRef payload As ArrayList)
        For i As Integer = 0 To payload.Count - 1
            If (i < HEADER_LENGTH) Then
                m_rawHeader.Add(payload.Item(i))
            Else
                If (i Mod 2 = 0) Then
                    m_temperatureData.Add(payload.Item(i))
                Else
                    m_pictureData.Add(payload.Item(i))
                End If
            End If
        Next
    End Sub

    Private Sub initialiseFileData(ByVal filePath As String)
        Dim bmp As New System.Drawing.Bitmap(filePath)

        'Declare bmpData of Type System.Imaging.BitmapData
        Dim bmpData As BitmapData

        'assign values to supporting integers
        Dim width As Integer = bmp.Width
        Dim height As Integer = bmp.Height

        'Create Rectangle
        Dim rect As New Rectangle(0, 0, width, height)

        'Lock the data from the bitmap into the bmpData (Declared above)
        bmpData = bmp.LockBits(rect, ImageLockMode.ReadOnly, bmp.PixelFormat)

        'declare a couple of pointers needed for the VB action.
        Dim ptr As IntPtr = bmpData.Scan0
        Dim bytes As Integer = width * height

        'initialise an array  "rgbValues" to hold the values
        Dim rgbValues((bytes - 1)) As Byte


        'copy the values into the array using Marshal.copy
        Marshal.Copy(ptr, rgbValues, 0, bytes)
        bmp.UnlockBits(bmpData)

        ' hold the version numbers of the file
        m_issuenumMajor = getHiNibble(rgbValues(0))
        m_issuenumMinor = getLoNibble(rgbValues(0))

        ' read in the palette type
        m_palette = rgbValues(1)


        ' initialise the data store with cam data ( passed in)
        ' convert the data ytpes from the file into the 16bit ones of the cam
        For index As Integer = 2 To rgbValues.Length - 1
            ' headers
            If index < 38 Then
                ' HEADERS
                m_rawHeader.Add(rgbValues(index))

            Else
                If index >= 38 And index < 76838 Then
                    'temperature data (internal palette DATA. Calibration data from 320 upwards but only pick up 240.
                    m_temperatureData.Add(rgbValues(index))

                ElseIf index >= 76838 And index < 153638 Then
                    m_pictureData.Add(rgbValues(index))
                End If
            End If
        Next

        bmp.Dispose()
    End Sub

    Private Function createImage(ByRef payload As ArrayList, ByVal size As Size, Optional ByVal heatMarker As Boolean = False) As Image
        Dim img As New Bitmap(size.Width, size.Height, PixelFormat.Format8bppIndexed)

        Dim bgrIndex As Integer
        Dim pixel As Integer
        Dim pFormat As Imaging.PixelFormat  'pixel format

        If Not heatMarker Then
            bgrIndex = 1
            pFormat = PixelFormat.Format8bppIndexed
        Else
            bgrIndex = 3
            pFormat = PixelFormat.Format24bppRgb
        End If
        img = New Bitmap(size.Width, size.Height, pFormat)

        If Not heatMarker Then
            img = applyPalette(img, m_palette)
        End If

        Dim bitmapData As System.Drawing.Imaging.BitmapData
        Dim rect As New Rectangle(0, 0, size.Width, size.Height)

        'lock the data 
        bitmapData = img.LockBits(rect, Imaging.ImageLockMode.ReadWrite, pFormat)
        Dim pointer As System.IntPtr = bitmapData.Scan0
        Dim capacity As Integer = Math.Abs(bitmapData.Stride) * size.Height
        bitmapData.Stride = bgrIndex * size.Width


        Dim i As Integer = 0
        For Each pixel In payload
            If i >= capacity Then
                Exit For
            End If
            Marshal.WriteByte(pointer, i, Convert.ToByte(pixel))
            i += 1
        Next

        'mark the data as finished
        img.UnlockBits(bitmapData)


        Return img
    End Function

    Private Function applyPalette(ByVal image As Image, ByVal palette As ColourPalette.COLOUR_THEMES) As Image
        ' 3 colors, R,G,B
        Dim lutIndex As Integer
        Dim lut() As Integer
        Dim cp As ColorPalette = image.Palette

        Dim heatmarkerLUT()() As Integer
        Dim t, temperature As Object, tmp As Byte
        Dim heatMarkerPayload As ArrayList, red As Byte, green As Byte

        ' use our new names for each selection and return our arrays of values
        Select Case palette
            Case COLOUR_THEMES.GREYSCALE_BLACKHOT
                lut = LUT_GREYSCALE_BLACKHOT
            Case COLOUR_THEMES.GREYSCALE_WHITEHOT 'image.Palette.Entries
                lut = LUT_GREYSCALE_WHITEHOT
            Case COLOUR_THEMES.HEATFINDER_RED_BLACKHOT
                lut = LUT_HEATFINDER_RED_BLACKHOT
            Case COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
                lut = LUT_HEATFINDER_RED_WHITEHOT
            Case COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
                lut = LUT_HEATFINDER_SOFTRED_BLACKHOT
            Case COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
                lut = LUT_HEATFINDER_SOFTRED_WHITEHOT
            Case COLOUR_THEMES.HEATMARKER_RED
                'based on light cluster lut values in colorpalette.vb
                heatmarkerLUT = LUT_HEAMARKER_RED
                lut = LUT_GREYSCALE_WHITEHOT
            Case COLOUR_THEMES.HEATMARKER_SOFTRED
                'based on light cluster lut values in colorpalette.vb
                heatmarkerLUT = LUT_HEATMARKER_SOFTRED
                lut = LUT_GREYSCALE_WHITEHOT
            Case COLOUR_THEMES.GREENSCALE_WHITEHOT
                lut = LUT_GREENSCALE_WHITEHOT
            Case COLOUR_THEMES.HALFCOLOUR_WHITEHOT
                lut = LUT_HALFCOLOUR_WHITEHOT
            Case COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
                lut = LUT_FULLCOLOUR1_WHITEHOT
            Case COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
                lut = LUT_FULLCOLOUR2_WHITEHOT
            Case COLOUR_THEMES.FULLCOLOUR3_WHITEHOT
                lut = LUT_FULLCOLOUR3_WHITEHOT
            Case COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT
                lut = LUT_NIGHTSEEKER_RED_WHITEHOT
            Case COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT
                lut = LUT_NIGHTSEEKER_RED_BLACKHOT
            Case COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT
                lut = LUT_NIGHTSEEKER_GREEN_WHITEHOT
            Case COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT
                lut = LUT_NIGHTSEEKER_GREEN_BLACKHOT
            Case Else           'default to greyscale
                'black hot for 8 bpp images
                For i As Integer = 0 To cp.Entries.Length - 1
                    cp.Entries(i) = Color.FromArgb(i, i, i)
                Next
                image.Palette = cp
                Return image
        End Select

        ' produce 24 bit image for viewing purposes
        If palette = COLOUR_THEMES.HEATMARKER_RED Or palette = COLOUR_THEMES.HEATMARKER_SOFTRED Then
            'build the heat marker images from the heatMarkerLUT using another private method
            'using the a section of the drawing. The drawing of the red square over the heat in 
            'black and white

            'get the temp data and grayscale  (coz image is made up of contiguous luminance pixels
            heatMarkerPayload = New ArrayList()
            For i As Integer = 0 To m_pictureData.Count - 1
                'iterate and change it to a color image using rgb values from the color LUT
                t = m_pictureData(i) >> 2
                temperature = m_temperatureData(i)
                'needs to be done 3 times...r,g and b need to be calculated every time 
                'to get rgb out of the color plane in a 2D indicie form
                tmp = heatmarkerLUT(temperature)(t * 3)
                red = heatmarkerLUT(temperature)((t * 3) + 1)
                green = heatmarkerLUT(temperature)((t * 3) + 2)

                'Scale up to 8 bits
                tmp <<= 2
                red <<= 2
                green <<= 2

                ' produce arraylist for processing by createimage[]
                heatMarkerPayload.Add(tmp)
                heatMarkerPayload.Add(red)
                heatMarkerPayload.Add(green)
            Next
            ' create heatmarker image from data in this bitmap
            m_heatmarkerImage = createImage(heatMarkerPayload, New Size(IMAGE_WIDTH, IMAGE_HEIGHT), True)
        Else
            lutIndex = 0
            For i As Integer = 0 To cp.Entries.Length - 1
                cp.Entries(i) = Color.FromArgb(lut(lutIndex + 2), lut(lutIndex + 1), lut(lutIndex))
                lutIndex += 3
            Next
            image.Palette = cp
        End If
        Return image
    End Function

#End Region

#Region " Methods "

    Public Sub save(ByVal filePath As String)
        Dim payload As New ArrayList
        Dim data As Integer
        Dim image As Image

        'Version Byte
        payload.Add(DataType.getByte(0, 2))

        'Palette Type
        payload.Add(m_palette)

        'Header
        For Each data In m_rawHeader
            payload.Add(data)
        Next

        'Temperature Data
        For Each data In m_temperatureData
            payload.Add(data)
        Next

        'Picture Data
        For Each data In m_pictureData
            payload.Add(data)
        Next

        'Clear Screen
        For j As Integer = 0 To 201
            payload.Add(0)
        Next

        image = createImage(payload, New Size(240, 641)) '240 w x 641 h
        image.Save(filePath, System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub

    Private Sub getBMP(ByVal filePath As String)
        Dim bmp As New System.Drawing.Bitmap(filePath)

        'Declare bmpData of Type System.Imaging.BitmapData
        Dim bmpData As System.Drawing.Imaging.BitmapData

        'assign values to supporting integers
        Dim width As Integer = bmp.Width
        Dim height As Integer = bmp.Height

        'Create Rectangle
        Dim rect As New Rectangle(0, 0, width, height)

        'Convert the Bitmap to an array with LockBitts the two required values are rect (rectangle) and Pixelformat, both are called from the bitmap.
        'ReadOnly here because we are reading only.
        bmpData = bmp.LockBits(rect, ImageLockMode.ReadOnly, bmp.PixelFormat)

        'declare a couple of pointers needed for the VB action.
        Dim ptr As IntPtr = bmpData.Scan0
        Dim bytes As Integer = width * height

        'initialise an array  "rgbValues" to hold the values
        Dim rgbValues((bytes - 1)) As Byte

        'copy the values into the array using Marshal.copy
        Marshal.Copy(ptr, rgbValues, 0, bytes)
        bmp.UnlockBits(bmpData)

        ' assuming that we have an 8 bit and not coloured image, the load to memory as is required by the device
        For i As Integer = 0 To rgbValues.Length - 1
            m_pictureData.Add(rgbValues(i))
        Next
    End Sub

    ' use this function to draw text over the image that we labelled as export for the 
    ' image viewer to add text to the BMP image
    ' date stamp and tehc type plus scale.
    Public Function getImageforExport(ByVal text As String) As Image
        Dim imgExportOverlay As Image = New System.Drawing.Bitmap(640 \ 2 + 40, 480 \ 2 + 80)
        Dim gp As New Pen(System.Drawing.Color.Black, 3)
        Dim gc As Graphics = Graphics.FromImage(imgExportOverlay)
        gc.FillRectangle(Brushes.AliceBlue, 0, 0, 640 \ 2 + 40, 480 \ 2 + 80)
        gc.DrawRectangle(gp, 0, 0, 640 \ 2 + 40, 480 \ 2 + 80)
        gc.DrawImage(ImageforDisplay, 20, 15)  'includes original image
        ' add the text overlay

        Dim drawFormat As StringFormat = StringFormat.GenericTypographic.Clone()

        drawFormat.Alignment = StringAlignment.Near
        drawFormat.LineAlignment = StringAlignment.Near

        gc.DrawString(text, _
                  New Font("Arial", 8, GraphicsUnit.Point), _
                  Brushes.Black, _
                  New RectangleF(20, 260, 180, 70), _
                  drawFormat)

        gc.Dispose()
        Return imgExportOverlay

    End Function

#End Region

End Class
End Namespace
