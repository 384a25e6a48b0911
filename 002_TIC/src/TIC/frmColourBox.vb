' Dialog that lets the user pick a colour theme for one thumbnail, the selected thumbnails or
' every thumbnail in the thumbnail panel. On load it localises its captions and fills the theme
' combo from the palette enumeration. For certain camera model strings it then asks whether to
' reset the image's palette to greyscale whitehot before going on. It selects the image's current
' palette in the combo and checks the single-thumbnail option. The firstTime flag stops the
' combo's own set-up selections from being written to images, so only changes made after load
' re-apply the chosen index to the targeted thumbnails.
Imports System.Resources
Imports Utilities

Namespace TIC
Public Class frmColourBox

    ''' <summary>
    ''' thumb is the image that the 'this thumbnail' option targets, and its palette is shown when
    ''' the form loads.
    ''' </summary>
    Public Sub New(ByVal thumb As ImageThumbnail)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.thumb = thumb
        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Properties"
    Private thumb As ImageThumbnail
    ''' <summary>
    ''' Stays True until Load finishes, so the SelectedIndexChanged calls raised while filling and
    ''' presetting the combo change no image. If Load closes the form early, it is never cleared.
    ''' </summary>
    Private firstTime As Boolean = True
#End Region

    ''' <summary>
    ''' Localised captions are read from the TIC.LanguageStrings resources in the assembly that
    ''' holds TIC.gui.
    ''' </summary>
    Private LocRM As New ResourceManager("TIC.LanguageStrings", GetType(TIC.gui).Assembly)

#Region "Form Callbacks"
    Private Sub frmColourBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim showBox As Boolean = False

        grpThumbnailSelection.Text = LocRM.GetString("grpThumbnailSelection")
        optApplyToThisThumb.Text = LocRM.GetString("optApplyToThisThumb")
        optApplyToSelectedThumb.Text = LocRM.GetString("optApplyToSelectedThumb")
        optApplyToAllThumb.Text = LocRM.GetString("optApplyToAllThumb")
        grpColourTheme.Text = LocRM.GetString("StatusReportColScheme")

        initialiseColourCombo()
        ' The shared firstTimePopUp flag is set False here, True after the palette check and False
        ' again in showCurrentColourTheme. After that it mirrors firstTime on every combo change.
        TicBuild.colourBox.firstTimePopUp = False
        Dim currentColBox As ColourPalette.COLOUR_THEMES
        currentColBox = thumb.getImage.Palette

        ' Only the two listed model pairs are checked, and for any other model showBox stays
        ' False, so the dialog opens without a prompt. The first pair prompts on the four night
        ' seeker themes and the second pair on the six themes listed.
        If TicBuild.Config.model = "P7130" Or TicBuild.Config.model = "P7109" Then
            If currentColBox = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT _
            Or currentColBox = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT Or currentColBox = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT _
            Or currentColBox = ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT Then
                showBox = True
            End If
        ElseIf TicBuild.Config.model = "P7225" Or TicBuild.Config.model = "P7250" Then
            If currentColBox = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT _
                Or currentColBox = ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT Or currentColBox = ColourPalette.COLOUR_THEMES.HEATMARKER_RED _
                Or currentColBox = ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED Or currentColBox = ColourPalette.COLOUR_THEMES.HALFCOLOUR_WHITEHOT _
                Or currentColBox = ColourPalette.COLOUR_THEMES.GREENSCALE_WHITEHOT Then
                showBox = True
            Else
                showBox = False
            End If
        End If

        If showBox Then
            ' No is the default button. Yes resets this image to greyscale whitehot and continues.
            ' No closes the dialog and returns before firstTime is cleared, so no palette is
            ' changed.
            If MsgBoxResult.Yes = MsgBox("GREYSCALE WHITEHOT..?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Error") Then
                thumb.getImage.Palette = ColourPalette.COLOUR_THEMES.GREYSCALE_WHITEHOT
            Else
                Me.Close()
                Exit Sub
            End If

        End If

        TicBuild.colourBox.firstTimePopUp = True
        showCurrentColourTheme()
        ' If this option was unchecked, checking it raises its CheckedChanged handler, which
        ' writes the combo index back into this thumbnail. After showCurrentColourTheme that is
        ' normally the image's own palette: palette 3 selects index 3, and 3 is written back. If
        ' the palette was not below the item count, the combo keeps index 0 and 0 is written.
        optApplyToThisThumb.Checked = True

        firstTime = False

    End Sub
#End Region

