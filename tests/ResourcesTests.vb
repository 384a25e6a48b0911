Imports System.Globalization
Imports System.Resources
Imports System.Threading
Imports TIC

Public Class ResourcesTests

    <Fact>
    Public Sub LanguageStringsFollowTheUserInterfaceCulture()
        Dim settings As New DisplaySettings()
        settings.ColourTheme = ColourPalette.COLOUR_THEMES.GREYSCALE_BLACKHOT
        Assert.Equal({"Black", "Greyscale Black Hot"}, textsIn("en-GB", settings))
        Assert.Equal({"Noir", "Niveaux de gris - noir chaud"}, textsIn("fr-FR", settings))
        Assert.Equal({"Schwarz", "Graustufen - schwarz heiß"}, textsIn("de-DE", settings))
    End Sub

    Private Shared Function textsIn(ByVal culture As String, ByVal settings As DisplaySettings) As String()
        Dim saved As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(culture)
            Return {settings.getTextColourString(DisplaySettings.COLOUR.BLACK), settings.getColourThemeString()}
        Finally
            Thread.CurrentThread.CurrentUICulture = saved
        End Try
    End Function

    <Fact>
    Public Sub KeysLookedUpAcrossTheProgramAreInTheNeutralResources()
        Dim program As Reflection.Assembly = GetType(gui).Assembly
        Dim strings As New ResourceManager("TIC.LanguageStrings", program)
        For Each key As String In {"MsgBoxStandardErrorHeader", "Flash Format Complete", "PLEASE TRY", "IMAGEDOWNLOADSPEED",
                                   "StatusUlis30DegRef", "mItmVideoDisplay", "writeCamera", "ALLOW_RAW_IMAGE_DOWNLOAD",
                                   "MsgBoxTimeNotSet", "COLOUR_THEME.NIGHTSEEKER_GREEN_BLACKHOT"}
            Assert.False(String.IsNullOrEmpty(strings.GetString(key, CultureInfo.InvariantCulture)), key)
        Next
        Assert.Equal("Image Zoom", New ResourceManager("RALLEREX.LanguageStrings", program).GetString("ImageZoom", CultureInfo.InvariantCulture))
    End Sub

    <Fact>
    Public Sub FormResourcesCarryTheirFormsNames()
        Using errors As New frmErrorDefinitions()
            Assert.Equal(New Size(890, 1268), CType(errors.Controls(0), PictureBox).Image.Size)
        End Using
        Dim program As Reflection.Assembly = GetType(gui).Assembly
        Dim names As String() = program.GetManifestResourceNames()
        For Each form As String In {"TIC.frmAbout", "TIC.frmEngineering", "TIC.frmRemoteControl", "TIC.frmStatusReport",
                                    "TIC.frmViewLog", "RALLEREX.ImageZoom"}
            Assert.Contains(form & ".resources", names)
        Next
        Assert.IsType(Of ImageListStreamer)(New ResourceManager("TIC.frmEngineering", program).GetObject("imgFlags.ImageStream"))
    End Sub
End Class
