' Saves and restores settings by copying them between a live ParameterStore and a CameraSettings
' object that SerializableData reads from and writes to a file. load reads the file into
' CameraSettings and then pushes each of its four sections (display, DSP, calibration,
' temperature) into the store. save builds an empty CameraSettings, fills each section from the
' store and writes it out. Both public methods first keep the store in a field, and every private
' helper works through that field. Each section has a pair of helpers that copy the same fields in
' opposite directions, with enumerations carried as integers.
Imports System.Xml.Serialization
Imports TIC.ParameterEnums
Imports System.Xml.XPath

Namespace TIC
''' <summary>
''' Holds no settings of its own; it only remembers which store the current load or save is working
''' on, and each public call replaces that reference before any helper runs.
''' </summary>
Public Class XmlSettings

    ''' <summary>
    ''' Assigned at the start of load and save; if a helper ran before that assignment, its first
    ''' access through this field would throw a NullReferenceException.
    ''' </summary>
    Private parameterStore As ParameterStore

    ''' <summary>
    ''' Reads the file, copies every section into the given store and returns that same store
    ''' instance; the ByRef parameter is never reassigned, so the caller's variable still points to
    ''' the object it passed.
    ''' </summary>
    Public Function load(ByVal filename As String, ByRef parameterStore As ParameterStore) As ParameterStore

        Dim settings As New CameraSettings
        Me.parameterStore = parameterStore

        ' CType narrows the loaded object to CameraSettings and throws InvalidCastException if the
        ' file produced an object of another type.
        settings = CType(SerializableData.load(filename, GetType(CameraSettings)), CameraSettings)

        ' Each helper writes a different sub-object of the store, so their order does not matter;
        ' the store is changed in place section by section, so an exception partway through leaves
        ' the earlier sections already applied.
        updateDisplaySettings(settings.displaySettingsXml)
        updateDSPParameters(settings.dSPParametersXml)

        updateCalibrationParametersXml(settings.calibrationParametersXml)
        updateTemperatureParametersXml(settings.temperatureParametersXml)

        ' Returns the object that was passed in, now updated; no new store is created.
        Return parameterStore

    End Function


    ''' <summary>
    ''' Starts from a new CameraSettings whose sections already exist from their field initialisers,
    ''' fills them from the store and then writes the whole object to filename.
    ''' </summary>
    Public Sub save(ByVal filename As String, ByRef parameterStore As ParameterStore)

        Dim settings As New CameraSettings

        Me.parameterStore = parameterStore

        ' The sections are classes, so although each is passed ByVal, the helpers fill the very
        ' objects held by settings, which is what settings.save writes.
        storeDisplaySettingsXml(settings.displaySettingsXml)
        storeDSPParametersXml(settings.dSPParametersXml)
        storeCalibrationParametersXml(settings.calibrationParametersXml)
        storeTemperatureParametersXml(settings.temperatureParametersXml)

        ' Only fields that a store helper copies carry values from the store; any other public
        ' field of a section is written with its default.
        settings.save(filename)
    End Sub


    '-----------------------------------------------------------------------------------------------------
    Private Sub storeDisplaySettingsXml(ByVal displaySettingsXml As DisplaySettingsXml)

        ' Mirrors the store's display settings field for field, except that enumerations become
        ' plain integers, so the section holds numbers rather than enum types.
        displaySettingsXml.Brightness = parameterStore.DisplaySettings.Brightness

        'store camera language as integer
        displaySettingsXml.CameraLanguage = CInt(parameterStore.DisplaySettings.CameraLanguage)

        'store individual bools
        displaySettingsXml.ZoomX2 = parameterStore.DisplaySettings.ZoomX2
        displaySettingsXml.ZoomX4 = parameterStore.DisplaySettings.ZoomX4
        displaySettingsXml.SpotSensor = parameterStore.DisplaySettings.SpotSensor
        displaySettingsXml.AmbientSensor = parameterStore.DisplaySettings.AmbientSensor
        displaySettingsXml.TempBar = parameterStore.DisplaySettings.TempBar
        displaySettingsXml.DateTime = parameterStore.DisplaySettings.DateTime
        displaySettingsXml.CustomSplash = parameterStore.DisplaySettings.CustomSplash
        displaySettingsXml.DateFormatGB = parameterStore.DisplaySettings.DateFormatGB

        ' Authorisation flags are copied separately from the feature flags above; nothing here
        ' links a feature to its authorisation.
        displaySettingsXml.ZoomX2Authorisation = parameterStore.DisplaySettings.ZoomX2Authorisation
        displaySettingsXml.ZoomX4Authorisation = parameterStore.DisplaySettings.ZoomX4Authorisation
        displaySettingsXml.SpotSensorAuthorisation = parameterStore.DisplaySettings.SpotSensorAuthorisation
        displaySettingsXml.AmbientSensorAuthorisation = parameterStore.DisplaySettings.AmbientSensorAuthorisation
        displaySettingsXml.DateTimeAuthorisation = parameterStore.DisplaySettings.DateTimeAuthorisation

        'store enumerations as integers
        displaySettingsXml.ColorTheme = CInt(parameterStore.DisplaySettings.ColourTheme)
        ' CInt writes each enum's underlying value; for example a member whose value is 2 is saved
        ' as 2, and updateDisplaySettings turns 2 back into the same member with CType. The XML
        ' field spelt ColorTheme is paired with the store's ColourTheme by this code, not by name.
        displaySettingsXml.TempUnits = CInt(parameterStore.DisplaySettings.TempUnits)
        displaySettingsXml.TextColour = CInt(parameterStore.DisplaySettings.TextColour)
    End Sub

    ''' <summary>
    ''' Reverse of storeDisplaySettingsXml; a field added to one of the pair must be added to the
    ''' other, or it will not survive a save followed by a load.
    ''' </summary>
    Private Sub updateDisplaySettings(ByVal displaySettingsXml As DisplaySettingsXml)

        parameterStore.DisplaySettings.Brightness = displaySettingsXml.Brightness
        ' CType from Integer to an enum does not check the value, so a number in the file that
        ' matches no CAMERA_LANGUAGES member is stored as it is rather than rejected.
        parameterStore.DisplaySettings.CameraLanguage = CType(displaySettingsXml.CameraLanguage, DisplaySettings.CAMERA_LANGUAGES)

        parameterStore.DisplaySettings.ZoomX2 = displaySettingsXml.ZoomX2
        parameterStore.DisplaySettings.ZoomX4 = displaySettingsXml.ZoomX4
        parameterStore.DisplaySettings.SpotSensor = displaySettingsXml.SpotSensor
        parameterStore.DisplaySettings.AmbientSensor = displaySettingsXml.AmbientSensor
        parameterStore.DisplaySettings.TempBar = displaySettingsXml.TempBar
        parameterStore.DisplaySettings.DateTime = displaySettingsXml.DateTime
        parameterStore.DisplaySettings.CustomSplash = displaySettingsXml.CustomSplash
        parameterStore.DisplaySettings.DateFormatGB = displaySettingsXml.DateFormatGB

        parameterStore.DisplaySettings.ZoomX2Authorisation = displaySettingsXml.ZoomX2Authorisation
        parameterStore.DisplaySettings.ZoomX4Authorisation = displaySettingsXml.ZoomX4Authorisation
        parameterStore.DisplaySettings.SpotSensorAuthorisation = displaySettingsXml.SpotSensorAuthorisation
        parameterStore.DisplaySettings.AmbientSensorAuthorisation = displaySettingsXml.AmbientSensorAuthorisation
        parameterStore.DisplaySettings.DateTimeAuthorisation = displaySettingsXml.DateTimeAuthorisation

        ' ColourTheme takes its type from ColourPalette.COLOUR_THEMES rather than from
        ' DisplaySettings; the same unchecked cast applies to all three lines.
        parameterStore.DisplaySettings.ColourTheme = CType(displaySettingsXml.ColorTheme, ColourPalette.COLOUR_THEMES)
        parameterStore.DisplaySettings.TempUnits = CType(displaySettingsXml.TempUnits, DisplaySettings.TEMP_UNITS)
        parameterStore.DisplaySettings.TextColour = CType(displaySettingsXml.TextColour, DisplaySettings.COLOUR)

    End Sub

    '-------------------------------------------------------------------------------------------------------
    Private Sub storeDSPParametersXml(ByVal dspParametersXml As DSPParametersXml)

        ' Copies the DSP settings into the section one to one, with no conversion or range check
        ' written here.
        dspParametersXml.CentreArea_indication = parameterStore.DSPParameters.CentreArea_indication
        dspParametersXml.Enable_dead_pixel_correction = parameterStore.DSPParameters.Enable_dead_pixel_correction
        dspParametersXml.Enable_range_optimisation = parameterStore.DSPParameters.Enable_range_optimisation
        dspParametersXml.Gamma_filter_mode_setting = parameterStore.DSPParameters.Gamma_filter_mode_setting
        dspParametersXml.GammaFilterEnabled = parameterStore.DSPParameters.GammaFilterEnabled
        dspParametersXml.Min_Dynamic_Range = parameterStore.DSPParameters.Min_Dynamic_Range
        dspParametersXml.Equalisation_Threshold = parameterStore.DSPParameters.Equalisation_Threshold
        dspParametersXml.Histogram_Range_High = parameterStore.DSPParameters.Histogram_Range_High
        dspParametersXml.Histogram_Range_Low = parameterStore.DSPParameters.Histogram_Range_Low
        dspParametersXml.Saturated_Pixel_A = parameterStore.DSPParameters.Saturated_Pixel_A
        dspParametersXml.Saturated_Pixel_B = parameterStore.DSPParameters.Saturated_Pixel_B
        dspParametersXml.ZoneSize_A = parameterStore.DSPParameters.ZoneSize_A
        dspParametersXml.ZoneSize_B = parameterStore.DSPParameters.ZoneSize_B

        ' The three mode pairs are copied as they are; no relation between a mode's return and
        ' upper values is checked here, so whatever the store holds is saved.
        dspParametersXml.Mode0_return_threshold = parameterStore.DSPParameters.Mode0_return_threshold
        dspParametersXml.Mode0_upper_threshold = parameterStore.DSPParameters.Mode0_upper_threshold
        dspParametersXml.Mode1_return_threshold = parameterStore.DSPParameters.Mode1_return_threshold
        dspParametersXml.Mode1_upper_threshold = parameterStore.DSPParameters.Mode1_upper_threshold
        dspParametersXml.Mode2_return_threshold = parameterStore.DSPParameters.Mode2_return_threshold
        dspParametersXml.Mode2_upper_threshold = parameterStore.DSPParameters.Mode2_upper_threshold

        dspParametersXml.Spatial_filter_mode_setting = parameterStore.DSPParameters.Spatial_filter_mode_setting
        dspParametersXml.SpatialFilterEnabled = parameterStore.DSPParameters.SpatialFilterEnabled
        dspParametersXml.SpotArea_indication = parameterStore.DSPParameters.SpotArea_indication
        dspParametersXml.Temporal_filter_mode_setting = parameterStore.DSPParameters.Temporal_filter_mode_setting
        dspParametersXml.TemporalFilterEnabled = parameterStore.DSPParameters.TemporalFilterEnabled
        dspParametersXml.Use_correction_tables = parameterStore.DSPParameters.Use_correction_tables

    End Sub

    ''' <summary>
    ''' Writes the saved DSP values back into the store, using the same field set as
    ''' storeDSPParametersXml, so the two helpers must change together.
    ''' </summary>
    Private Sub updateDSPParameters(ByVal dspParametersXml As DSPParametersXml)

        parameterStore.DSPParameters.CentreArea_indication = dspParametersXml.CentreArea_indication
        parameterStore.DSPParameters.Enable_dead_pixel_correction = dspParametersXml.Enable_dead_pixel_correction
        parameterStore.DSPParameters.Enable_range_optimisation = dspParametersXml.Enable_range_optimisation
        parameterStore.DSPParameters.Gamma_filter_mode_setting = dspParametersXml.Gamma_filter_mode_setting
        parameterStore.DSPParameters.GammaFilterEnabled = dspParametersXml.GammaFilterEnabled
        parameterStore.DSPParameters.Min_Dynamic_Range = dspParametersXml.Min_Dynamic_Range
        parameterStore.DSPParameters.Equalisation_Threshold = dspParametersXml.Equalisation_Threshold
        parameterStore.DSPParameters.Histogram_Range_High = dspParametersXml.Histogram_Range_High
        parameterStore.DSPParameters.Histogram_Range_Low = dspParametersXml.Histogram_Range_Low
        parameterStore.DSPParameters.Saturated_Pixel_A = dspParametersXml.Saturated_Pixel_A
        parameterStore.DSPParameters.Saturated_Pixel_B = dspParametersXml.Saturated_Pixel_B
        parameterStore.DSPParameters.ZoneSize_A = dspParametersXml.ZoneSize_A
        parameterStore.DSPParameters.ZoneSize_B = dspParametersXml.ZoneSize_B

        ' Applied as read, so a hand-edited file can place any Integer in these thresholds.
        parameterStore.DSPParameters.Mode0_return_threshold = dspParametersXml.Mode0_return_threshold
        parameterStore.DSPParameters.Mode0_upper_threshold = dspParametersXml.Mode0_upper_threshold
        parameterStore.DSPParameters.Mode1_return_threshold = dspParametersXml.Mode1_return_threshold
        parameterStore.DSPParameters.Mode1_upper_threshold = dspParametersXml.Mode1_upper_threshold
        parameterStore.DSPParameters.Mode2_return_threshold = dspParametersXml.Mode2_return_threshold
        parameterStore.DSPParameters.Mode2_upper_threshold = dspParametersXml.Mode2_upper_threshold

        parameterStore.DSPParameters.Spatial_filter_mode_setting = dspParametersXml.Spatial_filter_mode_setting
        parameterStore.DSPParameters.SpatialFilterEnabled = dspParametersXml.SpatialFilterEnabled
        parameterStore.DSPParameters.SpotArea_indication = dspParametersXml.SpotArea_indication
        parameterStore.DSPParameters.Temporal_filter_mode_setting = dspParametersXml.Temporal_filter_mode_setting
        parameterStore.DSPParameters.TemporalFilterEnabled = dspParametersXml.TemporalFilterEnabled
        parameterStore.DSPParameters.Use_correction_tables = dspParametersXml.Use_correction_tables

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub storeCalibrationParametersXml(ByVal calibrationParametersXml As CalibrationParametersXml)

        ' The four dynamic rates are the only calibration values that CalibrationParametersXml has
        ' fields for.
        calibrationParametersXml.Dynamic_rate_one = parameterStore.CalibrationParameters.Dynamic_rate_one
        calibrationParametersXml.Dynamic_rate_two = parameterStore.CalibrationParameters.Dynamic_rate_two
        calibrationParametersXml.Dynamic_rate_three = parameterStore.CalibrationParameters.Dynamic_rate_three
        calibrationParametersXml.Dynamic_rate_four = parameterStore.CalibrationParameters.Dynamic_rate_four

    End Sub

    ''' <summary>
    ''' Restores the four dynamic rates directly into the store's calibration parameters, with no
    ''' validation.
    ''' </summary>
    Private Sub updateCalibrationParametersXml(ByVal calibrationParametersXml As CalibrationParametersXml)

        parameterStore.CalibrationParameters.Dynamic_rate_one = calibrationParametersXml.Dynamic_rate_one
        parameterStore.CalibrationParameters.Dynamic_rate_two = calibrationParametersXml.Dynamic_rate_two
        parameterStore.CalibrationParameters.Dynamic_rate_three = calibrationParametersXml.Dynamic_rate_three
        parameterStore.CalibrationParameters.Dynamic_rate_four = calibrationParametersXml.Dynamic_rate_four
    End Sub

    '-----------------------------------------------------------------------------------------------------
    Private Sub storeTemperatureParametersXml(ByVal temperatureParametersXml As TemperatureParametersXml)

        ' Copies the temperature and humidity limits and the Peltier_on flag unchanged into the
        ' section.
        temperatureParametersXml.Heatsink_too_hot_temp = parameterStore.TemperatureParameters.Heatsink_too_hot_temp
        temperatureParametersXml.Peltier_on = parameterStore.TemperatureParameters.Peltier_on
        temperatureParametersXml.Peltier_too_hot_temp = parameterStore.TemperatureParameters.Peltier_too_hot_temp
        temperatureParametersXml.HumidityResetThreshold = parameterStore.TemperatureParameters.HumidityResetThreshold
        temperatureParametersXml.HumidityWarningThreshold = parameterStore.TemperatureParameters.HumidityWarningThreshold
        temperatureParametersXml.Ulis_30deg_ref_val = parameterStore.TemperatureParameters.Ulis_30deg_ref_val

    End Sub

    Private Sub updateTemperatureParametersXml(ByVal temperatureParametersXml As TemperatureParametersXml)

        ' Reverse of storeTemperatureParametersXml; the six values are assigned straight into the
        ' store in the same field set.
        parameterStore.TemperatureParameters.Heatsink_too_hot_temp = temperatureParametersXml.Heatsink_too_hot_temp
        parameterStore.TemperatureParameters.Peltier_on = temperatureParametersXml.Peltier_on
        parameterStore.TemperatureParameters.Peltier_too_hot_temp = temperatureParametersXml.Peltier_too_hot_temp
        parameterStore.TemperatureParameters.HumidityResetThreshold = temperatureParametersXml.HumidityResetThreshold
        parameterStore.TemperatureParameters.HumidityWarningThreshold = temperatureParametersXml.HumidityWarningThreshold
        parameterStore.TemperatureParameters.Ulis_30deg_ref_val = temperatureParametersXml.Ulis_30deg_ref_val

    End Sub
End Class

''' <summary>
''' Root object of a settings file, holding one instance of each section; because the sections are
''' created by the field initialisers, a new CameraSettings can be filled and saved at once, and its
''' SerializableData base supplies the save(filename) used by XmlSettings.save.
''' </summary>
Public Class CameraSettings
    Inherits SerializableData

