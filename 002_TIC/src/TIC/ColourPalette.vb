' Declares, as one part of the partial class ColourPalette, the integer lookup tables for the
' greyscale, heat finder, green, half colour, full colour, heat marker, night seeker and custom
' colour schemes, plus a resource manager and a theme field for each instance. Every array here is
' declared without bounds, so each holds Nothing until code assigns an array to it. Because the
' tables are Shared, one assignment is seen by every ColourPalette instance and by any caller that
' reads them through the class name.
Option Explicit On
Imports TIC.TIC_LIBS
Namespace TIC
''' <summary>
''' Summary description for ColourPallete
''' </summary>
Partial Public Class ColourPalette

    ''' <summary>
    ''' Instance field initializer, so a new ResourceManager is created for every ColourPalette
    ''' before its constructor body runs; it looks up resources named under the base name
    ''' "TIC.LanguageStrings" in the assembly that contains the gui type.
    ''' </summary>
    Dim LocRM As System.Resources.ResourceManager = New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Integer elements, one per table entry; being Public Shared, callers can replace single
    ''' elements or the whole array, and any such change is seen by all instances at once.
    ''' </summary>
    Public Shared LUT_GREYSCALE_BLACKHOT() As Integer

    ''' <summary>
    ''' Held per instance, unlike the shared tables, so two palettes can keep different themes while
    ''' reading the same arrays; it starts at its type's default value until assigned.
    ''' </summary>
    Private m_colTheme As COLOUR_THEMES

    ''' <summary>
    ''' Black hot and white hot tables are separate arrays, so changing one never alters the other.
    ''' </summary>
    Public Shared LUT_GREYSCALE_WHITEHOT() As Integer
    ''' <summary>
    ''' Heat finder tables come as red and soft red pairs, each with a black hot and a white hot
    ''' array.
    ''' </summary>
    Public Shared LUT_HEATFINDER_RED_BLACKHOT() As Integer
    Public Shared LUT_HEATFINDER_RED_WHITEHOT() As Integer
    Public Shared LUT_HEATFINDER_SOFTRED_BLACKHOT() As Integer
    Public Shared LUT_HEATFINDER_SOFTRED_WHITEHOT() As Integer
    ''' <summary>
    ''' Only a white hot table is declared for the green scheme.
    ''' </summary>
    Public Shared LUT_GREENSCALE_WHITEHOT() As Integer

    ''' <summary>
    ''' The half colour table and the three numbered full colour tables are all white hot only; each
    ''' is an independent array.
    ''' </summary>
    Public Shared LUT_HALFCOLOUR_WHITEHOT() As Integer
    Public Shared LUT_FULLCOLOUR1_WHITEHOT() As Integer
    Public Shared LUT_FULLCOLOUR2_WHITEHOT() As Integer
    Public Shared LUT_FULLCOLOUR3_WHITEHOT() As Integer


    ''' <summary>
    ''' Private, so only code inside ColourPalette, in any part of the partial class, can read or
    ''' assign these 64 row arrays, numbered 0 to 63.
    ''' </summary>
    Private Shared LUT_HEAMARKER_RED_ROW0() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW1() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW2() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW3() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW4() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW5() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW6() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW7() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW8() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW9() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW10() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW11() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW12() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW13() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW14() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW15() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW16() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW17() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW18() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW19() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW20() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW21() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW22() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW23() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW24() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW25() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW26() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW27() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW28() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW29() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW30() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW31() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW32() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW33() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW34() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW35() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW36() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW37() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW38() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW39() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW40() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW41() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW42() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW43() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW44() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW45() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW46() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW47() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW48() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW49() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW50() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW51() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW52() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW53() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW54() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW55() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW56() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW57() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW58() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW59() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW60() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW61() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW62() As Integer
    Private Shared LUT_HEAMARKER_RED_ROW63() As Integer
    ''' <summary>
    ''' Jagged array, an array whose elements are Integer arrays, so LUT_HEAMARKER_RED(r)(c) picks
    ''' row r first and column c second, and rows may differ in length; reading an element before
    ''' the outer array and that row are assigned throws a NullReferenceException.
    ''' </summary>
    Public Shared LUT_HEAMARKER_RED()() As Integer

    ''' <summary>
    ''' A second private set of 64 row arrays, numbered 0 to 63, kept apart from the red set so that
    ''' each scheme keeps its own values.
    ''' </summary>
    Private Shared LUT_HEAMARKER_SOFTRED_ROW0() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW1() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW2() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW3() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW4() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW5() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW6() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW7() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW8() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW9() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW10() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW11() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW12() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW13() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW14() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW15() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW16() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW17() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW18() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW19() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW20() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW21() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW22() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW23() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW24() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW25() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW26() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW27() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW28() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW29() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW30() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW31() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW32() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW33() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW34() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW35() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW36() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW37() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW38() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW39() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW40() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW41() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW42() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW43() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW44() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW45() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW46() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW47() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW48() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW49() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW50() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW51() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW52() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW53() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW54() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW55() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW56() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW57() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW58() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW59() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW60() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW61() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW62() As Integer
    Private Shared LUT_HEAMARKER_SOFTRED_ROW63() As Integer
    ''' <summary>
    ''' Public jagged array for the soft red heat marker scheme, indexed row first and column second
    ''' like LUT_HEAMARKER_RED.
    ''' </summary>
    Public Shared LUT_HEATMARKER_SOFTRED()() As Integer


    ''' <summary>
    ''' Night seeker tables come as red and green pairs, each with a white hot and a black hot
    ''' array.
    ''' </summary>
    Public Shared LUT_NIGHTSEEKER_RED_WHITEHOT() As Integer
    Public Shared LUT_NIGHTSEEKER_RED_BLACKHOT() As Integer
    Public Shared LUT_NIGHTSEEKER_GREEN_WHITEHOT() As Integer
    Public Shared LUT_NIGHTSEEKER_GREEN_BLACKHOT() As Integer

    ''' <summary>
    ''' A single one-dimensional array, unlike the two jagged heat marker tables above, so it is
    ''' indexed with one subscript only.
    ''' </summary>
    Public Shared LUT_HEATMARKER_CUSTOM() As Integer
End Class
End Namespace
