' Holds the shared constants the application compares against and builds with: USB identifiers for
' the cameras, image and thumbnail sizes, model part numbers, file extensions and delimiters, bit
' weights, and the display names of camera settings and their groups. It also holds the serial
' handshake codes, SPI framing bytes, baud rate choices and shutter motor types. As a Module, its
' members can be used anywhere in the TIC namespace without qualification. Nothing here holds
' state, and the only type is the enum of choices offered when a DSP upgrade block fails.
Imports System.IO

Namespace TIC
Module [global]

#Region "Constants"
#Region "Camera USB Constants"

    'Camera USB Constants
    Public Const USB_DEVICE_VID As String = "0x0FD3"
    ''' <summary>
    ''' Product IDs are kept as hex-formatted strings, like the vendor ID above, so any comparison
    ''' with them is a text comparison rather than a numeric one.
    ''' </summary>
    Public Const USB_DEVICE_PID_HR320 As String = "0x0101"
    Public Const USB_DEVICE_PID_SC25 As String = "0x0103"
    Public Const USB_DEVICE_PID_SC50 As String = "0x0102"

    Private Const VID_VCOM As String = "0x10C4"
    Private Const PID_VCOM As String = "0xEA60"

#End Region
#Region "IMAGE STUFF"
    Public Const IMAGE_WIDTH As Integer = 320
    Public Const IMAGE_HEIGHT As Integer = 240
    Public Const CURRENT_IMAGE As Integer = 1
    ''' <summary>
    ''' The display size equals the source image size, 320 by 240.
    ''' </summary>
    Public Const IMAGE_DISPLAY_WIDTH As Integer = 320
    Public Const IMAGE_DISPLAY_HEIGHT As Integer = 240
    Public Const THUMB_PANE_WIDTH As Integer = 360
    Public Const THUMB_PANE_HEIGHT As Integer = 320
    ''' <summary>
    ''' The label width is exactly half the thumbnail pane width, 180 of 360.
    ''' </summary>
    Public Const THUMB_LABEL_WIDTH As Integer = 180
    Public Const THUMB_LABEL_HEIGHT As Integer = 70
#End Region
#Region "ARGUS4 Camera Constants"

    'Camera Constants
    Public Const ARGUS4_STANDARD As String = "P7130"
    ''' <summary>
    ''' Each variant is the base part number plus a suffix, so ARGUS4_STANDARD is a prefix of every
    ''' LT code and ARGUS4_LT is a prefix of the _S, _C and _SC codes. Any prefix-style match must
    ''' test the longer codes first.
    ''' </summary>
    Public Const ARGUS4_LT As String = "P7130_LT"
    Public Const ARGUS4_LT_S As String = "P7130_LT_S"
    Public Const ARGUS4_LT_C As String = "P7130_LT_C"
    Public Const ARGUS4_LT_SC As String = "P7130_LT_SC"
    Public Const ARGUS4_CUSTOM As String = "P7130CUSTOM"
    Public Const ARGUS4_9HERTZ As String = "P7109"
    Public Const ARGUS4_SC25 As String = "P7225"
    Public Const ARGUS4_SC50 As String = "P7250"

#End Region
#Region "ARGUS4 Camera Communications"

    'Communication Constants
    Public Const VELLATIX_DEFAULT_IP_ADDRESS As String = "\vellatix_Argus4_ip"

    ''' <summary>
    ''' Company ID is 0, and each model has its own product number from 4 to 7.
    ''' </summary>
    Public Const COMPANY_ID_MAC_ADDRESS As Integer = 0
    Public Const P7130_MAC_ADDRESS_PRODUCT_ID As Integer = 4
    Public Const P7109_MAC_ADDRESS_PRODUCT_ID As Integer = 5
    Public Const P7250_MAC_ADDRESS_PRODUCT_ID As Integer = 6
    Public Const P7225_MAC_ADDRESS_PRODUCT_ID As Integer = 7

#End Region
#Region "ARGUS4 Production Paths"

    'Production Path Constants
    Public Const PRODUCTION_PATH As String = "\Production\Initialisation\"

