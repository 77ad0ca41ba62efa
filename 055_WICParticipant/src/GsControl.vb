''' <summary>
''' Gs control object
''' </summary>
Public Class GsControl
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' One GsControl row per certification, keyed by CertificationId. It holds a flag for each
    ''' certification step that has been entered.
    ''' </summary>
    Private mCertificationId As Integer
    ''' <summary>
    ''' Each of the thirteen flags from here through mIsEBTHouseholdDemoEntered is written by
    ''' exactly one Case in SetStatus. Each also has a Boolean entry of the same name in
    ''' GsControlMapping, so renaming one of these properties means changing the property name in
    ''' that entry too.
    ''' </summary>
    Private mIsDemographicsEntered As Boolean
    Private mIsHealthInfoEntered As Boolean
    ''' <summary>
    ''' SetStatus writes this flag for csHeightWeightBlood.
    ''' </summary>
    Private mIsHWBEntered As Boolean
    Private mIsImmunizationEntered As Boolean
    Private mIsVenaEntered As Boolean
    Private mIsRiskfactorEntered As Boolean
    Private mIsReferralOthProgEntered As Boolean
    ''' <summary>
    ''' SetStatus writes this flag for csNutritionEducation. The spelling IsNutritionedEntered is
    ''' repeated as both column and property name in GsControlMapping, so it cannot be renamed in
    ''' one place alone.
    ''' </summary>
    Private mIsNutritionedEntered As Boolean
    Private mIsFoodPrescriptionEntered As Boolean
    Private mIsSOAPNoteEntered As Boolean
    Private mIsCPAFollowUpEntered As Boolean
    Private mIsIssueChecksEntered As Boolean
    ''' <summary>
    ''' SetStatus writes this flag for csEBTHouseholdDemo. It is the last of the thirteen step
    ''' flags.
    ''' </summary>
    Private mIsEBTHouseholdDemoEntered As Boolean
    ''' <summary>
    ''' Not one of the steps handled by SetStatus. It is set only through its property.
    ''' </summary>
    Private mHasSysAssgnPriority As Boolean
    ''' <summary>
    ''' These are audit values. GsControlMapping maps them to nullable columns, with the user ids as
    ''' 60-character text and the dates as csDateTime. Within this class, only InitObject and the
    ''' property setters assign them.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Properties "

    ''' <summary>
    ''' CertificationId backs the only not-nullable column in GsControlMapping. InitObject leaves it
    ''' at 0, so a caller has to assign the real id itself.
    ''' </summary>
    Public Property CertificationId As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal value As Integer)
            mCertificationId = value
        End Set
    End Property

    ''' <summary>
    ''' The properties are plain pass-throughs with no checks or change tracking. SetStatus writes
    ''' through them rather than through the fields, so any logic added to one of these setters also
    ''' runs for SetStatus calls.
    ''' </summary>
    Public Property IsDemographicsEntered As Boolean
        Get
            Return mIsDemographicsEntered
        End Get
        Set(ByVal value As Boolean)
            mIsDemographicsEntered = value
        End Set
    End Property

    Public Property IsHealthInfoEntered As Boolean
        Get
            Return mIsHealthInfoEntered
        End Get
        Set(ByVal value As Boolean)
            mIsHealthInfoEntered = value
        End Set
    End Property
    Public Property IsHWBEntered As Boolean
        Get
            Return mIsHWBEntered
        End Get
        Set(ByVal value As Boolean)
            mIsHWBEntered = value
        End Set
    End Property
    Public Property IsImmunizationEntered As Boolean
        Get
            Return mIsImmunizationEntered
        End Get
        Set(ByVal value As Boolean)
            mIsImmunizationEntered = value
        End Set
    End Property
    Public Property IsVenaEntered As Boolean
        Get
            Return mIsVenaEntered
        End Get
        Set(ByVal value As Boolean)
            mIsVenaEntered = value
        End Set
    End Property

    Public Property IsRiskfactorEntered As Boolean
        Get
            Return mIsRiskfactorEntered
        End Get
        Set(ByVal value As Boolean)
            mIsRiskfactorEntered = value
        End Set
    End Property

    Public Property IsReferralOthProgEntered As Boolean
        Get
            Return mIsReferralOthProgEntered
        End Get
        Set(ByVal value As Boolean)
            mIsReferralOthProgEntered = value
        End Set
    End Property

    Public Property IsNutritionedEntered As Boolean
        Get
            Return mIsNutritionedEntered
        End Get
        Set(ByVal value As Boolean)
            mIsNutritionedEntered = value
        End Set
    End Property

    Public Property IsFoodPrescriptionEntered As Boolean
        Get
            Return mIsFoodPrescriptionEntered
        End Get
        Set(ByVal value As Boolean)
            mIsFoodPrescriptionEntered = value
        End Set
    End Property

    Public Property IsSOAPNoteEntered As Boolean
        Get
            Return mIsSOAPNoteEntered
        End Get
        Set(ByVal value As Boolean)
            mIsSOAPNoteEntered = value
        End Set
    End Property

    Public Property IsCPAFollowUpEntered As Boolean
        Get
            Return mIsCPAFollowUpEntered
        End Get
        Set(ByVal value As Boolean)
            mIsCPAFollowUpEntered = value
        End Set
    End Property

    Public Property IsIssueChecksEntered As Boolean
        Get
            Return mIsIssueChecksEntered
        End Get
        Set(ByVal value As Boolean)
            mIsIssueChecksEntered = value
        End Set
    End Property

    Public Property IsEBTHouseholdDemoEntered As Boolean
        Get
            Return mIsEBTHouseholdDemoEntered
        End Get
        Set(ByVal value As Boolean)
            mIsEBTHouseholdDemoEntered = value
        End Set
    End Property

    ''' <summary>
    ''' No Case in SetStatus reaches this flag, but GsControlMapping still gives it its own Boolean
    ''' entry next to the step flags.
    ''' </summary>
    Public Property HasSysAssgnPriority As Boolean
        Get
            Return mHasSysAssgnPriority
        End Get
        Set(ByVal value As Boolean)
            mHasSysAssgnPriority = value
        End Set
    End Property

    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so CreateDate and ModifyDate are never Nothing. An unassigned date
    ''' reads as Date.MinValue (1/1/0001).
    ''' </summary>
    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region " Initialize "

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Init for a new object
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues.Load, which reads them.
        FieldMappings = Mapping.GsControlMapping.GetMappings
        ' FieldValues receives the same list that FieldMappings now holds. A second GetMappings
        ' call would return a different list, because GetMappings builds a new one each time.
        FieldValues.Load(FieldMappings)

        ' Nothing assigns 0 to the Integer and False to each Boolean, so a new object starts
        ' with every step not entered.
        mCertificationId = Nothing
        mIsDemographicsEntered = Nothing
        mIsHealthInfoEntered = Nothing
        mIsHWBEntered = Nothing
        mIsImmunizationEntered = Nothing
        mIsVenaEntered = Nothing
        mIsRiskfactorEntered = Nothing
        mIsReferralOthProgEntered = Nothing
        mIsNutritionedEntered = Nothing
        mIsFoodPrescriptionEntered = Nothing
        mIsSOAPNoteEntered = Nothing
        mIsCPAFollowUpEntered = Nothing
        mIsIssueChecksEntered = Nothing
        mHasSysAssgnPriority = Nothing
        ' User ids start as empty strings rather than Nothing, while both dates keep Date.MinValue
        ' until they are set.
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' Verify adds no rules.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

#Region " Utilities "

    ''' <summary>
    ''' Set status for a particular certification step
    ''' </summary>
    ''' <param name="certificationStep">Certification step to be set status</param>
    ''' <param name="status">New status</param>
    Public Sub SetStatus(ByVal certificationStep As CertificationStepTypeEnum, ByVal status As Boolean)
        ' Each CertificationStepTypeEnum value maps to exactly one flag, and a value with no
        ' Case leaves all flags unchanged. A new step needs a field, a property, a Case here
        ' and a GsControlMapping entry for its column.
        Select Case certificationStep
            ' Example: SetStatus(csImmunization, True) sets only IsImmunizationEntered. A later
            ' SetStatus(csImmunization, False) clears that flag again and leaves the other twelve
            ' as they were.
            Case CertificationStepTypeEnum.csDemographics
                IsDemographicsEntered = status
            Case CertificationStepTypeEnum.csHealthInformation
                IsHealthInfoEntered = status
            ' csHeightWeightBlood writes IsHWBEntered, whose name does not follow the enum member.
            Case CertificationStepTypeEnum.csHeightWeightBlood
                IsHWBEntered = status
            Case CertificationStepTypeEnum.csImmunization
                IsImmunizationEntered = status
            Case CertificationStepTypeEnum.csVENA
                IsVenaEntered = status
            Case CertificationStepTypeEnum.csRiskFactorsOrHighRisk
                IsRiskfactorEntered = status
            Case CertificationStepTypeEnum.csReferralsAndOtherPrograms
                IsReferralOthProgEntered = status
            Case CertificationStepTypeEnum.csNutritionEducation
                IsNutritionedEntered = status
            Case CertificationStepTypeEnum.csFoodPrescription
                IsFoodPrescriptionEntered = status
            ' csCreateSoapNotes writes IsSOAPNoteEntered.
            Case CertificationStepTypeEnum.csCreateSoapNotes
                IsSOAPNoteEntered = status
            Case CertificationStepTypeEnum.csCPADeterminedFollowup
                IsCPAFollowUpEntered = status
            Case CertificationStepTypeEnum.csIssueChecks
                IsIssueChecksEntered = status
            Case CertificationStepTypeEnum.csEBTHouseholdDemo
                IsEBTHouseholdDemoEntered = status
        End Select

    End Sub
#End Region

End Class
