Imports Utilities.Conversion
Imports Utilities.Network

Public Class UtilitiesTests

    <Fact>
    Public Sub CountsAndMillivoltsMeetAtTheEndsOfEachRange()
        ' Each assert pins one end of a range. 4000 mV and 16383 counts map onto each other both
        ' ways, while for Skimming 3300 mV is the zero-count end and 16383 counts is the 5500 mV
        ' end.
        Assert.Equal(16383, New Fid().calcCounts(4000))
        Assert.Equal(4000, New Fid().calcMilliVolts(16383))
        Assert.Equal(0, New Skimming().calcCounts(3300))
        Assert.Equal(5500, New Skimming().calcMilliVolts(16383))
        Assert.Equal(512, New UlisRefPoint().calcCounts(1610))
        Assert.Equal(3300, New Peltier().calcMilliVolts(16383))
    End Sub

    <Fact>
    Public Sub MacAddressCarriesProductAndSerial()
        Dim mac As New ArrayList
        ' The list is filled in place, and serial &H123 must come out with its low byte &H23 last.
        MacAddress.generateMACfromSerialNum(&H123, mac, 0, 4)
        Assert.Equal(New Integer() {0, &H18, &H28, 0, &H41, &H23}, mac.ToArray().Select(Function(b) CInt(b)).ToArray())
    End Sub

    <Fact>
    Public Sub WordAndBcdHelpersSplitAndJoinBytes()
        Assert.Equal(&H12, DataType.getHiByte(&H1234))
        Assert.Equal(&H34, DataType.getLoByte(&H1234))
        Assert.Equal(&H1234, DataType.unsignedWordToInt(&H12, &H34))
        ' &HFF, &HFE read as the two's-complement word &HFFFE, which is -2. BytetoBCD reads the
        ' hex digits of &H25 as decimal 25.
        Assert.Equal(-2, DataType.signedWordToInt(&HFF, &HFE))
        Assert.Equal(25, DataType.BytetoBCD(&H25))
        Assert.Equal(&H1234L, DataType.BigEndianWordtoLong(New ArrayList From {&H12, &H34}))
    End Sub

    <Fact>
    Public Sub TemperatureOffsetAndFahrenheit()
        Assert.Equal(25, Temperature.tempOffsetToInt(75))
        ' 37 * 9 / 5 + 32 = 98.6, so the expected 99 shows the result is rounded, not truncated.
        Assert.Equal(99, Temperature.celsiusToFahrenheit(37))
    End Sub
End Class