#End Region
#Region "PC - APP CONSTANTS"

    Public Const NO_PLAYER As String = "NO PLAYER"

    ''' <summary>
    ''' Extensions include the leading dot, so base name plus EXTENTION_CSV gives "name.csv" with no
    ''' separator to add.
    ''' </summary>
    Public Const EXTENTION_CSV As String = ".csv"
    Public Const EXTENTION_EXE As String = ".exe"
    Public Const EXTENTION_INI As String = ".ini"
    Public Const EXTENTION_BMP As String = ".bmp"
    Public Const EXTENTION_RAW As String = ".raw"

    Public Const DELIMINATOR_CSV As String = ","
    Public Const DELIMINATOR_DOT As String = "."
#End Region
#Region "SUMMATION BASE 2 Constants"
    ''' <summary>
    ''' These are the weights of bits 0 to 7. Summing the weights of the set bits gives a byte's
    ''' value, e.g. bits 0, 1 and 3 give 1 + 2 + 8 = 11. They are Double, so such sums are floating
    ''' point.
    ''' </summary>
    Public Const BIT_0_FACTOR As Double = 1
    Public Const BIT_1_FACTOR As Double = 2
    Public Const BIT_2_FACTOR As Double = 4
    Public Const BIT_3_FACTOR As Double = 8
    Public Const BIT_4_FACTOR As Double = 16
    Public Const BIT_5_FACTOR As Double = 32
    Public Const BIT_6_FACTOR As Double = 64
    Public Const BIT_7_FACTOR As Double = 128
#End Region
#Region "Adjust Camera Settings Constants"

    'Camera Adjust Settings Constants Display Settings
    Public Const DATE_TIME As String = "Date and Time"
    Public Const SPOT_TEMP_SENSOR As String = "Spot Temperature Sensor"
    Public Const AMBIENT_TEMP_SENSOR As String = "Ambient Temperature Sensor"
    Public Const TRAINING_BAR As String = "Training Bar"
    Public Const CUSTOM_SPLASH As String = "Custom Splash"
    Public Const US_DATE_FORMAT As String = "US Date Format"
    Public Const ZOOM_X2_DISABLE As String = "Zoom x2 Disable"
    Public Const ZOOM_X4_DISABLE As String = "Zoom x4 Disable"
    ''' <summary>
    ''' BUTTON_MENU_ENABLE and BUTTON_MENU_AUTHORISATION hold identical text, so a lookup or Select
    ''' Case on the string cannot tell the two apart.
    ''' </summary>
    Public Const BUTTON_MENU_ENABLE As String = "Button Menu"
    Public Const ZOOM_X2 As String = "Zoom x2"
    Public Const ZOOM_X4 As String = "Zoom x4"
    Public Const SPOT_FUNCTION As String = "Spot Function"
    Public Const AMBIENT_FUNCTION As String = "Ambient Function"
    Public Const MODE_SYMBOL As String = "Mode Symbol"
    Public Const IR_COLOUR_SCHEME As String = "IR Colour Scheme"
    Public Const IR_IMAGE_SCROLL As String = "IR Image Scroll"
    Public Const ZOOM_COLOUR_SCROLL_AUTHORISATION As String = "Zoom Colour Scroll"
    Public Const BUTTON_MENU_AUTHORISATION As String = "Button Menu"
    Public Const CAMERA_9HZ_OPERATION_AUTHORISATION As String = "9Hz Mode"
    Public Const DEMO_MODE_AUTHORISATION As String = "DEMO MODE"
    ''' <summary>
    ''' Together with the four named authorisations above, these make eight authorisation names.
    ''' </summary>
    Public Const UNALLOCATED4_AUTHORISATION As String = "Unallocated 4"
    Public Const UNALLOCATED5_AUTHORISATION As String = "Unallocated 5"
    Public Const UNALLOCATED6_AUTHORISATION As String = "Unallocated 6"
    Public Const UNALLOCATED7_AUTHORISATION As String = "Unallocated 7"


    Public Const COLOUR_THEME As String = "Colour Theme"
    Public Const BRIGHTNESS As String = "Brightness"
    Public Const TEXT_COLOUR As String = "Text Colour"
    
    Public Const TEMP_UNIT As String = "Temperature Units"
    Public Const CAMERA_LANGUAGE As String = "Camera Language"

    'Camera Adjust Settings Display Groups
    Public Const SHOW_ON_CAMERA_DISPLAY As String = "Group - Show on Camera Display"
    ''' <summary>
    ''' Group names carry a "Group - " prefix, so none of them equals an individual setting name.
    ''' </summary>
    Public Const SCREEN_COLOUR_SETTINGS As String = "Group - Screen Colour Settings"
    Public Const AUTHORISATION_FLAGS As String = "Group - Authorisation"
    Public Const MISC As String = "Group - Misc"

#End Region
#Region "Bootstrapper Bytes"
    ''' <summary>
    ''' These are the ASCII ACK and NAK control code values.
    ''' </summary>
    Public Const ACK_CHARACTER As Integer = 6
    Public Const NAK_CHARACTER As Integer = 21
