' Builds a six-byte MAC address list from a serial number, a company id and a product id.
Imports Utilities.Conversion

Namespace Network
Public Class MacAddress
    Private Const VELLATIX_MAC_ADDRESS As Integer = &H1828

    ''' <summary>
    ''' The product id lands in bits 12 to 19 and the company id's low nibble in bits 20 to 23,
    ''' Or-ed over the serial, so company 1, product 2 and serial &amp;H345 append 00-18-28-10-23-45
    ''' to macArray.
    ''' </summary>
    Public Shared Sub generateMACfromSerialNum(ByVal serialNum As Integer, ByRef macArray As ArrayList, ByVal companyId As Byte, ByVal productID As Byte)
        'Generate it from LR serial number
        Dim tempSerNum As Integer
        Dim tempMacAdd As Integer

        tempMacAdd = companyId
        tempMacAdd = tempMacAdd << 8 Or productID
        tempSerNum = serialNum Or (tempMacAdd << 12)


        macArray.Add(0)
        macArray.Add(&H18)
        macArray.Add(&H28)
        macArray.Add((tempSerNum >> 16) And &HFF)
        macArray.Add((tempSerNum >> 8) And &HFF)
        macArray.Add(tempSerNum And &HFF)
    End Sub
End Class
End Namespace
