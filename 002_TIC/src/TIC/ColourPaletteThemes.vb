' Defines the colour themes a ColourPalette can carry, stores the chosen theme through the
' ColourTheme property, and turns any theme into display text via LocRM.GetString. Each lookup
' uses a resource key made of "COLOUR_THEME." plus the member name. The property and the lookup
' are independent: getColourThemeString reads its theme from the argument, not the stored one, so
' callers pass ColourTheme in when they want the current theme's text.
Namespace TIC
Partial Public Class ColourPalette


#Region "Public Enumerations"
#Region "Colour Themes"
    ''' <summary>
    ''' Members take implicit values in declared order, from GREYSCALE_WHITEHOT = 0 to
    ''' NIGHTSEEKER_GREEN_BLACKHOT = 16. Inserting or reordering members changes which theme an
    ''' integer cast to this type resolves to.
    ''' </summary>
    Public Enum COLOUR_THEMES
        GREYSCALE_WHITEHOT
        GREYSCALE_BLACKHOT
        HEATFINDER_RED_WHITEHOT
        HEATFINDER_RED_BLACKHOT
        HEATFINDER_SOFTRED_WHITEHOT
        HEATFINDER_SOFTRED_BLACKHOT
        HEATMARKER_RED
        HEATMARKER_SOFTRED
        HALFCOLOUR_WHITEHOT
        FULLCOLOUR1_WHITEHOT
        FULLCOLOUR2_WHITEHOT
        FULLCOLOUR3_WHITEHOT
        GREENSCALE_WHITEHOT
        NIGHTSEEKER_RED_WHITEHOT
        NIGHTSEEKER_RED_BLACKHOT
        NIGHTSEEKER_GREEN_WHITEHOT
        NIGHTSEEKER_GREEN_BLACKHOT
    End Enum
#End Region
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Plain accessor over m_colTheme with no range check, so a value cast from an integer outside
    ''' 0 to 16 is stored as is.
    ''' </summary>
    Public Property [ColourTheme]() As COLOUR_THEMES
        Get
            Return m_colTheme
        End Get
        Set(ByVal Value As COLOUR_THEMES)
            m_colTheme = Value
        End Set
    End Property
#End Region

    Public Function getColourThemeString(ByVal colTheme As COLOUR_THEMES) As String
        ' Each of the 17 members has its own case, and each resource key is "COLOUR_THEME."
        ' followed by the member's exact name. A new member needs both a case here and a matching
        ' resource entry.
        Select Case colTheme
            Case COLOUR_THEMES.GREYSCALE_BLACKHOT
                Return LocRM.GetString("COLOUR_THEME.GREYSCALE_BLACKHOT")
            Case COLOUR_THEMES.GREYSCALE_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.GREYSCALE_WHITEHOT")
            Case COLOUR_THEMES.HEATFINDER_RED_BLACKHOT
                Return LocRM.GetString("COLOUR_THEME.HEATFINDER_RED_BLACKHOT")
            Case COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.HEATFINDER_RED_WHITEHOT")
            Case COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
                Return LocRM.GetString("COLOUR_THEME.HEATFINDER_SOFTRED_BLACKHOT")
            Case COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.HEATFINDER_SOFTRED_WHITEHOT")
            Case COLOUR_THEMES.HEATMARKER_RED
                Return LocRM.GetString("COLOUR_THEME.HEATMARKER_RED")
            Case COLOUR_THEMES.HEATMARKER_SOFTRED
                Return LocRM.GetString("COLOUR_THEME.HEATMARKER_SOFTRED")
            Case COLOUR_THEMES.GREENSCALE_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.GREENSCALE_WHITEHOT")
            Case COLOUR_THEMES.HALFCOLOUR_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.HALFCOLOUR_WHITEHOT")
            Case COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.FULLCOLOUR1_WHITEHOT")
            Case COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.FULLCOLOUR2_WHITEHOT")
            Case COLOUR_THEMES.FULLCOLOUR3_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.FULLCOLOUR3_WHITEHOT")
            Case COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.NIGHTSEEKER_RED_WHITEHOT")
            Case COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT
                Return LocRM.GetString("COLOUR_THEME.NIGHTSEEKER_RED_BLACKHOT")
            Case COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.NIGHTSEEKER_GREEN_WHITEHOT")
            Case COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT
                Return LocRM.GetString("COLOUR_THEME.NIGHTSEEKER_GREEN_BLACKHOT")
        End Select
        ' Reached only for a value outside the defined members, such as CType(17, COLOUR_THEMES),
        ' which returns Nothing rather than throwing.
        Return Nothing
    End Function
End Class
End Namespace
