Imports TicControlLibrary

Namespace TIC
Public Class Eeprom

    Enum UsbState
        COM
        USB
        Unknown
    End Enum

    Private Shared conn As UsbConnection

    ''' <summary>
    ''' Gets the vendor ID in the form of text 0x0ffd
    ''' </summary>
    Public Shared ReadOnly Property VID() As String
        Get
            conn = GuiFactory.getInstance().getNotifier.USBConnectionObj
            Return conn.eepromGetVendorID
        End Get
    End Property

    ''' <summary>
    ''' Gets the product ID in the form of text 0x0101
    ''' </summary>
    Public Shared ReadOnly Property PID() As String
        Get
            conn = GuiFactory.getInstance().getNotifier.USBConnectionObj
            Return conn.eepromGetProductID
        End Get
    End Property

    ''' <summary>
    ''' Returns True only when the vendor and product IDs match a known model, and sets Config.model
    ''' to that model as a side effect. An unmatched pair or any exception gives False and leaves
    ''' the model empty.
    ''' </summary>
    Public Shared Function isUSBState() As Boolean

        Dim usbConn As UsbConnection = GuiFactory.getInstance().getNotifier.USBConnectionObj

        Try
            Utilities.TicBuild.Config.model = ""

            'Get product ID
            Dim vendorId As String = usbConn.eepromGetVendorID
            Dim productId As String = usbConn.eepromGetProductID


            'Main idea. Check to see if any of the models uses the model being regonised. If yes, then break out of the loop and set the model.

            ' IDs are compared as exact strings, so the text the connection returns must use this
            ' same form. Any other vendor ID leaves the model empty.
            If vendorId = "0x0FD3" Then
                If (productId = "0x0101") Then
                    Utilities.TicBuild.Config.model = "P7130"
                ElseIf productId = "0x0103" Then
                    Utilities.TicBuild.Config.model = "P7225"
                ElseIf productId = "0x0102" Then
                    Utilities.TicBuild.Config.model = "P7250"
                End If
            End If


            If Utilities.TicBuild.Config.model = "" Then
                Return False 'It is the COM state
            Else
                Return True
            End If



        Catch ex As Exception
            'Just return COM state
            Return False
        End Try

    End Function

End Class
End Namespace
