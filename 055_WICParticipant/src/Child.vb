' Holds a child's record: the mother's id and birth date, birth measurements, breastfeeding and
' feeding history, gestation, immunization status and consent, health condition flags and audit
' stamps. InitObject attaches the ChildMapping field map, loads field values through it, then sets
' every field to an empty string, False or its type default. The weight, length and gestation-day
' setters accept only numeric text and silently keep the old value otherwise, and Verify adds no
' further checks. Children gives typed indexed access to a list of Child objects.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

Public Class Child
    Inherits BusinessObject

#Region "Fields"
    Private mStateWicId As String
    Private mMotherStateWicId As String
    ''' <summary>
    ''' Kept as text, unlike the Boolean mIsCurrentlyBreastfed, so its allowed values are whatever
    ''' the caller stores; the setter does not check them.
    ''' </summary>
    Private mHasEverBreastfed As String
    Private mIsCurrentlyBreastfed As Boolean
    Private mAmountBreastfeedingCode As String
    Private mBreastfeedingEndDate As Date
    Private mBreastfeedingBeganDate As Date
    Private mBreastfeedingInformationDate As Date
    Private mAgeIntroducedToFormulaCode As String
    Private mIsMultipleBirth As Boolean
    ''' <summary>
    ''' Weight and length are held as strings; their setters keep each one either empty or numeric
    ''' text, never arbitrary text.
    ''' </summary>
    Private mWeightPounds As String
    Private mWeightOunces As String
    Private mLengthInches As String
    Private mLengthEighths As String
    Private mIsPrematureBirth As Boolean
    ''' <summary>
    ''' Weeks and days are both text, but only the DaysGestation setter checks its input.
    ''' </summary>
    Private mWeeksGestation As String
    Private mDaysGestation As String
    Private mMotherDateOfBirth As Date
    ''' <summary>
    ''' Integer id; InitObject's Nothing assignment makes it 0.
    ''' </summary>
    Private mHealthFacilityId As Integer
    Private mImmunizationConsentCode As String
    Private mRegistryId As String
    Private mImmunizationStatusCode As String
    Private mImmunizationStatusUpdateDate As Date
    Private mRefusedVaccinationReasonCode As String
    Private mUpdateRecordCode As String
    Private mImmunizationStatusSourceCode As String
    Private mBfVerifiedDate As Date
    Private mBfVerifiedUpdateDate As Date
    Private mSupplementalFeedingBeganDate As Date
    Private mTvVideoViewingCode As String
    Private mHouseholdSmokingCode As String
    Private mSolidsIntroducedDate As Date
    ''' <summary>
    ''' The audit fields are assigned only by their setters and reset in InitObject; nothing in this
    ''' class stamps them automatically.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' These four Boolean flags start False after InitObject and their setters store any value
    ''' without checks.
    ''' </summary>
    Private mBirthInfoUnknown As Boolean
    Private mDiabetesMellitus As Boolean
    Private mHypertension As Boolean
    Private mCurrentlyBreastfedBeyondOneYear As Boolean
#End Region

#Region "Properties"

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property MotherStateWicId() As String
        Get
            Return mMotherStateWicId
        End Get
        Set(ByVal Value As String)
            mMotherStateWicId = Value
        End Set
    End Property

    Public Property HasEverBreastfed() As String
        Get
            Return mHasEverBreastfed
        End Get
        Set(ByVal Value As String)
            mHasEverBreastfed = Value
        End Set
    End Property

    Public Property IsCurrentlyBreastfed() As Boolean
        Get
            Return mIsCurrentlyBreastfed
        End Get
        Set(ByVal Value As Boolean)
            mIsCurrentlyBreastfed = Value
        End Set
    End Property

    Public Property AmountBreastfeedingCode() As String
        Get
            Return mAmountBreastfeedingCode
        End Get
        Set(ByVal Value As String)
            ' IsNothing turns a Nothing assignment into an empty string, so after any set the
            ' getter never returns Nothing.
            If IsNothing(Value) Then
                mAmountBreastfeedingCode = String.Empty
            Else
                mAmountBreastfeedingCode = Value
            End If
        End Set
    End Property

    Public Property BreastfeedingBeganDate() As Date
        Get
            Return mBreastfeedingBeganDate
        End Get
        Set(ByVal Value As Date)
            mBreastfeedingBeganDate = Value
        End Set
    End Property

    Public Property BreastfeedingEndDate() As Date
        Get
            Return mBreastfeedingEndDate
        End Get
        Set(ByVal Value As Date)
            mBreastfeedingEndDate = Value
        End Set
    End Property

    Public Property BreastfeedingInformationDate() As Date
        Get
            Return mBreastfeedingInformationDate
        End Get
        Set(ByVal Value As Date)
            mBreastfeedingInformationDate = Value
        End Set
    End Property

    Public Property AgeIntroducedToFormulaCode() As String
        Get
            Return mAgeIntroducedToFormulaCode
        End Get
        Set(ByVal Value As String)
            mAgeIntroducedToFormulaCode = Value
        End Set
    End Property

    Public Property IsMultipleBirth() As Boolean
        Get
            Return mIsMultipleBirth
        End Get
        Set(ByVal Value As Boolean)
            mIsMultipleBirth = Value
        End Set
    End Property

    Public Property WeightPounds() As String
        Get
            Return mWeightPounds
        End Get
        Set(ByVal Value As String)
            ' Empty text clears the value, and under VB string comparison Nothing also matches
            ' Case "" and clears it. Any other text is kept only when IsNumeric accepts it:
            ' setting "7" stores "7", then setting "seven" changes nothing and "7" remains.
            ' IsNumeric also passes text such as "-2" or "7.5", so no sign, range or whole-number
            ' check happens here.
            Select Case Value
                Case ""
                    mWeightPounds = ""
                Case Else
                    If IsNumeric(Value) Then
                        mWeightPounds = Value
                    End If
            End Select
        End Set
    End Property

    Public Property WeightOunces() As String
        Get
            Return mWeightOunces
        End Get
        Set(ByVal Value As String)
            ' Same rule as WeightPounds: "" or Nothing clears, numeric text is stored, and
            ' anything else is ignored without raising an error.
            Select Case Value
                Case ""
                    mWeightOunces = ""
                Case Else
                    If IsNumeric(Value) Then
                        mWeightOunces = Value
                    End If
            End Select
        End Set
    End Property

    Public Property LengthInches() As String
        Get
            Return mLengthInches
        End Get
        Set(ByVal Value As String)
            ' Same clear-or-numeric rule; "30.5" is stored because IsNumeric accepts decimals.
            Select Case Value
                Case ""
                    mLengthInches = ""
                Case Else
                    If IsNumeric(Value) Then
                        mLengthInches = Value
                    End If
            End Select
        End Set
    End Property

    Public Property LengthEighths() As String
        Get
            Return mLengthEighths
        End Get
        Set(ByVal Value As String)
            ' Same clear-or-numeric rule; no upper bound is applied, so "12" is stored as readily
            ' as "3".
            Select Case Value
                Case ""
                    mLengthEighths = ""
                Case Else
                    If IsNumeric(Value) Then
                        mLengthEighths = Value
                    End If
            End Select
        End Set
    End Property

    Public Property IsPrematureBirth() As Boolean
        Get
            Return mIsPrematureBirth
        End Get
        Set(ByVal Value As Boolean)
            mIsPrematureBirth = Value
        End Set
    End Property

    Public Property WeeksGestation() As String
        Get
            Return mWeeksGestation
        End Get
        Set(ByVal Value As String)
            ' No check on this setter, so non-numeric text is stored as given.
            mWeeksGestation = Value
        End Set
    End Property

    Public Property DaysGestation() As String
        Get
            Return mDaysGestation
        End Get
        Set(ByVal Value As String)
            ' Only numeric text is stored, and IsNumeric rejects both "" and Nothing, so unlike
            ' the weight and length setters this value cannot be cleared through the property,
            ' only by InitObject.
            If IsNumeric(Value) Then
                mDaysGestation = Value
            End If
        End Set
    End Property

    Public Property MotherDateOfBirth() As Date
        Get
            Return mMotherDateOfBirth
        End Get
        Set(ByVal Value As Date)
            mMotherDateOfBirth = Value
        End Set
    End Property

    Public Property HealthFacilityId() As Integer
        Get
            Return mHealthFacilityId
        End Get
        Set(ByVal Value As Integer)
            mHealthFacilityId = Value
        End Set
    End Property

    Public Property ImmunizationConsentCode() As String
        Get
            Return mImmunizationConsentCode
        End Get
        Set(ByVal Value As String)
            mImmunizationConsentCode = Value
        End Set
    End Property

    Public Property RegistryId() As String
        Get
            Return mRegistryId
        End Get
        Set(ByVal Value As String)
            mRegistryId = Value
        End Set
    End Property

    Public Property ImmunizationStatusCode() As String
        Get
            Return mImmunizationStatusCode
        End Get
        Set(ByVal Value As String)
            mImmunizationStatusCode = Value
        End Set
    End Property

    Public Property ImmunizationStatusUpdateDate() As Date
        Get
            Return mImmunizationStatusUpdateDate
        End Get
        Set(ByVal Value As Date)
            mImmunizationStatusUpdateDate = Value
        End Set
    End Property

    Public Property RefusedVaccinationReasonCode() As String
        Get
            Return mRefusedVaccinationReasonCode
        End Get
        Set(ByVal Value As String)
            mRefusedVaccinationReasonCode = Value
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
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(value As String)
            mUpdateRecordCode = value
        End Set
    End Property

    Public Property ImmunizationStatusSourceCode() As String
        Get
            Return mImmunizationStatusSourceCode
        End Get
        Set(value As String)
            mImmunizationStatusSourceCode = value
        End Set
    End Property

    Public Property BfVerifiedDate() As Date
        Get
            Return mBfVerifiedDate
        End Get
        Set(value As Date)
            mBfVerifiedDate = value
        End Set
    End Property

    Public Property BfVerifiedUpdateDate() As Date
        Get
            Return mBfVerifiedUpdateDate
        End Get
        Set(value As Date)
            mBfVerifiedUpdateDate = value
        End Set
    End Property

    Public Property SupplementalFeedingBeganDate() As Date
        Get
            Return mSupplementalFeedingBeganDate
        End Get
        Set(value As Date)
            mSupplementalFeedingBeganDate = value
        End Set
    End Property

    Public Property TvVideoViewingCode() As String
        Get
            Return mTvVideoViewingCode
        End Get
        Set(value As String)
            mTvVideoViewingCode = value
        End Set
    End Property

    Public Property HouseholdSmokingCode() As String
        Get
            Return mHouseholdSmokingCode
        End Get
        Set(value As String)
            mHouseholdSmokingCode = value
        End Set
    End Property

    Public Property SolidsIntroducedDate() As Date
        Get
            Return mSolidsIntroducedDate
        End Get
        Set(value As Date)
            mSolidsIntroducedDate = value
        End Set
    End Property

    Public Property BirthInfoUnknown() As Boolean
        Get
            Return mBirthInfoUnknown
        End Get
        Set(value As Boolean)
            mBirthInfoUnknown = value
        End Set
    End Property

    Public Property DiabetesMellitus() As Boolean
        Get
            Return mDiabetesMellitus
        End Get
        Set(value As Boolean)
            mDiabetesMellitus = value
        End Set
    End Property

    Public Property Hypertension() As Boolean
        Get
            Return mHypertension
        End Get
        Set(value As Boolean)
            mHypertension = value
        End Set
    End Property

    Public Property CurrentlyBreastfedBeyondOneYear() As Boolean
        Get
            Return mCurrentlyBreastfedBeyondOneYear
        End Get
        Set(value As Boolean)
            mCurrentlyBreastfedBeyondOneYear = value
        End Set
    End Property

#End Region

#Region "Constructors"
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' The mapping must be assigned before FieldValues.Load, which takes it as its argument.
        Me.FieldMappings = ChildMapping.GetMappings()

        ' Pulls/loads any values from table into the business objects field values
        FieldValues.Load(Me.FieldMappings)

        ' These assignments follow the load, so when InitObject returns each field below holds the
        ' default given here, whatever Load did.
        mStateWicId = ""
        mMotherStateWicId = ""
        mHasEverBreastfed = ""
        mIsCurrentlyBreastfed = False
        mAmountBreastfeedingCode = ""
        ' Assigning Nothing to a Date field yields Date.MinValue.
        mBreastfeedingBeganDate = Nothing
        mBreastfeedingEndDate = Nothing
        mBreastfeedingInformationDate = Nothing
        mAgeIntroducedToFormulaCode = ""
        mIsMultipleBirth = False
        mWeightPounds = ""
        mWeightOunces = ""
        mLengthInches = ""
        mLengthEighths = ""
        mIsPrematureBirth = False
        mWeeksGestation = ""
        mDaysGestation = ""
        mMotherDateOfBirth = Nothing
        ' Assigning Nothing to an Integer yields 0.
        mHealthFacilityId = Nothing
        mImmunizationConsentCode = ""
        mRegistryId = ""
        mImmunizationStatusCode = ""
        mImmunizationStatusUpdateDate = Nothing
        mRefusedVaccinationReasonCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mUpdateRecordCode = ""
        mImmunizationStatusSourceCode = ""
        mBfVerifiedDate = Nothing
        mBfVerifiedUpdateDate = Nothing
        mSupplementalFeedingBeganDate = Nothing
        mTvVideoViewingCode = ""
        mHouseholdSmokingCode = ""
        mSolidsIntroducedDate = Nothing
        mBirthInfoUnknown = False
        mDiabetesMellitus = False
        mHypertension = False
        ' Goes through the property setter rather than the field; the setter only assigns, so the
        ' effect matches the field assignments above.
        CurrentlyBreastfedBeyondOneYear = False

    End Sub
#End Region

#Region " Methods -- Public "
    ''' <summary>
    ''' Empty override: the numeric filters in the setters are the only input checks this class
    ''' makes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

Public Class Children
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As Child
        Get
            ' CType throws InvalidCastException if the stored element is not a Child.
            Return CType(MyBase.Item(index), Child)
        End Get
        Set(ByVal Value As Child)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
