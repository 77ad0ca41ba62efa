' Tracks which certification steps have been entered for a certification or mid-certification, as
' one Boolean flag per step, together with a history type. SetCertStepStatus turns a step enum
' value into the matching flag or flags, so callers can mark steps without knowing the property
' names. That method keeps the height/weight, blood work and combined height-weight-blood flags
' consistent with each other. Setting those flags through their properties directly does no such
' linking.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Mapping
Imports Wic.Participant.Mapping


''' <summary>
''' The class sets no defaults of its own, so a new object starts with every flag False, both ids 0
''' and CertHistoryType Nothing.
''' </summary>
Public Class CertHistoryControl
    Inherits BusinessObject

#Region " Member variables and properties "
    'CertHistoryControl_Insert Parameters
    Private mCertHistoryType As String
    ''' <summary>
    ''' Verify is empty, so neither this value nor any flag is checked by the class.
    ''' </summary>
    Public Property CertHistoryType() As String
        Get
            Return (mCertHistoryType)
        End Get
        Set(ByVal Value As String)
            mCertHistoryType = Value
        End Set
    End Property

    Private mCertificationId As Integer
    Public Property CertificationId() As Integer
        Get
            Return (mCertificationId)
        End Get
        Set(ByVal Value As Integer)
            mCertificationId = Value
        End Set
    End Property

    ''' <summary>
    ''' CertificationId and MidCertificationId are independent integers; nothing here ties one to
    ''' the other or to CertHistoryType.
    ''' </summary>
    Private mMidCertificationId As Integer
    Public Property MidCertificationId() As Integer
        Get
            Return (mMidCertificationId)
        End Get
        Set(ByVal Value As Integer)
            mMidCertificationId = Value
        End Set
    End Property

    Private mIsDemographicsEntered As Boolean
    Public Property IsDemographicsEntered() As Boolean
        Get
            Return (mIsDemographicsEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsDemographicsEntered = Value
        End Set
    End Property

    Private mIsIncomeContactEntered As Boolean
    Public Property IsIncomeContactEntered() As Boolean
        Get
            Return (mIsIncomeContactEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsIncomeContactEntered = Value
        End Set
    End Property

    Private mIsHealthInfoEntered As Boolean
    Public Property IsHealthInfoEntered() As Boolean
        Get
            Return (mIsHealthInfoEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsHealthInfoEntered = Value
        End Set
    End Property

    ''' <summary>
    ''' One of the two parts of the combined flag below; SetCertStepStatus reads it when it
    ''' recomputes that flag.
    ''' </summary>
    Private mIsHeightWeightEntered As Boolean
    Public Property IsHeightWeightEntered() As Boolean
        Get
            Return (mIsHeightWeightEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsHeightWeightEntered = Value
        End Set
    End Property

    ''' <summary>
    ''' Combined flag. SetCertStepStatus sets it together with both parts for the combined step.
    ''' When either part is set alone, it recomputes this flag as the logical and of
    ''' IsHeightWeightEntered and IsBloodWorkEntered.
    ''' </summary>
    Private mIsHeightWeightBloodEntered As Boolean
    Public Property IsHeightWeightBloodEntered() As Boolean
        Get
            Return (mIsHeightWeightBloodEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsHeightWeightBloodEntered = Value
        End Set
    End Property

    ''' <summary>
    ''' The other part of the combined flag; it is set both by the blood work step and by the
    ''' combined step.
    ''' </summary>
    Private mIsBloodWorkEntered As Boolean
    Public Property IsBloodWorkEntered() As Boolean
        Get
            Return (mIsBloodWorkEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsBloodWorkEntered = Value
        End Set
    End Property

    Private mIsImmunizationEntered As Boolean
    Public Property IsImmunizationEntered() As Boolean
        Get
            Return (mIsImmunizationEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsImmunizationEntered = Value
        End Set
    End Property

    ''' <summary>
    ''' Driven by the csVENA step, not by a step named after nutrition assessment.
    ''' </summary>
    Private mIsNutritionAssessmentEntered As Boolean
    Public Property IsNutritionAssessmentEntered() As Boolean
        Get
            Return (mIsNutritionAssessmentEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsNutritionAssessmentEntered = Value
        End Set
    End Property

    ''' <summary>
    ''' A single flag serves the step that covers both risk factors and high risk.
    ''' </summary>
    Private mIsRiskFactorsEntered As Boolean
    Public Property IsRiskFactorsEntered() As Boolean
        Get
            Return (mIsRiskFactorsEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsRiskFactorsEntered = Value
        End Set
    End Property

    Private mIsReferralsOtherProgramsEntered As Boolean
    Public Property IsReferralsOtherProgramsEntered() As Boolean
        Get
            Return (mIsReferralsOtherProgramsEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsReferralsOtherProgramsEntered = Value
        End Set
    End Property

    Private mIsNutritionEducationEntered As Boolean
    Public Property IsNutritionEducationEntered() As Boolean
        Get
            Return (mIsNutritionEducationEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsNutritionEducationEntered = Value
        End Set
    End Property

    Private mIsFoodPrescriptionEntered As Boolean
    Public Property IsFoodPrescriptionEntered() As Boolean
        Get
            Return (mIsFoodPrescriptionEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsFoodPrescriptionEntered = Value
        End Set
    End Property

    Private mIsSOAPNotesEntered As Boolean
    Public Property IsSOAPNotesEntered() As Boolean
        Get
            Return (mIsSOAPNotesEntered)
        End Get
        Set(ByVal Value As Boolean)
            mIsSOAPNotesEntered = Value
        End Set
    End Property

    Private mIsEBTHouseholdDemographicsEntered As Boolean
    Public Property IsEBTHouseholdDemographicsEntered() As Boolean
        Get
            Return mIsEBTHouseholdDemographicsEntered
        End Get
        Set(ByVal Value As Boolean)
            mIsEBTHouseholdDemographicsEntered = Value
        End Set
    End Property

    Private mIsCPAFollowUpEntered As Boolean
    Public Property IsCPAFollowUpEntered() As Boolean
        Get
            Return mIsCPAFollowUpEntered
        End Get
        Set(ByVal Value As Boolean)
            mIsCPAFollowUpEntered = Value
        End Set
    End Property

    Private mIsIssueChecksEntered As Boolean
    Public Property IsIssueChecksEntered() As Boolean
        Get
            Return mIsIssueChecksEntered
        End Get
        Set(ByVal Value As Boolean)
            mIsIssueChecksEntered = Value
        End Set
    End Property

#End Region

#Region " Validation Rules Implementation "

    ' Verify object fields for consistency and integrity before persistence
    Public Overrides Sub Verify()

    End Sub

#End Region

    ''' <summary>
    ''' Maps one step to its flag or flags. A False status clears a flag the same way True sets it,
    ''' and a step with no matching Case leaves every flag unchanged.
    ''' </summary>
    Public Sub SetCertStepStatus(ByVal certificationStep As CertificationStepTypeEnum,
                                 ByVal status As Boolean)
        Select Case certificationStep
            Case CertificationStepTypeEnum.csDemographics
                IsDemographicsEntered = status
            Case CertificationStepTypeEnum.csHealthInformation
                IsHealthInfoEntered = status
            ' The combined step writes both parts as well, so a later csHeightWeight or
            ' csBloodWork call recomputes the combined flag from matching values.
            Case CertificationStepTypeEnum.csHeightWeightBlood
                IsHeightWeightBloodEntered = status
                IsHeightWeightEntered = status
                IsBloodWorkEntered = status
            Case CertificationStepTypeEnum.csHeightWeight
                IsHeightWeightEntered = status
                ' Example: height/weight True with blood work still False gives a combined False;
                ' a later csBloodWork with True turns it True. And on two Booleans here is a plain
                ' logical and.
                If IsHeightWeightEntered And IsBloodWorkEntered Then IsHeightWeightBloodEntered = True Else IsHeightWeightBloodEntered = False
            Case CertificationStepTypeEnum.csBloodWork
                IsBloodWorkEntered = status
                ' Example: after the combined step was set True, csBloodWork with False drops the
                ' combined flag to False, while height/weight stays True.
                If IsHeightWeightEntered And IsBloodWorkEntered Then IsHeightWeightBloodEntered = True Else IsHeightWeightBloodEntered = False
            Case CertificationStepTypeEnum.csImmunization
                IsImmunizationEntered = status
            Case CertificationStepTypeEnum.csVENA
                IsNutritionAssessmentEntered = status
            Case CertificationStepTypeEnum.csRiskFactorsOrHighRisk
                IsRiskFactorsEntered = status
            Case CertificationStepTypeEnum.csReferralsAndOtherPrograms
                IsReferralsOtherProgramsEntered = status
            Case CertificationStepTypeEnum.csNutritionEducation
                IsNutritionEducationEntered = status
            Case CertificationStepTypeEnum.csFoodPrescription
                IsFoodPrescriptionEntered = status
            Case CertificationStepTypeEnum.csCreateSoapNotes
                IsSOAPNotesEntered = status
            ' Follow-up, check issuing, EBT household and income contact each map one-to-one onto
            ' their own flag, with no linked flags.
            Case CertificationStepTypeEnum.csCPADeterminedFollowup
                IsCPAFollowUpEntered = status
            Case CertificationStepTypeEnum.csIssueChecks
                IsIssueChecksEntered = status
            Case CertificationStepTypeEnum.csEBTHouseholdDemo
                IsEBTHouseholdDemographicsEntered = status
            Case CertificationStepTypeEnum.csIncomeContact
                IsIncomeContactEntered = status
        End Select
    End Sub

End Class
