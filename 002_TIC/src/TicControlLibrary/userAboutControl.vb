Namespace TicControlLibrary
    ''' <summary>
    ''' The face of the About box and the splash: the program's title, build version, issue
    ''' reference, release date and image version over the control's background image, and a
    ''' licence link that the About box shows and the splash hides.
    ''' </summary>
    Public Class userAboutControl
        Inherits UserControl

#Region "Components"
        ''' <summary>
        ''' The labels are made and placed in New through addLabel; after that, only the matching
        ''' property setter writes the text of each label.
        ''' </summary>
        Private lblTitle As Label
        Private lblBuildVersion As Label
        Private lblIssueReference As Label
        Private lblReleaseDate As Label
        Private lblImageVersion As Label
        Private lnkLicenseLink As LinkLabel
#End Region

#Region "Instance Variables and Properties"
        ''' <summary>
        ''' These hold the values as they were given, without prefix: after buildVersion = "2.1" the
        ''' getter returns "2.1", while the label reads "Version: 2.1".
        ''' </summary>
        Private m_title As String
        Private m_buildVersion As String
        Private m_issueReference As String
        Private m_releaseDate As String
        Private m_imageVersion As String

        Public Sub New()
            MyBase.New()
            ' Layout is held while the children are added; ResumeLayout(False) resumes it without
            ' forcing an immediate layout pass.
            SuspendLayout()
            ' The title is 32 high at y 16; the four detail rows start at y 72 and step 24 (72,
            ' 96, 120, 144), so each 20-high label leaves a 4-pixel gap. Passing Nothing keeps the
            ' font inherited from this control.
            lblTitle = addLabel(16, 16, 32, New Font("Tahoma", 15.75!, FontStyle.Bold))
            lblBuildVersion = addLabel(16, 72, 20, Nothing)
            lblIssueReference = addLabel(16, 96, 20, Nothing)
            lblReleaseDate = addLabel(16, 120, 20, Nothing)
            lblImageVersion = addLabel(16, 144, 20, Nothing)
            ' The link sits well below the detail rows; AutoSize fits its width to the text, and
            ' the transparent back colour lets the background image show through.
            lnkLicenseLink = New LinkLabel
            lnkLicenseLink.AutoSize = True
            lnkLicenseLink.BackColor = Color.Transparent
            lnkLicenseLink.Location = New Point(16, 240)
            lnkLicenseLink.Text = "Licence"
            Controls.Add(lnkLicenseLink)
            ' 488 wide leaves room to the right of the 280-wide labels, which start at x 16 and
            ' end at x 296.
            Size = New Size(488, 280)
            ResumeLayout(False)
        End Sub

        ''' <summary>
        ''' Each label is added to Controls here, so callers only keep the returned reference.
        ''' </summary>
        Private Function addLabel(ByVal x As Integer, ByVal y As Integer, ByVal height As Integer, ByVal labelFont As Font) As Label
            Dim lbl As New Label
            lbl.BackColor = Color.Transparent
            lbl.Location = New Point(x, y)
            lbl.Size = New Size(280, height)
            If labelFont IsNot Nothing Then
                lbl.Font = labelFont
            End If
            Controls.Add(lbl)
            Return lbl
        End Function

        Public Property Title() As String
            Get
                Return m_title
            End Get
            Set(ByVal value As String)
                m_title = value
                lblTitle.Text = value
            End Set
        End Property

        Public Property buildVersion() As String
            Get
                Return m_buildVersion
            End Get
            Set(ByVal value As String)
                m_buildVersion = value
                ' Setting Nothing still shows the prefix, as "Version: ".
                lblBuildVersion.Text = "Version: " & value
            End Set
        End Property

        Public Property issueReference() As String
            Get
                Return m_issueReference
            End Get
            Set(ByVal value As String)
                m_issueReference = value
                lblIssueReference.Text = "Issue: " & value
            End Set
        End Property

        Public Property releaseDate() As String
            Get
                Return m_releaseDate
            End Get
            Set(ByVal value As String)
                m_releaseDate = value
                lblReleaseDate.Text = "Released: " & value
            End Set
        End Property

        Public Property ImageVersion() As String
            Get
                Return m_imageVersion
            End Get
            Set(ByVal value As String)
                m_imageVersion = value
                lblImageVersion.Text = "Image: " & value
            End Set
        End Property

        ''' <summary>
        ''' Shows or hides the licence link.
        ''' </summary>
        Public Property ShowLnkLicense() As Boolean
            Get
                ' Control.Visible also reads False while this control itself is not shown, so the
                ' getter can differ from the value last set.
                Return lnkLicenseLink.Visible
            End Get
            Set(ByVal value As Boolean)
                lnkLicenseLink.Visible = value
            End Set
        End Property

        ''' <summary>
        ''' Whether the licence link can be clicked.
        ''' </summary>
        Public Property lnkLicense() As Boolean
            Get
                ' A disabled link stays visible but cannot be clicked; ShowLnkLicense hides it
                ' instead.
                Return lnkLicenseLink.Enabled
            End Get
            Set(ByVal value As Boolean)
                lnkLicenseLink.Enabled = value
            End Set
        End Property
#End Region

    End Class
End Namespace
