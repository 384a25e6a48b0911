' Rtc holds date and time fields that can be changed, and PC.readCurrentTime fills one from the
' system clock. getDate turns the stored year, month and day back into a DateTime and drops the
' time fields.
Namespace Time
Public Class Rtc
    Private m_seconds As Integer
    Private m_minutes As Integer
    Private m_hours As Integer
    Private m_days As Integer
    Private m_years As Integer
    Private m_months As Integer

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Arguments run seconds, minutes, hours, days, years, months, with years before months; no
    ''' value is range-checked here.
    ''' </summary>
    Public Sub New(ByVal seconds As Integer, ByVal minutes As Integer, ByVal hours As Integer, ByVal days As Integer, ByVal years As Integer, ByVal months As Integer)
        m_seconds = seconds
        m_minutes = minutes
        m_hours = hours
        m_days = days
        m_months = months
        m_years = years
    End Sub

    ''' <summary>
    ''' Setters store any value; ranges are only enforced when getDate builds a DateTime.
    ''' </summary>
    Public Property Seconds() As Integer
        Get
            Return m_seconds
        End Get
        Set(ByVal Value As Integer)
            m_seconds = Value
        End Set
    End Property

    Public Property Minutes() As Integer
        Get
            Return m_minutes
        End Get
        Set(ByVal Value As Integer)
            m_minutes = Value
        End Set
    End Property

    Public Property Hours() As Integer
        Get
            Return m_hours
        End Get
        Set(ByVal Value As Integer)
            m_hours = Value
        End Set
    End Property

    Public Property Days() As Integer
        Get
            Return m_days
        End Get
        Set(ByVal Value As Integer)
            m_days = Value
        End Set
    End Property

    Public Property Months() As Integer
        Get
            Return m_months
        End Get
        Set(ByVal Value As Integer)
            m_months = Value
        End Set
    End Property

    Public Property Years() As Integer
        Get
            Return m_years
        End Get
        Set(ByVal Value As Integer)
            m_years = Value
        End Set
    End Property

    ''' <summary>
    ''' New DateTime throws ArgumentOutOfRangeException for invalid fields, and an Rtc from the
    ''' empty constructor holds zeros, so it throws until Years, Months and Days are set.
    ''' </summary>
    Public ReadOnly Property getDate() As Date
        Get
            Dim createdDate As DateTime
            createdDate = New DateTime(m_years, m_months, m_days)
            Return createdDate
        End Get
    End Property

End Class

Public Class PC
    ' This class returns various timings from the PC
    Public Shared Function readCurrentTime() As Rtc
        Dim readTime As DateTime
        ' DateTime.Now is read once so every field comes from the same instant and cannot straddle
        ' a second or midnight rollover.
        readTime = DateTime.Now

        Dim pcRtc As New Rtc
        pcRtc = New Rtc
        pcRtc.Hours = readTime.Hour
        pcRtc.Minutes = readTime.Minute
        pcRtc.Seconds = readTime.Second
        pcRtc.Years = readTime.Year
        pcRtc.Months = readTime.Month
        pcRtc.Days = readTime.Day

        Return pcRtc

    End Function
End Class
End Namespace
