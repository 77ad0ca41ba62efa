''' <summary>
''' Report dialog asking for a From/To date range and, where ShowAvailableClinics is set, the
''' clinics to report on, with the report destination of its base.
''' </summary>
Public Class frmReportDialogWithDateRange

    Private mCheckFromDateGreaterThanToday As Boolean
    Private mCheckToDateGreaterThanToday As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    ''' <summary>
    ''' When set, Verify rejects a From date later than today.
    ''' </summary>
    Public Property CheckFromDateGreaterThanToday() As Boolean
        Get
            Return mCheckFromDateGreaterThanToday
        End Get
        Set(ByVal value As Boolean)
            mCheckFromDateGreaterThanToday = value
        End Set
    End Property

    ''' <summary>
    ''' When set, Verify rejects a To date later than today.
    ''' </summary>
    Public Property CheckToDateGreaterThanToday() As Boolean
        Get
            Return mCheckToDateGreaterThanToday
        End Get
        Set(ByVal value As Boolean)
            mCheckToDateGreaterThanToday = value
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
    ''' The From date; Date.MinValue when none is entered.
    ''' </summary>
    Public ReadOnly Property StartDate() As Date
        Get
            If uccFrom.HasNoValue Then Return Date.MinValue
            Return CDate(uccFrom.Value).Date
        End Get
    End Property

    ''' <summary>
    ''' The To date; Date.MinValue when none is entered.
    ''' </summary>
    Public ReadOnly Property EndDate() As Date
        Get
            If uccTo.HasNoValue Then Return Date.MinValue
            Return CDate(uccTo.Value).Date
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
    ''' Both dates are required and From may not be later than To; the clinics are required when
    ''' shown; the dates may not be later than today where the Check flags ask for it.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim lRules As New DRALENIA.BPDS.Rules

        ClearHalo()

        If ShowAvailableClinics AndAlso SelectedClinicIds.Length = 0 Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10122D).Replace("{Control Label}", CtlAvailableClinics.grpServiceSite.Text), String.Empty, CStr(CtlAvailableClinics.Tag))
        End If
        If StartDate = Date.MinValue Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10024D).Replace("{Control Label}", lblFrom.Text), String.Empty, CStr(uccFrom.Tag))
        ElseIf mCheckFromDateGreaterThanToday AndAlso StartDate > Date.Today Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10096D).Replace("{Control Label}", lblFrom.Text), String.Empty, CStr(uccFrom.Tag))
        End If
        If EndDate = Date.MinValue Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10024D).Replace("{Control Label}", lblToDate.Text), String.Empty, CStr(uccTo.Tag))
        ElseIf mCheckToDateGreaterThanToday AndAlso EndDate > Date.Today Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10096D).Replace("{Control Label}", lblToDate.Text), String.Empty, CStr(uccTo.Tag))
        End If
        If StartDate <> Date.MinValue AndAlso EndDate <> Date.MinValue AndAlso StartDate > EndDate Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10012D), String.Empty, CStr(uccFrom.Tag))
        End If

        If lRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(lRules)
        End If
    End Sub

#End Region

End Class