#Region "Declared Variables (4)"

    Public displaySettingsXml As New DisplaySettingsXml
    Public dSPParametersXml As New DSPParametersXml
    Public temperatureParametersXml As New TemperatureParametersXml
    Public calibrationParametersXml As New CalibrationParametersXml

#End Region ' Declared Variables

End Class

#Region "Serialisable Parameter Store (4)"

''' <summary>
''' Enumerated display settings are held as Integer so that they can be stored and cast back to
''' their enum types by the helpers in XmlSettings.
''' </summary>
Public Class DisplaySettingsXml
    Inherits SerializableData

#Region "Declared Variables (19)"

    Public ZoomX2 As Boolean
    Public ZoomX4 As Boolean
    Public SpotSensor As Boolean
    Public AmbientSensor As Boolean
    Public TempBar As Boolean
    Public DateTime As Boolean
    Public CustomSplash As Boolean
    Public DateFormatGB As Boolean

    Public ZoomX2Authorisation As Boolean
    Public ZoomX4Authorisation As Boolean
    Public SpotSensorAuthorisation As Boolean
    Public AmbientSensorAuthorisation As Boolean
    Public DateTimeAuthorisation As Boolean

    Public Brightness As Integer
    Public CameraLanguage As Integer
    Public HotColour As Integer
    Public TextColour As Integer
    Public TempUnits As Integer
    Public ColorTheme As Integer

