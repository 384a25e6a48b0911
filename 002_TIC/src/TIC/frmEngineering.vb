Option Strict On
Imports Balloon.NET
Imports Utilities.IO
Imports Utilities.TicExtensions
Imports Utilities.Calibration
Imports Utilities.Time
Imports TicControlLibrary
Imports Utilities


Namespace TIC
Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' A Const is fixed when the assembly is built and copied into each place that uses it, so a
    ''' new value takes effect only after a rebuild. Being Private, it can be reached from every
    ''' Partial declaration of frmEngineering but from no other class.
    ''' </summary>
    Private Const DYNAMIC_RATE_STEPS As Integer = 2
    ''' <summary>
    ''' Like the constant above, this text is compiled in and cannot be reassigned at run time. It
    ''' contains spaces, so code that joins it into a command line or path has to allow for them.
    ''' </summary>
    Private Const INIFILE As String = "Initialisation files"

    ''' <summary>
    ''' Point is a structure, so copying it into a local and changing X or Y leaves this field
    ''' unchanged. It holds (0, 0) until assigned.
    ''' </summary>
    Private pixelLocation As System.Drawing.Point
    ''' <summary>
    ''' The field has the same name as its type, so inside this class the bare name frmViewLog means
    ''' this field. It holds Nothing until a form is assigned, and any member call on it before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private frmViewLog As frmViewLog
    ''' <summary>
    ''' An IContainer disposes every component added to it when it is itself disposed. The field is
    ''' Nothing until assigned, so code that adds to it or disposes it has to allow for that.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Private settings As DisplaySettings

    'DataGrid Variables
    Private killPixelTable As DataTable
    ''' <summary>
    ''' Like killPixelTable, this holds Nothing until a DataTable is assigned. A DataTable keeps its
    ''' rows in memory, and its columns must exist before rows with values can be added. A grid
    ''' bound to it shows later row changes without being bound again.
    ''' </summary>
    Private deadPixelTable As DataTable
    Private curCursorDirection As CURSOR_POSITION

