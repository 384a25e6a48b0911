Namespace TIC
Partial Class frmProductionTicBuildType
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnHR320Standard As System.Windows.Forms.Button
    Friend WithEvents btnArgus4LiteBasic As System.Windows.Forms.Button
    Friend WithEvents btnArgus4LiteColour As System.Windows.Forms.Button
    Friend WithEvents btnArgus4Spot As System.Windows.Forms.Button
    Friend WithEvents btnArgus4SpotColour As System.Windows.Forms.Button
    Friend WithEvents btnCustom As System.Windows.Forms.Button
    Friend WithEvents btnHR3209HERTZ As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnExit As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductionTicBuildType))
        Me.btnHR320Standard = New System.Windows.Forms.Button
        Me.btnArgus4LiteBasic = New System.Windows.Forms.Button
        Me.btnArgus4LiteColour = New System.Windows.Forms.Button
        Me.btnArgus4Spot = New System.Windows.Forms.Button
        Me.btnArgus4SpotColour = New System.Windows.Forms.Button
        Me.btnCustom = New System.Windows.Forms.Button
        Me.btnHR3209HERTZ = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSC25Standard = New System.Windows.Forms.Button
        Me.btnSC50Standard = New System.Windows.Forms.Button
        Me.SuspendLayout()
        'btnHR320Standard
        Me.btnHR320Standard.BackColor = System.Drawing.SystemColors.Control
        Me.btnHR320Standard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHR320Standard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHR320Standard.Location = New System.Drawing.Point(8, 16)
        Me.btnHR320Standard.Name = "btnHR320Standard"
        Me.btnHR320Standard.Size = New System.Drawing.Size(72, 48)
        Me.btnHR320Standard.TabIndex = 4
        Me.btnHR320Standard.Text = "HR320 Standard"
        'btnArgus4LiteBasic
        Me.btnArgus4LiteBasic.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4LiteBasic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4LiteBasic.Enabled = False
        Me.btnArgus4LiteBasic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4LiteBasic.Location = New System.Drawing.Point(184, -40)
        Me.btnArgus4LiteBasic.Name = "btnArgus4LiteBasic"
        Me.btnArgus4LiteBasic.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4LiteBasic.TabIndex = 5
        Me.btnArgus4LiteBasic.Text = "Lite Basic"
        Me.btnArgus4LiteBasic.Visible = False
        'btnArgus4LiteColour
        Me.btnArgus4LiteColour.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4LiteColour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4LiteColour.Enabled = False
        Me.btnArgus4LiteColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4LiteColour.Location = New System.Drawing.Point(360, -40)
        Me.btnArgus4LiteColour.Name = "btnArgus4LiteColour"
        Me.btnArgus4LiteColour.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4LiteColour.TabIndex = 7
        Me.btnArgus4LiteColour.Text = "Lite Colour"
        Me.btnArgus4LiteColour.Visible = False
        'btnArgus4Spot
        Me.btnArgus4Spot.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4Spot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4Spot.Enabled = False
        Me.btnArgus4Spot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4Spot.Location = New System.Drawing.Point(272, -40)
        Me.btnArgus4Spot.Name = "btnArgus4Spot"
        Me.btnArgus4Spot.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4Spot.TabIndex = 6
        Me.btnArgus4Spot.Text = "Lite Spot"
        Me.btnArgus4Spot.Visible = False
        'btnArgus4SpotColour
        Me.btnArgus4SpotColour.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4SpotColour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4SpotColour.Enabled = False
        Me.btnArgus4SpotColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4SpotColour.Location = New System.Drawing.Point(448, -40)
        Me.btnArgus4SpotColour.Name = "btnArgus4SpotColour"
        Me.btnArgus4SpotColour.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4SpotColour.TabIndex = 8
        Me.btnArgus4SpotColour.Text = "Lite Colour and Spot"
        Me.btnArgus4SpotColour.Visible = False
        'btnCustom
        Me.btnCustom.BackColor = System.Drawing.SystemColors.Control
        Me.btnCustom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustom.Location = New System.Drawing.Point(536, 16)
        Me.btnCustom.Name = "btnCustom"
        Me.btnCustom.Size = New System.Drawing.Size(72, 48)
        Me.btnCustom.TabIndex = 10
        Me.btnCustom.Text = "Custom"
        Me.btnCustom.Visible = False
        'btnHR3209HERTZ
        Me.btnHR3209HERTZ.BackColor = System.Drawing.SystemColors.Control
        Me.btnHR3209HERTZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHR3209HERTZ.Enabled = False
        Me.btnHR3209HERTZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHR3209HERTZ.Location = New System.Drawing.Point(96, 16)
        Me.btnHR3209HERTZ.Name = "btnHR3209HERTZ"
        Me.btnHR3209HERTZ.Size = New System.Drawing.Size(72, 48)
        Me.btnHR3209HERTZ.TabIndex = 11
        Me.btnHR3209HERTZ.Text = "HR320      9 HERTZ"
        Me.btnHR3209HERTZ.Visible = False
        'btnExit
        Me.btnExit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(8, 80)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(336, 24)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "EXIT"
        'btnSC25Standard
        Me.btnSC25Standard.BackColor = System.Drawing.SystemColors.Control
        Me.btnSC25Standard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSC25Standard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSC25Standard.Location = New System.Drawing.Point(184, 16)
        Me.btnSC25Standard.Name = "btnSC25Standard"
        Me.btnSC25Standard.Size = New System.Drawing.Size(72, 48)
        Me.btnSC25Standard.TabIndex = 14
        Me.btnSC25Standard.Tag = "'ctv"
        Me.btnSC25Standard.Text = "SC25 Standard"
        'btnSC50Standard
        Me.btnSC50Standard.BackColor = System.Drawing.SystemColors.Control
        Me.btnSC50Standard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSC50Standard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSC50Standard.Location = New System.Drawing.Point(272, 16)
        Me.btnSC50Standard.Name = "btnSC50Standard"
        Me.btnSC50Standard.Size = New System.Drawing.Size(72, 48)
        Me.btnSC50Standard.TabIndex = 15
        Me.btnSC50Standard.Tag = "'ctv"
        Me.btnSC50Standard.Text = "SC50 Standard"
        'frmProductionTicBuildType
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(358, 115)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSC50Standard)
        Me.Controls.Add(Me.btnSC25Standard)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnHR3209HERTZ)
        Me.Controls.Add(Me.btnCustom)
        Me.Controls.Add(Me.btnArgus4SpotColour)
        Me.Controls.Add(Me.btnHR320Standard)
        Me.Controls.Add(Me.btnArgus4LiteBasic)
        Me.Controls.Add(Me.btnArgus4LiteColour)
        Me.Controls.Add(Me.btnArgus4Spot)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProductionTicBuildType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please select Argus 4 HR320 build type."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSC25Standard As System.Windows.Forms.Button
    Friend WithEvents btnSC50Standard As System.Windows.Forms.Button
End Class
End Namespace
