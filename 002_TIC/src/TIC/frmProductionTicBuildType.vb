' Lets an operator pick a camera build type, then turns a comma-separated initialisation file for
' that type into display settings and sends them to the camera. Each build button only records a
' model string in TicBuild.Config.model, sets the verdict and closes the form.
' loadDisplaySettingConfigFile then maps that model to a CSV under the working directory and hands
' it to configBuildType. The custom button instead asks for a CSV and an optional bitmap and calls
' configBuildType at once. configBuildType routes each line by its open group to one of four
' handlers that fill the shared settings object, and ticBuildVerdict reports whether the last
' choice or load succeeded.
Option Explicit On 

Imports Utilities

Namespace TIC
Public Class frmProductionTicBuildType
    Inherits System.Windows.Forms.Form

    Private Const INIFILE As String = "Initialisation files"
    ''' <summary>
    ''' Shared by the four group handlers and created once per form, so a second load only
    ''' overwrites the keys its file contains and keeps earlier values for the rest.
    ''' </summary>
    Dim settings As New DisplaySettings
    ''' <summary>
    ''' When False, configBuildType reads nothing and only closes the form; set through runTest.
    ''' </summary>
    Dim m_runTest As Boolean = True
    ''' <summary>
    ''' Read through ticBuildVerdict: True after a build button or a completed load, False after
    ''' Exit or a failed load.
    ''' </summary>
    Dim m_ticBuildVerdict As Boolean = False
    Dim LocRM As System.Resources.ResourceManager

    Public Sub New()
        MyBase.New()

        LocRM = New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnHR320Standard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHR320Standard.Click
        ' Only records the model; no file is read here, and loadDisplaySettingConfigFile turns the
        ' model into a file path afterwards.
        TicBuild.Config.model = "P7130"
        m_ticBuildVerdict = True
        Close()
    End Sub

    Private Sub btnHR3209HERTZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHR3209HERTZ.Click
        TicBuild.Config.model = "P7109"
        m_ticBuildVerdict = True
        Close()
    End Sub

    Private Sub btnArgus4LiteBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4LiteBasic.Click
        TicBuild.Config.model = "P7130_LT"
        m_ticBuildVerdict = True
        Close()
    End Sub


    Private Sub btnArgus4Spot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4Spot.Click
        TicBuild.Config.model = "P7130_LT_S"
        m_ticBuildVerdict = True
        Close()
    End Sub

    Private Sub btnArgus4LiteColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4LiteColour.Click
        TicBuild.Config.model = "P7130_LT_C"
        m_ticBuildVerdict = True
        Close()
    End Sub

    Private Sub btnArgus4SpotColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4SpotColour.Click
        TicBuild.Config.model = "P7130_LT_SC"
        m_ticBuildVerdict = True
        Close()
    End Sub

    Private Sub btnSC25Standard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSC25Standard.Click
        TicBuild.Config.model = "P7225"
        m_ticBuildVerdict = True
        Close()
    End Sub

    Private Sub btnSC50Standard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSC50Standard.Click
        TicBuild.Config.model = "P7250"
        m_ticBuildVerdict = True
        Close()
    End Sub


    ''' <summary>
    ''' Builds the path as WorkingDir\Production\Initialisation\&lt;model&gt;.csv, so model P7225
    ''' reads P7225.csv. A model with no case, such as the P7130CUSTOM set by the custom button,
    ''' leaves everything unchanged.
    ''' </summary>
    Public Sub loadDisplaySettingConfigFile()

        Select Case TicBuild.Config.model
            Case "P7130"
                configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7130.csv")
            Case "P7109"
                configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7109.csv")
            Case "P7130_LT"
                configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7130_LT.csv")
            Case "P7130_LT_S"
                configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7130_LT_S.csv")
            Case "P7130_LT_C"
                configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7130_LT_C.csv")
            Case "P7130_LT_SC"
                configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7130_LT_SC.csv")
            Case "P7225"
                configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7225.csv")
            Case "P7250"
                configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7250.csv")
        End Select

    End Sub
    ''' <summary>
    ''' Handles lines of the display group: column 0 is the key and paramSetting is column 1. CBool
    ''' accepts True/False or numbers (0 is False, any other number True); other text throws, and
    ''' configBuildType's handler catches it. Unknown keys, including the group header line itself,
    ''' match no case and are ignored.
    ''' </summary>
    Private Sub ShowOnCameraDisplay(ByVal splitout As Array, ByVal paramSetting As String)

        Select Case splitout(0)

            Case "Date and Time"
                settings.DateTime = CBool(paramSetting)

            Case "Spot Temperature Sensor"
                settings.SpotSensor = CBool(paramSetting)

            Case "Ambient Temperature Sensor"
                settings.AmbientSensor = CBool(paramSetting)

            Case "Training Bar"
                settings.TempBar = CBool(paramSetting)

            Case "Custom Splash"
                settings.CustomSplash = CBool(paramSetting)

            Case "US Date Format"
                settings.DateFormatUS = CBool(paramSetting)

            Case "Zoom x2 Disable"
                settings.ZoomX2 = CBool(paramSetting)

            Case "Zoom x4 Disable"
                settings.ZoomX4 = CBool(paramSetting)

            Case "Button Menu"
                settings.ButtonMenu = CBool(paramSetting)

        End Select


    End Sub


    ''' <summary>
    ''' Same key/value scheme as ShowOnCameraDisplay, but for the authorisation flags; the Date and
    ''' Time and Button Menu keys here set the Authorisation fields, not the display fields that
    ''' share those keys in the other group.
    ''' </summary>
    Private Sub Authorisation(ByVal splitout As Array, ByVal paramSetting As String)

        Select Case splitout(0)

            Case "Zoom x2"
                settings.ZoomX2Authorisation = CBool(paramSetting)

            Case "Zoom x4"
                settings.ZoomX4Authorisation = CBool(paramSetting)

            Case "Spot Function"
                settings.SpotSensorAuthorisation = CBool(paramSetting)

            Case "Date and Time"
                settings.DateTimeAuthorisation = CBool(paramSetting)

            Case "Ambient Function"
                settings.AmbientSensorAuthorisation = CBool(paramSetting)

            Case "Mode Symbol"
                settings.ModeSymbolAuthorisation = CBool(paramSetting)

            Case "IR Colour Scheme"
                settings.IRColourSchemeAuthorisation = CBool(paramSetting)

            Case "IR Image Scroll"
                settings.IRImageScrollAuthorisation = CBool(paramSetting)

            Case "Zoom Colour Scroll"
                settings.ZoomImageScrollAuthorisation = CBool(paramSetting)

            Case "Button Menu"
                settings.ButtonMenuAuthorisation = CBool(paramSetting)

            Case "DEMO MODE"
                settings.DEMOMODEAuthorisation = CBool(paramSetting)

            Case "Unallocated 4"
                settings.Spare4Authorisation = CBool(paramSetting)

            Case "Unallocated 5"
                settings.Spare5Authorisation = CBool(paramSetting)

            Case "Unallocated 6"
                settings.Spare6Authorisation = CBool(paramSetting)

            Case "Unallocated 7"
                settings.Spare7Authorisation = CBool(paramSetting)

        End Select


    End Sub


    Private Sub ScreenColourSettings(ByVal splitout As Array, ByVal paramSetting As String)

        Select Case splitout(0)

            Case "Colour Theme"
                ' The text must convert to a COLOUR_THEMES member; a value that cannot convert
                ' throws and ends the load through configBuildType's handler.
                settings.ColourTheme = CType(paramSetting, ColourPalette.COLOUR_THEMES)

            Case "Brightness"
                ' Non-numeric text throws here and ends the load the same way.
                settings.Brightness = CInt(paramSetting)

            Case "Text Colour"
                ' The value is the COLOUR number the engineering export writes: "0" gives white;
                ' any other value gives black.
                settings.TextColour = IIf(paramSetting = "0", DisplaySettings.COLOUR.WHITE, DisplaySettings.COLOUR.BLACK)

        End Select


    End Sub
    Private Sub otherOptions(ByVal splitout As Array, ByVal paramSetting As String)

        Select Case splitout(0)
            ' Only the exact text Celsius gives centigrade; any other value, including an empty
            ' one, gives Fahrenheit.
            Case "Temperature Units"
                settings.TempUnits = IIf(paramSetting = "Celsius", DisplaySettings.TEMP_UNITS.CENTIGRADE, DisplaySettings.TEMP_UNITS.FAHRENHEIT)

        End Select


    End Sub

    ''' <summary>
    ''' Reads the CSV line by line as a small state machine: a Group header opens a group, Group -
    ''' End closes it, and every line in between goes to that group's handler. Headers are
    ''' recognised only while no group is open, and lines outside any group or under an unknown
    ''' header are skipped.
    ''' </summary>
    Private Sub configBuildType(ByVal file As String)

        Dim sr As IO.StreamReader = Nothing
        Dim splitout As Array
        Dim currentGroup As String = ""

        If m_runTest Then

            Try
                Cursor.Current = Cursors.WaitCursor  'start the hour glass
                sr = New IO.StreamReader(file) 'open the initialisation file
                'Loop through until we get to the end of the file
                Do While sr.Peek <> -1

                    ' Inside a group, a line with no comma has no element 1, so reading
                    ' splitout(1) below throws and the Catch ends the load.
                    splitout = Split(sr.ReadLine, ",")

                    ' Blank lines and lines with an empty first column are skipped without
                    ' changing the open group.
                    If splitout(0) <> "" Then

                        If splitout(0) = "Group - End" Then
                            currentGroup = ""
                        ElseIf currentGroup = "" Then

                            Select Case splitout(0)

                                Case "Group - Show on Camera Display"
                                    currentGroup = CStr(splitout(0))

                                Case "Group - Screen Colour Settings"
                                    currentGroup = CStr(splitout(0))

                                Case "Group - Authorisation"
                                    currentGroup = CStr(splitout(0))

                                Case "Group - Misc"
                                    currentGroup = CStr(splitout(0))

                            End Select

                        End If

                        ' The header line that has just opened a group also reaches this dispatch;
                        ' its key matches no case in the handler, so it only needs a second
                        ' column.
                        If currentGroup = "Group - Show on Camera Display" Then

                            ShowOnCameraDisplay(splitout, CStr(splitout(1)))

                        ElseIf currentGroup = "Group - Screen Colour Settings" Then

                            ScreenColourSettings(splitout, CStr(splitout(1)))

                        ElseIf currentGroup = "Group - Authorisation" Then

                            Authorisation(splitout, CStr(splitout(1)))

                        ElseIf currentGroup = "Group - Misc" Then

                            otherOptions(splitout, CStr(splitout(1)))

                        End If
                    End If

                Loop
                ' Only reached when the whole file has been read; an error before this closes the
                ' reader in the handler below.
                sr.Close() 'close the file


                'send ini file to tic
                TicCmdObj.setDisplaySettings(False, settings.compile)
                ' The compiled settings go to the camera twice, first with False and then with
                ' True; both calls must succeed before the message is shown and the verdict
                ' becomes True.
                TicCmdObj.setDisplaySettings(True, settings.compile)

                Cursor.Current = Cursors.Default ' kill the hour glass
                TicMessage.PopupMsgBox("Initialisation acknowledged by Camera.", 1000)

                m_ticBuildVerdict = True
            Catch ex As Exception
                Cursor.Current = Cursors.Default  'kill the hour glass
                If sr IsNot Nothing Then sr.Close() 'close the file
                MsgBox(ex.Message, MsgBoxStyle.Critical, "File Not Found")
                m_ticBuildVerdict = False
            End Try


        Else
            ' With runTest False the file is never opened and the verdict is left as it was.
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Chooses a custom CSV and optionally a bitmap splash, then loads the CSV at once. Cancelling
    ''' the first dialog changes nothing; cancelling the splash dialog keeps the new CSV path but
    ''' loads nothing.
    ''' </summary>
    Private Sub btnCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustom.Click

        Dim initFilePath As Integer
        Dim initFileName As Integer
        Dim customSplashScreenPath As Integer
        Dim customSplashScreenName As Integer
        Dim reSelectCustomSplash As Boolean = False

        'get the path needed
        Dim pgmNV_FileOpen As New OpenFileDialog()
        Dim pgmCSS_FileOpen As New OpenFileDialog()

        With pgmNV_FileOpen
            ' Strips the dot, giving csv.
            .DefaultExt = ".csv".Substring(".csv".IndexOf(".") + 1)
            ' A three-character path such as C:\ is taken as a folder with no file. Otherwise the
            ' name is cut between the last backslash and the last dot: for C:\inits\abc.csv the
            ' start is 9 and the length 12-1-8 = 3, giving abc.
            If TicBuild.Config.customInitFilePath.Length = 3 Then ' no file name saved in registry
                .FileName = ""
            Else
                initFilePath = TicBuild.Config.customInitFilePath.LastIndexOf("\") + 1
                initFileName = TicBuild.Config.customInitFilePath.LastIndexOf(".") - 1 - TicBuild.Config.customInitFilePath.LastIndexOf("\")
                .FileName = TicBuild.Config.customInitFilePath.Substring(initFilePath, initFileName)
            End If
            .Filter = "Initialisation files (*.csv)|*.csv"
            .FilterIndex = 1
            ' Everything up to and including the last backslash, for example C:\inits\.
            .InitialDirectory = TicBuild.Config.customInitFilePath.Substring(0, TicBuild.Config.customInitFilePath.LastIndexOf("\") + 1)
            .Title = "Load Initialisation File"
        End With

        If pgmNV_FileOpen.ShowDialog() = DialogResult.OK Then
            TicBuild.Config.customInitFilePath = pgmNV_FileOpen.FileName
            If DialogResult.Yes = MessageBox.Show("Do you wish to install custom splash screen.", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                'get file path
                With pgmCSS_FileOpen
                    .DefaultExt = ".bmp".Substring(".bmp".IndexOf(".") + 1)
                    ' Same name extraction as for the CSV, with an empty stored path also treated
                    ' as no file.
                    If (TicBuild.Config.customSplashScreenPath.Length = 3) Or (TicBuild.Config.customSplashScreenPath = "") Then 'no file name
                        .FileName = ""
                    Else
                        customSplashScreenPath = TicBuild.Config.customSplashScreenPath.LastIndexOf("\") + 1
                        customSplashScreenName = TicBuild.Config.customSplashScreenPath.LastIndexOf(".") - 1 - TicBuild.Config.customSplashScreenPath.LastIndexOf("\")
                        .FileName = TicBuild.Config.customSplashScreenPath.Substring(customSplashScreenPath, customSplashScreenName)
                    End If
                    .Filter = "Custom Splash (*.bmp)|*.bmp"
                    .FilterIndex = 1
                    ' An empty stored path starts the dialog at C:\.
                    .InitialDirectory = IIf(TicBuild.Config.customSplashScreenPath = "", "C:\", TicBuild.Config.customSplashScreenPath.Substring(0, TicBuild.Config.customSplashScreenPath.LastIndexOf("\") + 1))
                    .Title = "Select Custom Splash Screen"
                End With

                If pgmCSS_FileOpen.ShowDialog() = DialogResult.OK Then
                    'save file path
                    TicBuild.Config.customSplashScreenPath = pgmCSS_FileOpen.FileName
                Else
                    reSelectCustomSplash = True
                End If

            Else
                ' Answering No clears any earlier splash path before the load.
                TicBuild.Config.customSplashScreenPath = ""
            End If
            'save nv and css path and file in registry
            If Not reSelectCustomSplash Then
                ' configBuildType is handed the chosen path directly, because
                ' loadDisplaySettingConfigFile has no case for this model.
                TicBuild.Config.model = "P7130CUSTOM"
                configBuildType(pgmNV_FileOpen.FileName)

            End If


        End If


    End Sub

    ''' <summary>
    ''' Declared without a type, so it returns Object and callers receive the Boolean boxed.
    ''' </summary>
    ReadOnly Property ticBuildVerdict()

        Get
            Return m_ticBuildVerdict
        End Get

    End Property

    ''' <summary>
    ''' Must be set before a load is triggered, since configBuildType checks it on each call.
    ''' </summary>
    WriteOnly Property runTest() As Boolean
        Set(ByVal value As Boolean)
            m_runTest = value
        End Set
    End Property

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        m_ticBuildVerdict = False
        Close()
    End Sub

    ''' <summary>
    ''' A model of exactly P7130 enables the two buttons that set P7130 and P7109 and disables the
    ''' two that set P7225 and P7250; any other value does the reverse. The remaining build buttons
    ''' keep their designer state.
    ''' </summary>
    Private Sub frmProductionTicBuildType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TicBuild.Config.model = "P7130" Then
            btnHR320Standard.Enabled = True
            btnHR3209HERTZ.Enabled = True
            btnSC25Standard.Enabled = False
            btnSC50Standard.Enabled = False
            Me.Text = "Please select Argus 4 HR320 build type."
        Else
            btnHR320Standard.Enabled = False
            btnHR3209HERTZ.Enabled = False
            btnSC25Standard.Enabled = True
            btnSC50Standard.Enabled = True
            Me.Text = "Please select Argus SC build type."

        End If


    End Sub
End Class
End Namespace