#End Region ' Declared Variables

End Class

''' <summary>
''' Each field here is copied by name in storeDSPParametersXml and updateDSPParameters, so a new DSP
''' setting needs a field here and a line in both helpers to reach the file and come back.
''' </summary>
Public Class DSPParametersXml
    Inherits SerializableData

#Region "Declared Variables (27)"

    Public CentreArea_indication As Integer
    Public Enable_dead_pixel_correction As Boolean
    Public Enable_range_optimisation As Boolean
    Public Gamma_filter_mode_setting As Integer
    Public GammaFilterEnabled As Boolean
    Public Min_Dynamic_Range As Integer
    Public Equalisation_Threshold As Integer
    Public Histogram_Range_High As Integer
    Public Histogram_Range_Low As Integer
    Public Saturated_Pixel_A As Integer
    Public Saturated_Pixel_B As Integer
    Public ZoneSize_A As Integer
    Public ZoneSize_B As Integer

    Public Mode0_return_threshold As Integer
    Public Mode0_upper_threshold As Integer
    Public Mode1_return_threshold As Integer
    Public Mode1_upper_threshold As Integer
    Public Mode2_return_threshold As Integer
    Public Mode2_upper_threshold As Integer

    Public Saturated_pixel_count_zone_0_spot As Integer
    Public Saturated_pixel_count_zone_1_all As Integer
    Public Spatial_filter_mode_setting As Integer
    Public SpatialFilterEnabled As Boolean
    Public SpotArea_indication As Integer
    Public Temporal_filter_mode_setting As Integer
    Public TemporalFilterEnabled As Boolean

    Public Use_correction_tables As Boolean

#End Region ' Declared Variables

End Class

''' <summary>
''' Holds the six temperature values that storeTemperatureParametersXml and
''' updateTemperatureParametersXml move between the file and the store.
''' </summary>
Public Class TemperatureParametersXml
    Inherits SerializableData

#Region "Declared Variables (6)"

    Public Ulis_30deg_ref_val As Integer
    Public Heatsink_too_hot_temp As Integer
    Public Peltier_on As Boolean
    Public Peltier_too_hot_temp As Integer
    Public HumidityWarningThreshold As Integer
    Public HumidityResetThreshold As Integer

#End Region ' Declared Variables

End Class

''' <summary>
''' Holds the four dynamic rates that are the whole of the saved calibration section.
''' </summary>
Public Class CalibrationParametersXml
    Inherits SerializableData

#Region "Declared Variables (4)"

    Public Dynamic_rate_one As Integer
    Public Dynamic_rate_two As Integer
    Public Dynamic_rate_three As Integer
    Public Dynamic_rate_four As Integer

#End Region ' Declared Variables

End Class

#End Region ' Serialisable Parameter Store

End Namespace
