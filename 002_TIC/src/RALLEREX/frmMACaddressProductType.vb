' Modal chooser that records one MAC-address product ID byte and closes as soon as one of the four
' checkboxes is clicked. The caller reads productType after the dialog returns. If the window is
' closed without a click, the field keeps its Byte default of 0.
Namespace RALLEREX
Public Class frmMACaddressProductType
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Holds the chosen product ID constant, or 0 if nothing was clicked.
    ''' </summary>
    Private m_productType As Byte

    Private Sub chkHR320_9Hz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHR320_9Hz.Click
        m_productType = P7109_MAC_ADDRESS_PRODUCT_ID
        Me.Close()
    End Sub

    Private Sub chkHR320_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHR320.Click
        m_productType = P7130_MAC_ADDRESS_PRODUCT_ID
        Me.Close()
    End Sub

    Private Sub chkHR320_SC25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHR320_SC25.Click
        m_productType = P7225_MAC_ADDRESS_PRODUCT_ID
        Me.Close()
    End Sub

    Private Sub chkHR320_SC50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHR320_SC50.Click
        m_productType = P7250_MAC_ADDRESS_PRODUCT_ID
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the Byte boxed as Object, so callers must convert it back before comparing it
    ''' numerically.
    ''' </summary>
    Public ReadOnly Property productType() As Object
        Get
            Return m_productType
        End Get
    End Property

    Private Sub frmMACaddressProductType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appends to the designer's label text rather than replacing it.
        lblCompanyID.Text = lblCompanyID.Text + Convert.ToString(COMPANY_ID_MAC_ADDRESS)
    End Sub
End Class
End Namespace
