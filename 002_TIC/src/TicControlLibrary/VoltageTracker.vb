Imports Utilities.Conversion

Namespace TicControlLibrary
    ''' <summary>
    ''' A bias voltage control: a VoltageSpinner in millivolts above a track bar over the valid
    ''' range MilliVoltsMin to MilliVoltsMax. Counts is the raw DAC value the camera takes, kept
    ''' consistent with the millivolts through ConversionType. Either part moves the other.
    ''' </summary>
    Public Class VoltageTracker
        Inherits UserControl

#Region "Constants"
        ' Full scale of the 14-bit bias DACs that the Fid and Skimming conversions map.
        Private Const DAC_FULL_SCALE As Integer = 16383
#End Region

#Region "Instance Variables and Properties"
        Private WithEvents spinner As VoltageSpinner
        Private WithEvents trackBar As TrackBar
        Private tip As New System.Windows.Forms.ToolTip
        Private m_toolTip As String

        Public Sub New()
            MyBase.New()
            spinner = New VoltageSpinner
            trackBar = New TrackBar
            SuspendLayout()
            trackBar.AutoSize = False
            trackBar.Dock = DockStyle.Fill
            trackBar.Minimum = 0
            trackBar.Maximum = 0
            spinner.Dock = DockStyle.Top
            Controls.Add(trackBar)
            Controls.Add(spinner)
            Size = New Size(80, 56)
            ResumeLayout(False)
        End Sub

        Public Property ConversionType() As CountsToVolts
            Get
                Return spinner.ConversionType
            End Get
            Set(ByVal value As CountsToVolts)
                spinner.ConversionType = value
            End Set
        End Property

        ''' <summary>
        ''' The raw DAC value the camera takes.
        ''' </summary>
        Public Property Counts() As Integer
            Get
                Return spinner.Counts
            End Get
            Set(ByVal value As Integer)
                spinner.Counts = value
            End Set
        End Property

        ''' <summary>
        ''' The value shown, in millivolts.
        ''' </summary>
        Public Property VoltsValue() As Integer
            Get
                Return spinner.MilliVolts
            End Get
            Set(ByVal value As Integer)
                spinner.MilliVolts = value
            End Set
        End Property

        Public Property MilliVoltsMax() As Integer
            Get
                Return spinner.UpperLimit
            End Get
            Set(ByVal value As Integer)
                spinner.UpperLimit = value
                setTrackBarRange()
            End Set
        End Property

        Public Property MilliVoltsMin() As Integer
            Get
                Return spinner.LowerLimit
            End Get
            Set(ByVal value As Integer)
                spinner.LowerLimit = value
                setTrackBarRange()
            End Set
        End Property

        ''' <summary>
        ''' The tip shown over the spinner and the track bar.
        ''' </summary>
        Public Property ToolTip() As String
            Get
                Return m_toolTip
            End Get
            Set(ByVal value As String)
                m_toolTip = value
                tip.SetToolTip(spinner, value)
                tip.SetToolTip(trackBar, value)
            End Set
        End Property

        Public Property TrackBarTickFrequency() As Integer
            Get
                Return trackBar.TickFrequency
            End Get
            Set(ByVal value As Integer)
                trackBar.TickFrequency = value
            End Set
        End Property

        Public Property TrackBarSmallChange() As Integer
            Get
                Return trackBar.SmallChange
            End Get
            Set(ByVal value As Integer)
                trackBar.SmallChange = value
            End Set
        End Property

        Public Property TrackBarLargeChange() As Integer
            Get
                Return trackBar.LargeChange
            End Get
            Set(ByVal value As Integer)
                trackBar.LargeChange = value
            End Set
        End Property

        ''' <summary>
        ''' True while the millivolts are outside MilliVoltsMin to MilliVoltsMax.
        ''' </summary>
        Public ReadOnly Property IsOutofRange() As Boolean
            Get
                Return spinner.IsOutofRange
            End Get
        End Property
#End Region

#Region "Ranges"
        ''' <summary>
        ''' Shows the out-of-range state on the spinner, or clears it.
        ''' </summary>
        Public Sub doValidate()
            spinner.doValidate()
        End Sub

        ''' <summary>
        ''' Sets the range to the full FID bias range of the Fid conversion, 0 to 4000 mV.
        ''' </summary>
        Public Sub FIDIni()
            iniRange(New Fid, 1000)
        End Sub

        ''' <summary>
        ''' Sets the range to the full skimming bias range of the Skimming conversion, 3300 to 5500 mV.
        ''' </summary>
        Public Sub SkimIni()
            iniRange(New Skimming, 500)
        End Sub

        ' Ticks and small steps every tick mV, large steps two ticks, as the forms set their ranges.
        Private Sub iniRange(ByVal conversion As CountsToVolts, ByVal tick As Integer)
            MilliVoltsMin = conversion.calcMilliVolts(0)
            MilliVoltsMax = conversion.calcMilliVolts(DAC_FULL_SCALE)
            TrackBarTickFrequency = tick
            TrackBarSmallChange = tick
            TrackBarLargeChange = 2 * tick
        End Sub

        Private Sub setTrackBarRange()
            trackBar.SetRange(MilliVoltsMin, Math.Max(MilliVoltsMin, MilliVoltsMax))
            showOnTrackBar()
        End Sub

        ' The track bar stops at its ends when the millivolts are out of range.
        Private Sub showOnTrackBar()
            trackBar.Value = Math.Max(trackBar.Minimum, Math.Min(trackBar.Maximum, VoltsValue))
        End Sub

        Private Sub spinner_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles spinner.ValueChanged
            showOnTrackBar()
        End Sub

        Private Sub trackBar_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trackBar.Scroll
            VoltsValue = trackBar.Value
        End Sub
#End Region

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                tip.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class
End Namespace