#Region " GUI Controls "

    ''' <summary>
    ''' WithEvents makes every Handles clause that names this field follow whatever object the field
    ''' holds. Assigning a new control detaches the handlers from the old one and attaches them to
    ''' the new one, and assigning Nothing detaches them. Friend lets other code in the same
    ''' assembly reach the control.
    ''' </summary>
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Checked is True when CheckState is Checked, and also when it is Indeterminate, which can
    ''' only happen if ThreeState is enabled. Code that must tell those two states apart has to read
    ''' CheckState.
    ''' </summary>
    Friend WithEvents ch_isPowerDown As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ch_isDisplayWarning As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TabPage's Visible property does not hide its header. To hide a page, remove it from the
    ''' TabControl's TabPages collection, and to show it again, insert it back at the index wanted.
    ''' </summary>
    Friend WithEvents tabDSP As System.Windows.Forms.TabPage
    Friend WithEvents ch_isDisplayThermometer As System.Windows.Forms.CheckBox
    Friend WithEvents tabSystem As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents chDspPolling As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MainMenu is shown only once it is assigned to the form's Menu property.
    ''' </summary>
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 only while the control has no pages. The Selecting event is raised
    ''' before the page changes and can be cancelled to keep the current page.
    ''' </summary>
    Friend WithEvents engineeringTab As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Labels, like every control on this form, must be changed from the thread that created the
    ''' form. A call from a worker thread has to go through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents lblSensorTemp As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSpotTemp As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents tabTemp As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents tabCalibration As System.Windows.Forms.TabPage
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MenuItem raises Click when it is chosen. One with child items raises Popup just before its
    ''' submenu opens, which lets a handler enable or disable the children at that moment.
    ''' </summary>
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents tabMode As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents ch_use_correction_tables As System.Windows.Forms.CheckBox
    Friend WithEvents ch_enable_dead_pixel_correction As System.Windows.Forms.CheckBox
    Friend WithEvents mItemRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mItemOpenFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mItemSaveFile As System.Windows.Forms.MenuItem
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents grpbox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents optOpenLens As System.Windows.Forms.RadioButton
    Friend WithEvents btnApplyLensState As System.Windows.Forms.Button
    Friend WithEvents numCalibColdTemp As TicControlLibrary.TicSpinner
    Friend WithEvents numCalibHotTemp As TicControlLibrary.TicSpinner
    Friend WithEvents tabTimeDate As System.Windows.Forms.TabPage
    Friend WithEvents grpDateTime As System.Windows.Forms.GroupBox
    Friend WithEvents chUpdate As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' optCamera and optComputer are alternatives only while they sit in the same parent. When the
    ''' checked button changes, CheckedChanged is raised on both: once on the button being cleared
    ''' and once on the button being set.
    ''' </summary>
    Friend WithEvents optCamera As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so under Option Strict On it needs an explicit conversion
    ''' before use as an Integer. CInt rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents numHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A NumericUpDown defaults to a Minimum of 0 and a Maximum of 100, so Maximum must be set to
    ''' 59 for minutes. Assigning Value outside Minimum to Maximum throws
    ''' ArgumentOutOfRangeException, while a value typed by the user is clamped into the range.
    ''' </summary>
    Friend WithEvents numMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents numSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents optComputer As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so tick handlers can update controls
    ''' directly. A slow handler freezes the form and delays the next tick rather than overlapping
    ''' it.
    ''' </summary>
    Friend WithEvents timerCursor As System.Windows.Forms.Timer
    ''' <summary>
    ''' A Windows Forms Timer starts disabled, with an Interval of 100 milliseconds. The Interval
    ''' must be above zero. Setting Enabled to False, or calling Stop, prevents further Tick events,
    ''' but a Tick handler already running finishes first.
    ''' </summary>
    Friend WithEvents timerRTC As System.Windows.Forms.Timer
    Friend WithEvents btnSendDateTime As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while no entry is selected, so handlers must
    ''' check for that before using the selection. Setting SelectedIndex from code also raises
    ''' SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents cmbModeChange As System.Windows.Forms.ComboBox
    Friend WithEvents lblCurrentMode As System.Windows.Forms.Label
    Friend WithEvents grpModes As System.Windows.Forms.GroupBox
    Friend WithEvents ch_enable_range_optimisation As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' RadioButtons clear each other only when they share a parent container. Each mode's short and
    ''' long pair needs its own parent so that every mode can be set on its own. If two pairs are
    ''' moved into one group box, only one of those four buttons can stay checked.
    ''' </summary>
    Friend WithEvents rdShort_int_mode_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdLong_int_mode_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdShort_int_mode_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdLong_int_mode_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optCalIntShort As System.Windows.Forms.RadioButton
    Friend WithEvents optCalIntLong As System.Windows.Forms.RadioButton
    Friend WithEvents grpInt As System.Windows.Forms.GroupBox
    Friend WithEvents btnChangeMode As System.Windows.Forms.Button
    Friend WithEvents rdShort_int_mode_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpMode0 As System.Windows.Forms.GroupBox
    Friend WithEvents grpBias0 As System.Windows.Forms.GroupBox
    Friend WithEvents grpBias1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpBias2 As System.Windows.Forms.GroupBox

    ' VOLTS spinner values
    ' INT spinner values

    Friend WithEvents rdLong_int_mode_1 As System.Windows.Forms.RadioButton

    Friend WithEvents rdShort_int_mode_0 As System.Windows.Forms.RadioButton
    Friend WithEvents rdLong_int_mode_0 As System.Windows.Forms.RadioButton
    Friend WithEvents chSensitivity_mode_auto As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents lblTarget_temp_first_point As System.Windows.Forms.Label
    Friend WithEvents lblTarget_temp_second_point As System.Windows.Forms.Label
    Friend WithEvents chPeltier_on As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' The language options, including optLanguageOther, exclude each other only while they share
    ''' one parent, as with the other radio groups.
    ''' </summary>
    Friend WithEvents optLanguageFrench As System.Windows.Forms.RadioButton
    Friend WithEvents optLanguageEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents optLanguageGerman As System.Windows.Forms.RadioButton
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ch_spatialFilterEnabled As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A PictureBox takes no part in the radio group's exclusion. Clicking the flag changes no
    ''' option unless a handler sets the matching RadioButton.
    ''' </summary>
    Friend WithEvents PicFlagEnglish As System.Windows.Forms.PictureBox
    Friend WithEvents ch_temporalFilterEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents PicFlagFrench As System.Windows.Forms.PictureBox
    Friend WithEvents PicFlagGerman As System.Windows.Forms.PictureBox
    Friend WithEvents grpCameraLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents ch_GammaFilterEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents tabPixel As System.Windows.Forms.TabPage
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblSinkTemp As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numUpper As TicControlLibrary.TicSpinner
    Friend WithEvents numLower As TicControlLibrary.TicSpinner

    Friend WithEvents chZoomx4 As System.Windows.Forms.CheckBox
    Friend WithEvents grpTempUnits As System.Windows.Forms.GroupBox
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents lblTextColour As System.Windows.Forms.Label
    Friend WithEvents lblColourTheme As System.Windows.Forms.Label
    Friend WithEvents grpShowOnCameraDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents chUSDate As System.Windows.Forms.CheckBox
    Friend WithEvents cmbBrightness As System.Windows.Forms.ComboBox

    Friend WithEvents numMinDynamicRange As TicControlLibrary.TicSpinner
    Friend WithEvents lblModesNotice As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox is unqualified here, and this file does not import System.Windows.Forms. The name
    ''' therefore resolves through project-level imports. It is the same type as the fully qualified
    ''' declarations above only as long as no imported namespace declares its own GroupBox.
    ''' </summary>
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lblUpper As System.Windows.Forms.Label
    Friend WithEvents lblLower As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents lblOnsetTemperatures As Label
    Friend WithEvents btnSaveCustomerSplash As Button
    Friend WithEvents btnNewDspCode As System.Windows.Forms.Button
    Friend WithEvents optLanguageOther As System.Windows.Forms.RadioButton
    Friend WithEvents PicFlagOther As System.Windows.Forms.PictureBox
    Friend WithEvents chAuthZoomx4 As System.Windows.Forms.CheckBox
    Friend WithEvents grpScreenColourSettings As GroupBox
    Friend WithEvents chIRImageScrollAuthorisation As CheckBox
    Friend WithEvents chIRColourSchemeAuthorisation As CheckBox
    Friend WithEvents btnLoadInitFile As Button
    Friend WithEvents btnGenInitFile As Button
    Friend WithEvents chResetColdStarts As CheckBox
    Friend WithEvents chResetSensorTemp As CheckBox
    Friend WithEvents lblCalTemp As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents grpAuthorisation As GroupBox
    ''' <summary>
    ''' A RichTextBox keeps its formatting in the Rtf property. Assigning Text replaces all content
    ''' and drops that formatting, while AppendText adds to the end.
    ''' </summary>
    Friend WithEvents txtDeadPixelSummary As RichTextBox
    ''' <summary>
    ''' The four word spinners are declared in the order 1, 3, 2, 0. Declaration order does not
    ''' affect layout or tab order, which come from properties set on each control, so the digit in
    ''' the name is what identifies each word.
    ''' </summary>
    Friend WithEvents numTempColWord1 As TicSpinner
    Friend WithEvents numTempColWord3 As TicSpinner
    Friend WithEvents Label45 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents numTempColWord2 As TicSpinner
    Friend WithEvents numTempColWord0 As TicSpinner
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents chResetLensTemp As CheckBox
    Friend WithEvents btnEraseDSP As Button
    Friend WithEvents mItmLog As MenuItem
    ''' <summary>
    ''' A MenuItem does not toggle its Checked property when clicked. A Click handler has to flip
    ''' it, or the tick mark never changes.
    ''' </summary>
    Friend WithEvents mItmEnableLog As MenuItem
    Friend WithEvents chModeSymbolAuthorisation As CheckBox
    Friend WithEvents btnNetworkApply As TicButton
    Friend WithEvents btnTempSave As TicButton
    Friend WithEvents btnResetAllRecords As Button
    Friend WithEvents Label41 As Label
    Friend WithEvents lblAmbTemp As Label
    Friend WithEvents btnSerialNumApply As TicButton
    ''' <summary>
    ''' MonthCalendar lets the user select up to seven consecutive days unless MaxSelectionCount is
    ''' lowered. SelectionStart is the first selected day.
    ''' </summary>
    Friend WithEvents monthCalendar As MonthCalendar
    Friend WithEvents lblLensTemp As Label
    Friend WithEvents btnCopyDisplaySettings As Button
    Friend WithEvents btnDisplayTempWrite As TicButton
    Friend WithEvents btnDisplayPermWrite As TicButton
    Friend WithEvents cmbDisplaySettings As ComboBox
    Friend WithEvents readDeadpix As Button
    Friend WithEvents btnApplyTempSettings As TicButton
    Friend WithEvents numHumidityResetThreshold As TicSpinner
    Friend WithEvents numHumidityWarningThreshold As TicSpinner
    Friend WithEvents numHeatsink_too_hot_temp As TicSpinner
    Friend WithEvents numPeltier_too_hot_temp As TicSpinner
    Friend WithEvents btnDspWrite As TicButton
    Friend WithEvents grpBias3 As GroupBox
    Friend WithEvents btnModeWrite As TicButton
    Friend WithEvents grpInt3 As GroupBox
    Friend WithEvents btnFactoryCal As TicButton
    Friend WithEvents btnModesSensitivity As Button
    Friend WithEvents grpInt2 As GroupBox
    Friend WithEvents grpInt0 As GroupBox
    ''' <summary>
    ''' Setting Enabled to False on a GroupBox blocks input to every control inside it. While the
    ''' box is disabled, each child reads Enabled as False, and each returns to its own setting when
    ''' the box is enabled again.
    ''' </summary>
    Friend WithEvents grpChangeMode As GroupBox
    Friend WithEvents btnModesApply As Button
    Friend WithEvents cmbModes As ComboBox
    Friend WithEvents grpInt1 As GroupBox
#End Region

End Class
End Namespace
