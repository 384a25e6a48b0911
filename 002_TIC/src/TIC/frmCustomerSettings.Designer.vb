Namespace TIC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerSettings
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

    Friend WithEvents grpShowOnDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents chDateTime As System.Windows.Forms.CheckBox
    Friend WithEvents chSpotSensor As System.Windows.Forms.CheckBox
    Friend WithEvents chAmbientSensor As System.Windows.Forms.CheckBox
    Friend WithEvents chTempBar As System.Windows.Forms.CheckBox
    Friend WithEvents chUSDate As System.Windows.Forms.CheckBox
    Friend WithEvents grpTempUnits As System.Windows.Forms.GroupBox
    Friend WithEvents optCelsius As System.Windows.Forms.RadioButton
    Friend WithEvents optFahrenheit As System.Windows.Forms.RadioButton
    Friend WithEvents grpLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents optEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents optFrench As System.Windows.Forms.RadioButton
    Friend WithEvents optGerman As System.Windows.Forms.RadioButton
    Friend WithEvents optOther As System.Windows.Forms.RadioButton
    Friend WithEvents grpScreenColour As System.Windows.Forms.GroupBox
    Friend WithEvents lblColourTheme As System.Windows.Forms.Label
    Friend WithEvents cmbColourTheme As System.Windows.Forms.ComboBox
    Friend WithEvents lblTextColour As System.Windows.Forms.Label
    Friend WithEvents cmbTextColour As System.Windows.Forms.ComboBox
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents numBrightness As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents btnWrite As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpShowOnDisplay = New System.Windows.Forms.GroupBox
        Me.chDateTime = New System.Windows.Forms.CheckBox
        Me.chSpotSensor = New System.Windows.Forms.CheckBox
        Me.chAmbientSensor = New System.Windows.Forms.CheckBox
        Me.chTempBar = New System.Windows.Forms.CheckBox
        Me.chUSDate = New System.Windows.Forms.CheckBox
        Me.grpTempUnits = New System.Windows.Forms.GroupBox
        Me.optCelsius = New System.Windows.Forms.RadioButton
        Me.optFahrenheit = New System.Windows.Forms.RadioButton
        Me.grpLanguage = New System.Windows.Forms.GroupBox
        Me.optEnglish = New System.Windows.Forms.RadioButton
        Me.optFrench = New System.Windows.Forms.RadioButton
        Me.optGerman = New System.Windows.Forms.RadioButton
        Me.optOther = New System.Windows.Forms.RadioButton
        Me.grpScreenColour = New System.Windows.Forms.GroupBox
        Me.lblColourTheme = New System.Windows.Forms.Label
        Me.cmbColourTheme = New System.Windows.Forms.ComboBox
        Me.lblTextColour = New System.Windows.Forms.Label
        Me.cmbTextColour = New System.Windows.Forms.ComboBox
        Me.lblBrightness = New System.Windows.Forms.Label
        Me.numBrightness = New System.Windows.Forms.NumericUpDown
        Me.btnRead = New System.Windows.Forms.Button
        Me.btnWrite = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpShowOnDisplay.SuspendLayout()
        Me.grpTempUnits.SuspendLayout()
        Me.grpLanguage.SuspendLayout()
        Me.grpScreenColour.SuspendLayout()
        CType(Me.numBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpShowOnDisplay
        '
        Me.grpShowOnDisplay.Controls.Add(Me.chDateTime)
        Me.grpShowOnDisplay.Controls.Add(Me.chSpotSensor)
        Me.grpShowOnDisplay.Controls.Add(Me.chAmbientSensor)
        Me.grpShowOnDisplay.Controls.Add(Me.chTempBar)
        Me.grpShowOnDisplay.Controls.Add(Me.chUSDate)
        Me.grpShowOnDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpShowOnDisplay.Location = New System.Drawing.Point(12, 12)
        Me.grpShowOnDisplay.Name = "grpShowOnDisplay"
        Me.grpShowOnDisplay.Size = New System.Drawing.Size(240, 156)
        Me.grpShowOnDisplay.TabIndex = 0
        Me.grpShowOnDisplay.TabStop = False
        Me.grpShowOnDisplay.Text = "Show on Camera Display"
        '
        'chDateTime
        '
        Me.chDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chDateTime.Location = New System.Drawing.Point(12, 22)
        Me.chDateTime.Name = "chDateTime"
        Me.chDateTime.Size = New System.Drawing.Size(220, 24)
        Me.chDateTime.TabIndex = 0
        Me.chDateTime.Text = "Date and Time"
        '
        'chSpotSensor
        '
        Me.chSpotSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chSpotSensor.Location = New System.Drawing.Point(12, 48)
        Me.chSpotSensor.Name = "chSpotSensor"
        Me.chSpotSensor.Size = New System.Drawing.Size(220, 24)
        Me.chSpotSensor.TabIndex = 1
        Me.chSpotSensor.Text = "Spot Temperature Sensor"
        '
        'chAmbientSensor
        '
        Me.chAmbientSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chAmbientSensor.Location = New System.Drawing.Point(12, 74)
        Me.chAmbientSensor.Name = "chAmbientSensor"
        Me.chAmbientSensor.Size = New System.Drawing.Size(220, 24)
        Me.chAmbientSensor.TabIndex = 2
        Me.chAmbientSensor.Text = "Ambient Temperature Sensor"
        '
        'chTempBar
        '
        Me.chTempBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chTempBar.Location = New System.Drawing.Point(12, 100)
        Me.chTempBar.Name = "chTempBar"
        Me.chTempBar.Size = New System.Drawing.Size(220, 24)
        Me.chTempBar.TabIndex = 3
        Me.chTempBar.Text = "Temperature Bar"
        '
        'chUSDate
        '
        Me.chUSDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUSDate.Location = New System.Drawing.Point(12, 126)
        Me.chUSDate.Name = "chUSDate"
        Me.chUSDate.Size = New System.Drawing.Size(220, 24)
        Me.chUSDate.TabIndex = 4
        Me.chUSDate.Text = "US Date Format"
        '
        'grpTempUnits
        '
        Me.grpTempUnits.Controls.Add(Me.optCelsius)
        Me.grpTempUnits.Controls.Add(Me.optFahrenheit)
        Me.grpTempUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTempUnits.Location = New System.Drawing.Point(12, 176)
        Me.grpTempUnits.Name = "grpTempUnits"
        Me.grpTempUnits.Size = New System.Drawing.Size(240, 80)
        Me.grpTempUnits.TabIndex = 1
        Me.grpTempUnits.TabStop = False
        Me.grpTempUnits.Text = "Temperature Units"
        '
        'optCelsius
        '
        Me.optCelsius.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCelsius.Location = New System.Drawing.Point(12, 22)
        Me.optCelsius.Name = "optCelsius"
        Me.optCelsius.Size = New System.Drawing.Size(220, 24)
        Me.optCelsius.TabIndex = 0
        Me.optCelsius.Text = "Celsius"
        '
        'optFahrenheit
        '
        Me.optFahrenheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFahrenheit.Location = New System.Drawing.Point(12, 48)
        Me.optFahrenheit.Name = "optFahrenheit"
        Me.optFahrenheit.Size = New System.Drawing.Size(220, 24)
        Me.optFahrenheit.TabIndex = 1
        Me.optFahrenheit.Text = "Fahrenheit"
        '
        'grpLanguage
        '
        Me.grpLanguage.Controls.Add(Me.optEnglish)
        Me.grpLanguage.Controls.Add(Me.optFrench)
        Me.grpLanguage.Controls.Add(Me.optGerman)
        Me.grpLanguage.Controls.Add(Me.optOther)
        Me.grpLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLanguage.Location = New System.Drawing.Point(264, 12)
        Me.grpLanguage.Name = "grpLanguage"
        Me.grpLanguage.Size = New System.Drawing.Size(284, 130)
        Me.grpLanguage.TabIndex = 2
        Me.grpLanguage.TabStop = False
        Me.grpLanguage.Text = "Camera Language"
        '
        'optEnglish
        '
        Me.optEnglish.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEnglish.Location = New System.Drawing.Point(12, 22)
        Me.optEnglish.Name = "optEnglish"
        Me.optEnglish.Size = New System.Drawing.Size(260, 24)
        Me.optEnglish.TabIndex = 0
        Me.optEnglish.Text = "English"
        '
        'optFrench
        '
        Me.optFrench.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFrench.Location = New System.Drawing.Point(12, 48)
        Me.optFrench.Name = "optFrench"
        Me.optFrench.Size = New System.Drawing.Size(260, 24)
        Me.optFrench.TabIndex = 1
        Me.optFrench.Text = "French"
        '
        'optGerman
        '
        Me.optGerman.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGerman.Location = New System.Drawing.Point(12, 74)
        Me.optGerman.Name = "optGerman"
        Me.optGerman.Size = New System.Drawing.Size(260, 24)
        Me.optGerman.TabIndex = 2
        Me.optGerman.Text = "German"
        '
        'optOther
        '
        Me.optOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOther.Location = New System.Drawing.Point(12, 100)
        Me.optOther.Name = "optOther"
        Me.optOther.Size = New System.Drawing.Size(260, 24)
        Me.optOther.TabIndex = 3
        Me.optOther.Text = "Other"
        '
        'grpScreenColour
        '
        Me.grpScreenColour.Controls.Add(Me.lblColourTheme)
        Me.grpScreenColour.Controls.Add(Me.cmbColourTheme)
        Me.grpScreenColour.Controls.Add(Me.lblTextColour)
        Me.grpScreenColour.Controls.Add(Me.cmbTextColour)
        Me.grpScreenColour.Controls.Add(Me.lblBrightness)
        Me.grpScreenColour.Controls.Add(Me.numBrightness)
        Me.grpScreenColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpScreenColour.Location = New System.Drawing.Point(264, 150)
        Me.grpScreenColour.Name = "grpScreenColour"
        Me.grpScreenColour.Size = New System.Drawing.Size(284, 106)
        Me.grpScreenColour.TabIndex = 3
        Me.grpScreenColour.TabStop = False
        Me.grpScreenColour.Text = "Screen Colour Settings"
        '
        'lblColourTheme
        '
        Me.lblColourTheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColourTheme.Location = New System.Drawing.Point(12, 24)
        Me.lblColourTheme.Name = "lblColourTheme"
        Me.lblColourTheme.Size = New System.Drawing.Size(92, 20)
        Me.lblColourTheme.TabIndex = 0
        Me.lblColourTheme.Text = "Colour Theme"
        '
        'cmbColourTheme
        '
        Me.cmbColourTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColourTheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColourTheme.Location = New System.Drawing.Point(108, 20)
        Me.cmbColourTheme.Name = "cmbColourTheme"
        Me.cmbColourTheme.Size = New System.Drawing.Size(164, 21)
        Me.cmbColourTheme.TabIndex = 1
        '
        'lblTextColour
        '
        Me.lblTextColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextColour.Location = New System.Drawing.Point(12, 51)
        Me.lblTextColour.Name = "lblTextColour"
        Me.lblTextColour.Size = New System.Drawing.Size(92, 20)
        Me.lblTextColour.TabIndex = 2
        Me.lblTextColour.Text = "Text Colour"
        '
        'cmbTextColour
        '
        Me.cmbTextColour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTextColour.Location = New System.Drawing.Point(108, 47)
        Me.cmbTextColour.Name = "cmbTextColour"
        Me.cmbTextColour.Size = New System.Drawing.Size(164, 21)
        Me.cmbTextColour.TabIndex = 3
        '
        'lblBrightness
        '
        Me.lblBrightness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrightness.Location = New System.Drawing.Point(12, 78)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(92, 20)
        Me.lblBrightness.TabIndex = 4
        Me.lblBrightness.Text = "Brightness"
        '
        'numBrightness
        '
        Me.numBrightness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numBrightness.Location = New System.Drawing.Point(108, 74)
        Me.numBrightness.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.numBrightness.Name = "numBrightness"
        Me.numBrightness.Size = New System.Drawing.Size(56, 20)
        Me.numBrightness.TabIndex = 5
        '
        'btnRead
        '
        Me.btnRead.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnRead.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRead.Location = New System.Drawing.Point(12, 268)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(128, 28)
        Me.btnRead.TabIndex = 4
        Me.btnRead.Text = "Read from Camera"
        '
        'btnWrite
        '
        Me.btnWrite.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnWrite.Location = New System.Drawing.Point(148, 268)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(128, 28)
        Me.btnWrite.TabIndex = 5
        Me.btnWrite.Text = "Write to Camera"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Location = New System.Drawing.Point(284, 268)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(128, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save in Camera"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(420, 268)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(128, 28)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'frmCustomerSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(560, 308)
        Me.Controls.Add(Me.grpShowOnDisplay)
        Me.Controls.Add(Me.grpTempUnits)
        Me.Controls.Add(Me.grpLanguage)
        Me.Controls.Add(Me.grpScreenColour)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnWrite)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomerSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display Settings"
        Me.grpShowOnDisplay.ResumeLayout(False)
        Me.grpTempUnits.ResumeLayout(False)
        Me.grpLanguage.ResumeLayout(False)
        Me.grpScreenColour.ResumeLayout(False)
        CType(Me.numBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
