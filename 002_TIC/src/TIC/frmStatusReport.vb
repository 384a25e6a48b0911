' Builds a five-tab status report for the connected camera and lets the user refresh, save, print
' or preview it. createReport drives the flow: it fetches customer and factory display settings,
' status readings and build information over the comms channel, and caches the readings in form
' fields. It then rebuilds each grid from two parallel lists, a localised name list and a value
' list, that are paired by index. The save and print handlers read back what the grids show, and
' both reuse the time stamp that createReport leaves in the status bar.
Option Explicit On 

Imports System.IO
Imports System.Drawing.Printing
Imports System.Text
Imports System.ComponentModel
Imports TicThreading


Imports ValmeRix.TicComms
Imports ValmeRix.ArgusLibrary
Imports Utilities.Conversion
Imports ConnectionState = ValmeRix.TicComms.Connection.State
Imports ValmeRix.ArgusLibrary.ExceptionHandling


Namespace TIC
Public Class frmStatusReport
    Inherits System.Windows.Forms.Form

#Region "Report Definition Constants"

    ''' <summary>
    ''' Each table name has three uses: it names the DataTable, it is the member passed to
    ''' SetDataBinding, and it is the MappingName of the grid's table style. All three must stay
    ''' equal for a grid to pick up its style.
    ''' </summary>
    Const REPORT_STATUS_INFO_TABLE As String = "Report Status Info"
    Const REPORT_SENSOR_BIASES_TABLE As String = "Report Sensor Biases"
    Const REPORT_DISPLAY_SETTINGS_TABLE As String = "Report Display Settings"
    Const REPORT_GUI_TABLE As String = "Report GUI"

    ''' <summary>
    ''' Tab identifiers 0 to 4 are compared with TabPage.TabIndex when printing and are used as the
    ''' index in cycleTabs. This only works because the Load handler gives the tabs these same
    ''' TabIndex values. A new tab needs a value here, in Load, in cycleTabs and in both print
    ''' Select Case blocks.
    ''' </summary>
    Const STATUS_INFO As Integer = 0
    Const CUSTOMER_SETTINGS As Integer = 1
    Const SENSOR_BIASES As Integer = 2
    Const GUI_SETTINGS As Integer = 3
    Const FACTORY_SETTINGS As Integer = 4

    ''' <summary>
    ''' The column headers come from the resource file at load time, which is why they are variables
    ''' rather than constants. Every table builder names its columns and rows with them, so they
    ''' must be set before createReport runs.
    ''' </summary>
    Dim COLUMN_NAME As String
    Dim COLUMN_VALUE As String

    ''' <summary>
    ''' These counts drive the For loops in the table builders. Each must equal the length of both
    ''' its name list and its value list: 23 status names and values, 10 bias rows, 15 customer rows
    ''' and 6 GUI rows. A shorter list makes ArrayList.Item throw ArgumentOutOfRangeException, and
    ''' items past the count are never shown.
    ''' </summary>
    Const STATUS_INFO_TABLE_ENTRIES As Integer = 23
    Const SENSOR_BIASES_TABLE_ENTRIES As Integer = 10
    Const CUSTOMER_DISPLAY_SETTINGS_TABLE_ENTRIES As Integer = 15
    ''' <summary>
    ''' The factory table has the 15 customer rows followed by 9 authorisation rows, giving 24.
    ''' </summary>
    Const FACTORY_DISPLAY_SETTINGS_TABLE_ENTRIES As Integer = 24
    Const GUI_TABLE_ENTRIES As Integer = 6

#End Region

    ''' <summary>
    ''' Supplies every visible string on the form. The resource set is looked up in the assembly
    ''' that contains the gui type.
    ''' </summary>
    Private LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Replaced by readBuild on each report build; it supplies the version and checksum rows of the
    ''' status table.
    ''' </summary>
    Private buildStatus As New TicBuildStatus
    ''' <summary>
    ''' Readings cached by readStatus and formatted later by the value builders. They live for the
    ''' life of the form, and each createReport overwrites them before the tables are rebuilt.
    ''' </summary>
    Dim serialNum As Integer
    Dim numColdStarts As Integer
    Dim camRunTimeHrs As Integer
    Dim camRunTimeMin As Integer
    Dim maxHumidityEver As Integer
    Dim humidityNow As Integer
    Dim maxHeatsinkTempEver As Integer
    Dim heatsinkTempNow As Integer
    Dim maxAmbientTempEver As Integer
    Dim ambientTempNow As Integer
    Dim maxInternalTempEver As Integer
    Dim internalTempNow As Integer
    Dim maxLensTempEver As Integer
    Dim lensTempNow As Integer
    Dim numPicsStored As Integer
    Dim maxSensorTempEver As Integer
    Dim sensorTempNow As Integer
    Dim peltierSetPoint As Integer

    ''' <summary>
    ''' Copied from the customer display settings in createReport. It decides whether temperature
    ''' rows in the status and bias tables show °C or °F.
    ''' </summary>
    Dim currentTempUnits As New DisplaySettings.TEMP_UNITS
    Dim currentLanguage As New DisplaySettings.CAMERA_LANGUAGES

    ''' <summary>
    ''' Set by printTab to wrap the grid being printed. The PrintPage handler uses it, so it has to
    ''' be assigned before the document's Print or the preview raises PrintPage.
    ''' </summary>
    Dim PrintC As PrinterClass

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    ''' <summary>
    ''' Localises the menus, tab captions and grid captions, then builds the report once. The
    ''' strings are loaded first because the tables take their column names from COLUMN_NAME and
    ''' COLUMN_VALUE, and the save and print output take their headings from these captions.
    ''' </summary>
    Private Sub frmStatusReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Dynamically load tab names from the language file
        mnuFile.Text = LocRM.GetString("mnuFile")
        mnuFileSaveAs.Text = LocRM.GetString("mnuFileSaveAs")
        mnuFilePrint.Text = LocRM.GetString("mnuFilePrint")
        mnuFilePrintAll.Text = LocRM.GetString("mnuFilePrintAll")
        mnuFilePrintPreview.Text = LocRM.GetString("mnuFilePrintPreview")
        mnuRefreshStatusReport.Text = LocRM.GetString("mnuRefreshStatusReport")

        tabStatusInfo.Text = LocRM.GetString("tabStatusInfo")
        tabCustomerDisplaySettings.Text = LocRM.GetString("tabCustomerDisplaySettings")
        tabSensorBiases.Text = LocRM.GetString("StatusReportBiases")
        tabGUISettings.Text = LocRM.GetString("tabGUISettings")
        tabFactoryDisplaySettings.Text = LocRM.GetString("tabFactoryDisplaySettings")

        'Dynamically load data grid titles from the language file
        grdStatusInfo.CaptionText = LocRM.GetString("grdStatusInfo")
        grdCustomerDisplaySettings.CaptionText = LocRM.GetString("grdCustomerDisplaySettings")
        grdSensorBiases.CaptionText = LocRM.GetString("grdSensorBiases")
        grdGUISettings.CaptionText = LocRM.GetString("grdGUISettings")
        grdFactoryDisplaySettings.CaptionText = LocRM.GetString("grdFactoryDisplaySettings")

        'tabOrder should match DataGridStr.lng
        tabStatusInfo.TabIndex = 0
        tabCustomerDisplaySettings.TabIndex = 1
        tabSensorBiases.TabIndex = 2
        tabGUISettings.TabIndex = 3
        tabFactoryDisplaySettings.TabIndex = 4

        'Language-dependent constants
        COLUMN_NAME = LocRM.GetString("Name")
        COLUMN_VALUE = LocRM.GetString("Value")

        'Now create the report
        createReport()

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the whole report. It first fetches the settings, status and build data, then fills
    ''' all five grids and the time stamp. The order matters: currentTempUnits and the cached
    ''' readings must be set before the value builders read them. Only the exception type named in
    ''' the Catch is shown in a message box; any other exception, including one from a table builder
    ''' raised outside that builder's own Try block, goes on to the caller, which is either the Load
    ''' handler or the refresh menu.
    ''' </summary>
    Public Sub createReport()

        Dim settings As DisplaySettings
        Dim factorySettings As DisplaySettings
        Dim thisTime As DateTime = DateTime.Now
        Dim startTicks As Long = thisTime.Ticks
        Dim totaltime As Integer

        Try

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' True returns the customer settings and False the factory settings, matching the
            ' customer flag passed to setReportDisplaySettings below.
            settings = Notify.TicCmdObj.getDisplaySettings(True)
            factorySettings = Notify.TicCmdObj.getDisplaySettings(False)
            currentTempUnits = settings.TempUnits
            currentLanguage = settings.CameraLanguage

            'Retrieve the parameters from the TIC via the comms channel
            readStatus()
            ' Build information is read here and only used later for the version and checksum rows
            ' of the status table.
            readBuild()

            'Insert the settings into the table (using the passed variables)
            setReportStatusInfo()
            setReportSensorBiases()
            setReportDisplaySettings(settings, True)
            setReportDisplaySettings(factorySettings, False)
            ' The GUI table reads nothing from the camera; it is rebuilt here with the others so a
            ' refresh updates every tab.
            setGUI()

            'Get time stamp
            getTimeStamp()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch ex As ValmeRixException

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' ex.ToString puts the exception type, message and stack trace into the box.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try

    End Sub

