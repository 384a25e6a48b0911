Imports TIC
Imports Utilities
Imports Utilities.Conversion
Imports Utilities.Conversion.DataType

Namespace TIC
''' <summary>
''' Provides Abstraction for handling <see cref="TicImage">TicImage</see> Header information
''' </summary>
''' <remarks>
'''<list type="number">
'''<listheader><description>Contents of Header:</description></listheader>
'''<item>
''' <term>Byte0: Byte Issue Number.Upper nibble(bit 7-4) Major Version, Lower nibble(bit 3-0) Minor Version</term>
'''</item>
'''<item>
''' <term>Byte1: Palette type used for data display(normally 0=Greyscale (used exclusively in this App)</term>
'''</item>
'''<item>
''' <term>Byte2-3: Reserved(Version 1.0.0), Reset Camera)</term>
'''</item>
'''<item>
'''<term>Bytes4-11: Reserved(All Versions)</term>
'''</item>
'''<item>
'''<term>Bytes12-15: High Order 32 bits(Serial Number)</term>
'''</item>
'''<item>
'''<term>Bytes16-17: Reserved(All Versions)</term>
'''</item>
'''<item>
'''<term>Byte17:YY Date</term>
'''</item>
'''<item>
'''<term>Byte18:MM Date</term>
'''</item>
'''<item>
'''<term>Byte19:DD Date</term>
'''</item>
'''<item>
'''<term>Byte20: Reserved(All Versions)</term>
'''</item>
'''<item>
'''<term>Byte21: hr - Time(24-hour)</term>
'''</item>
'''<item>
'''<term>Byte22: mn - Time(in minutes after the hour)</term>
'''</item>
'''<item>
'''<term>Byte23: sec - Time(in seconds after the minute)</term>
'''</item>
'''<item>
'''<term>Bytes24-27: Gain value</term>
'''</item>
'''<item>
'''<term>Bytes28-29: Reserved(All Versions)</term>
'''</item>
'''<item>
'''<term>Bytes30-31: Spot Temperature</term>
'''</item>
'''<item>
'''<term>Bytes32-33: Reseved(All Versions)</term>
'''</item>
'''<item>
'''<term>Bytes34-35: Ambient Temperature</term>
'''</item>
'''</list>
''' </remarks>
Public Class TicImageHeader

#Region "Class Variables"

    Private m_uniqueID As Long
    Private m_dateYears As Integer
    Private m_dateMonths As Integer
    Private m_dateDays As Integer
    Private m_timeHours As Integer
    Private m_timeMin As Integer
    Private m_timeSecs As Integer
    Private m_gain As Long
    Private m_spotTemp As Integer
    Private m_ambientTemp As Integer
    Private m_customer_ambient_present As Boolean
    Private m_factory_ambient_present As Boolean
#End Region

