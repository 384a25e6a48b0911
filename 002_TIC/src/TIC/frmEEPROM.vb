Namespace TIC
''' <summary>
''' USB settings of the camera's CP210x bridge. Shows the vendor and product IDs the bridge holds,
''' programs the camera's own IDs for a model (VID 0x0FD3; PID 0x0101 HR320, 0x0102 SC50, 0x0103
''' SC25) together with the 625k entry of the bridge's baud table, and resets the bridge so that it
''' comes back under those IDs. Eeprom.isUSBState then recognises the model.
''' </summary>
Public Class frmEEPROM

    Private LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Product IDs in the order of the model list (HR320, SC50, SC25).
    ''' </summary>
    Private ReadOnly modelPIDs() As String = {USB_DEVICE_PID_HR320, USB_DEVICE_PID_SC50, USB_DEVICE_PID_SC25}

    Private conn As UsbConnection
    ''' <summary>
    ''' True while the bridge's EEPROM is open; a reset closes it.
    ''' </summary>
    Private eepromOpened As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Form events"

    Private Sub frmEEPROM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        conn = GuiFactory.getInstance().getNotifier.USBConnectionObj
        If conn Is Nothing Then
            btnProgram.Enabled = False
            btnReset.Enabled = False
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
            Return
        End If

        Try
            conn.eepromOpen()
            eepromOpened = True
            readIDs()
        Catch ex As ValmeRixException
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    Private Sub btnProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgram.Click
        If cmbModel.SelectedIndex < 0 Then
            MsgBox("Choose the camera model first.", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Convert accepts the 0x prefix of the ID texts for base 16.
            conn.eepromSetVendorID(Convert.ToUInt16(USB_DEVICE_VID, 16))
            conn.eepromSetProductID(Convert.ToUInt16(modelPIDs(cmbModel.SelectedIndex), 16))
            ' The 625k image download speed needs the patched entry of the baud table.
            conn.getBaudRateconfig()
            readIDs()
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            conn.eepromReset()
            eepromOpened = False
            ' The bridge is back under its programmed IDs; they decide the model from now on.
            Eeprom.isUSBState()
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
        Catch ex As ValmeRixException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmEEPROM_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If eepromOpened Then
            Try
                conn.eepromClose()
            Catch ex As ValmeRixException
                Log.write("EEPROM close: " & ex.ToString)
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Shows the IDs the bridge holds and picks the model they belong to, if any.
    ''' </summary>
    Private Sub readIDs()
        lblVID.Text = Eeprom.VID
        lblPID.Text = Eeprom.PID
        If lblVID.Text = USB_DEVICE_VID Then
            cmbModel.SelectedIndex = Array.IndexOf(modelPIDs, lblPID.Text)
        End If
    End Sub

End Class
End Namespace