#Region "Read data from the TIC"

    ''' <summary>
    ''' Unpacks the status report list by fixed position. Humidity and run-time minutes are single
    ''' items taken as they are. Ambient temperatures, serial number, cold starts and run-time hours
    ''' each combine an item pair through the word converters. The other temperatures are single
    ''' items passed through tempOffsetToInt. A change in the list layout would mislabel rows
    ''' without raising any error.
    ''' </summary>
    Private Sub readStatus()
        Dim statusReportData As New ArrayList

        statusReportData = Notify.TicCmdObj.getStatusReport

        maxHumidityEver = statusReportData.Item(0)
        humidityNow = statusReportData.Item(1)
        maxHeatsinkTempEver = Temperature.tempOffsetToInt(statusReportData.Item(2))
        heatsinkTempNow = Temperature.tempOffsetToInt(statusReportData.Item(3))
        ' The ambient readings are the only temperatures decoded as a signed two-item word; the
        ' others go through tempOffsetToInt.
        maxAmbientTempEver = DataType.signedWordToInt(statusReportData.Item(4), statusReportData.Item(5))
        ambientTempNow = DataType.signedWordToInt(statusReportData.Item(6), statusReportData.Item(7))
        maxInternalTempEver = Temperature.tempOffsetToInt(statusReportData.Item(8))
        internalTempNow = Temperature.tempOffsetToInt(statusReportData.Item(9))

        camRunTimeMin = statusReportData.Item(11)
        ' Serial number, cold starts and run hours are unsigned words taken from items 12-13,
        ' 14-15 and 16-17, each pair passed in that order.
        serialNum = DataType.unsignedWordToInt(statusReportData.Item(12), statusReportData.Item(13))
        numColdStarts = DataType.unsignedWordToInt(statusReportData.Item(14), statusReportData.Item(15))
        camRunTimeHrs = DataType.unsignedWordToInt(statusReportData.Item(16), statusReportData.Item(17))
        maxSensorTempEver = Temperature.tempOffsetToInt(statusReportData.Item(18))
        sensorTempNow = Temperature.tempOffsetToInt(statusReportData.Item(19))
        maxLensTempEver = Temperature.tempOffsetToInt(statusReportData.Item(20))
        lensTempNow = Temperature.tempOffsetToInt(statusReportData.Item(21))
        ' The picture count comes from its own command rather than from the status list.
        numPicsStored = Notify.TicCmdObj.getnumPics

    End Sub

    Private Sub readBuild()

        ' Replaces the whole buildStatus object, so no value from the previous build survives a
        ' refresh.
        buildStatus = Notify.TicCmdObj.getBuildStatus

    End Sub

#End Region

#Region "Report Support functions"

    ''' <summary>
    ''' Defers the colour scheme text entirely to DisplaySettings, so the text there appears
    ''' unchanged in the table.
    ''' </summary>
    Private Function colThemeToString(ByVal settings As DisplaySettings) As String

        colThemeToString = settings.getColourThemeString

    End Function

    ''' <summary>
    ''' Maps True to the localised "on" string and False to "off". Every on/off row in the display
    ''' settings tables goes through here.
    ''' </summary>
    Private Function boolToString(ByVal state As Boolean) As String

        If state = True Then
            boolToString = LocRM.GetString("StatusReportOn")

        Else
            boolToString = LocRM.GetString("StatusReportOff")

        End If

    End Function

#End Region

#Region "Status Info"

    ''' <summary>
    ''' Fills the status grid. The table is built before the Try block, so a failure while building
    ''' it goes to createReport instead of the message box below. The grid is bound twice: by
    ''' SetDataBinding with the table name, and then by DataSource set to the table's default view.
    ''' The bias, display-settings and GUI routines follow the same pattern.
    ''' </summary>
    Private Sub setReportStatusInfo()

        Dim displaySet As New DataSet

        'create a new dataset
        displaySet = New DataSet
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'add statusInfo data to the DataSet
        displaySet.Tables.Add(statusInfoDataSet())

        'bind the DataSet to the Status Info grid
        grdStatusInfo.SetDataBinding(displaySet, REPORT_STATUS_INFO_TABLE)

        Try

            'bind each grid to its data source
            grdStatusInfo.DataSource = displaySet.Tables(0).DefaultView

            Dim statusInfoTable As DataTable
            Dim displayStyle As DataGridTableStyle
            For Each statusInfoTable In displaySet.Tables
                displayStyle = New DataGridTableStyle
                displayStyle.MappingName = statusInfoTable.TableName
                ' The single preferred width of 190 applies to both the name and value columns.
                displayStyle.PreferredColumnWidth = 190
                displayStyle.RowHeadersVisible = False
                ' Clearing first keeps exactly one style per mapping name. DataGrid's table-style
                ' collection rejects a second style with the same MappingName, and a refresh would
                ' otherwise try to add one.
                grdStatusInfo.TableStyles.Clear()
                grdStatusInfo.TableStyles.Add(displayStyle)
            Next

            'update the screen
            Me.Refresh()
            Cursor.Current = Cursors.Default

        Catch ex As Exception

            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Creates two read-only string columns, then adds rows so that row n pairs the n-th name with
    ''' the n-th value. Index i runs 0 to 22 while entry runs 1 to STATUS_INFO_TABLE_ENTRIES.
    ''' </summary>
    Private Function statusInfoDataSet() As DataTable
        Dim displaySettingsTable As New DataTable(REPORT_STATUS_INFO_TABLE)
        Dim settingCol As DataColumn
        Dim settingRow As DataRow
        Dim i As Integer = 0
        Dim entry As Integer
        Dim statusNames As ArrayList
        Dim statusValues As ArrayList

        ' Create the 2 columns for the display table.
        settingCol = New DataColumn(COLUMN_NAME)
        settingCol.ReadOnly = True
        settingCol.DataType = System.Type.GetType("System.String")
        displaySettingsTable.Columns.Add(settingCol)

        settingCol = New DataColumn(COLUMN_VALUE)
        settingCol.ReadOnly = True
        settingCol.DataType = System.Type.GetType("System.String")
        displaySettingsTable.Columns.Add(settingCol)

        statusNames = New ArrayList
        statusValues = New ArrayList

        ' The two lists are built independently, so their item order must stay in step.
        statusNames = getStatusInfoName()
        statusValues = getStatusInfoValue()

        For entry = 1 To STATUS_INFO_TABLE_ENTRIES

            settingRow = displaySettingsTable.NewRow()

            settingRow.Item(COLUMN_NAME) = statusNames.Item(i)
            settingRow.Item(COLUMN_VALUE) = statusValues.Item(i)
            displaySettingsTable.Rows.Add(settingRow)
            i = i + 1

        Next

        statusInfoDataSet = displaySettingsTable

    End Function

    ''' <summary>
    ''' The 23 names, in exactly the order getStatusInfoValue adds its values. Inserting a row means
    ''' adding it at the same position in both lists and raising STATUS_INFO_TABLE_ENTRIES.
    ''' </summary>
    Private Function getStatusInfoName() As ArrayList
        Dim statusNames As New ArrayList

        statusNames.Add(LocRM.GetString("StatusReportserialNum"))
        statusNames.Add(LocRM.GetString("StatusReportmicroCodeVersion"))
        statusNames.Add(LocRM.GetString("StatusReportmicroChecksum"))
        statusNames.Add(LocRM.GetString("StatusReportDSPCodeVersion"))
        statusNames.Add(LocRM.GetString("StatusReportDSPChecksum"))
        statusNames.Add(LocRM.GetString("StatusReportFPGACodeVersion"))
        statusNames.Add(LocRM.GetString("StatusMACaddress"))
        statusNames.Add(LocRM.GetString("StatusIPaddress"))
        statusNames.Add(LocRM.GetString("StatusReportColdStarts"))
        statusNames.Add(LocRM.GetString("StatusReportRunTimeHrs"))
        statusNames.Add(LocRM.GetString("StatusReportRunTimeMin"))
        statusNames.Add(LocRM.GetString("StatusReportHumidityEver"))
        statusNames.Add(LocRM.GetString("StatusReporthumidityNow"))
        statusNames.Add(LocRM.GetString("StatusReportmaxHeatsinkTempEver"))
        statusNames.Add(LocRM.GetString("StatusReportheatsinkTempNow"))
        statusNames.Add(LocRM.GetString("StatusReportmaxAmbientTempEver"))
        statusNames.Add(LocRM.GetString("StatusReportambientTempNow"))
        statusNames.Add(LocRM.GetString("StatusReportmaxInternalTempEver"))
        statusNames.Add(LocRM.GetString("StatusReportinternalTempNow"))
        statusNames.Add(LocRM.GetString("StatusReportmaxLensTempEver"))
        statusNames.Add(LocRM.GetString("StatusReportLensTempNow"))
        statusNames.Add(LocRM.GetString("StatusReportnumPicsStored"))
        statusNames.Add(LocRM.GetString("StatusUlis30DegRef"))


        getStatusInfoName = statusNames

    End Function

    ''' <summary>
    ''' The value order must mirror getStatusInfoName exactly, because the rows are paired by index.
    ''' Fresh temperature and DSP parameter objects are refreshed on each call, so the MAC address,
    ''' IP address and reference value are read at build time and do not come from the readStatus
    ''' cache.
    ''' </summary>
    Private Function getStatusInfoValue() As ArrayList
        Dim statusValues As New ArrayList
        Dim _Dsp_parameters As DSPParameters
        Dim temperature_parameters As TemperatureParameters
        Dim UlisReferenceConversion As New UlisRefPoint

        temperature_parameters = New TemperatureParameters
        temperature_parameters.refresh()

        _Dsp_parameters = New DSPParameters
        _Dsp_parameters.refresh()

        statusValues.Add(serialNum.ToString)
        ' Major and minor versions are joined with a dot, so major 2 and minor 5 give "2.5".
        statusValues.Add(buildStatus.microCodeMajorVersion.ToString & "." & buildStatus.microCodeMinorVersion.ToString)
        ' Checksums print as unpadded upper-case hexadecimal, for example 48879 gives "BEEF" and
        ' 10 gives "A".
        statusValues.Add(buildStatus.microChecksum.ToString("x").ToUpper)
        statusValues.Add(buildStatus.DSPCodeMajorVersion.ToString & "." & buildStatus.DSPCodeMinorVersion.ToString)
        statusValues.Add(buildStatus.DSPChecksum.ToString("x").ToUpper)
        statusValues.Add(buildStatus.FPGACodeVersion.ToString)

        ' Each MAC byte is written as two upper-case hex digits, with a "0" put in front when the
        ' byte is below 16. For example, bytes 0, 26, 171, 5, 16 and 255 give "00:1A:AB:05:10:FF",
        ' most significant byte first.
        statusValues.Add(IIf(_Dsp_parameters.Mac_address_byte0_MSB < 16, "0", "") + _
            _Dsp_parameters.Mac_address_byte0_MSB.ToString("x").ToUpper & ":" & _
            IIf(_Dsp_parameters.Mac_address_byte1 < 16, "0", "") + _
            _Dsp_parameters.Mac_address_byte1.ToString("x").ToUpper & ":" & _
            IIf(_Dsp_parameters.Mac_address_byte2 < 16, "0", "") + _
            _Dsp_parameters.Mac_address_byte2.ToString("x").ToUpper & ":" & _
            IIf(_Dsp_parameters.Mac_address_byte3 < 16, "0", "") + _
            _Dsp_parameters.Mac_address_byte3.ToString("x").ToUpper & ":" & _
            IIf(_Dsp_parameters.Mac_address_byte4 < 16, "0", "") + _
            _Dsp_parameters.Mac_address_byte4.ToString("x").ToUpper & ":" & _
            IIf(_Dsp_parameters.Mac_address_byte5_LSB < 16, "0", "") + _
            _Dsp_parameters.Mac_address_byte5_LSB.ToString("x").ToUpper)

        statusValues.Add(_Dsp_parameters.IP_address_byte0_MSB.ToString & "." & _
            _Dsp_parameters.IP_address_byte1.ToString & "." & _
            _Dsp_parameters.IP_address_byte2.ToString & "." & _
            _Dsp_parameters.IP_address_byte3_LSB.ToString)


        statusValues.Add(numColdStarts.ToString)
        statusValues.Add(camRunTimeHrs.ToString)
        statusValues.Add(camRunTimeMin.ToString)

        'PROD-1665:+; 2008.03.18
        'PROD-1668:+; 2008.03.18
        statusValues.Add(maxHumidityEver.ToString & "%")
        statusValues.Add(humidityNow.ToString & "%")

        ' The cached temperatures are Celsius integers. Any unit setting other than CENTIGRADE
        ' takes the Else branch, where each value goes through celsiusToFahrenheit and gets a °F
        ' suffix.
        If currentTempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE Then

            statusValues.Add(maxHeatsinkTempEver.ToString & "°C")
            statusValues.Add(heatsinkTempNow.ToString & "°C")
            statusValues.Add(maxAmbientTempEver.ToString & "°C")
            statusValues.Add(ambientTempNow.ToString & "°C")
            statusValues.Add(maxInternalTempEver.ToString & "°C")
            statusValues.Add(internalTempNow.ToString & "°C")
            statusValues.Add(maxLensTempEver.ToString & "°C")
            statusValues.Add(lensTempNow.ToString & "°C")

        Else

            statusValues.Add(Temperature.celsiusToFahrenheit(maxHeatsinkTempEver).ToString & "°F")
            statusValues.Add(Temperature.celsiusToFahrenheit(heatsinkTempNow).ToString & "°F")
            statusValues.Add(Temperature.celsiusToFahrenheit(maxAmbientTempEver).ToString & "°F")
            statusValues.Add(Temperature.celsiusToFahrenheit(ambientTempNow).ToString & "°F")
            statusValues.Add(Temperature.celsiusToFahrenheit(maxInternalTempEver).ToString & "°F")
            statusValues.Add(Temperature.celsiusToFahrenheit(internalTempNow).ToString & "°F")
            statusValues.Add(Temperature.celsiusToFahrenheit(maxLensTempEver).ToString & "°F")
            statusValues.Add(Temperature.celsiusToFahrenheit(lensTempNow).ToString & "°F")

        End If

        ' The picture count comes from the separate getnumPics call made in readStatus.
        statusValues.Add(numPicsStored.ToString)
        ' The last row converts the reference value from the freshly refreshed temperature
        ' parameters to millivolts with UlisRefPoint.
        statusValues.Add(UlisReferenceConversion.calcMilliVolts(temperature_parameters.Ulis_30deg_ref_val).ToString)

        getStatusInfoValue = statusValues

    End Function

#End Region

#Region "Display Sensor Baises Info"

    ''' <summary>
    ''' Fills the sensor bias grid in the same way as setReportStatusInfo. Only the table builder
    ''' and the target grid differ.
    ''' </summary>
    Private Sub setReportSensorBiases()
        Dim displaySet As New DataSet

        'create a new dataset
        displaySet = New DataSet
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'add statusInfo data to the DataSet
        displaySet.Tables.Add(sensorBiasesDataSet())

        'bind the DataSet to the Status Info grid
        grdSensorBiases.SetDataBinding(displaySet, REPORT_SENSOR_BIASES_TABLE)

        Try

            'bind each grid to its data source
            grdSensorBiases.DataSource = displaySet.Tables(0).DefaultView

            Dim displaySensorBiasesTable As DataTable
            Dim displayStyle As DataGridTableStyle
            For Each displaySensorBiasesTable In displaySet.Tables
                displayStyle = New DataGridTableStyle
                displayStyle.MappingName = displaySensorBiasesTable.TableName
                displayStyle.PreferredColumnWidth = 190
                displayStyle.RowHeadersVisible = False
                grdSensorBiases.TableStyles.Clear()
                grdSensorBiases.TableStyles.Add(displayStyle)
            Next

            'update the screen
            Me.Refresh()
            Cursor.Current = Cursors.Default

        Catch ex As Exception

            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Passes a new ModeParameters, which getSensorBiasesValue refreshes, so the bias voltages are
    ''' read at each build rather than cached.
    ''' </summary>
    Private Function sensorBiasesDataSet() As DataTable
        Dim displayStatusTable As New DataTable(REPORT_SENSOR_BIASES_TABLE)
        Dim statusCol As DataColumn
        Dim statusRow As DataRow
        Dim i As Integer = 0
        Dim entry As Integer
        Dim statusNames As ArrayList
        Dim statusValues As ArrayList

        ' Create the 2 columns for the display table.
        statusCol = New DataColumn(COLUMN_NAME)
        statusCol.ReadOnly = True
        statusCol.DataType = System.Type.GetType("System.String")
        displayStatusTable.Columns.Add(statusCol)

        statusCol = New DataColumn(COLUMN_VALUE)
        statusCol.ReadOnly = True
        statusCol.DataType = System.Type.GetType("System.String")
        displayStatusTable.Columns.Add(statusCol)

        statusNames = New ArrayList
        statusValues = New ArrayList

        statusNames = getSensorBiasesName()
        statusValues = getSensorBiasesValue(New ModeParameters)

        For entry = 1 To SENSOR_BIASES_TABLE_ENTRIES

            statusRow = displayStatusTable.NewRow()

            statusRow.Item(COLUMN_NAME) = statusNames.Item(i)
            statusRow.Item(COLUMN_VALUE) = statusValues.Item(i)
            displayStatusTable.Rows.Add(statusRow)
            i = i + 1

        Next

        sensorBiasesDataSet = displayStatusTable

    End Function

    ''' <summary>
    ''' Names alternate F and S rows for modes 0 to 3, matching the Fid and Skimming values in
    ''' getSensorBiasesValue, followed by the two sensor temperature rows. Only the word "mode" is
    ''' localised; the letters, mode numbers and "(mV)" are fixed text.
    ''' </summary>
    Private Function getSensorBiasesName() As ArrayList
        Dim SensorBiasesInfoNames As New ArrayList

        SensorBiasesInfoNames.Add("F " & LocRM.GetString("StatusReportMode") & " 0 (mV)")
        SensorBiasesInfoNames.Add("S " & LocRM.GetString("StatusReportMode") & " 0 (mV)")
        SensorBiasesInfoNames.Add("F " & LocRM.GetString("StatusReportMode") & " 1 (mV)")
        SensorBiasesInfoNames.Add("S " & LocRM.GetString("StatusReportMode") & " 1 (mV)")
        SensorBiasesInfoNames.Add("F " & LocRM.GetString("StatusReportMode") & " 2 (mV)")
        SensorBiasesInfoNames.Add("S " & LocRM.GetString("StatusReportMode") & " 2 (mV)")
        SensorBiasesInfoNames.Add("F " & LocRM.GetString("StatusReportMode") & " 3 (mV)")
        SensorBiasesInfoNames.Add("S " & LocRM.GetString("StatusReportMode") & " 3 (mV)")

        SensorBiasesInfoNames.Add(LocRM.GetString("StatusReportmaxSensorTempEver"))
        SensorBiasesInfoNames.Add(LocRM.GetString("StatusReportsensorTempNow"))

        getSensorBiasesName = SensorBiasesInfoNames

    End Function

    ''' <summary>
    ''' Refreshes the mode parameters, then turns each mode's fid and skimming values into
    ''' millivolts through one CountsToVolts variable. The variable is switched between the Fid and
    ''' Skimming converters, so F rows use the Fid conversion and S rows the Skimming one. The
    ''' sensor temperatures come from readStatus and follow the same unit rule as the status table.
    ''' </summary>
    Private Function getSensorBiasesValue(ByVal mode As ModeParameters) As ArrayList
        Dim SensorBiasesInfoValues As New ArrayList
        Dim fidConversion As New Fid
        Dim skimmingConversion As New Skimming
        Dim conversion As CountsToVolts

        mode.refresh()

        'Get Sensor Biases Info
        conversion = fidConversion
        SensorBiasesInfoValues.Add(conversion.calcMilliVolts(mode.Vfid_mode0).ToString)

        conversion = skimmingConversion
        SensorBiasesInfoValues.Add(conversion.calcMilliVolts(mode.Vskimming_mode0).ToString)

        conversion = fidConversion
        SensorBiasesInfoValues.Add(conversion.calcMilliVolts(mode.Vfid_mode1).ToString)

        conversion = skimmingConversion
        SensorBiasesInfoValues.Add(conversion.calcMilliVolts(mode.Vskimming_mode1).ToString)

        conversion = fidConversion
        SensorBiasesInfoValues.Add(conversion.calcMilliVolts(mode.Vfid_mode2).ToString)

        conversion = skimmingConversion
        SensorBiasesInfoValues.Add(conversion.calcMilliVolts(mode.Vskimming_mode2).ToString)

        conversion = fidConversion
        SensorBiasesInfoValues.Add(conversion.calcMilliVolts(mode.Vfid_mode3).ToString)

        conversion = skimmingConversion
        SensorBiasesInfoValues.Add(conversion.calcMilliVolts(mode.Vskimming_mode3).ToString)


        ' currentTempUnits was copied from the customer settings in createReport, so this table
        ' always shows the same unit as the status table.
        If currentTempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE Then

            SensorBiasesInfoValues.Add(maxSensorTempEver.ToString & "°C")
            SensorBiasesInfoValues.Add(sensorTempNow.ToString & "°C")

        Else

            SensorBiasesInfoValues.Add(Temperature.celsiusToFahrenheit(maxSensorTempEver).ToString & "°F")
            SensorBiasesInfoValues.Add(Temperature.celsiusToFahrenheit(sensorTempNow).ToString & "°F")

        End If

        getSensorBiasesValue = SensorBiasesInfoValues

    End Function