#Region "Constructors"

    ''' <summary>
    ''' Initialises a new instance of a <see cref="TicImageHeader">TicImageHeader</see> object using the supplied <paramref name="payload">payload</paramref>
    ''' </summary>
    ''' <param name="payload">The ArrayList containing the header data </param>
    ''' <remarks>Uses <see cref="getData">getData</see></remarks>
    Public Sub New(ByVal payload As ArrayList)
        getData(payload)
    End Sub

#End Region

#Region "Properties"
    Public ReadOnly Property customerAmbientPresent() As Boolean
        Get
            Return m_customer_ambient_present
        End Get
    End Property
    Public ReadOnly Property factoryAmbientPresent() As Boolean
        Get
            Return m_factory_ambient_present
        End Get
    End Property

    Public ReadOnly Property UniqueID() As Long
        Get
            Return m_uniqueID
        End Get
    End Property


    Public ReadOnly Property DateYears() As Integer
        Get
            Return m_dateYears
        End Get
    End Property


    Public ReadOnly Property DateMonths() As Integer
        Get
            Return m_dateMonths
        End Get
    End Property


    Public ReadOnly Property DateDays() As Integer
        Get
            Return m_dateDays
        End Get
    End Property


    Public ReadOnly Property TimeHours() As Integer
        Get
            Return m_timeHours
        End Get
    End Property


    Public ReadOnly Property TimeMin() As Integer
        Get
            Return m_timeMin
        End Get
    End Property


    Public ReadOnly Property TimeSecs() As Integer
        Get
            Return m_timeSecs
        End Get
    End Property


    Public ReadOnly Property Gain() As Long
        Get
            Return m_gain
        End Get
    End Property


    Public ReadOnly Property SpotTemp() As Integer
        Get
            Return m_spotTemp
        End Get
    End Property
    Public ReadOnly Property AmbientTemp() As Integer
        Get
            Return m_ambientTemp
        End Get
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Populates this <see cref="TicImageHeader">TicImageHeader</see>
    ''' </summary>
    ''' <param name="payload">The payload to be used to used to popluate this headder 
    ''' used to populate Header Data</param>
    Private Sub getData(ByVal payload As ArrayList)
        Dim countryDisplay As String
        Dim northAmerica As Boolean
        Dim displaySettings As New DisplaySettings
        Dim displaySettingsfact As New DisplaySettings
        If (ConnectionState.CurrentState = ConnectionState.State.disconnected) Then
            countryDisplay = Convert.ToString(System.Globalization.CultureInfo.CurrentCulture)

            If (countryDisplay = "en-US") Or (countryDisplay = "en-CA") Then
                northAmerica = True
            Else
                northAmerica = False
            End If
        Else
            countryDisplay = Convert.ToString(System.Globalization.CultureInfo.CurrentCulture)
            northAmerica = (countryDisplay = "en-US") Or (countryDisplay = "en-CA")
            Try
                Cursor.Current = Cursors.WaitCursor
                displaySettings = Notify.TicCmdObj.getDisplaySettings(True)
                'Check if the date field are in US format
                If (displaySettings.DateFormatUS = True) Then
                    northAmerica = True
                Else
                    northAmerica = False
                End If
                ' does the customer have ambient sensor on ( temp processing reqmt)
                m_customer_ambient_present = displaySettings.AmbientSensor

                displaySettingsfact = Notify.TicCmdObj.getDisplaySettings(False)
                ' including factory sensor as this is the active one for TicProcessTempData[] computations.
                m_factory_ambient_present = displaySettingsfact.AmbientSensor
                Cursor.Current = Cursors.Default
            Catch ex As ValmeRixException
                Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error")
            End Try
        End If

        m_dateYears = BytetoBCD(payload.Item(17)) + 2000
        m_dateMonths = BytetoBCD(payload.Item(18))
        m_dateDays = BytetoBCD(payload.Item(19))

        m_timeHours = BytetoBCD(payload.Item(21))
        m_timeMin = BytetoBCD(payload.Item(22))
        m_timeSecs = BytetoBCD(payload.Item(23))

        ' v2.0.2
        m_uniqueID = BigEndianWordtoLong(getSubRange(payload, 12, 4))

        m_gain = BigEndianWordtoLong(getSubRange(payload, 24, 4))
        m_spotTemp = signedWordToInt((payload.Item(30)), (payload.Item(31)))
        m_ambientTemp = signedWordToInt((payload.Item(34)), (payload.Item(35)))

        If northAmerica Then
            Dim tmpInt As Integer

            tmpInt = m_dateDays
            m_dateDays = m_dateMonths
            m_dateMonths = tmpInt

        End If

    End Sub

    Private Function getSubRange(ByVal dataList As ArrayList, ByVal startIndex As Integer, ByVal length As Integer) As ArrayList
        Dim subList As New ArrayList

        For ii As Integer = startIndex To startIndex + length - 1
            subList.Add(dataList(ii))
        Next
        Return subList
    End Function
#End Region

End Class
End Namespace
