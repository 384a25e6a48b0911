' Stateless numeric helpers for device data. DataType splits integers into bytes and nibbles and
' rebuilds them, decodes signed words and packed decimal digits, packs colours and joins
' big-endian byte lists. Temperature shifts an offset byte and converts Celsius. Four
' CountsToVolts classes map between integer counts and millivolts with one formula, counts = A / B
' * (mV / 1000 - offset), and differ only in their constants. DataType and Temperature members are
' Shared, while the converters need an instance.
Imports System.Collections

Namespace Conversion
Public Class DataType
    ' This class deals with conversion of all data types 
    Public Shared Function getBitFromByte(ByVal data As Byte, ByVal bitNum As Integer) As Boolean
        Return (data And Math.Pow(2, bitNum)) = Math.Pow(2, bitNum)
    End Function
    ''' <summary>
    ''' Integer-divides by 256 through Math.Floor, so 4660 (&amp;H1234) gives 18 (&amp;H12); any
    ''' value below 256, negatives included, gives 0.
    ''' </summary>
    Public Shared Function getHiByte(ByVal num As Integer) As Integer
        If num < &H100 Then
            Return 0
        End If
        Return Math.Floor(num / &H100)
    End Function

    ''' <summary>
    ''' Subtracts 256 times getHiByte, so 4660 gives 4660 - 4608 = 52 (&amp;H34); values below 256
    ''' come back unchanged.
    ''' </summary>
    Public Shared Function getLoByte(ByVal num As Integer) As Integer
        If num < &H100 Then
            Return num
        End If

        Return num - &H100 * getHiByte(num)
    End Function

    ''' <summary>
    ''' Same scheme as getHiByte with 16 instead of 256, so 171 (&amp;HAB) gives 10; inputs of 256
    ''' or more return values above 15.
    ''' </summary>
    Public Shared Function getHiNibble(ByVal num As Integer) As Integer
        If num < 16 Then
            Return 0
        End If
        Return Math.Floor(num / 16)
    End Function

    ''' <summary>
    ''' 171 gives 171 - 160 = 11 (&amp;HB).
    ''' </summary>
    Public Shared Function getLoNibble(ByVal num As Integer) As Integer
        If num < 16 Then
            Return num
        End If
        Return num - 16 * getHiNibble(num)
    End Function

    ''' <summary>
    ''' Inverse of the nibble split, so 10 and 11 give 171; LoNibble is not masked, so a value above
    ''' 15 carries into the high nibble.
    ''' </summary>
    Public Shared Function getByte(ByVal HiNibble As Byte, ByVal LoNibble As Byte) As Integer
        Dim iTemp As Integer
        iTemp = (CType(HiNibble, Double) * &H10) + (CType(LoNibble, Double))
        Return iTemp
    End Function

    ''' <summary>
    ''' &amp;H12 and &amp;H34 give 4660; the range is 0 to 65535.
    ''' </summary>
    Public Shared Function unsignedWordToInt(ByVal HiByte As Byte, ByVal LoByte As Byte) As Integer
        Dim iTemp As Integer
        iTemp = (CType(HiByte, Double) * &H100) + (CType(LoByte, Double))
        Return iTemp
    End Function

    ''' <summary>
    ''' Two's complement: words from &amp;H8000 up have 65536 subtracted, so &amp;HFF and &amp;HFE
    ''' give 65534 - 65536 = -2; the range is -32768 to 32767.
    ''' </summary>
    Public Shared Function signedWordToInt(ByVal HiByte As Byte, ByVal LoByte As Byte) As Integer
        If unsignedWordToInt(HiByte, LoByte) >= &H8000 Then
            Return (CType(HiByte, Double) * &H100) + (CType(LoByte, Double)) - &H8000 - &H8000
        Else
            Return (CType(HiByte, Double) * &H100) + (CType(LoByte, Double))
        End If
    End Function

    ''' <summary>
    ''' Reads the byte as two packed decimal digits, so &amp;H59 gives 5 * 10 + 9 = 59; digits above
    ''' 9 are not checked, and &amp;H1F gives 25.
    ''' </summary>
    Public Shared Function BytetoBCD(ByVal value As Byte) As Integer
        Return ((value >> 4) * 10) + (value And &HF)
    End Function

    ''' <summary>
    ''' Parameter order is r, b, g: the second argument becomes the low byte and the third the
    ''' middle byte, so r &amp;H12, b &amp;H34, g &amp;H56 gives &amp;H125634.
    ''' </summary>
    Public Shared Function rgbto24Bit(ByVal r As Byte, ByVal b As Byte, ByVal g As Byte) As Integer
        Return r * &H10000 + g * &H100 + b
    End Function

    ''' <summary>
    ''' Pads the caller's own ArrayList at the front with zeros up to four entries, so the list is
    ''' changed. It then weighs entries 0 to 3, most significant first, so {1, 2} becomes {0, 0, 1,
    ''' 2} and gives 258. An empty list gives 0, and entries past index 3 are ignored.
    ''' </summary>
    Public Shared Function BigEndianWordtoLong(ByVal dataList As ArrayList) As Long
        ' Convert Big Endian Order into Little Endian Order
        For i As Integer = 1 To 4 - dataList.Count
            dataList.Insert(0, 0)
        Next
        Return dataList(0) * &H100 ^ 3 + dataList(1) * &H100 ^ 2 + dataList(2) * &H100 ^ 1 + dataList(3) * &H100 ^ 0
    End Function
End Class

Public Class Temperature
    ' This class deals with conversions of both temperature offset and temperature
    Public Shared Function tempOffsetToInt(ByVal val As Byte) As Integer
        ' Removes an offset of 50, so bytes 0 to 255 map to -50 to 205; for example, 70 gives 20.
        Return val - 50
    End Function

    ''' <summary>
    ''' (celsius * 9) / 5 is floating division, rounded to an Integer on assignment, so 37 gives
    ''' 98.6, stored as 99; with no declared return type, callers receive an Object.
    ''' </summary>
    Public Shared Function celsiusToFahrenheit(ByVal celsius As Integer)
        Dim fahrenheit As Integer
        fahrenheit = (celsius * 9) / 5 + 32
        Return fahrenheit
    End Function
End Class

Public Class Skimming
    ' This class returns the respective constants used by the conversion classes to calculate skimming side voltages and counts
    Implements CountsToVolts

    ''' <summary>
    ''' counts = 16383 / 2.2 * (mV / 1000 - 3.3), so 3300 mV gives 0 counts, and inputs below 3300
    ''' mV give negative counts.
    ''' </summary>
    Private Const CONSTANT_A = 16383
    Private Const CONSTANT_B = 2.2
    Private Const OFFSET_CONSTANT = 3.3
    Private Const MILLIVOLTS_FACTOR = 1000

    Public Function calcCounts(ByVal numVolts As Double) As Integer Implements CountsToVolts.calcCounts
        Return CONSTANT_A / CONSTANT_B * ((numVolts / MILLIVOLTS_FACTOR) - OFFSET_CONSTANT)
    End Function

    ''' <summary>
    ''' Inverse of calcCounts: 0 counts gives 3300 mV and 16383 counts gives about 5500 mV.
    ''' </summary>
    Public Function calcMilliVolts(ByVal numCounts As Integer) As Integer Implements CountsToVolts.calcMilliVolts
        Return ((CONSTANT_B / CONSTANT_A * numCounts) + OFFSET_CONSTANT) * MILLIVOLTS_FACTOR
    End Function