#End Region

#Region "Display Settings"

    ''' <summary>
    ''' The customer flag picks both the target grid and, through displaySettingsDataSet, the row
    ''' count. Both grids use the same table name, which works because each call builds its own
    ''' DataSet.
    ''' </summary>
    Private Sub setReportDisplaySettings(ByVal settings As DisplaySettings, ByVal customer As Boolean)
        Dim displaySet As New DataSet

        'create a new dataset
        displaySet = New DataSet
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'add displaySettings data to the DataSet
        displaySet.Tables.Add(displaySettingsDataSet(settings, customer))

        'bind the DataSet to the Customer Settings grid
        If customer Then
            grdCustomerDisplaySettings.SetDataBinding(displaySet, REPORT_DISPLAY_SETTINGS_TABLE)

        Else
            grdFactoryDisplaySettings.SetDataBinding(displaySet, REPORT_DISPLAY_SETTINGS_TABLE)

        End If

        Try

            'bind each grid to its data source
            If customer Then
                grdCustomerDisplaySettings.DataSource = displaySet.Tables(0).DefaultView

            Else
                grdFactoryDisplaySettings.DataSource = displaySet.Tables(0).DefaultView

            End If

            Dim displaySettingsTable As DataTable
            Dim displayStyle As DataGridTableStyle

            For Each displaySettingsTable In displaySet.Tables
                displayStyle = New DataGridTableStyle
                displayStyle.MappingName = displaySettingsTable.TableName
                displayStyle.PreferredColumnWidth = 190
                displayStyle.RowHeadersVisible = False

                If customer Then
                    grdCustomerDisplaySettings.TableStyles.Clear()
                    grdCustomerDisplaySettings.TableStyles.Add(displayStyle)

                Else
                    grdFactoryDisplaySettings.TableStyles.Clear()
                    grdFactoryDisplaySettings.TableStyles.Add(displayStyle)

                End If

            Next

            'update the screen
            Me.Refresh()
            Cursor.Current = Cursors.Default

        Catch ex As Exception

            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' A customer value of True gives 15 rows and False gives 24. The name and value lists are
    ''' built with the same flag, so their lengths match the chosen count.
    ''' </summary>
    Private Function displaySettingsDataSet(ByVal settings As DisplaySettings, ByVal customer As Boolean) As DataTable
        Dim displaySettingsTable As New DataTable(REPORT_DISPLAY_SETTINGS_TABLE)
        Dim settingCol As DataColumn
        Dim settingRow As DataRow
        Dim i As Integer = 0
        Dim entry As Integer
        Dim settingNames As ArrayList
        Dim settingValues As ArrayList
        Dim entries As Integer

        ' Create the 2 columns for the display table.
        settingCol = New DataColumn(COLUMN_NAME)
        settingCol.ReadOnly = True
        settingCol.DataType = System.Type.GetType("System.String")
        displaySettingsTable.Columns.Add(settingCol)

        settingCol = New DataColumn(COLUMN_VALUE)
        settingCol.ReadOnly = True
        settingCol.DataType = System.Type.GetType("System.String")
        displaySettingsTable.Columns.Add(settingCol)

        settingNames = New ArrayList
        settingValues = New ArrayList

        settingNames = getDisplaySettingsName(customer)
        settingValues = getDisplaySettingsValue(settings, customer)

        If customer Then
            entries = CUSTOMER_DISPLAY_SETTINGS_TABLE_ENTRIES

        Else
            entries = FACTORY_DISPLAY_SETTINGS_TABLE_ENTRIES

        End If

        For entry = 1 To entries

            settingRow = displaySettingsTable.NewRow()

            settingRow.Item(COLUMN_NAME) = settingNames.Item(i)
            settingRow.Item(COLUMN_VALUE) = settingValues.Item(i)
            displaySettingsTable.Rows.Add(settingRow)
            i = i + 1

        Next

        displaySettingsDataSet = displaySettingsTable

    End Function

    ''' <summary>
    ''' The first 15 names are shared by both tables. The factory table adds 9 authorisation names,
    ''' one of which is literal text that is not taken from the resource file.
    ''' </summary>
    Private Function getDisplaySettingsName(ByVal customer As Boolean) As ArrayList
        Dim displaySettingNames As New ArrayList

        displaySettingNames.Add(LocRM.GetString("StatusReportColScheme"))
        displaySettingNames.Add(LocRM.GetString("StatusReportBrightness"))
        displaySettingNames.Add(LocRM.GetString("StatusReportTempUnits"))
        displaySettingNames.Add(LocRM.GetString("StatusReportLanguage"))
        displaySettingNames.Add(LocRM.GetString("STATUS_REPORT_ZOOM_X2_BLOCKED"))
        displaySettingNames.Add(LocRM.GetString("STATUS_REPORT_ZOOM_X4_BLOCKED"))
        displaySettingNames.Add(LocRM.GetString("StatusReportSpotSensor"))
        displaySettingNames.Add(LocRM.GetString("StatusReportAmbientSensor"))
        displaySettingNames.Add(LocRM.GetString("StatusReportTempBar"))
        displaySettingNames.Add(LocRM.GetString("StatusReportTimeDate"))
        displaySettingNames.Add(LocRM.GetString("StatusReportCustomSplash"))
        displaySettingNames.Add(LocRM.GetString("StatusReportTextColour"))
        displaySettingNames.Add(LocRM.GetString("StatusReportDateFormat"))
        displaySettingNames.Add(LocRM.GetString("StatusReportModeSymbol"))
        displaySettingNames.Add(LocRM.GetString("BUTTON_MENU"))

        If Not customer Then

            displaySettingNames.Add(LocRM.GetString("StatusReportZoomx2"))
            displaySettingNames.Add(LocRM.GetString("StatusReportZoomx4"))
            displaySettingNames.Add(LocRM.GetString("StatusReportSpotSensor"))
            displaySettingNames.Add(LocRM.GetString("StatusReportAmbientSensor"))
            displaySettingNames.Add(LocRM.GetString("StatusReportTimeDate"))
            displaySettingNames.Add(LocRM.GetString("StatusReportIRColourScheme"))
            displaySettingNames.Add(LocRM.GetString("StatusReportIRImageScroll"))
            displaySettingNames.Add("Zoom Colour Scroll")
            displaySettingNames.Add(LocRM.GetString("BUTTON_MENU"))

        End If

        getDisplaySettingsName = displaySettingNames

    End Function

    ''' <summary>
    ''' Values are added in the name order of getDisplaySettingsName. Any camera language other than
    ''' German or French is shown as English.
    ''' </summary>
    Private Function getDisplaySettingsValue(ByVal settings As DisplaySettings, ByVal customer As Boolean) As ArrayList
        Dim displaySettingValues As New ArrayList

        displaySettingValues.Add(colThemeToString(settings))
        displaySettingValues.Add(settings.Brightness.ToString)
        ' IIf evaluates both resource lookups every time and returns an Object, which the
        ' ArrayList stores as a string.
        displaySettingValues.Add(IIf(settings.TempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE, _
            LocRM.GetString("StatusReportTempUnitsCel"), LocRM.GetString("StatusReportTempUnitsFahr")))

        If settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.GERMAN Then
            displaySettingValues.Add(LocRM.GetString("StatusReportLanguageGerman"))

        ElseIf settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.FRENCH Then
            displaySettingValues.Add(LocRM.GetString("StatusReportLanguageFrench"))

        Else
            displaySettingValues.Add(LocRM.GetString("StatusReportLanguageEnglish"))

        End If

        ' These rows are labelled as blocked zoom, so the authorisation flag is inverted.
        ' ZoomX2Authorisation False shows "on", meaning blocked, and True shows "off".
        displaySettingValues.Add(boolToString(Not settings.ZoomX2Authorisation))
        displaySettingValues.Add(boolToString(Not settings.ZoomX4Authorisation))
        displaySettingValues.Add(boolToString(settings.SpotSensor))
        displaySettingValues.Add(boolToString(settings.AmbientSensor))
        displaySettingValues.Add(boolToString(settings.TempBar))
        displaySettingValues.Add(boolToString(settings.DateTime))
        displaySettingValues.Add(boolToString(settings.CustomSplash))
        ' Any text colour other than BLACK is shown as white.
        displaySettingValues.Add(IIf(settings.TextColour = DisplaySettings.COLOUR.BLACK, LocRM.GetString("TextColourBlack"), LocRM.GetString("TextColourWhite")))
        ' A DateFormatUS value of True shows as "on" for the date format row.
        displaySettingValues.Add(boolToString(settings.DateFormatUS))
        displaySettingValues.Add(boolToString(settings.ModeSymbolAuthorisation))
        displaySettingValues.Add(boolToString(settings.ButtonMenu))

        ' Each factory flag shows the authorised or not-authorised string, in the same order as
        ' the factory names. For example, ZoomImageScrollAuthorisation pairs with the literal
        ' "Zoom Colour Scroll" row.
        If Not customer Then
            displaySettingValues.Add(IIf(settings.ZoomX2Authorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
            displaySettingValues.Add(IIf(settings.ZoomX4Authorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
            displaySettingValues.Add(IIf(settings.SpotSensorAuthorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
            displaySettingValues.Add(IIf(settings.AmbientSensorAuthorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
            displaySettingValues.Add(IIf(settings.DateTimeAuthorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
            displaySettingValues.Add(IIf(settings.IRColourSchemeAuthorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
            displaySettingValues.Add(IIf(settings.IRImageScrollAuthorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
            displaySettingValues.Add(IIf(settings.ZoomImageScrollAuthorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
            displaySettingValues.Add(IIf(settings.ButtonMenuAuthorisation = True, LocRM.GetString("StatusReportAuth"), _
            LocRM.GetString("StatusReportNotAuth")))
        End If

        getDisplaySettingsValue = displaySettingValues

    End Function

#End Region

#Region "Set GUI"

    ''' <summary>
    ''' Fills the GUI grid in the same way as the other set routines. This table is built from local
    ''' information and not from the camera.
    ''' </summary>
    Private Sub setGUI()
        Dim displaySet As New DataSet

        'create a new dataset
        displaySet = New DataSet
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'add displaySettings data to the DataSet
        displaySet.Tables.Add(guiDataSet())

        'bind the DataSet to the GUI Settings grid 
        grdGUISettings.SetDataBinding(displaySet, REPORT_GUI_TABLE)

        Try

            'bind each grid to its data source
            grdGUISettings.DataSource = displaySet.Tables(0).DefaultView

            Dim displaySettingsTable As DataTable
            Dim displayStyle As DataGridTableStyle

            For Each displaySettingsTable In displaySet.Tables
                displayStyle = New DataGridTableStyle
                displayStyle.MappingName = displaySettingsTable.TableName
                displayStyle.PreferredColumnWidth = 190
                displayStyle.RowHeadersVisible = False

                grdGUISettings.TableStyles.Clear()
                grdGUISettings.TableStyles.Add(displayStyle)

            Next

            'update the screen
            Me.Refresh()
            Cursor.Current = Cursors.Default

        Catch ex As Exception

            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Six rows, pairing getGUIName with getGUIValue by index.
    ''' </summary>
    Private Function guiDataSet() As DataTable
        Dim displayGUISettingsTable As New DataTable(REPORT_GUI_TABLE)
        Dim settingCol As DataColumn
        Dim settingRow As DataRow
        Dim i As Integer = 0
        Dim entry As Integer
        Dim guiNames As ArrayList
        Dim guiValues As ArrayList

        'Create the 2 columns for the display table.
        settingCol = New DataColumn(COLUMN_NAME)
        settingCol.ReadOnly = True
        settingCol.DataType = System.Type.GetType("System.String")
        displayGUISettingsTable.Columns.Add(settingCol)

        settingCol = New DataColumn(COLUMN_VALUE)
        settingCol.ReadOnly = True
        settingCol.DataType = System.Type.GetType("System.String")
        displayGUISettingsTable.Columns.Add(settingCol)

        guiNames = New ArrayList
        guiValues = New ArrayList

        guiNames = getGUIName()
        guiValues = getGUIValue()

        For entry = 1 To GUI_TABLE_ENTRIES

            settingRow = displayGUISettingsTable.NewRow()

            settingRow.Item(COLUMN_NAME) = guiNames.Item(i)
            settingRow.Item(COLUMN_VALUE) = guiValues.Item(i)
            displayGUISettingsTable.Rows.Add(settingRow)
            i = i + 1

        Next

        guiDataSet = displayGUISettingsTable

    End Function

    ''' <summary>
    ''' The order must match getGUIValue: OS, GUI version, issue reference, release date, framework
    ''' version and DLL version.
    ''' </summary>
    Private Function getGUIName() As ArrayList
        Dim statusNames As New ArrayList

        statusNames.Add(LocRM.GetString("OSVersion"))
        statusNames.Add(LocRM.GetString("GUIVersion"))
        statusNames.Add(LocRM.GetString("ISSUE_REFERENCE"))
        statusNames.Add(LocRM.GetString("RELEASE_DATE"))
        statusNames.Add(LocRM.GetString("FrameworkVersion"))
        statusNames.Add(LocRM.GetString("DLLVersion"))

        getGUIName = statusNames

    End Function

    ''' <summary>
    ''' Reads the issue reference and release date from an about form that is created with False and
    ''' never shown; the reference to it is dropped afterwards. The running mode is converted to
    ''' text and put in brackets, so a mode of 64 gives the OS version followed by "(64-bit)".
    ''' </summary>
    Private Function getGUIValue() As ArrayList
        Dim statusValues As New ArrayList
        Dim aboutForm As frmAbout
        Dim issueRef As String
        Dim releaseDate As String
        Dim OS_AppsMode As String = Convert.ToString(GetWindowsRunningMode())

        aboutForm = New frmAbout(False)
        issueRef = aboutForm.issueReference
        releaseDate = aboutForm.aboutControl.releaseDate
        aboutForm = Nothing

        statusValues.Add(GetOSVersion.ToString & " (" & OS_AppsMode & "-bit)")
        statusValues.Add(getGUIVersion.ToString)
        statusValues.Add(issueRef)
        statusValues.Add(releaseDate)
        statusValues.Add(getFrameworkVersion.ToString)
        statusValues.Add(getDLLVersion.ToString)

        getGUIValue = statusValues

    End Function

#End Region

#Region "Save File (.csv)"

    ''' <summary>
    ''' Writes a separator line, the grid's caption and another separator, then one "name,value"
    ''' line per row, read from grid cells (row, 0) and (row, 1). rowCount is the number of rows, so
    ''' 23 makes the loop run from row 0 to row 22.
    ''' </summary>
    Private Sub generateCsvFile(ByVal FileNumber As Integer, ByVal reportGrid As DataGrid, ByVal rowCount As Decimal)

        Dim StringToAdd As String
        Dim columnOne As String
        Dim columnTwo As String
        Dim row, column1, column2 As Integer

        column1 = 0 'first column
        column2 = 1 'second column

        'place empty line in txt file.
        PrintLine(FileNumber, ",")
        'place data grid text box title in txt file.
        PrintLine(FileNumber, reportGrid.CaptionText)
        'place empty line in txt file.
        PrintLine(FileNumber, ",")

        For row = 0 To Convert.ToInt32(rowCount - 1) Step 1

            columnOne = CStr(reportGrid.Item(row, column1))
            columnTwo = CStr(reportGrid.Item(row, column2))

            StringToAdd = columnOne + "," + columnTwo
            PrintLine(FileNumber, StringToAdd)

        Next

    End Sub

    ''' <summary>
    ''' Sets the dialog defaults and, on OK, selects every tab in turn and then restores the
    ''' original. It then writes a header block with the title and the status-bar time stamp,
    ''' followed by the five grids. Only IOException is caught, and it is reported as a locked file;
    ''' any other exception goes to the caller. Cancelling returns without writing anything.
    ''' </summary>
    Private Sub mnuFileSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click

        Dim FileNumber As Integer 'Holds file descriptor
        Dim csvFileName As String = "c:\Argus4_Status_Report.csv"
        Dim dlg As New SaveFileDialog()
        Dim fileException As IOException
        Dim savedTabIndex As Integer
        Dim i As Integer

        With SaveFileDialog1
            .DefaultExt = "csv"
            .FileName = csvFileName
            .Filter = LocRM.GetString("CSVFileFormat") + " (*.csv)|*.csv"
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            .OverwritePrompt = True
            .Title = LocRM.GetString("SaveStatusReport")
        End With

        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            Try

                'Set cursor as hourglass
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                ' Every tab is selected once before its grid cells are read; the user's tab is
                ' saved here and restored afterwards.
                savedTabIndex = tabCtrlStatusReport.SelectedIndex

                For i = 0 To tabCtrlStatusReport.TabCount - 1
                    cycleTabs(i)

                Next

                tabCtrlStatusReport.SelectedIndex = savedTabIndex

                csvFileName = SaveFileDialog1.FileName

                ' FreeFile returns an unused file number for the VB file functions, and Output
                ' mode creates the file or empties an existing one.
                FileNumber = FreeFile()
                FileOpen(FileNumber, csvFileName, OpenMode.Output)
                'empty line
                PrintLine(FileNumber, ",")
                'place form title
                PrintLine(FileNumber, LocRM.GetString("ApplicationName") & " " & LocRM.GetString("frmStatusReport"))
                'empty line
                PrintLine(FileNumber, ",")
                PrintLine(FileNumber, ",")
                'place time stamp
                PrintLine(FileNumber, LocRM.GetString("TimeStamp") & "," & statusBar.Panels(0).Text)
                'empty line
                PrintLine(FileNumber, ",")

                ' Grids are written in tab order. The literal row counts equal the table-entry
                ' constants, so a change to one needs the same change here.
                generateCsvFile(FileNumber, grdStatusInfo, 23)
                generateCsvFile(FileNumber, grdCustomerDisplaySettings, 15)
                generateCsvFile(FileNumber, grdSensorBiases, 10)
                generateCsvFile(FileNumber, grdGUISettings, 6)
                generateCsvFile(FileNumber, grdFactoryDisplaySettings, 24)

                FileClose(FileNumber)

                'Set cursor as default arrow
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Catch fileException

                'Set cursor as default arrow
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox(LocRM.GetString("MsgBoxFileLocked"), MsgBoxStyle.Critical, LocRM.GetString("MsgBoxFileAccessErr"))

            End Try
        Else
            Exit Sub
        End If

    End Sub

