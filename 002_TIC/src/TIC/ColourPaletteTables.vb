Namespace TIC
Partial Public Class ColourPalette

#Region " Colour look-up tables "

    ''' <summary>
    ''' Picture levels from this one up are the hot part of an image that a heat finder marks.
    ''' </summary>
    Private Const HOT_LEVEL As Integer = 192
    ''' <summary>
    ''' Temperature levels (0-63) from this one up are marked by a heat marker.
    ''' </summary>
    Private Const HEATMARKER_HOT_LEVEL As Integer = 40

    ''' <summary>
    ''' Fills every colour table before any of them is first used. A flat table holds 256 entries
    ''' of blue, green, red (0-255), one for each picture level (0 cold, 255 hot). A heat-marker
    ''' table has a row for each temperature level 0-63, holding blue, green, red (6-bit, 0-63)
    ''' for each picture level 0-63.
    ''' </summary>
    Shared Sub New()
        For i As Integer = 0 To 255
            setColour(LUT_GREYSCALE_WHITEHOT, i, Color.FromArgb(i, i, i))
            setColour(LUT_GREYSCALE_BLACKHOT, i, Color.FromArgb(255 - i, 255 - i, 255 - i))
            setColour(LUT_GREENSCALE_WHITEHOT, i, Color.FromArgb(0, i, 0))

            ' Heat finders: a grey picture with its hot part in red (soft red: pink).
            setColour(LUT_HEATFINDER_RED_WHITEHOT, i, heatFinder(i, i, False))
            setColour(LUT_HEATFINDER_RED_BLACKHOT, i, heatFinder(i, 255 - i, False))
            setColour(LUT_HEATFINDER_SOFTRED_WHITEHOT, i, heatFinder(i, i, True))
            setColour(LUT_HEATFINDER_SOFTRED_BLACKHOT, i, heatFinder(i, 255 - i, True))

            ' Colour scales, cold to hot: half grey then colour; iron; rainbow; black-red-yellow-white.
            setColour(LUT_HALFCOLOUR_WHITEHOT, i, gradient(i, New Integer() {0, 127, 128, 170, 212, 255}, _
                New Color() {Color.Black, Color.FromArgb(127, 127, 127), Color.Blue, Color.Lime, Color.Yellow, Color.Red}))
            setColour(LUT_FULLCOLOUR1_WHITEHOT, i, gradient(i, New Integer() {0, 64, 128, 192, 255}, _
                New Color() {Color.Black, Color.FromArgb(40, 0, 140), Color.FromArgb(200, 0, 100), Color.FromArgb(255, 150, 0), Color.FromArgb(255, 255, 210)}))
            setColour(LUT_FULLCOLOUR2_WHITEHOT, i, gradient(i, New Integer() {0, 64, 128, 192, 255}, _
                New Color() {Color.Blue, Color.Cyan, Color.Lime, Color.Yellow, Color.Red}))
            setColour(LUT_FULLCOLOUR3_WHITEHOT, i, gradient(i, New Integer() {0, 96, 192, 255}, _
                New Color() {Color.Black, Color.Red, Color.Yellow, Color.White}))

            ' Night seekers: a red or a green scale.
            setColour(LUT_NIGHTSEEKER_RED_WHITEHOT, i, Color.FromArgb(i, 0, 0))
            setColour(LUT_NIGHTSEEKER_RED_BLACKHOT, i, Color.FromArgb(255 - i, 0, 0))
            setColour(LUT_NIGHTSEEKER_GREEN_WHITEHOT, i, Color.FromArgb(0, i, 0))
            setColour(LUT_NIGHTSEEKER_GREEN_BLACKHOT, i, Color.FromArgb(0, 255 - i, 0))
        Next

        ' Heat markers: a grey picture with the pixels of a hot temperature in red (soft red: pink).
        LUT_HEAMARKER_RED = makeHeatMarkerTable(False)
        LUT_HEATMARKER_SOFTRED = makeHeatMarkerTable(True)
    End Sub

    ''' <summary>
    ''' Puts the colour of picture level i in a flat table, making the table at its first colour.
    ''' </summary>
    Private Shared Sub setColour(ByRef table() As Integer, ByVal i As Integer, ByVal c As Color)
        If table Is Nothing Then
            ReDim table(3 * 256 - 1)
        End If
        table(3 * i) = c.B
        table(3 * i + 1) = c.G
        table(3 * i + 2) = c.R
    End Sub

    Private Shared Function heatFinder(ByVal level As Integer, ByVal grey As Integer, ByVal soft As Boolean) As Color
        If level < HOT_LEVEL Then
            Return Color.FromArgb(grey, grey, grey)
        ElseIf soft Then
            Return Color.FromArgb(255, level \ 2, level \ 2)
        Else
            Return Color.FromArgb(level, 0, 0)
        End If
    End Function

    ''' <summary>
    ''' The colour at a level between colour stops, each channel linear from stop to stop.
    ''' </summary>
    Private Shared Function gradient(ByVal level As Integer, ByVal stops() As Integer, ByVal colours() As Color) As Color
        Dim k As Integer = 0
        While k < stops.Length - 2 AndAlso level > stops(k + 1)
            k += 1
        End While
        Dim f As Double = (level - stops(k)) / (stops(k + 1) - stops(k))
        Dim a As Color = colours(k)
        Dim b As Color = colours(k + 1)
        Return Color.FromArgb(CInt(a.R + f * (CInt(b.R) - a.R)), CInt(a.G + f * (CInt(b.G) - a.G)), CInt(a.B + f * (CInt(b.B) - a.B)))
    End Function

    Private Shared Function makeHeatMarkerTable(ByVal soft As Boolean) As Integer()()
        Dim table(63)() As Integer
        For temperature As Integer = 0 To 63
            Dim row(3 * 64 - 1) As Integer
            For grey As Integer = 0 To 63
                Dim b As Integer = grey, g As Integer = grey, r As Integer = grey
                If temperature >= HEATMARKER_HOT_LEVEL Then
                    If soft Then
                        r = 63
                        b = 32 + grey \ 2
                        g = b
                    Else
                        r = 32 + grey \ 2
                        b = 0
                        g = 0
                    End If
                End If
                row(3 * grey) = b
                row(3 * grey + 1) = g
                row(3 * grey + 2) = r
            Next
            table(temperature) = row
        Next
        Return table
    End Function

#End Region

End Class
End Namespace
