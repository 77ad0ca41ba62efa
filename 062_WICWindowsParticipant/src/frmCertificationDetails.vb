''' <summary>
''' Displays the details of one certification in a read-only dialog. The caller sets
''' CertificationID, Statewicid and CertEndDate before showing the form. On load, the form points
''' its help at a path chosen by the application mode, fetches the certification detail from the
''' participant service agent and copies it into a typed dataset. It then fills the labels and
''' signature pictures from that data. The State WIC ID and end date come from the caller's
''' properties, not from the fetched rows, and closing always returns Cancel.
''' </summary>
Public Class frmCertificationDetails
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Properties and Controls"
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' This must be set before the form loads, because Load passes it to GetCertificationDetail; if
    ''' it is never set, 0 is sent.
    ''' </summary>
    Property CertificationID() As Integer
        Get
            Return mCertificationID
        End Get
        Set(ByVal Value As Integer)
            mCertificationID = Value
        End Set
    End Property
    Property Statewicid() As String
        Get
            Return mStatewicid
        End Get
        Set(ByVal value As String)
            mStatewicid = value
        End Set
    End Property
    Private mCertificationID As Integer
    Private mStatewicid As String
    Property CertEndDate() As String

        Get
            Return mCertEndDate
        End Get
        Set(ByVal value As String)
            mCertEndDate = value
        End Set
    End Property
    Private mCertEndDate As String
#End Region
#Region "Construction"
    Public Sub New()
        MyBase.New()
        ' The resource manager is created here so Load can take the form icon from it.
        mResourceManager = New WIC.Common.ResourceManager
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region
#Region "Form Events"
    Private Sub frmCertificationDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' set links to Help
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Local Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICLocal, WIC.Common.HelpIntegration.MainExecutableModeEnum.WICLocal)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Remote Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICLocal, WIC.Common.HelpIntegration.MainExecutableModeEnum.WICLocalOnLine)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Field Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICLocal, WIC.Common.HelpIntegration.MainExecutableModeEnum.WICField)
        End If
        ' set WicHelpMessage
        HelpProvider1.SetHelpKeyword(Me, "Common\Certification_Details_SCREEN.htm")


        Dim dsCertificationDetail As New WIC.Participant.dsCertificationHistory
        Dim SigControl As New WIC.Windows.Common.SignatureDeviceController
        Me.Icon = mResourceManager.GetIcon(4149D)
        Try
            ' The service result is cast to DataSet, copied and cast to the typed dataset; any
            ' failure in that chain goes to the Catch.
            dsCertificationDetail = CType(CType(WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetCertificationDetail(CertificationID), DataSet).Copy, WIC.Participant.dsCertificationHistory)
            ' Each row overwrites the same labels, so the last row's values are the ones shown;
            ' with no rows, the labels keep their designer text.
            For Each myrow As DataRow In dsCertificationDetail.Tables("CertificationDetail").Rows
                lblStateWICIDVal.Text = Statewicid
                lblStaffName.Text = myrow("STAFFNAME").ToString()
                lblStatus.Text = myrow("WICSTATUS").ToString()
                lblStartDate.Text = myrow("STARTDATE").ToString()
                lblEndDate.Text = mCertEndDate
                ' The staff signature and its caption appear only when this business rule is on;
                ' both images are drawn at 183 by 53.
                If WIC.LocalCache.BusinessRules.GetClnCaptureStaffSignature() Then
                    Label5.Visible = True
                    picSignature.Visible = True
                    picSignature.Image = SigControl.GetSignatureImage(myrow("STAFFESIGN").ToString(), 183, 53)
                Else
                    Label5.Visible = False
                    picSignature.Visible = False
                End If
                ' The proxy signature is drawn whatever the rule says.
                picPartcipantProxy.Image = SigControl.GetSignatureImage(myrow("RIGHTESIGN").ToString(), 183, 53)
            Next
        Catch ex As Exception
            ' Errors are reported with the form caption, and the form stays open showing whatever
            ' was filled before the failure.
            Me.HandleException(ex, Me.Text)
        Finally
            dsCertificationDetail = Nothing
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
