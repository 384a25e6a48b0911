Namespace TIC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatusReport
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

	Friend WithEvents grdStatusInfo As System.Windows.Forms.DataGrid
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents tabStatusInfo As System.Windows.Forms.TabPage
	Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
	Friend WithEvents mnuFilePrint As System.Windows.Forms.MenuItem
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tabGUISettings As System.Windows.Forms.TabPage
    Friend WithEvents tabCtrlStatusReport As System.Windows.Forms.TabControl
    Friend WithEvents tabCustomerDisplaySettings As System.Windows.Forms.TabPage
    Friend WithEvents grdCustomerDisplaySettings As System.Windows.Forms.DataGrid
    Friend WithEvents tabSensorBiases As System.Windows.Forms.TabPage
    Friend WithEvents grdSensorBiases As System.Windows.Forms.DataGrid
    Friend WithEvents tabFactoryDisplaySettings As System.Windows.Forms.TabPage
    Friend WithEvents grdFactoryDisplaySettings As System.Windows.Forms.DataGrid
    Friend WithEvents mnuFilePrintAll As System.Windows.Forms.MenuItem
    Friend WithEvents prntStatusReportDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents grdGUISettings As System.Windows.Forms.DataGrid
    Friend WithEvents mnuFilePrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents statusBar As System.Windows.Forms.StatusBar
    Friend WithEvents timeBar As System.Windows.Forms.StatusBarPanel
    Friend WithEvents timer As System.Windows.Forms.Timer
    Friend WithEvents mnuRefreshStatusReport As System.Windows.Forms.MenuItem
    Friend WithEvents printDialog As System.Windows.Forms.PrintDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStatusReport))
        Me.tabCtrlStatusReport = New System.Windows.Forms.TabControl
        Me.tabStatusInfo = New System.Windows.Forms.TabPage
        Me.grdStatusInfo = New System.Windows.Forms.DataGrid
        Me.tabCustomerDisplaySettings = New System.Windows.Forms.TabPage
        Me.grdCustomerDisplaySettings = New System.Windows.Forms.DataGrid
        Me.tabSensorBiases = New System.Windows.Forms.TabPage
        Me.grdSensorBiases = New System.Windows.Forms.DataGrid
        Me.tabGUISettings = New System.Windows.Forms.TabPage
        Me.grdGUISettings = New System.Windows.Forms.DataGrid
        Me.tabFactoryDisplaySettings = New System.Windows.Forms.TabPage
        Me.grdFactoryDisplaySettings = New System.Windows.Forms.DataGrid
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem
        Me.mnuFilePrint = New System.Windows.Forms.MenuItem
        Me.mnuFilePrintAll = New System.Windows.Forms.MenuItem
        Me.mnuFilePrintPreview = New System.Windows.Forms.MenuItem
        Me.mnuRefreshStatusReport = New System.Windows.Forms.MenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.prntStatusReportDocument = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.statusBar = New System.Windows.Forms.StatusBar
        Me.timeBar = New System.Windows.Forms.StatusBarPanel
        Me.timer = New System.Windows.Forms.Timer(Me.components)
        Me.printDialog = New System.Windows.Forms.PrintDialog
        Me.tabCtrlStatusReport.SuspendLayout()
        Me.tabStatusInfo.SuspendLayout()
        CType(Me.grdStatusInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCustomerDisplaySettings.SuspendLayout()
        CType(Me.grdCustomerDisplaySettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSensorBiases.SuspendLayout()
        CType(Me.grdSensorBiases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGUISettings.SuspendLayout()
        CType(Me.grdGUISettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFactoryDisplaySettings.SuspendLayout()
        CType(Me.grdFactoryDisplaySettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabCtrlStatusReport
        '
        Me.tabCtrlStatusReport.Controls.Add(Me.tabStatusInfo)
        Me.tabCtrlStatusReport.Controls.Add(Me.tabCustomerDisplaySettings)
        Me.tabCtrlStatusReport.Controls.Add(Me.tabSensorBiases)
        Me.tabCtrlStatusReport.Controls.Add(Me.tabGUISettings)
        Me.tabCtrlStatusReport.Controls.Add(Me.tabFactoryDisplaySettings)
        Me.tabCtrlStatusReport.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.tabCtrlStatusReport.Location = New System.Drawing.Point(8, 16)
        Me.tabCtrlStatusReport.Name = "tabCtrlStatusReport"
        Me.tabCtrlStatusReport.SelectedIndex = 0
        Me.tabCtrlStatusReport.Size = New System.Drawing.Size(408, 504)
        Me.tabCtrlStatusReport.TabIndex = 0
        '
        'tabStatusInfo
        '
        Me.tabStatusInfo.Controls.Add(Me.grdStatusInfo)
        Me.tabStatusInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabStatusInfo.Name = "tabStatusInfo"
        Me.tabStatusInfo.Size = New System.Drawing.Size(400, 478)
        Me.tabStatusInfo.TabIndex = 0
        Me.tabStatusInfo.Text = "Status Info."
        '
        'grdStatusInfo
        '
        Me.grdStatusInfo.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grdStatusInfo.CaptionText = "Report - Status Info."
        Me.grdStatusInfo.DataMember = ""
        Me.grdStatusInfo.GridLineColor = System.Drawing.Color.Black
        Me.grdStatusInfo.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdStatusInfo.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdStatusInfo.Location = New System.Drawing.Point(8, 8)
        Me.grdStatusInfo.Name = "grdStatusInfo"
        Me.grdStatusInfo.PreferredColumnWidth = 180
        Me.grdStatusInfo.ReadOnly = True
        Me.grdStatusInfo.RowHeadersVisible = False
        Me.grdStatusInfo.Size = New System.Drawing.Size(384, 464)
        Me.grdStatusInfo.TabIndex = 0
        '
        'tabCustomerDisplaySettings
        '
        Me.tabCustomerDisplaySettings.Controls.Add(Me.grdCustomerDisplaySettings)
        Me.tabCustomerDisplaySettings.Location = New System.Drawing.Point(4, 22)
        Me.tabCustomerDisplaySettings.Name = "tabCustomerDisplaySettings"
        Me.tabCustomerDisplaySettings.Size = New System.Drawing.Size(400, 478)
        Me.tabCustomerDisplaySettings.TabIndex = 3
        Me.tabCustomerDisplaySettings.Text = "Customer Settings"
        '
        'grdCustomerDisplaySettings
        '
        Me.grdCustomerDisplaySettings.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grdCustomerDisplaySettings.CaptionText = "Report - Customer Display Settings"
        Me.grdCustomerDisplaySettings.DataMember = ""
        Me.grdCustomerDisplaySettings.GridLineColor = System.Drawing.Color.Black
        Me.grdCustomerDisplaySettings.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCustomerDisplaySettings.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdCustomerDisplaySettings.Location = New System.Drawing.Point(8, 8)
        Me.grdCustomerDisplaySettings.Name = "grdCustomerDisplaySettings"
        Me.grdCustomerDisplaySettings.PreferredColumnWidth = 180
        Me.grdCustomerDisplaySettings.ReadOnly = True
        Me.grdCustomerDisplaySettings.RowHeadersVisible = False
        Me.grdCustomerDisplaySettings.Size = New System.Drawing.Size(384, 440)
        Me.grdCustomerDisplaySettings.TabIndex = 0
        '
        'tabSensorBiases
        '
        Me.tabSensorBiases.Controls.Add(Me.grdSensorBiases)
        Me.tabSensorBiases.Location = New System.Drawing.Point(4, 22)
        Me.tabSensorBiases.Name = "tabSensorBiases"
        Me.tabSensorBiases.Size = New System.Drawing.Size(400, 478)
        Me.tabSensorBiases.TabIndex = 1
        Me.tabSensorBiases.Text = "Sensor Biases"
        '
        'grdSensorBiases
        '
        Me.grdSensorBiases.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grdSensorBiases.CaptionText = "Report - Sensor Biases"
        Me.grdSensorBiases.DataMember = ""
        Me.grdSensorBiases.GridLineColor = System.Drawing.Color.Black
        Me.grdSensorBiases.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSensorBiases.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdSensorBiases.Location = New System.Drawing.Point(8, 8)
        Me.grdSensorBiases.Name = "grdSensorBiases"
        Me.grdSensorBiases.PreferredColumnWidth = 180
        Me.grdSensorBiases.ReadOnly = True
        Me.grdSensorBiases.RowHeadersVisible = False
        Me.grdSensorBiases.Size = New System.Drawing.Size(384, 440)
        Me.grdSensorBiases.TabIndex = 0
        '
        'tabGUISettings
        '
        Me.tabGUISettings.Controls.Add(Me.grdGUISettings)
        Me.tabGUISettings.Location = New System.Drawing.Point(4, 22)
        Me.tabGUISettings.Name = "tabGUISettings"
        Me.tabGUISettings.Size = New System.Drawing.Size(400, 478)
        Me.tabGUISettings.TabIndex = 4
        Me.tabGUISettings.Text = "GUI Settings"
        '
        'grdGUISettings
        '
        Me.grdGUISettings.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grdGUISettings.CaptionText = "Report - GUI Settings"
        Me.grdGUISettings.DataMember = ""
        Me.grdGUISettings.GridLineColor = System.Drawing.Color.Black
        Me.grdGUISettings.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdGUISettings.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdGUISettings.Location = New System.Drawing.Point(8, 8)
        Me.grdGUISettings.Name = "grdGUISettings"
        Me.grdGUISettings.PreferredColumnWidth = 180
        Me.grdGUISettings.ReadOnly = True
        Me.grdGUISettings.RowHeadersVisible = False
        Me.grdGUISettings.Size = New System.Drawing.Size(384, 440)
        Me.grdGUISettings.TabIndex = 0
        '
        'tabFactoryDisplaySettings
        '
        Me.tabFactoryDisplaySettings.Controls.Add(Me.grdFactoryDisplaySettings)
        Me.tabFactoryDisplaySettings.Location = New System.Drawing.Point(4, 22)
        Me.tabFactoryDisplaySettings.Name = "tabFactoryDisplaySettings"
        Me.tabFactoryDisplaySettings.Size = New System.Drawing.Size(400, 478)
        Me.tabFactoryDisplaySettings.TabIndex = 2
        Me.tabFactoryDisplaySettings.Text = "Factory Settings"
        '
        'grdFactoryDisplaySettings
        '
        Me.grdFactoryDisplaySettings.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grdFactoryDisplaySettings.CaptionText = "Report - Factory Display Settings"
        Me.grdFactoryDisplaySettings.DataMember = ""
        Me.grdFactoryDisplaySettings.GridLineColor = System.Drawing.Color.Black
        Me.grdFactoryDisplaySettings.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdFactoryDisplaySettings.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdFactoryDisplaySettings.Location = New System.Drawing.Point(8, 8)
        Me.grdFactoryDisplaySettings.Name = "grdFactoryDisplaySettings"
        Me.grdFactoryDisplaySettings.PreferredColumnWidth = 180
        Me.grdFactoryDisplaySettings.ReadOnly = True
        Me.grdFactoryDisplaySettings.RowHeadersVisible = False
        Me.grdFactoryDisplaySettings.Size = New System.Drawing.Size(384, 464)
        Me.grdFactoryDisplaySettings.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuRefreshStatusReport})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileSaveAs, Me.mnuFilePrint, Me.mnuFilePrintAll, Me.mnuFilePrintPreview})
        Me.mnuFile.Text = "File"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Index = 0
        Me.mnuFileSaveAs.Text = "Save As.."
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Index = 1
        Me.mnuFilePrint.Text = "Print"
        '
        'mnuFilePrintAll
        '
        Me.mnuFilePrintAll.Index = 2
        Me.mnuFilePrintAll.Text = "Print All"
        '
        'mnuFilePrintPreview
        '
        Me.mnuFilePrintPreview.Index = 3
        Me.mnuFilePrintPreview.Text = "Print Preview"
        '
        'mnuRefreshStatusReport
        '
        Me.mnuRefreshStatusReport.Index = 1
        Me.mnuRefreshStatusReport.Text = "Refresh Status Report"
        '
        'prntStatusReportDocument
        '
        Me.prntStatusReportDocument.DocumentName = "Status Report"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.prntStatusReportDocument
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Location = New System.Drawing.Point(176, 176)
        Me.PrintPreviewDialog1.MinimumSize = New System.Drawing.Size(375, 250)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog1.Visible = False
        '
        'statusBar
        '
        Me.statusBar.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.statusBar.Dock = System.Windows.Forms.DockStyle.None
        Me.statusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusBar.Location = New System.Drawing.Point(8, 528)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.timeBar})
        Me.statusBar.ShowPanels = True
        Me.statusBar.Size = New System.Drawing.Size(416, 22)
        Me.statusBar.SizingGrip = False
        Me.statusBar.TabIndex = 1
        '
        'timeBar
        '
        Me.timeBar.Width = 410
        '
        'timer
        '
        Me.timer.Enabled = True
        Me.timer.Interval = 500
        '
        'frmStatusReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(422, 555)
        Me.Controls.Add(Me.statusBar)
        Me.Controls.Add(Me.tabCtrlStatusReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmStatusReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Status Report"
        Me.tabCtrlStatusReport.ResumeLayout(False)
        Me.tabStatusInfo.ResumeLayout(False)
        CType(Me.grdStatusInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCustomerDisplaySettings.ResumeLayout(False)
        CType(Me.grdCustomerDisplaySettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSensorBiases.ResumeLayout(False)
        CType(Me.grdSensorBiases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGUISettings.ResumeLayout(False)
        CType(Me.grdGUISettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFactoryDisplaySettings.ResumeLayout(False)
        CType(Me.grdFactoryDisplaySettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
