Namespace TIC
Partial Class frmEngineering
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents tabDisplaySettings As System.Windows.Forms.TabPage
    Friend WithEvents chDateTimeVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chSpotTempVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chAmbTempVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chTempBarVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chSplash As System.Windows.Forms.CheckBox
    Friend WithEvents chZoomx2 As System.Windows.Forms.CheckBox
    Friend WithEvents optCelUnits As System.Windows.Forms.RadioButton
    Friend WithEvents optFahrUnits As System.Windows.Forms.RadioButton
    Friend WithEvents btnDisplayRestoreDefault As System.Windows.Forms.Button
    Friend WithEvents btnDynamicCal As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents grpDynamicCal As System.Windows.Forms.GroupBox
    Friend WithEvents grpFactCal As System.Windows.Forms.GroupBox
    Friend WithEvents grpCalVolts As System.Windows.Forms.GroupBox
    Friend WithEvents chAuthZoomx2 As System.Windows.Forms.CheckBox
    Friend WithEvents chAuthSpot As System.Windows.Forms.CheckBox
    Friend WithEvents chAuthAmbient As System.Windows.Forms.CheckBox
    Friend WithEvents chAuthDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chFactAutoMode As System.Windows.Forms.CheckBox
    Friend WithEvents btnCalAutoSense As System.Windows.Forms.Button
    Friend WithEvents killPixDataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents deadPixDataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents pnlNorth As System.Windows.Forms.Panel
    Friend WithEvents pnlSouth As System.Windows.Forms.Panel
    Friend WithEvents pnlEast As System.Windows.Forms.Panel
    Friend WithEvents pnlWest As System.Windows.Forms.Panel
    Friend WithEvents pnlMoveCursor As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnKillPixel As System.Windows.Forms.Button
    Friend WithEvents pixelContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuRestore As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGoTo As System.Windows.Forms.MenuItem
    Friend WithEvents numRows As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCols As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents chResetHumidity As System.Windows.Forms.CheckBox
    Friend WithEvents chResetHeatsink As System.Windows.Forms.CheckBox
    Friend WithEvents chResetInternal As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chResetAmbient As System.Windows.Forms.CheckBox
    Friend WithEvents chResetCounter As System.Windows.Forms.CheckBox
    Friend WithEvents btnResetRecords As System.Windows.Forms.Button
    Friend WithEvents txtBuildStatus As System.Windows.Forms.RichTextBox
    Friend WithEvents btnResetMicro As System.Windows.Forms.Button
    Friend WithEvents btnBootloader As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chDspReset As System.Windows.Forms.CheckBox
    Friend WithEvents tabNetwork As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label

End Class
End Namespace