End Class

Public Class Fid
    ' This class returns the respective constants used by the conversion classes to calculate FID side voltages and counts
    Implements CountsToVolts

    ''' <summary>
    ''' With no offset, 0 to 16383 counts span 0 to 4000 mV; 1000 mV gives 4095.75, which rounds to
    ''' 4096 counts.
    ''' </summary>
    Private Const CONSTANT_A = 16383
    Private Const CONSTANT_B = 4
    Private Const OFFSET_CONSTANT = 0
    Private Const MILLIVOLTS_FACTOR = 1000

    Public Function calcCounts(ByVal numVolts As Double) As Integer Implements CountsToVolts.calcCounts
        Return CONSTANT_A / CONSTANT_B * ((numVolts / MILLIVOLTS_FACTOR) - OFFSET_CONSTANT)
    End Function

    Public Function calcMilliVolts(ByVal numCounts As Integer) As Integer Implements CountsToVolts.calcMilliVolts
        Return ((CONSTANT_B / CONSTANT_A * numCounts) + OFFSET_CONSTANT) * MILLIVOLTS_FACTOR
    End Function
End Class

Public Class UlisRefPoint
    ' This class returns the respective constants used by the conversion classes to calculate Ulis side voltages and counts
    Implements CountsToVolts

    ''' <summary>
    ''' Full scale is 1024 counts over 3.22 V, so 512 counts gives 1.61 V, returned as 1610 mV.
    ''' </summary>
    Private Const CONSTANT_A = 1024
    Private Const CONSTANT_B = 3.22
    Private Const OFFSET_CONSTANT = 0
    Private Const MILLIVOLTS_FACTOR = 1000

    Public Function calcCounts(ByVal numVolts As Double) As Integer Implements CountsToVolts.calcCounts
        Return CONSTANT_A / CONSTANT_B * ((numVolts / MILLIVOLTS_FACTOR) - OFFSET_CONSTANT)
    End Function

    Public Function calcMilliVolts(ByVal numCounts As Integer) As Integer Implements CountsToVolts.calcMilliVolts
        Return ((CONSTANT_B / CONSTANT_A * numCounts) + OFFSET_CONSTANT) * MILLIVOLTS_FACTOR
    End Function
End Class

Public Class Peltier
    ' This class returns the respective constants used by the conversion classes to calculate Peltier side voltages and counts
    Implements CountsToVolts

    ''' <summary>
    ''' With no offset, 0 to 16383 counts span 0 to 3300 mV.
    ''' </summary>
    Private Const CONSTANT_A = 16383
    Private Const CONSTANT_B = 3.3
    Private Const OFFSET_CONSTANT = 0
    Private Const MILLIVOLTS_FACTOR = 1000

    Public Function calcCounts(ByVal numVolts As Double) As Integer Implements CountsToVolts.calcCounts
        Return CONSTANT_A / CONSTANT_B * ((numVolts / MILLIVOLTS_FACTOR) - OFFSET_CONSTANT)
    End Function

    Public Function calcMilliVolts(ByVal numCounts As Integer) As Integer Implements CountsToVolts.calcMilliVolts
        Return ((CONSTANT_B / CONSTANT_A * numCounts) + OFFSET_CONSTANT) * MILLIVOLTS_FACTOR
    End Function

End Class

''' <summary>
''' Every implementation here divides numVolts by 1000, so it is taken in millivolts.
''' </summary>
Public Interface CountsToVolts
    Function calcMilliVolts(ByVal numCounts As Integer) As Integer
    Function calcCounts(ByVal numVolts As Double) As Integer
End Interface
End Namespace
