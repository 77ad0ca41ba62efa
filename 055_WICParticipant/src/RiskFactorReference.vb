' Describes one risk factor reference entry. It holds the code, status and age category codes,
' breastfeeding amounts, priority, high-risk and CPA flags, the default food package and default
' texts, effective and expiration dates, descriptions and audit values. The nested Ids class
' gathers named risk factor codes as string constants. IsHighRiskChar derives a one-character form
' from the IsHighRisk Boolean on each read instead of holding its own value. The constructor runs
' InitObject, which loads mappings from RiskFactorReferenceMapping and then resets the backing
' fields.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Participant.Mapping

''' <summary>
''' Marked Serializable; the constructor runs InitObject directly.
''' </summary>
<Serializable()> Public Class RiskFactorReference
    Inherits BusinessObject

    Private mThresholdId As Integer
    Private mIsHighRiskChar As String
    Private mRiskFactorCode As String
    Private mWicStatusCode As String
    Private mAgeCategoryCode As String
    Private mAmountBreastfeeding As String
    Private mAmountBreastfeeding2 As String
    Private mPriorityCode As String
    Private mIsHighRisk As Boolean
    Private mDescription As String
    Private mAssignmentMethod As String
    Private mDefaultFoodPackageId As Integer
    Private mDfpPriorityCode As String
    Private mDefaultAssessment As String
    Private mDefaultPlan As String
    Private mEffectiveDate As Date
    Private mExpirationDate As Date
    Private mIsCpaAssigned As Boolean
    Private mWicStatusDescription As String
    Private mCPAAssignedDescription As String
    Private mDefaultFoodPrescriptionDetails As String
    Private mAgeCategoryDescription As String
    Private mAmountBreastfeedingDescription As String
    Private mAmountBreastfeeding2Description As String
    Private mIsDeleted As Boolean
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mAssignmentRestriction As String

    ' HIGH_RISK_IND is stored in the database as a character: "Y" or "N"
    ' mIsHighRiskChar is meaningless and is only needed so that translator clases
    ' can read the value from the database.  Otherwise, HIGH_RISK_IND would map
    ' to the mIsHighRisk property (whose data type is boolean) and it will fail.

    Public Class Ids
        ''' <summary>
        ''' Declared as String, so they compare directly with the String RiskFactorCode property
        ''' without conversion. Declaration order is not numeric order: 302, 335, 338 and 503 come
        ''' after 904, so nothing should treat this list as sorted.
        ''' </summary>
        Public Const UNDERWEIGHT_WOMEN As String = "101"
        Public Const UNDERWEIGHT_OR_AT_RISK_OF_UNDERWEIGHT As String = "103"
        Public Const OVERWEIGHT_WOMEN As String = "111"
        Public Const OBESE_CHILDREN_2_5_YEARS_OF_AGE As String = "113"
        Public Const HIGH_WEIGHT_FOR_LENGTH As String = "115"
        Public Const SHORT_STATURE_OR_AT_RISK_OF_SHORT_STATURE As String = "121"
        Public Const LOW_MATERNAL_WEIGHT_GAIN As String = "131"
        Public Const MATERNAL_WEIGHT_LOSS_DURING_PREGNANCY As String = "132"
        Public Const HIGH_MATERNAL_WEIGHT_GAIN As String = "133"
        Public Const INADEQUATE_GROWTH As String = "135"
        Public Const LOW_BIRTH_WEIGHT_OR_VERY_LOW_BIRTH_WEIGHT As String = "141"
        Public Const LOW_HEMOGLOBINHEMATOCRIT As String = "201"
        Public Const ELEVATED_BLOOD_LEAD_LEVELS As String = "211"
        Public Const HISTORY_OF_PRETERM_DELIVERY As String = "311"
        Public Const HISTORY_OF_LOW_BIRTH_WEIGHT As String = "312"
        Public Const HISTORY_OF_SPONTANEOUS_ABORTION_FETAL_OR_NEONATAL_LOSS As String = "321"
        Public Const PREGNANCY_AT_A_YOUNG_AGE As String = "331"
        Public Const CLOSELY_SPACED_PREGNANCIES As String = "332"
        Public Const HIGH_PARITY_AND_YOUNG_AGE As String = "333"
        Public Const TRANSFER_OF_CERTIFICATION_VOC As String = "502"
        Public Const HOMELESSNESS As String = "801"
        Public Const MIGRANCY As String = "802"
        Public Const ENVIRONMENTAL_TOBACCO_SMOKE_EXPOSURE As String = "904"
        Public Const GESTATIONAL_DIABETES As String = "302"
        Public Const MULTIFETAL_GESTATION As String = "335"
        Public Const PREGNANT_WOMAN_CURRENTLY_BREASTFEEDING As String = "338"
        Public Const PRESUMPTIVE_ELIGIBILITY As String = "503"
    End Class


    ''' <summary>
    ''' Integer, so it reads 0 after InitObject until it is set.
    ''' </summary>
    Public Property ThresholdId() As Integer
        Get
            Return mThresholdId
        End Get
        Set(ByVal Value As Integer)
            mThresholdId = Value
        End Set
    End Property

    ''' <summary>
    ''' Each read overwrites mIsHighRiskChar from mIsHighRisk before returning it: True gives "Y"
    ''' and False gives "N". Any earlier content of that field is discarded, so the result depends
    ''' only on IsHighRisk.
    ''' </summary>
    Public ReadOnly Property IsHighRiskChar() As String
        Get
            If mIsHighRisk = True Then
                mIsHighRiskChar = "Y"
            Else
                mIsHighRiskChar = "N"
            End If

            Return mIsHighRiskChar
        End Get
    End Property

    Public Property RiskFactorCode() As String
        Get
            Return mRiskFactorCode
        End Get
        Set(ByVal Value As String)
            mRiskFactorCode = Value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property


    Public Property AgeCategoryCode() As String
        Get
            Return mAgeCategoryCode
        End Get
        Set(ByVal Value As String)
            mAgeCategoryCode = Value
        End Set
    End Property

    Public Property AmountBreastfeeding() As String
        Get
            Return mAmountBreastfeeding
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeeding = Value
        End Set
    End Property

    Public Property AmountBreastfeeding2() As String
        Get
            Return mAmountBreastfeeding2
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeeding2 = Value
        End Set
    End Property

    Public Property PriorityCode() As String
        Get
            Return mPriorityCode
        End Get
        Set(ByVal Value As String)
            mPriorityCode = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the sole input to IsHighRiskChar; after setting True, the next IsHighRiskChar read
    ''' returns "Y".
    ''' </summary>
    Public Property IsHighRisk() As Boolean
        Get
            Return mIsHighRisk
        End Get
        Set(ByVal Value As Boolean)
            mIsHighRisk = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property AssignmentMethod() As String
        Get
            Return mAssignmentMethod
        End Get
        Set(ByVal Value As String)
            mAssignmentMethod = Value
        End Set
    End Property


    ''' <summary>
    ''' Integer, so 0 after InitObject stands for no package id having been set.
    ''' </summary>
    Public Property DefaultFoodPackageId() As Integer
        Get
            Return mDefaultFoodPackageId
        End Get
        Set(ByVal Value As Integer)
            mDefaultFoodPackageId = Value
        End Set
    End Property

    Public Property DfpPriorityCode() As String
        Get
            Return mDfpPriorityCode
        End Get
        Set(ByVal Value As String)
            mDfpPriorityCode = Value
        End Set
    End Property

    Public Property DefaultAssessment() As String
        Get
            Return mDefaultAssessment
        End Get
        Set(ByVal Value As String)
            mDefaultAssessment = Value
        End Set
    End Property

    Public Property DefaultPlan() As String
        Get
            Return mDefaultPlan
        End Get
        Set(ByVal Value As String)
            mDefaultPlan = Value
        End Set
    End Property

    ''' <summary>
    ''' Date is the same type as DateTime and starts at DateTime.MinValue. Verify does not check it
    ''' against ExpirationDate.
    ''' </summary>
    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at DateTime.MinValue, and nothing here enforces that it falls after EffectiveDate.
    ''' </summary>
    Public Property ExpirationDate() As Date
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As Date)
            mExpirationDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Reset to False by InitObject; it has no derived string form, unlike IsHighRisk.
    ''' </summary>
    Public Property IsCpaAssigned() As Boolean
        Get
            Return mIsCpaAssigned
        End Get
        Set(ByVal Value As Boolean)
            mIsCpaAssigned = Value
        End Set
    End Property

    Public Property WicStatusDescription() As String
        Get
            Return mWicStatusDescription
        End Get
        Set(ByVal Value As String)
            mWicStatusDescription = Value
        End Set
    End Property

    Public Property CPAAssignedDescription() As String
        Get
            Return mCPAAssignedDescription
        End Get
        Set(ByVal Value As String)
            mCPAAssignedDescription = Value
        End Set
    End Property


    Public Property DefaultFoodPrescriptionDetails() As String
        Get
            Return mDefaultFoodPrescriptionDetails
        End Get
        Set(ByVal Value As String)
            mDefaultFoodPrescriptionDetails = Value
        End Set
    End Property


    Public Property AgeCategoryDescription() As String
        Get
            Return mAgeCategoryDescription
        End Get
        Set(ByVal Value As String)
            mAgeCategoryDescription = Value
        End Set
    End Property

    Public Property AmountBreastfeedingDescription() As String
        Get
            Return mAmountBreastfeedingDescription
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeedingDescription = Value
        End Set
    End Property

    Public Property AmountBreastfeeding2Description() As String
        Get
            Return mAmountBreastfeeding2Description
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeeding2Description = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return mIsDeleted
        End Get
        Set(ByVal Value As Boolean)
            mIsDeleted = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property


    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property


    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


    ''' <summary>
    ''' Plain string, reset to "" by InitObject; this class applies no rule to its content.
    ''' </summary>
    Public Property AssignmentRestriction() As String
        Get
            Return mAssignmentRestriction
        End Get
        Set(ByVal Value As String)
            mAssignmentRestriction = Value
        End Set
    End Property

    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' FieldMappings is set before FieldValues.Load. Nothing resets Integer fields to 0, Boolean
    ''' fields to False and Date fields to DateTime.MinValue, and the strings become "".
    ''' mIsHighRiskChar is not set because IsHighRiskChar rebuilds it on every read.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = RiskFactorReferenceMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mThresholdId = Nothing
        mRiskFactorCode = ""
        mWicStatusCode = ""
        mAgeCategoryCode = ""
        mAmountBreastfeeding = ""
        mPriorityCode = ""
        mIsHighRisk = Nothing
        mDescription = ""
        mAssignmentMethod = ""
        mDefaultFoodPackageId = Nothing
        mDfpPriorityCode = ""
        mDefaultAssessment = ""
        mDefaultPlan = ""
        mEffectiveDate = Nothing
        mExpirationDate = Nothing
        mIsCpaAssigned = Nothing
        mAgeCategoryDescription = ""
        mIsDeleted = False
        mAgeCategoryDescription = ""
        mAmountBreastfeedingDescription = ""
        mAmountBreastfeeding2Description = ""
        mDefaultFoodPrescriptionDetails = ""
        mWicStatusDescription = ""
        mCPAAssignedDescription = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mAssignmentRestriction = ""
        mAmountBreastfeeding2 = ""
    End Sub

    ''' <summary>
    ''' Performs no checks, so any values pass, including an expiration earlier than the effective
    ''' date.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
End Class
