''' <summary>
''' Report dialog asking for one report date and, where ShowAvailableClinics is set, the clinics of
''' an agency to report on, with the report destination of its base.
''' </summary>
Public Class frmReportDialogWithDateOnly

    Private mAgencyId As String = String.Empty

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    ''' <summary>
    ''' The agency whose clinics are offered; setting it loads them.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
            CtlAvailableClinics.LoadLocalClinics(value)
        End Set
    End Property

    Public Property ShowAvailableClinics() As Boolean
        Get
            Return CtlAvailableClinics.Visible
        End Get
        Set(ByVal value As Boolean)
            CtlAvailableClinics.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' The report date; Date.MinValue when none is entered.
    ''' </summary>
    Public ReadOnly Property ReportDate() As Date
        Get
            If uccReportDate.HasNoValue Then Return Date.MinValue
            Return CDate(uccReportDate.Value).Date
        End Get
    End Property

    ''' <summary>
    ''' The chosen clinics' ids joined by commas ("12,15"); empty when none are chosen.
    ''' </summary>
    Public ReadOnly Property SelectedClinicIds() As String
        Get
            Return CtlAvailableClinics.SelectedClinicIds()
        End Get
    End Property

#End Region

#Region " Overrides "

    ''' <summary>
    ''' The date is required; the clinics are required when shown.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim lRules As New DRALENIA.BPDS.Rules

        ClearHalo()

        If ShowAvailableClinics AndAlso SelectedClinicIds.Length = 0 Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10122D).Replace("{Control Label}", CtlAvailableClinics.grpServiceSite.Text), String.Empty, CStr(CtlAvailableClinics.Tag))
        End If
        If ReportDate = Date.MinValue Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10024D).Replace("{Control Label}", lblReportDate.Text), String.Empty, CStr(uccReportDate.Tag))
        End If

        If lRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(lRules)
        End If
    End Sub

#End Region

End Class
