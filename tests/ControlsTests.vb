Imports TicControlLibrary
Imports Utilities.Conversion

' Mono's WinForms breaks (hangs, double frees) when test classes build controls on several threads
' at once, so the test classes of this assembly run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ControlsTests

    <Fact>
    Public Sub SpinnerShowsValuesOutsideItsLimits()
        ' As the engineering form sets the serial number spinner: wide designer range, real limits.
        Dim spinner As New TicSpinner
        spinner.Minimum = Integer.MinValue
        spinner.Maximum = Integer.MaxValue
        Dim normal As Color = spinner.BackColor
        spinner.UpperLimit = 65535
        spinner.LowerLimit = 1

        spinner.Value = 0
        Assert.True(spinner.IsOutofRange)
        Assert.NotEqual(normal, spinner.BackColor)
        spinner.Value = 65535
        Assert.False(spinner.IsOutofRange)
        Assert.Equal(normal, spinner.BackColor)
        spinner.Value = 65536
        Assert.True(spinner.IsOutofRange)
    End Sub

    <Fact>
    Public Sub TrackerIsOutOfRangeWhenCountsGiveMillivoltsOutsideItsLimits()
        ' As the temperature tab sets the Ulis reference tracker: 1535 to 2077 mV.
        Dim tracker As New VoltageTracker
        tracker.ConversionType = New UlisRefPoint
        tracker.MilliVoltsMax = 2077
        tracker.MilliVoltsMin = 1535

        tracker.Counts = 512
        Assert.False(tracker.IsOutofRange)
        tracker.Counts = 700
        Assert.True(tracker.IsOutofRange)

        tracker.FIDIni()
        tracker.ConversionType = New Fid
        tracker.VoltsValue = 4001
        Assert.True(tracker.IsOutofRange)
        tracker.VoltsValue = 4000
        Assert.False(tracker.IsOutofRange)
    End Sub

End Class
