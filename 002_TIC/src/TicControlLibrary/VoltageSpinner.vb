Imports Utilities.Conversion

Namespace TicControlLibrary
    ''' <summary>
    ''' A spinner that shows a bias voltage in millivolts and keeps the raw DAC counts the camera
    ''' takes beside it; ConversionType converts between the two. Counts set from the camera are kept
    ''' as they are (a round trip through millivolts may not give them back); a millivolt value
    ''' entered gives new counts. LowerLimit and UpperLimit are the valid range in millivolts.
    ''' </summary>
    Public Class VoltageSpinner
        Inherits TicSpinner

#Region "Instance Variables and Properties"
        Private m_conversionType As CountsToVolts
        Private m_counts As Integer
        Private settingCounts As Boolean = False

        Public Sub New()
            MyBase.New()
            Minimum = Integer.MinValue
            Maximum = Integer.MaxValue
            Units = "mV"
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' The conversion of the voltage shown (Fid, Skimming, Peltier or UlisRefPoint). Setting it
        ''' shows the counts held in millivolts.
        ''' </summary>
        Public Property ConversionType() As CountsToVolts
            Get
                Return m_conversionType
            End Get
            Set(ByVal value As CountsToVolts)
                m_conversionType = value
                showCounts()
            End Set
        End Property

        ''' <summary>
        ''' The raw DAC value.
        ''' </summary>
        Public Property Counts() As Integer
            Get
                Return m_counts
            End Get
            Set(ByVal value As Integer)
                m_counts = value
                showCounts()
            End Set
        End Property

        Public Property MilliVolts() As Integer
            Get
                Return CInt(Value)
            End Get
            Set(ByVal value As Integer)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property
#End Region

        Private Sub showCounts()
            If m_conversionType Is Nothing Then
                Return
            End If
            settingCounts = True
            Try
                MilliVolts = m_conversionType.calcMilliVolts(m_counts)
            Finally
                settingCounts = False
            End Try
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If Not settingCounts And m_conversionType IsNot Nothing Then
                m_counts = m_conversionType.calcCounts(Value)
            End If
            MyBase.OnValueChanged(e)
        End Sub

    End Class
End Namespace
