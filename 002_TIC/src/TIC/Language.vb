Imports System.Globalization
Imports System.Threading

Namespace TIC
''' <summary>
''' The language of the user interface. The choice is kept between runs in the program's
''' settings; load applies it to the calling thread, so TIC.LanguageStrings answers in it.
''' </summary>
Public Class Language

    Enum supportedLanguages
        ENGLISH
        FRENCH
        GERMAN
    End Enum

    Public chosenLanguage As supportedLanguages = supportedLanguages.ENGLISH

    Public Sub save()
        SaveSetting("TIC", "Settings", "Language", chosenLanguage.ToString())
    End Sub

    Public Sub load()
        Dim saved As String = GetSetting("TIC", "Settings", "Language", supportedLanguages.ENGLISH.ToString())
        If Not [Enum].TryParse(saved, chosenLanguage) Then
            chosenLanguage = supportedLanguages.ENGLISH
        End If
        Select Case chosenLanguage
            Case supportedLanguages.FRENCH
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("fr-FR")
            Case supportedLanguages.GERMAN
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
            Case Else
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-GB")
        End Select
    End Sub

End Class
End Namespace
