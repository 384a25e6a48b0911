' Holds the camera's display and user-authorisation settings and converts them to and from a
' nine-element ArrayList used as the settings record. compile builds the list from the private
' fields. Palette, language, brightness and temperature units go in elements 0 to 3 as whole
' values. Boolean flags are packed bit by bit into bytes in elements 4, 5, 6 and 8, and element 7
' is always 0. parse reads the same layout back into the fields, so the bit positions in the two
' methods must be kept in step, while the properties read and write the fields between those
' calls.
Option Explicit On

Imports System.Resources

Namespace TIC
Public Class DisplaySettings
    ' ************************************************************************************************************************
    ' --------------------------------- Resource manager for language management ---------------------------------------------

    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Only BLACK is recorded by compile, as bit 7 of element 4; any other value compiles as a
    ''' clear bit, and parse turns that back into WHITE.
    ''' </summary>
    Private m_textColour As COLOUR
    ''' <summary>
    ''' Written by compile as its enum ordinal in element 3 (FAHRENHEIT 0, CENTIGRADE 1) and cast
    ''' back by parse.
    ''' </summary>
    Private m_tempUnits As TEMP_UNITS

    'Color Palettes
    Private m_chosenPalette As ColourPalette.COLOUR_THEMES

    ''' <summary>
    ''' Passed through compile and parse as a plain Integer in element 2 with no range check, so
    ''' whatever the caller or the incoming list holds is kept.
    ''' </summary>
    Private m_brightness As Integer

    'Camera
    Private m_cameraLanguage As CAMERA_LANGUAGES

    'Extra user settings
    Private m_zoomX2 As Boolean
    Private m_zoomX4 As Boolean
    Private m_ButtonMenu As Boolean
    Private m_spotSensor As Boolean
    Private m_ambientSensor As Boolean
    Private m_tempBar As Boolean
    Private m_dateTime As Boolean
    Private m_customSplash As Boolean
    ''' <summary>
    ''' True means the GB date format; DateFormatUS is the negation of this same field rather than a
    ''' separate flag.
    ''' </summary>
    Private m_dateFormatGB As Boolean
    Private m_ModeSymbolVisible As Boolean

    'User authorisation settings
    Private m_zoomX2Authorisation As Boolean
    ''' <summary>
    ''' Each of these eight flags maps to one bit of element 6, from bit 0 for zoom X2 to bit 7 for
    ''' IR image scroll, in the order the fields are declared.
    ''' </summary>
    Private m_zoomX4Authorisation As Boolean

    Private m_spotSensorAuthorisation As Boolean
    Private m_ambientSensorAuthorisation As Boolean
    Private m_dateTimeAuthorisation As Boolean
    Private m_modeAuthorisation As Boolean
    
    Private m_IRColourSchemeAuthorisation As Boolean
    Private m_IRimageScrollAuthorisation As Boolean

    ''' <summary>
    ''' These eight flags fill bits 0 to 7 of element 8 in declaration order; the spare ones are
    ''' carried through a parse and compile round trip unchanged.
    ''' </summary>
    Private m_ZoomImageScrollAuthorisation As Boolean
    Private m_ButtonMenuAuthorisation As Boolean

    Private m_9HzOperationAuthorisation As Boolean
    Private m_DEMOMODEAuthorisation As Boolean
    Private m_Spare4Authorisation As Boolean

    Private m_Spare5Authorisation As Boolean

    Private m_Spare6Authorisation As Boolean

    Private m_Spare7Authorisation As Boolean


    ' ************************************************************************************************************************
    'functions for masking system variables dealing within bit constants

    Const BIT_0 As Double = 1
    ''' <summary>
    ''' Masks for bits 0 to 7; OR-ing all eight gives at most 255, so the CByte conversions in
    ''' compile cannot overflow.
    ''' </summary>
    Const BIT_1 As Double = 2
    Const BIT_2 As Double = 4
    Const BIT_3 As Double = 8
    Const BIT_4 As Double = 16
    Const BIT_5 As Double = 32
    Const BIT_6 As Double = 64
    Const BIT_7 As Double = 128

    ' ************************************************************************************************************************

    Public Function compile() As ArrayList
        ' Builds the list in a fixed order; parse reads by index, so adding, removing or
        ' reordering an Add here shifts every later element and must be mirrored there.
        Dim ret As New ArrayList

        Dim second_byte As Byte
        Dim tenth_byte As Byte

 
        ret.Add(m_chosenPalette)
        ret.Add(m_cameraLanguage)
        ret.Add(m_brightness)
        ret.Add(m_tempUnits)

        Dim tempFivethByte As Byte = 0
        ' Each flag ORs its bit in when true. For example, zoomX2 and tempBar on with BLACK text
        ' gives 1 + 16 + 128 = 145, and every other flag off adds nothing.
        tempFivethByte = CByte(tempFivethByte Or IIf(m_zoomX2 = True, BIT_0, 0))
        tempFivethByte = CByte(tempFivethByte Or IIf(m_zoomX4 = True, BIT_1, 0))
        tempFivethByte = CByte(tempFivethByte Or IIf(m_spotSensor = True, BIT_2, 0))
        tempFivethByte = CByte(tempFivethByte Or IIf(m_ambientSensor = True, BIT_3, 0))
        tempFivethByte = CByte(tempFivethByte Or IIf(m_tempBar = True, BIT_4, 0))
        tempFivethByte = CByte(tempFivethByte Or IIf(m_dateTime = True, BIT_5, 0))
        tempFivethByte = CByte(tempFivethByte Or IIf(m_customSplash = True, BIT_6, 0))
        ' Text colour is the only non-boolean value packed here: bit 7 set means BLACK, and any
        ' other colour leaves it clear.
        tempFivethByte = CByte(tempFivethByte Or IIf(m_textColour = COLOUR.BLACK, BIT_7, 0))
        ret.Add(tempFivethByte)

        Dim sixthByte As Byte = 0
        ' Element 5 uses only bits 0 to 2; bits 3 to 7 are always written as 0.
        sixthByte = CByte(sixthByte Or IIf(m_dateFormatGB = True, BIT_0, 0))
        sixthByte = CByte(sixthByte Or IIf(m_ModeSymbolVisible = True, BIT_1, 0))
        sixthByte = CByte(sixthByte Or IIf(m_ButtonMenu = True, BIT_2, 0))
        ret.Add(sixthByte)

        ' AUTHORISATION SETTINGS

        '--------------7TH BYTE--------------------
        second_byte = 0
        ' Element 6 holds the first eight authorisation flags, bit 0 to bit 7 in the order below.
        second_byte = CByte(second_byte Or IIf(m_zoomX2Authorisation = True, BIT_0, 0))
        second_byte = CByte(second_byte Or IIf(m_zoomX4Authorisation = True, BIT_1, 0))
        second_byte = CByte(second_byte Or IIf(m_spotSensorAuthorisation = True, BIT_2, 0))
        second_byte = CByte(second_byte Or IIf(m_ambientSensorAuthorisation = True, BIT_3, 0))
        second_byte = CByte(second_byte Or IIf(m_dateTimeAuthorisation = True, BIT_4, 0))
        second_byte = CByte(second_byte Or IIf(m_modeAuthorisation = True, BIT_5, 0))
        second_byte = CByte(second_byte Or IIf(m_IRColourSchemeAuthorisation = True, BIT_6, 0))
        second_byte = CByte(second_byte Or IIf(m_IRimageScrollAuthorisation = True, BIT_7, 0))

        ret.Add(second_byte)
        ' Element 7 is always written as 0 and parse skips it, but the slot must stay so the next
        ' byte lands at index 8.
        ret.Add(0)


        tenth_byte = 0
        ' Element 8 carries the remaining eight authorisation flags, including the four spare
        ' ones.
        tenth_byte = CByte(tenth_byte Or IIf(m_ZoomImageScrollAuthorisation = True, BIT_0, 0))
        tenth_byte = CByte(tenth_byte Or IIf(m_ButtonMenuAuthorisation = True, BIT_1, 0))
        tenth_byte = CByte(tenth_byte Or IIf(m_9HzOperationAuthorisation = True, BIT_2, 0))
        tenth_byte = CByte(tenth_byte Or IIf(m_DEMOMODEAuthorisation = True, BIT_3, 0))
        tenth_byte = CByte(tenth_byte Or IIf(m_Spare4Authorisation = True, BIT_4, 0))
        tenth_byte = CByte(tenth_byte Or IIf(m_Spare5Authorisation = True, BIT_5, 0))
        tenth_byte = CByte(tenth_byte Or IIf(m_Spare6Authorisation = True, BIT_6, 0))
        tenth_byte = CByte(tenth_byte Or IIf(m_Spare7Authorisation = True, BIT_7, 0))

        ret.Add(tenth_byte)

        ' The result holds nine elements: indexes 0 to 3 are boxed enums and an Integer, and 4 to
        ' 8 are Bytes except index 7, which is an Integer 0.
        Return ret

    End Function


    ''' <summary>
    ''' Expects the layout produced by compile with index 8 present; with fewer elements the
    ''' ArrayList indexer throws partway through, leaving the fields assigned before that point
    ''' already overwritten.
    ''' </summary>
    Public Sub parse(ByVal dataList As ArrayList)
        ' Set the colour theme.
        m_chosenPalette = CType(dataList(0), ColourPalette.COLOUR_THEMES)
        ' Palette values above 16 fall back to GREYSCALE_WHITEHOT; language, brightness and units
        ' get no such check and are cast as received.
        If (m_chosenPalette > 16) Then
            m_chosenPalette = ColourPalette.COLOUR_THEMES.GREYSCALE_WHITEHOT
        End If
        m_cameraLanguage = CType(dataList(1), CAMERA_LANGUAGES)
        m_brightness = CInt(dataList(2))
        m_tempUnits = CType(dataList(3), TEMP_UNITS)

        ' Each flag is true only when its bit is set; for element 4 = 145, zoomX2 and tempBar
        ' become true and text colour BLACK, with all others false.
        m_zoomX2 = CBool(IIf((dataList(4) And BIT_0) = BIT_0, True, False))
        m_zoomX4 = CBool(IIf((dataList(4) And BIT_1) = BIT_1, True, False))
        m_spotSensor = CBool(IIf((dataList(4) And BIT_2) = BIT_2, True, False))
        m_ambientSensor = CBool(IIf((dataList(4) And BIT_3) = BIT_3, True, False))
        m_tempBar = CBool(IIf((dataList(4) And BIT_4) = BIT_4, True, False))
        m_dateTime = CBool(IIf((dataList(4) And BIT_5) = BIT_5, True, False))
        m_customSplash = CBool(IIf((dataList(4) And BIT_6) = BIT_6, True, False))
        ' Text colour is decided by bit 7 alone, so a colour other than BLACK that went through
        ' compile comes back as WHITE.
        m_textColour = CType(IIf((dataList(4) And BIT_7) = BIT_7, COLOUR.BLACK, COLOUR.WHITE), COLOUR)

        ' Bits 3 to 7 of element 5 are ignored.
        m_dateFormatGB = CBool(IIf((dataList(5) And BIT_0) = BIT_0, True, False))
        m_ModeSymbolVisible = CBool(IIf((dataList(5) And BIT_1) = BIT_1, True, False))
        m_ButtonMenu = CBool(IIf((dataList(5) And BIT_2) = BIT_2, True, False))


        ' AUTHORISATION SETTINGS
        m_zoomX2Authorisation = CBool(IIf((dataList(6) And BIT_0) = BIT_0, True, False))
        m_zoomX4Authorisation = CBool(IIf((dataList(6) And BIT_1) = BIT_1, True, False))
        m_spotSensorAuthorisation = CBool(IIf((dataList(6) And BIT_2) = BIT_2, True, False))
        m_ambientSensorAuthorisation = CBool(IIf((dataList(6) And BIT_3) = BIT_3, True, False))
        m_dateTimeAuthorisation = CBool(IIf((dataList(6) And BIT_4) = BIT_4, True, False))
        m_modeAuthorisation = CBool(IIf((dataList(6) And BIT_5) = BIT_5, True, False))
        m_IRColourSchemeAuthorisation = CBool(IIf((dataList(6) And BIT_6) = BIT_6, True, False))
        m_IRimageScrollAuthorisation = CBool(IIf((dataList(6) And BIT_7) = BIT_7, True, False))

        ' Mirrors the element 8 packing in compile; the bit order must match it exactly.
        m_ZoomImageScrollAuthorisation = CBool(IIf((dataList(8) And BIT_0) = BIT_0, True, False))
        m_ButtonMenuAuthorisation = CBool(IIf((dataList(8) And BIT_1) = BIT_1, True, False))
        m_9HzOperationAuthorisation = CBool(IIf((dataList(8) And BIT_2) = BIT_2, True, False))
        m_DEMOMODEAuthorisation = CBool(IIf((dataList(8) And BIT_3) = BIT_3, True, False))
        m_Spare4Authorisation = CBool(IIf((dataList(8) And BIT_4) = BIT_4, True, False))
        m_Spare5Authorisation = CBool(IIf((dataList(8) And BIT_5) = BIT_5, True, False))
        m_Spare6Authorisation = CBool(IIf((dataList(8) And BIT_6) = BIT_6, True, False))
        m_Spare7Authorisation = CBool(IIf((dataList(8) And BIT_7) = BIT_7, True, False))

    End Sub


    ''' <summary>
    ''' Looks up the localised label through LocRM; for a value that is neither WHITE nor BLACK no
    ''' case matches, and the function returns Nothing.
    ''' </summary>
    Public Function getTextColourString(ByVal col As COLOUR) As String

        Select Case col
            Case COLOUR.WHITE : Return LocRM.GetString("TextColourWhite")
            Case COLOUR.BLACK : Return LocRM.GetString("TextColourBlack")
        End Select

    End Function

    ''' <summary>
    ''' Builds a new ColourPalette on each call and delegates to it with the current palette, so the
    ''' text follows whatever parse or ColourTheme last stored.
    ''' </summary>
    Public Function getColourThemeString() As String

        Dim tmpGet As New ColourPalette

        Return tmpGet.getColourThemeString(m_chosenPalette)

    End Function

    ''' <summary>
    ''' Unlike parse, the setter applies no range check, so any value stored here goes out unchanged
    ''' in element 0 of compile.
    ''' </summary>
    Public Property ColourTheme() As ColourPalette.COLOUR_THEMES
        Get

            Return m_chosenPalette

        End Get
        Set(ByVal Value As ColourPalette.COLOUR_THEMES)

            m_chosenPalette = Value

        End Set
    End Property

    ''' <summary>
    ''' Returns the substitute for one of nine listed themes, or the input unchanged for any other.
    ''' Only one Case runs, so entries do not chain: HEATMARKER_RED gives
    ''' HEATFINDER_SOFTRED_WHITEHOT, not GREENSCALE_WHITEHOT.
    ''' </summary>
    Private Function setSCremappedColourPalette(ByVal value As ColourPalette.COLOUR_THEMES) As ColourPalette.COLOUR_THEMES

        Select Case value
            Case ColourPalette.COLOUR_THEMES.HEATMARKER_RED : value = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED : value = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT : value = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT : value = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT : value = ColourPalette.COLOUR_THEMES.GREENSCALE_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT : value = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.HALFCOLOUR_WHITEHOT : value = ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT : value = ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT : value = ColourPalette.COLOUR_THEMES.FULLCOLOUR3_WHITEHOT

        End Select

        Return value

    End Function

    ''' <summary>
    ''' Reverses, in place on m_chosenPalette, each substitution setSCremappedColourPalette makes:
    ''' for each of the nine themes that function changes, applying this to its result restores the
    ''' original theme.
    ''' </summary>
    Private Sub getSCremappedColourPalette()

        Select Case (m_chosenPalette)

            Case ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.HEATMARKER_RED
            Case ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED
            Case ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT
            Case ColourPalette.COLOUR_THEMES.GREENSCALE_WHITEHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
 
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.HALFCOLOUR_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR3_WHITEHOT : m_chosenPalette = ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
        End Select

    End Sub

    ''' <summary>
    ''' No clamping; the value is sent as-is in element 2.
    ''' </summary>
    Public Property Brightness() As Integer
        Get
            Return m_brightness
        End Get
        Set(ByVal Value As Integer)
            m_brightness = Value
        End Set
    End Property

    Public Property TempUnits() As TEMP_UNITS
        Get
            Return m_tempUnits
        End Get
        Set(ByVal Value As TEMP_UNITS)
            m_tempUnits = Value
        End Set
    End Property

    ''' <summary>
    ''' Sent as the enum ordinal in element 1 and cast back by parse without validation.
    ''' </summary>
    Public Property CameraLanguage() As CAMERA_LANGUAGES
        Get
            Return m_cameraLanguage
        End Get
        Set(ByVal Value As CAMERA_LANGUAGES)
            m_cameraLanguage = Value
        End Set
    End Property


    ''' <summary>
    ''' Bit 0 of element 4; ZoomX4, SpotSensor, AmbientSensor, TempBar, DateTime and CustomSplash
    ''' take bits 1 to 6.
    ''' </summary>
    Public Property ZoomX2() As Boolean
        Get
            Return m_zoomX2
        End Get
        Set(ByVal Value As Boolean)
            m_zoomX2 = Value
        End Set
    End Property

    Public Property ZoomX4() As Boolean
        Get
            Return m_zoomX4
        End Get
        Set(ByVal Value As Boolean)
            m_zoomX4 = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the flags around it, this one is packed into element 5 at bit 2, not into element 4.
    ''' </summary>
    Public Property ButtonMenu() As Boolean
        Get
            Return m_ButtonMenu
        End Get
        Set(ByVal Value As Boolean)
            m_ButtonMenu = Value
        End Set
    End Property

    Public Property SpotSensor() As Boolean
        Get
            Return m_spotSensor
        End Get
        Set(ByVal Value As Boolean)
            m_spotSensor = Value
        End Set
    End Property

    Public Property AmbientSensor() As Boolean
        Get
            Return m_ambientSensor
        End Get
        Set(ByVal Value As Boolean)
            m_ambientSensor = Value
        End Set
    End Property

    Public Property TempBar() As Boolean
        Get
            Return m_tempBar
        End Get
        Set(ByVal Value As Boolean)
            m_tempBar = Value
        End Set
    End Property

    Public Property DateTime() As Boolean
        Get
            Return m_dateTime
        End Get
        Set(ByVal Value As Boolean)
            m_dateTime = Value
        End Set
    End Property

    Public Property CustomSplash() As Boolean
        Get
            Return m_customSplash
        End Get
        Set(ByVal Value As Boolean)
            m_customSplash = Value
        End Set
    End Property

    ''' <summary>
    ''' Bit 0 of element 5.
    ''' </summary>
    Public Property DateFormatGB() As Boolean
        Get
            Return m_dateFormatGB
        End Get
        Set(ByVal Value As Boolean)
            m_dateFormatGB = Value
        End Set
    End Property

    ''' <summary>
    ''' Shares m_dateFormatGB with DateFormatGB, so setting one always flips the other, and the two
    ''' can never both be true.
    ''' </summary>
    Public Property DateFormatUS() As Boolean
        Get
            Return Not m_dateFormatGB
        End Get
        Set(ByVal Value As Boolean)
            m_dateFormatGB = Not Value
        End Set
    End Property

    ''' <summary>
    ''' Bit 1 of element 5.
    ''' </summary>
    Public Property ModeSymbolVisible() As Boolean
        Get
            Return m_ModeSymbolVisible
        End Get
        Set(ByVal Value As Boolean)
            m_ModeSymbolVisible = Value
        End Set
    End Property

    ' ************************************************************************************************************************
    ' --------------------------------------------------------- Authorisations  ------------------------------------------------

    '------------Authorisations for user set up menu-------------
    Public Property TextColour() As COLOUR
        Get
            ' Although it sits among the authorisation properties, this value is packed into bit 7
            ' of element 4 with the display flags.
            Return m_textColour
        End Get
        Set(ByVal Value As COLOUR)
            m_textColour = Value
        End Set
    End Property

    ''' <summary>
    ''' Bit 0 of element 6; each authorisation property below reads and writes one bit of element 6
    ''' or 8 through compile and parse.
    ''' </summary>
    Public Property ZoomX2Authorisation() As Boolean
        Get
            Return m_zoomX2Authorisation
        End Get
        Set(ByVal Value As Boolean)
            m_zoomX2Authorisation = Value
        End Set
    End Property

    Public Property ModeSymbolAuthorisation() As Boolean
        Get
            ' Backed by m_modeAuthorisation, bit 5 of element 6.
            Return m_modeAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_modeAuthorisation = Value
        End Set
    End Property

    Public Property IRColourSchemeAuthorisation() As Boolean
        Get
            Return m_IRColourSchemeAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_IRColourSchemeAuthorisation = Value
        End Set
    End Property

    Public Property IRImageScrollAuthorisation() As Boolean
        Get
            ' Bit 7 of element 6, the last bit of that byte.
            Return m_IRimageScrollAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_IRimageScrollAuthorisation = Value
        End Set
    End Property
    Public Property ZoomX4Authorisation() As Boolean
        Get
            Return m_zoomX4Authorisation
        End Get
        Set(ByVal Value As Boolean)
            m_zoomX4Authorisation = Value
        End Set
    End Property

    Public Property SpotSensorAuthorisation() As Boolean
        Get
            Return m_spotSensorAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_spotSensorAuthorisation = Value
        End Set
    End Property

    Public Property AmbientSensorAuthorisation() As Boolean
        Get
            Return m_ambientSensorAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_ambientSensorAuthorisation = Value
        End Set
    End Property

    Public Property DateTimeAuthorisation() As Boolean
        Get
            Return m_dateTimeAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_dateTimeAuthorisation = Value
        End Set
    End Property

    Public Property ZoomImageScrollAuthorisation() As Boolean
        Get
            ' Bit 0 of element 8.
            Return m_ZoomImageScrollAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_ZoomImageScrollAuthorisation = Value
        End Set
    End Property

    Public Property ButtonMenuAuthorisation() As Boolean
        Get
            Return m_ButtonMenuAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_ButtonMenuAuthorisation = Value
        End Set
    End Property

    Public Property Camera9HzOperationAuthorisation() As Boolean
        Get
            ' Backed by m_9HzOperationAuthorisation, bit 2 of element 8.
            Return m_9HzOperationAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_9HzOperationAuthorisation = Value
        End Set
    End Property

    Public Property DEMOMODEAuthorisation() As Boolean
        Get
            Return m_DEMOMODEAuthorisation
        End Get
        Set(ByVal Value As Boolean)
            m_DEMOMODEAuthorisation = Value
        End Set
    End Property
    Public Property Spare4Authorisation() As Boolean
        Get
            ' Bit 4 of element 8; Spare5 to Spare7 take bits 5 to 7.
            Return m_Spare4Authorisation
        End Get
        Set(ByVal value As Boolean)
            m_Spare4Authorisation = value
        End Set
    End Property

    Public Property Spare5Authorisation() As Boolean
        Get
            Return m_Spare5Authorisation
        End Get
        Set(ByVal value As Boolean)
            m_Spare5Authorisation = value
        End Set
    End Property

    Public Property Spare6Authorisation() As Boolean
        Get
            Return m_Spare6Authorisation
        End Get
        Set(ByVal value As Boolean)
            m_Spare6Authorisation = value
        End Set
    End Property

    Public Property Spare7Authorisation() As Boolean
        Get
            Return m_Spare7Authorisation
        End Get
        Set(ByVal value As Boolean)
            m_Spare7Authorisation = value
        End Set
    End Property

    ' ************************************************************************************************************************
    ' --------------------------------------------------------- Enumerations ----------------------------------------------

    Public Enum TEMP_UNITS
        ''' <summary>
        ''' The ordinal values are what compile writes, so reordering these members changes the
        ''' meaning of a stored element 3.
        ''' </summary>
        FAHRENHEIT
        CENTIGRADE
    End Enum

    Public Enum CAMERA_LANGUAGES
        ''' <summary>
        ''' The same rule holds for element 1: the member order fixes the numbers sent.
        ''' </summary>
        ENGLISH
        FRENCH
        GERMAN
        OTHER ' Other is special case for Sweden 
    End Enum

    Public Enum COLOUR
        ''' <summary>
        ''' WHITE and BLACK are not sent by ordinal but as bit 7 of element 4, so an added member
        ''' would not survive a round trip.
        ''' </summary>
        WHITE
        BLACK
    End Enum

End Class
End Namespace
