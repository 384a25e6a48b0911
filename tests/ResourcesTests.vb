Imports System.Globalization
Imports System.Resources
Imports TIC

Public Class ResourcesTests

    <Fact>
    Public Sub KeysLookedUpAcrossTheProgramAreInTheNeutralResources()
        ' Both resource sets are looked up in the assembly that defines gui, so a set missing from
        ' it fails here.
        Dim program As Reflection.Assembly = GetType(gui).Assembly
        Dim strings As New ResourceManager("TIC.LanguageStrings", program)
        For Each key As String In {"MsgBoxStandardErrorHeader", "Flash Format Complete", "PLEASE TRY", "IMAGEDOWNLOADSPEED",
                                   "StatusUlis30DegRef", "mItmVideoDisplay", "writeCamera", "ALLOW_RAW_IMAGE_DOWNLOAD",
                                   "MsgBoxTimeNotSet", "COLOUR_THEME.NIGHTSEEKER_GREEN_BLACKHOT"}
            ' The invariant culture reads only the neutral resources, and the key is passed as the
            ' assert message so a failure names the missing key.
            Assert.False(String.IsNullOrEmpty(strings.GetString(key, CultureInfo.InvariantCulture)), key)
        Next
        Assert.Equal("Image Zoom", New ResourceManager("RALLEREX.LanguageStrings", program).GetString("ImageZoom", CultureInfo.InvariantCulture))
    End Sub
End Class
