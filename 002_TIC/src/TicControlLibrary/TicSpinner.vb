Namespace TicControlLibrary
    ''' <summary>
    ''' A spinner with its own valid range. The designers set Minimum and Maximum wide, so any value
    ''' can be entered; LowerLimit and UpperLimit are the real range. A value outside it is shown on
    ''' the control (error colour and a tip giving the range) until it is back in range.
    ''' </summary>
    Public Class TicSpinner
        Inherits NumericUpDown

#Region "Instance Variables and Properties"
        Private Shared ReadOnly ERROR_COLOUR As Color = Color.LightPink

        Private m_lowerLimit As Integer
        Private m_upperLimit As Integer
        Private m_units As String
        Private m_normalBackColor As Color
        Private m_showingError As Boolean = False
        Private rangeTip As New ToolTip

        Public Property LowerLimit() As Integer
            Get
                Return m_lowerLimit
            End Get
            Set(ByVal value As Integer)
                m_lowerLimit = value
                doValidate()
            End Set
        End Property

        Public Property UpperLimit() As Integer
            Get
                Return m_upperLimit
            End Get
            Set(ByVal value As Integer)
                m_upperLimit = value
                doValidate()
            End Set
        End Property

        ''' <summary>
        ''' Units named after the range in the out-of-range tip, e.g. "(s)".
        ''' </summary>
        Public Property Units() As String
            Get
                Return m_units
            End Get
            Set(ByVal value As String)
                m_units = value
            End Set
        End Property

        ''' <summary>
        ''' True while Value is below LowerLimit or above UpperLimit.
        ''' </summary>
        Public ReadOnly Property IsOutofRange() As Boolean
            Get
                Return Value < m_lowerLimit Or Value > m_upperLimit
            End Get
        End Property
#End Region

#Region "Validation"
        ''' <summary>
        ''' Shows the out-of-range state on the control, or clears it when the value is in range.
        ''' </summary>
        Public Sub doValidate()
            If IsOutofRange Then
                If Not m_showingError Then
                    m_normalBackColor = BackColor
                    m_showingError = True
                End If
                BackColor = ERROR_COLOUR
                Dim unitText As String = ""
                If Not String.IsNullOrEmpty(m_units) Then unitText = " " & m_units
                rangeTip.SetToolTip(Me, "Out of range: " & limitText(m_lowerLimit) & " to " & limitText(m_upperLimit) & unitText)
            ElseIf m_showingError Then
                m_showingError = False
                BackColor = m_normalBackColor
                rangeTip.SetToolTip(Me, Nothing)
            End If
        End Sub

        Private Function limitText(ByVal limit As Integer) As String
            If Hexadecimal Then
                Return limit.ToString("X")
            End If
            Return limit.ToString()
        End Function

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            doValidate()
            MyBase.OnValueChanged(e)
        End Sub
#End Region

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                rangeTip.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class
End Namespace
