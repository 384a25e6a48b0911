Imports Utilities.TicBuild

Namespace TIC
''' <summary>
''' The customer display settings of the camera: what its display shows, the temperature units,
''' its language and the screen colours. They are read from the camera (cmd 51) when the form
''' opens. Write sends them (cmd 41), so the camera shows them at once; Save also keeps them in
''' the camera (cmd 48) for its next start.
''' </summary>
Public Class frmCustomerSettings

    Private LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' The set last read from the camera. Write changes only the fields this form shows, so the
    ''' rest of the block (authorisations, zoom, splash) goes back as the camera sent it.
    ''' </summary>
    Private settings As DisplaySettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Form events"

    Private Sub frmCustomerSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim palette As New ColourPalette
        Dim display As New DisplaySettings

        chDateTime.Text = LocRM.GetString("StatusReportTimeDate")
        chSpotSensor.Text = LocRM.GetString("StatusReportSpotSensor")
        chAmbientSensor.Text = LocRM.GetString("StatusReportAmbientSensor")
        chTempBar.Text = LocRM.GetString("StatusReportTempBar")
        chUSDate.Text = LocRM.GetString("StatusReportDateFormat")
        grpTempUnits.Text = LocRM.GetString("StatusReportTempUnits")
        optCelsius.Text = LocRM.GetString("StatusReportTempUnitsCel")
        optFahrenheit.Text = LocRM.GetString("StatusReportTempUnitsFahr")
        grpLanguage.Text = LocRM.GetString("StatusReportLanguage")
        optEnglish.Text = LocRM.GetString("StatusReportLanguageEnglish")
        optFrench.Text = LocRM.GetString("StatusReportLanguageFrench")
        optGerman.Text = LocRM.GetString("StatusReportLanguageGerman")
        lblColourTheme.Text = LocRM.GetString("StatusReportColScheme")
        lblTextColour.Text = LocRM.GetString("StatusReportTextColour")
        lblBrightness.Text = LocRM.GetString("StatusReportBrightness")

        ' Both combos list the enum members in value order, so an index is the value itself.
        For Each theme As ColourPalette.COLOUR_THEMES In System.Enum.GetValues(GetType(ColourPalette.COLOUR_THEMES))
            cmbColourTheme.Items.Add(palette.getColourThemeString(theme))
        Next
        For Each colour As DisplaySettings.COLOUR In System.Enum.GetValues(GetType(DisplaySettings.COLOUR))
            cmbTextColour.Items.Add(display.getTextColourString(colour))
        Next

        ' The SC models count brightness from 1, the others from 0 (as the engineering form does).
        If Config.model = "P7225" Or Config.model = "P7250" Then
            numBrightness.Minimum = 1
        End If

        btnWrite.Enabled = False
        btnSave.Enabled = False
        readSettings()
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        readSettings()
    End Sub

    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        writeSettings(False)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        writeSettings(True)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "Camera"

    ''' <summary>
    ''' Reads the customer set from the camera and shows it. Write and Save are enabled only once a
    ''' set has been read, since they send the whole block back.
    ''' </summary>
    Private Sub readSettings()
        If Not ConnectionState.CurrentState = ConnectionState.State.connected Then
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
            Return
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            settings = Notify.TicCmdObj.getDisplaySettings(CUSTOMER_DISPLAY_SETTING)
            showSettings()
            btnWrite.Enabled = True
            btnSave.Enabled = True
            Cursor.Current = Cursors.Default
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Sends the shown settings to the camera; with save, the camera also keeps them.
    ''' </summary>
    Private Sub writeSettings(ByVal save As Boolean)
        If Not ConnectionState.CurrentState = ConnectionState.State.connected Then
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
            Return
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            takeSettings()
            Notify.TicCmdObj.setDisplaySettings(CUSTOMER_DISPLAY_SETTING, settings.compile())
            If save Then
                Notify.TicCmdObj.saveDisplaySettings(CUSTOMER_DISPLAY_SETTING)
            End If
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString(IIf(save, "SavedToCamera", "Applied")), 1000)
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

#End Region

#Region "Settings to and from the form"

    Private Sub showSettings()
        ' A visibility can be changed only where the factory authorised it.
        chDateTime.Checked = settings.DateTime
        chDateTime.Enabled = settings.DateTimeAuthorisation
        chSpotSensor.Checked = settings.SpotSensor
        chSpotSensor.Enabled = settings.SpotSensorAuthorisation
        chAmbientSensor.Checked = settings.AmbientSensor
        chAmbientSensor.Enabled = settings.AmbientSensorAuthorisation
        chTempBar.Checked = settings.TempBar
        chUSDate.Checked = settings.DateFormatUS

        optCelsius.Checked = (settings.TempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE)
        optFahrenheit.Checked = (settings.TempUnits = DisplaySettings.TEMP_UNITS.FAHRENHEIT)

        optEnglish.Checked = (settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.ENGLISH)
        optFrench.Checked = (settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.FRENCH)
        optGerman.Checked = (settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.GERMAN)
        optOther.Checked = (settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.OTHER)

        cmbColourTheme.SelectedIndex = settings.ColourTheme
        cmbTextColour.SelectedIndex = settings.TextColour
        numBrightness.Value = Math.Max(numBrightness.Minimum, Math.Min(numBrightness.Maximum, settings.Brightness))
    End Sub

    Private Sub takeSettings()
        settings.DateTime = chDateTime.Checked
        settings.SpotSensor = chSpotSensor.Checked
        settings.AmbientSensor = chAmbientSensor.Checked
        settings.TempBar = chTempBar.Checked
        settings.DateFormatUS = chUSDate.Checked

        settings.TempUnits = IIf(optCelsius.Checked, DisplaySettings.TEMP_UNITS.CENTIGRADE, DisplaySettings.TEMP_UNITS.FAHRENHEIT)

        If optFrench.Checked Then
            settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.FRENCH
        ElseIf optGerman.Checked Then
            settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.GERMAN
        ElseIf optOther.Checked Then
            settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.OTHER
        Else
            settings.CameraLanguage = DisplaySettings.CAMERA_LANGUAGES.ENGLISH
        End If

        settings.ColourTheme = cmbColourTheme.SelectedIndex
        settings.TextColour = cmbTextColour.SelectedIndex
        settings.Brightness = Convert.ToInt32(numBrightness.Value)
    End Sub

#End Region

End Class
End Namespace