#End Region

#Region "Print Reports"

    ''' <summary>
    ''' Runs once per printed page. It picks the grid from the selected tab's TabIndex, draws four
    ''' stacked headings, then passes the remaining position to PrintC, which reports whether more
    ''' pages remain. Each heading is placed at the running y position, which then moves down by the
    ''' heading's measured height plus a gap of 10 units. The headings are therefore redrawn at the
    ''' top of every page.
    ''' </summary>
    Private Sub printDocumentPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prntStatusReportDocument.PrintPage

        Dim yPosition As Single = e.MarginBounds.Top
        Dim xPosition As Single
        Dim headingFont As System.Drawing.Font
        Dim spaceForNewPage As System.Drawing.RectangleF
        Dim hasMorePages As Boolean
        Dim currentDataGrid As New DataGrid
        Dim selectedPage As New TabPage
        Dim strHeading As String

        selectedPage = tabCtrlStatusReport.SelectedTab

        Select Case selectedPage.TabIndex
            Case Me.STATUS_INFO
                currentDataGrid = grdStatusInfo
            Case Me.CUSTOMER_SETTINGS
                currentDataGrid = grdCustomerDisplaySettings
            Case Me.SENSOR_BIASES
                currentDataGrid = grdSensorBiases
            Case Me.GUI_SETTINGS
                currentDataGrid = grdGUISettings
            Case Me.FACTORY_SETTINGS
                currentDataGrid = grdFactoryDisplaySettings
        End Select

        ' Starts one unit below the top margin.
        yPosition += 1

        ' The first heading is placed at x 400; the following headings start at x 100.
        xPosition = 400
        strHeading = "vellatix"
        headingFont = New Font("Times New Roman", 25, FontStyle.Bold, GraphicsUnit.Point)

        spaceForNewPage = New RectangleF(xPosition, yPosition, e.Graphics.MeasureString(strHeading, headingFont).Width, e.Graphics.MeasureString(strHeading, headingFont).Height)
        e.Graphics.DrawString(strHeading, headingFont, Brushes.Black, spaceForNewPage)
        yPosition += spaceForNewPage.Height

        yPosition += 10

        xPosition = 100
        strHeading = LocRM.GetString("ApplicationName") & " " & LocRM.GetString("frmStatusReport")
        headingFont = New Font("Times New Roman", 25, FontStyle.Underline, GraphicsUnit.Point)

        spaceForNewPage = New RectangleF(xPosition, yPosition, e.Graphics.MeasureString(strHeading, headingFont).Width, e.Graphics.MeasureString(strHeading, headingFont).Height)
        e.Graphics.DrawString(strHeading, headingFont, Brushes.Black, spaceForNewPage)
        yPosition += spaceForNewPage.Height

        yPosition += 10

        xPosition = 100
        strHeading = currentDataGrid.CaptionText
        headingFont = New Font("Times New Roman", 20, FontStyle.Italic, GraphicsUnit.Point)

        spaceForNewPage = New RectangleF(xPosition, yPosition, e.Graphics.MeasureString(strHeading, headingFont).Width, e.Graphics.MeasureString(strHeading, headingFont).Height)
        e.Graphics.DrawString(strHeading, headingFont, Brushes.Black, spaceForNewPage)
        yPosition += spaceForNewPage.Height

        yPosition += 10

        ' The time stamp text from the status bar is printed under the grid caption.
        strHeading = statusBar.Panels(0).Text
        headingFont = New Font("Times New Roman", 15, FontStyle.Italic, GraphicsUnit.Point)

        spaceForNewPage = New RectangleF(xPosition, yPosition, e.Graphics.MeasureString(strHeading, headingFont).Width, e.Graphics.MeasureString(strHeading, headingFont).Height)
        e.Graphics.DrawString(strHeading, headingFont, Brushes.Black, spaceForNewPage)
        yPosition += spaceForNewPage.Height

        yPosition += 10

        ' PrintC draws the grid from the position under the headings; its result decides whether
        ' PrintPage is raised again.
        hasMorePages = PrintC.Print(e.Graphics, xPosition, yPosition)

        ' HasMorePages is only ever set to True here, so when PrintC returns False it keeps its
        ' default and printing ends.
        If hasMorePages Then
            e.HasMorePages = True
        End If

    End Sub

    ''' <summary>
    ''' Maps the tab to its grid and tab text, names the print document after the tab, and returns
    ''' printTab's result. A tab whose TabIndex matches no constant leaves reportGrid as the new,
    ''' empty DataGrid.
    ''' </summary>
    Private Function printSelectedTab(ByVal selectedTab As TabPage, ByVal printPreview As Boolean) As Boolean
        Dim dataGridType As String
        Dim reportGrid As New DataGrid

        Select Case selectedTab.TabIndex
            Case Me.STATUS_INFO
                dataGridType = tabStatusInfo.Text
                reportGrid = grdStatusInfo
            Case Me.CUSTOMER_SETTINGS
                dataGridType = tabCustomerDisplaySettings.Text
                reportGrid = grdCustomerDisplaySettings
            Case Me.SENSOR_BIASES
                dataGridType = tabSensorBiases.Text
                reportGrid = grdSensorBiases
            Case Me.GUI_SETTINGS
                dataGridType = tabGUISettings.Text
                reportGrid = grdGUISettings
            Case Me.FACTORY_SETTINGS
                dataGridType = tabFactoryDisplaySettings.Text
                reportGrid = grdFactoryDisplaySettings
        End Select

        'set the document name
        prntStatusReportDocument.DocumentName = selectedTab.Text

        'call print report with appropriate parameters
        If printTab(dataGridType, reportGrid, printPreview) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Points PrintC at the chosen grid, so the PrintPage handler prints it. It then either prints
    ''' directly or shows the preview dialog modally. Returns True on success and False only when a
    ''' printer-access exception was shown to the user.
    ''' </summary>
    Private Function printTab(ByVal dataGridType As String, ByVal reportGrid As DataGrid, ByVal printPreview As Boolean) As Boolean

        PrintC = New PrinterClass(prntStatusReportDocument, reportGrid)
        ' Mono's print dialog and preview leave their controllers on the document, which would send
        ' a print to the preview and a preview to the printer.
        prntStatusReportDocument.PrintController = New StandardPrintController

        Try
            If printPreview = False Then
                prntStatusReportDocument.Print()
            Else

                PrintPreviewDialog1.ShowDialog()
            End If

            Return True

        Catch ex As Exception When TypeOf ex Is Win32Exception Or TypeOf ex Is InvalidPrinterException
            ' A printer that fails (Win32Exception) or none installed (InvalidPrinterException) is
            ' reported as a missing printer; other exceptions pass to the caller. Returning False
            ' makes Print All stop at the first failed tab.
            MsgBox(LocRM.GetString("MsgBoxPrinterNotConnected"), MsgBoxStyle.Critical, LocRM.GetString("MsgBoxPrinterAccessErr"))

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Assigning the document lets the printer and page choices made in the dialog apply to
    ''' prntStatusReportDocument's settings. Only the selected tab is printed, and only after OK.
    ''' </summary>
    Private Sub mnuFilePrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrint.Click
        Dim printResult As DialogResult

        'Prepare dialog
        printDialog.AllowSomePages = True
        printDialog.ShowHelp = True
        printDialog.Document = prntStatusReportDocument

        'Show dialog and check for OK
        printResult = printDialog.ShowDialog
        If printResult = System.Windows.Forms.DialogResult.OK Then
            'print report with appropriate parameters
            printSelectedTab(tabCtrlStatusReport.SelectedTab, False)
        End If
    End Sub

    ''' <summary>
    ''' One dialog covers all tabs. The tabs are then printed from index 0 up to TabCount - 1, each
    ''' with its own Print call, stopping at the first tab whose print fails. The user's tab is
    ''' restored in both cases.
    ''' </summary>
    Private Sub mnuFilePrintAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrintAll.Click

        Dim printResult As DialogResult
        Dim startTabIndex As Integer
        Dim tabCount As Integer

        'Prepare dialog
        printDialog.AllowSomePages = True
        printDialog.ShowHelp = True
        printDialog.Document = prntStatusReportDocument

        'Show dialog and check for OK
        printResult = printDialog.ShowDialog
        If printResult = System.Windows.Forms.DialogResult.OK Then

            startTabIndex = tabCtrlStatusReport.SelectedIndex

            For tabCount = 0 To tabCtrlStatusReport.TabCount - 1 Step 1
                ' Selecting the tab makes SelectedTab and the PrintPage handler's grid choice
                ' refer to this tab.
                cycleTabs(tabCount)
                If printSelectedTab(tabCtrlStatusReport.SelectedTab, False) = False Then
                    Exit For
                End If
            Next

            tabCtrlStatusReport.SelectedIndex = startTabIndex
        End If

    End Sub

    ''' <summary>
    ''' Wraps the given grid and prints at once, keeping whatever print controller the document
    ''' already has. Any exception is shown as a missing printer and returns False.
    ''' </summary>
    Private Function printReports(ByVal dataGridType As String, ByVal reportGrid As DataGrid) As Boolean

        PrintC = New PrinterClass(prntStatusReportDocument, reportGrid)

        Try
            prntStatusReportDocument.Print()
            Return True

        Catch ex As Exception
            MsgBox(LocRM.GetString("MsgBoxPrinterNotConnected"), MsgBoxStyle.Critical, LocRM.GetString("MsgBoxPrinterAccessErr"))

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Previews only the tab that is currently selected; no print dialog is shown first.
    ''' </summary>
    Private Sub mnuFilePrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrintPreview.Click
        printSelectedTab(tabCtrlStatusReport.SelectedTab, True)
    End Sub

#End Region

#Region "Get Time Stamp"

    ''' <summary>
    ''' Formats the current time with the long date and long time formats of the current culture and
    ''' places it in status-bar panel 0. Both the CSV export and the printed headings read it from
    ''' there as the report's time stamp.
    ''' </summary>
    Private Sub getTimeStamp()

        Dim thisTime As DateTime = DateTime.Now
        Dim timeStamp As String

        timeStamp = thisTime.ToLongDateString & " " & thisTime.ToLongTimeString
        statusBar.Panels(0).Text = timeStamp

    End Sub

#End Region

    ''' <summary>
    ''' Maps an index from 0 to 4 to its tab page. Any other value leaves the selection unchanged.
    ''' </summary>
    Private Sub cycleTabs(ByVal selectTab As Integer)

        Select Case selectTab

            Case Me.STATUS_INFO
                tabCtrlStatusReport.SelectedTab = tabStatusInfo

            Case Me.CUSTOMER_SETTINGS
                tabCtrlStatusReport.SelectedTab = tabCustomerDisplaySettings

            Case Me.SENSOR_BIASES
                tabCtrlStatusReport.SelectedTab = tabSensorBiases

            Case Me.GUI_SETTINGS
                tabCtrlStatusReport.SelectedTab = tabGUISettings

            Case Me.FACTORY_SETTINGS
                tabCtrlStatusReport.SelectedTab = tabFactoryDisplaySettings

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the report only when the connection state is connected. Otherwise it shows the
    ''' not-connected message and leaves the existing tables and time stamp as they are.
    ''' </summary>
    Private Sub mnuRefreshStatusReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshStatusReport.Click

        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            createReport()

        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)

        End If

    End Sub

End Class
End Namespace