#Region "Private Functions"
    Private Sub initialiseColourCombo()
        Dim col As New ColourPalette()
        initialiseHR320colourThemes()
        cmbColourThemes.SelectedIndex = 0
    End Sub
    Private Sub initialiseSCcolourThemes()
        Dim col As New ColourPalette()
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.GREYSCALE_WHITEHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.GREYSCALE_BLACKHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT))
        cmbColourThemes.Items.Add(col.getColourThemeString(ColourPalette.COLOUR_THEMES.FULLCOLOUR3_WHITEHOT))

    End Sub
    ''' <summary>
    ''' Adds one combo entry for each palette enumeration value, in the ascending order that
    ''' Enum.GetValues returns. When cameraIdentityKnown is True, which is the default, it then
    ''' removes the four night seeker entries by matching their display strings.
    ''' </summary>
    Private Sub initialiseHR320colourThemes(Optional ByVal cameraIdentityKnown As Boolean = True)
        Dim col As New ColourPalette()
        Dim themeList As Array = [Enum].GetValues(GetType(ColourPalette.COLOUR_THEMES))
        Dim o As Integer
        ' Each enum value is converted to Integer, and getColourThemeString is called with that
        ' number.
        For Each o In themeList
            cmbColourThemes.Items.Add(col.getColourThemeString(o))
        Next
        If cameraIdentityKnown Then
            cmbColourThemes.Items.Remove(col.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_BLACKHOT))
            cmbColourThemes.Items.Remove(col.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_RED_WHITEHOT))
            cmbColourThemes.Items.Remove(col.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_WHITEHOT))
            cmbColourThemes.Items.Remove(col.getColourThemeString(ColourPalette.COLOUR_THEMES.NIGHTSEEKER_GREEN_BLACKHOT))
        End If


    End Sub
    Private Sub showCurrentColourTheme()
        ' The combo index is used directly as the palette value, so combo items must stay in the
        ' same order as the palette values. The night seeker palettes, removed from the end of the
        ' combo, keep its first theme.
        If thumb.getImage.Palette < cmbColourThemes.Items.Count Then
            cmbColourThemes.SelectedIndex = thumb.getImage.Palette
        End If

        TicBuild.colourBox.firstTimePopUp = False
    End Sub
#End Region

#Region "Event Callbacks"

    Private Sub cmbColourThemes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbColourThemes.SelectedIndexChanged
        TicBuild.colourBox.firstTimePopUp = firstTime
        ' During Load firstTime is True, so the indexes set by initialiseColourCombo and
        ' showCurrentColourTheme are not applied to any image.
        If Not firstTime Then

            If optApplyToThisThumb.Checked Then
                Dim im As TicImage = thumb.getImage()
                ' The combo index is assigned as the palette value, and the image is read, changed
                ' and passed back through setImage.
                im.Palette = cmbColourThemes.SelectedIndex
                thumb.setImage(im)

            ElseIf optApplyToSelectedThumb.Checked Then
                Dim tt As ImageThumbnail
                ' Every control in the thumbnail panel is taken as an ImageThumbnail, and only
                ' those with Selected set get the new palette.
                For Each tt In GuiFactory.getInstance.getThumbPanel.Controls
                    If tt.Selected Then
                        Dim im As TicImage = tt.getImage()
                        im.Palette = CType(cmbColourThemes.SelectedIndex, ColourPalette.COLOUR_THEMES)
                        tt.setImage(im)
                    End If
                Next

            Else ' apply to all
                Dim tt As ImageThumbnail
                For Each tt In GuiFactory.getInstance.getThumbPanel.Controls
                    Dim im As TicImage = tt.getImage()
                    im.Palette = CType(cmbColourThemes.SelectedIndex, ColourPalette.COLOUR_THEMES)
                    tt.setImage(im)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when an option is checked and when it is unchecked, so moving to
    ''' another option also re-applies the current index to this thumbnail. Unlike the combo
    ''' handler, these option handlers do not test firstTime.
    ''' </summary>
    Private Sub optApplyToThisThumb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApplyToThisThumb.CheckedChanged
        Dim im As TicImage = thumb.getImage()
        im.Palette = CType(cmbColourThemes.SelectedIndex, ColourPalette.COLOUR_THEMES)
        thumb.setImage(im)
    End Sub

    Private Sub optApplyToSelectedThumb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApplyToSelectedThumb.CheckedChanged
        Dim tt As ImageThumbnail
        For Each tt In GuiFactory.getInstance.getThumbPanel.Controls
            If tt.Selected Then
                Dim im As TicImage = tt.getImage()
                im.Palette = CType(cmbColourThemes.SelectedIndex, ColourPalette.COLOUR_THEMES)
                tt.setImage(im)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the current index to every thumbnail in the panel, selected or not.
    ''' </summary>
    Private Sub optApplyToAllThumb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApplyToAllThumb.CheckedChanged
        Dim tt As ImageThumbnail
        For Each tt In GuiFactory.getInstance.getThumbPanel.Controls
            Dim im As TicImage = tt.getImage()
            im.Palette = CType(cmbColourThemes.SelectedIndex, ColourPalette.COLOUR_THEMES)
            tt.setImage(im)
        Next
    End Sub
#End Region

End Class
End Namespace
