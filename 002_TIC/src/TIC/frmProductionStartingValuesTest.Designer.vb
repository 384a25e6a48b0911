Namespace TIC
Partial Class frmProductionStartingValuesTest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductionStartingValuesTest))
        Me.lblEnterSerialNumber = New System.Windows.Forms.Label
        Me.grpCalVolts = New System.Windows.Forms.GroupBox
        Me.numUlis_30deg_ref_val = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner1 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.numVSkimming = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner21 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.VoltageSpinner22 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.VoltageSpinner23 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.VoltageSpinner24 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.numVfid = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner25 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.VoltageSpinner26 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.VoltageSpinner27 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New TicControlLibrary.TicButton
        Me.numSerialNum = New TicControlLibrary.TicSpinner
        Me.grpCalVolts.SuspendLayout()
        Me.numUlis_30deg_ref_val.SuspendLayout()
        CType(Me.VoltageSpinner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.numVSkimming.SuspendLayout()
        CType(Me.VoltageSpinner21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoltageSpinner22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoltageSpinner23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoltageSpinner24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.numVfid.SuspendLayout()
        CType(Me.VoltageSpinner25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoltageSpinner26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoltageSpinner27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSerialNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEnterSerialNumber
        '
        Me.lblEnterSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnterSerialNumber.Location = New System.Drawing.Point(24, 8)
        Me.lblEnterSerialNumber.Name = "lblEnterSerialNumber"
        Me.lblEnterSerialNumber.Size = New System.Drawing.Size(88, 32)
        Me.lblEnterSerialNumber.TabIndex = 0
        Me.lblEnterSerialNumber.Text = "Enter Camera Serial Number:"
        '
        'grpCalVolts
        '
        Me.grpCalVolts.Controls.Add(Me.numUlis_30deg_ref_val)
        Me.grpCalVolts.Controls.Add(Me.Label3)
        Me.grpCalVolts.Controls.Add(Me.numVSkimming)
        Me.grpCalVolts.Controls.Add(Me.Label5)
        Me.grpCalVolts.Controls.Add(Me.numVfid)
        Me.grpCalVolts.Controls.Add(Me.Label6)
        Me.grpCalVolts.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCalVolts.Location = New System.Drawing.Point(24, 80)
        Me.grpCalVolts.Name = "grpCalVolts"
        Me.grpCalVolts.Size = New System.Drawing.Size(168, 312)
        Me.grpCalVolts.TabIndex = 2
        Me.grpCalVolts.TabStop = False
        '
        'numUlis_30deg_ref_val
        '
        Me.numUlis_30deg_ref_val.BackColor = System.Drawing.Color.White
        Me.numUlis_30deg_ref_val.Controls.Add(Me.VoltageSpinner1)
        Me.numUlis_30deg_ref_val.ConversionType = Nothing
        Me.numUlis_30deg_ref_val.Counts = 0
        Me.numUlis_30deg_ref_val.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUlis_30deg_ref_val.Location = New System.Drawing.Point(8, 248)
        Me.numUlis_30deg_ref_val.MilliVoltsMax = 0
        Me.numUlis_30deg_ref_val.MilliVoltsMin = 0
        Me.numUlis_30deg_ref_val.Name = "numUlis_30deg_ref_val"
        Me.numUlis_30deg_ref_val.Size = New System.Drawing.Size(80, 56)
        Me.numUlis_30deg_ref_val.TabIndex = 80
        Me.numUlis_30deg_ref_val.ToolTip = Nothing
        Me.numUlis_30deg_ref_val.TrackBarLargeChange = 5
        Me.numUlis_30deg_ref_val.TrackBarSmallChange = 1
        Me.numUlis_30deg_ref_val.TrackBarTickFrequency = 1
        Me.numUlis_30deg_ref_val.VoltsValue = 0
        '
        'VoltageSpinner1
        '
        Me.VoltageSpinner1.ConversionType = Nothing
        Me.VoltageSpinner1.Counts = 0
        Me.VoltageSpinner1.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner1.LowerLimit = 0
        Me.VoltageSpinner1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.VoltageSpinner1.MilliVolts = 0
        Me.VoltageSpinner1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner1.Name = "VoltageSpinner1"
        Me.VoltageSpinner1.Size = New System.Drawing.Size(80, 21)
        Me.VoltageSpinner1.TabIndex = 0
        Me.VoltageSpinner1.UpperLimit = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 32)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Ulis 30 Deg. Ref. (Also Sets Peltier)"
        '
        'numVSkimming
        '
        Me.numVSkimming.BackColor = System.Drawing.Color.White
        Me.numVSkimming.Controls.Add(Me.VoltageSpinner21)
        Me.numVSkimming.Controls.Add(Me.VoltageSpinner22)
        Me.numVSkimming.Controls.Add(Me.VoltageSpinner23)
        Me.numVSkimming.Controls.Add(Me.VoltageSpinner24)
        Me.numVSkimming.ConversionType = Nothing
        Me.numVSkimming.Counts = 0
        Me.numVSkimming.Location = New System.Drawing.Point(8, 152)
        Me.numVSkimming.MilliVoltsMax = 0
        Me.numVSkimming.MilliVoltsMin = 0
        Me.numVSkimming.Name = "numVSkimming"
        Me.numVSkimming.Size = New System.Drawing.Size(80, 56)
        Me.numVSkimming.TabIndex = 3
        Me.numVSkimming.ToolTip = Nothing
        Me.numVSkimming.TrackBarLargeChange = 5
        Me.numVSkimming.TrackBarSmallChange = 1
        Me.numVSkimming.TrackBarTickFrequency = 1
        Me.numVSkimming.VoltsValue = 0
        '
        'VoltageSpinner21
        '
        Me.VoltageSpinner21.ConversionType = Nothing
        Me.VoltageSpinner21.Counts = 0
        Me.VoltageSpinner21.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner21.LowerLimit = 0
        Me.VoltageSpinner21.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.VoltageSpinner21.MilliVolts = 0
        Me.VoltageSpinner21.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner21.Name = "VoltageSpinner21"
        Me.VoltageSpinner21.Size = New System.Drawing.Size(80, 22)
        Me.VoltageSpinner21.TabIndex = 0
        Me.VoltageSpinner21.UpperLimit = 0
        '
        'VoltageSpinner22
        '
        Me.VoltageSpinner22.ConversionType = Nothing
        Me.VoltageSpinner22.Counts = 0
        Me.VoltageSpinner22.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner22.LowerLimit = 0
        Me.VoltageSpinner22.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.VoltageSpinner22.MilliVolts = 0
        Me.VoltageSpinner22.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner22.Name = "VoltageSpinner22"
        Me.VoltageSpinner22.Size = New System.Drawing.Size(80, 22)
        Me.VoltageSpinner22.TabIndex = 13
        Me.VoltageSpinner22.UpperLimit = 0
        '
        'VoltageSpinner23
        '
        Me.VoltageSpinner23.ConversionType = Nothing
        Me.VoltageSpinner23.Counts = 0
        Me.VoltageSpinner23.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner23.LowerLimit = 0
        Me.VoltageSpinner23.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.VoltageSpinner23.MilliVolts = 0
        Me.VoltageSpinner23.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner23.Name = "VoltageSpinner23"
        Me.VoltageSpinner23.Size = New System.Drawing.Size(80, 22)
        Me.VoltageSpinner23.TabIndex = 13
        Me.VoltageSpinner23.UpperLimit = 0
        '
        'VoltageSpinner24
        '
        Me.VoltageSpinner24.ConversionType = Nothing
        Me.VoltageSpinner24.Counts = 0
        Me.VoltageSpinner24.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner24.LowerLimit = 0
        Me.VoltageSpinner24.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.VoltageSpinner24.MilliVolts = 0
        Me.VoltageSpinner24.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner24.Name = "VoltageSpinner24"
        Me.VoltageSpinner24.Size = New System.Drawing.Size(80, 22)
        Me.VoltageSpinner24.TabIndex = 13
        Me.VoltageSpinner24.UpperLimit = 0
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 32)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "SKIMMING (mV)"
        '
        'numVfid
        '
        Me.numVfid.BackColor = System.Drawing.Color.White
        Me.numVfid.Controls.Add(Me.VoltageSpinner25)
        Me.numVfid.Controls.Add(Me.VoltageSpinner26)
        Me.numVfid.Controls.Add(Me.VoltageSpinner27)
        Me.numVfid.ConversionType = Nothing
        Me.numVfid.Counts = 0
        Me.numVfid.Location = New System.Drawing.Point(8, 56)
        Me.numVfid.MilliVoltsMax = 0
        Me.numVfid.MilliVoltsMin = 0
        Me.numVfid.Name = "numVfid"
        Me.numVfid.Size = New System.Drawing.Size(80, 56)
        Me.numVfid.TabIndex = 1
        Me.numVfid.ToolTip = Nothing
        Me.numVfid.TrackBarLargeChange = 5
        Me.numVfid.TrackBarSmallChange = 1
        Me.numVfid.TrackBarTickFrequency = 1
        Me.numVfid.VoltsValue = 0
        '
        'VoltageSpinner25
        '
        Me.VoltageSpinner25.ConversionType = Nothing
        Me.VoltageSpinner25.Counts = 0
        Me.VoltageSpinner25.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner25.LowerLimit = 0
        Me.VoltageSpinner25.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.VoltageSpinner25.MilliVolts = 0
        Me.VoltageSpinner25.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner25.Name = "VoltageSpinner25"
        Me.VoltageSpinner25.Size = New System.Drawing.Size(80, 22)
        Me.VoltageSpinner25.TabIndex = 0
        Me.VoltageSpinner25.UpperLimit = 0
        '
        'VoltageSpinner26
        '
        Me.VoltageSpinner26.ConversionType = Nothing
        Me.VoltageSpinner26.Counts = 0
        Me.VoltageSpinner26.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner26.LowerLimit = 0
        Me.VoltageSpinner26.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.VoltageSpinner26.MilliVolts = 0
        Me.VoltageSpinner26.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner26.Name = "VoltageSpinner26"
        Me.VoltageSpinner26.Size = New System.Drawing.Size(80, 22)
        Me.VoltageSpinner26.TabIndex = 13
        Me.VoltageSpinner26.UpperLimit = 0
        '
        'VoltageSpinner27
        '
        Me.VoltageSpinner27.ConversionType = Nothing
        Me.VoltageSpinner27.Counts = 0
        Me.VoltageSpinner27.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner27.LowerLimit = 0
        Me.VoltageSpinner27.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.VoltageSpinner27.MilliVolts = 0
        Me.VoltageSpinner27.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner27.Name = "VoltageSpinner27"
        Me.VoltageSpinner27.Size = New System.Drawing.Size(80, 22)
        Me.VoltageSpinner27.TabIndex = 13
        Me.VoltageSpinner27.UpperLimit = 0
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 32)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "FID (mV)"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(112, 400)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSave.BalloonContent = Nothing
        Me.btnSave.BalloonTitle = Nothing
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(24, 400)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        '
        'numSerialNum
        '
        Me.numSerialNum.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.numSerialNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSerialNum.Location = New System.Drawing.Point(24, 40)
        Me.numSerialNum.LowerLimit = 0
        Me.numSerialNum.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSerialNum.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSerialNum.Name = "numSerialNum"
        Me.numSerialNum.Size = New System.Drawing.Size(56, 21)
        Me.numSerialNum.TabIndex = 1
        Me.numSerialNum.Units = Nothing
        Me.numSerialNum.UpperLimit = 0
        Me.numSerialNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmProductionStartingValuesTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(206, 435)
        Me.ControlBox = False
        Me.Controls.Add(Me.numSerialNum)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpCalVolts)
        Me.Controls.Add(Me.lblEnterSerialNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProductionStartingValuesTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Starting Values"
        Me.grpCalVolts.ResumeLayout(False)
        Me.numUlis_30deg_ref_val.ResumeLayout(False)
        CType(Me.VoltageSpinner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.numVSkimming.ResumeLayout(False)
        CType(Me.VoltageSpinner21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoltageSpinner22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoltageSpinner23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoltageSpinner24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.numVfid.ResumeLayout(False)
        CType(Me.VoltageSpinner25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoltageSpinner26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoltageSpinner27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSerialNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents VoltageSpinner22 As TicControlLibrary.VoltageSpinner
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VoltageSpinner1 As TicControlLibrary.VoltageSpinner
    Friend WithEvents grpCalVolts As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As TicControlLibrary.TicButton
    Friend WithEvents numSerialNum As TicControlLibrary.TicSpinner
    Friend WithEvents lblEnterSerialNumber As System.Windows.Forms.Label
    Friend WithEvents VoltageSpinner21 As TicControlLibrary.VoltageSpinner
    Friend WithEvents numVfid As TicControlLibrary.VoltageTracker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numVSkimming As TicControlLibrary.VoltageTracker
    Friend WithEvents VoltageSpinner23 As TicControlLibrary.VoltageSpinner
    Friend WithEvents VoltageSpinner24 As TicControlLibrary.VoltageSpinner
    Friend WithEvents numUlis_30deg_ref_val As TicControlLibrary.VoltageTracker
    Friend WithEvents VoltageSpinner25 As TicControlLibrary.VoltageSpinner
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents VoltageSpinner26 As TicControlLibrary.VoltageSpinner
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VoltageSpinner27 As TicControlLibrary.VoltageSpinner
End Class
End Namespace