#End Region
#Region "Broadcast Updates To Camera Display"

    ''' <summary>
    ''' Factory maps to False and customer to True, so any Boolean carrying this choice must be read
    ''' with that mapping.
    ''' </summary>
    Public Const FACTORY_DISPLAY_SETTING As Boolean = False
    Public Const CUSTOMER_DISPLAY_SETTING As Boolean = True

    Public Const CAMERA_CONNECTED As Boolean = True
    Public Const CAMERA_DISCONNECTED As Boolean = False

#End Region
#Region "Maximum Number of Images"
    Public Const MAXIMUM_IMAGES As Integer = 100
#End Region
#Region "Maximum Image Download Baudrate Setting"

    ''' <summary>
    ''' These are selection positions ordered slowest (0) to fastest (2), not rates themselves.
    ''' </summary>
    Public Const MAX_IMAGE_DOWNLOAD_BAUDRATE_625k As Integer = 2
    Public Const MAX_IMAGE_DOWNLOAD_BAUDRATE_250k As Integer = 1
    Public Const MAX_IMAGE_DOWNLOAD_BAUDRATE_115k2 As Integer = 0

#End Region
#Region "Baudrate Constants"
    Public Const BAUDRATE_625k As Integer = 300
    Public Const BAUDRATE_250k As Integer = 250000
    Public Const BAUDRATE_115k2 As Integer = 115200
#End Region
#Region "Padding Bytes"
    'SPI Communication Bytes
    Public Const SPI_HEADER_2F As Integer = &H2F
    Public Const SPI_HEADER_CC As Integer = &HCC
    Public Const SPI_HEADER_FF As Integer = &HFF
    Public Const SPI_HEADER_FE As Integer = &HFE
    ''' <summary>
    ''' Written in decimal, 58 equals &amp;H3A, which matches the name.
    ''' </summary>
    Public Const SPI_HEADER_3A As Integer = 58
    Public Const SPI_FOOTER_CC As Integer = &HCC
    Public Const SPI_FOOTER_F0 As Integer = &HF0
    Public Const BYTE_PADDING As Integer = &H0
#End Region
#Region "Shutter Motor Settings"
    ''' <summary>
    ''' Shutter motor type codes: 0 for solenoid, 1 for piezo.
    ''' </summary>
    Public Const SHUTTER_MOTOR_SOLENOID As Integer = 0
    Public Const SHUTTER_MOTOR_PIEZO As Integer = 1
#End Region


    ''' <summary>
    ''' Choices after a DSP upgrade block fails: abandon, resend the block, or start the upload
    ''' over. Explicit values 0 to 2 let them be stored or compared as integers.
    ''' </summary>
    Enum enumRetryDspUpgrade
        CANCEL_UPLOAD = 0
        RETRY_BLOCK = 1
        RESTART_UPLOAD = 2
    End Enum

#End Region


End Module
End Namespace
