' Holds one participant record with the widest field set in this group: identity, status,
' certification, income, ten risk-factor slots, measurements, breastfeeding values, fourteen
' food-package code slots, and pregnancy and child-growth values. A typed collection holds many
' records. Every date-named value is kept as text, while Gender, TANF, FoodStamps, Medicaid and
' EducationLevel are Integers, so several types differ from USDAClientListItem for the same names.
' The constructor calls InitObject, which only resets fields; unlike the other items here, it
' assigns no FieldMappings and loads no FieldValues. Properties are unchecked pass-throughs and
' Verify is empty.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' USDA data Item
''' </summary>
Public Class USDADataItem
    Inherits BusinessObject

#Region "Fields"
    ''' <summary>
    ''' ClinicId and AgencyId are separate strings, and nothing here ties one to the other. Only
    ''' mClinicId is reset by InitObject.
    ''' </summary>
    Private mClinicId As String
    Private mStateWicId As String
    Private mState As String
    ''' <summary>
    ''' DateOfBirth is a String here, while USDAClientListItem holds it as a Date. Copying between
    ''' the two needs an explicit parse or format step, and nothing here checks the text.
    ''' </summary>
    Private mDateOfBirth As String
    Private mRaceEthencity As String
    Private mWicStatus As String
    ''' <summary>
    ''' Like every other date-named field in this class, this is a String. None of them is parsed,
    ''' compared or range-checked, so any format passes through unchanged.
    ''' </summary>
    Private mExpectedDeliveryDate As String
    ''' <summary>
    ''' GestationWeeks is an Integer starting at 0. No bound is applied, so 0 and unset look the
    ''' same.
    ''' </summary>
    Private mGestationWeeks As Integer
    Private mCertEffectiveDate As String
    ''' <summary>
    ''' Gender is an Integer here but a String in USDAClientListItem. This class defines no mapping
    ''' between numbers and text, so a copy between the two must convert explicitly.
    ''' </summary>
    Private mGender As Integer
    Private mCertAssignedPriority As String
    ''' <summary>
    ''' TANF, FoodStamps and Medicaid are Integers starting at 0, with no range check.
    ''' USDAClientListItem instead holds a Boolean IsUnderMedicaid, so moving the value between the
    ''' two means choosing an Integer encoding.
    ''' </summary>
    Private mTANF As Integer
    Private mFoodStamps As Integer
    Private mMedicaid As Integer
    Private mMigrant As String
    Private mBloodTestDate As String
    ''' <summary>
    ''' HouseholdSize and HousholdCount are two independent Integers. Nothing here keeps them equal
    ''' or derives one from the other.
    ''' </summary>
    Private mHouseholdSize As Integer
    ''' <summary>
    ''' Decimal, so an income with no value reads as 0 and looks the same as a reported zero.
    ''' Decimal also keeps amounts exact with no binary rounding.
    ''' </summary>
    Private mFamilyIncome As Decimal
    ''' <summary>
    ''' IncomePeriod and IncomeRanges are stored alongside FamilyIncome. No code here converts the
    ''' income by period or places it in a range.
    ''' </summary>
    Private mIncomePeriod As Integer
    Private mIncomeRanges As String
    ''' <summary>
    ''' Ten numbered risk-factor slots, each a separate Integer property rather than an array.
    ''' Adding another slot means a new field, a new property and a new reset line in InitObject.
    ''' </summary>
    Private mRiskFactor1 As Integer
    Private mRiskFactor2 As Integer
    Private mRiskFactor3 As Integer
    Private mRiskFactor4 As Integer
    Private mRiskFactor5 As Integer
    Private mRiskFactor6 As Integer
    Private mRiskFactor7 As Integer
    Private mRiskFactor8 As Integer
    Private mRiskFactor9 As Integer
    Private mRiskFactor10 As Integer
    ''' <summary>
    ''' Lab and body measurements are text. WeightInOunces is text here too, while
    ''' USDAClientListItem holds it as an Integer, so copies between the two must convert it.
    ''' </summary>
    Private mHemoglobin As String
    Private mHematocrit As String
    Private mWeightInPounds As String
    Private mHeightInInches As String
    ''' <summary>
    ''' This String field backs a String property. Values are kept as set.
    ''' </summary>
    Private mWeightInOunces As String
    Private mHeightInEighths As String
    Private mMeasurementDate As String
    ''' <summary>
    ''' IsCurrentlyBreastfed and IsEverBreastFed are Integers starting at 0. BreastfedTime and
    ''' BreastfeedDate are text starting empty, and no check links the four.
    ''' </summary>
    Private mIsCurrentlyBreastfed As Integer
    Private mIsEverBreastFed As Integer
    Private mBreastfedTime As String
    Private mBreastfeedDate As String
    ''' <summary>
    ''' Fourteen numbered food-package code slots as separate String properties. Each starts empty
    ''' and none is checked against a code list.
    ''' </summary>
    Private mFoodPackageCode1 As String
    Private mFoodPackageCode2 As String
    Private mFoodPackageCode3 As String
    Private mFoodPackageCode4 As String
    Private mFoodPackageCode5 As String
    Private mFoodPackageCode6 As String
    Private mFoodPackageCode7 As String
    Private mFoodPackageCode8 As String
    Private mFoodPackageCode9 As String
    Private mFoodPackageCode10 As String
    Private mFoodPackageCode11 As String
    Private mFoodPackageCode12 As String
    Private mFoodPackageCode13 As String
    Private mFoodPackageCode14 As String
    ''' <summary>
    ''' EducationLevel is an Integer here and a String in USDAClientListItem, so it needs conversion
    ''' when data moves between the two.
    ''' </summary>
    Private mEducationLevel As Integer
    Private mHousholdCount As Integer
    ''' <summary>
    ''' Pregnancy history values are text. TotalPregnancies and LiveBirthsCount are never compared
    ''' as numbers, so a live-birth count above the pregnancy count is not caught here.
    ''' </summary>
    Private mPrevPregnancyDate As String
    Private mTotalPregnancies As String
    Private mLiveBirthsCount As String
    Private mPrePregWeight As String
    Private mWeightGained As String
    ''' <summary>
    ''' The child weight and length fields follow the same pounds/ounces and inches/eighths naming
    ''' as the adult measurements. All are text starting empty.
    ''' </summary>
    Private mChildWeightInPounds As String
    Private mChildWeightInOunces As String
    Private mChildLengthInInches As String
    Private mChildLengthInEighths As String
    ''' <summary>
    ''' InitObject never assigns mFirstCertDate, mAgencyId, mPC20XXID or mLastPregnancyEnded. On a
    ''' new item their properties return Nothing, while the other String properties return empty
    ''' text or "0".
    ''' </summary>
    Private mFirstCertDate As String
    Private mAgencyId As String


    Private mPC20XXID As String
    Private mLastPregnancyEnded As String
#End Region
#Region "Properties"
    Public Property LastPregnancyEnded() As String
        Get
            Return mLastPregnancyEnded
        End Get
        Set(ByVal value As String)
            mLastPregnancyEnded = value
        End Set
    End Property
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property FirstCertDate() As String
        Get
            Return mFirstCertDate
        End Get
        Set(ByVal value As String)
            mFirstCertDate = value
        End Set
    End Property

    Public Property RiskFactor4() As Integer
        Get
            Return mRiskFactor4
        End Get
        Set(ByVal value As Integer)
            mRiskFactor4 = value
        End Set
    End Property

    Public Property RiskFactor5() As Integer
        Get
            Return mRiskFactor5
        End Get
        Set(ByVal value As Integer)
            mRiskFactor5 = value
        End Set
    End Property

    Public Property RiskFactor6() As Integer
        Get
            Return mRiskFactor6
        End Get
        Set(ByVal value As Integer)
            mRiskFactor6 = value
        End Set
    End Property

    Public Property RiskFactor7() As Integer
        Get
            Return mRiskFactor7
        End Get
        Set(ByVal value As Integer)
            mRiskFactor7 = value
        End Set
    End Property

    Public Property RiskFactor8() As Integer
        Get
            Return mRiskFactor8
        End Get
        Set(ByVal value As Integer)
            mRiskFactor8 = value
        End Set
    End Property

    Public Property RiskFactor9() As Integer
        Get
            Return mRiskFactor9
        End Get
        Set(ByVal value As Integer)
            mRiskFactor9 = value
        End Set
    End Property

    Public Property RiskFactor10() As Integer
        Get
            Return mRiskFactor10
        End Get
        Set(ByVal value As Integer)
            mRiskFactor10 = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property PC20XXID() As String
        Get
            Return mPC20XXID
        End Get
        Set(ByVal Value As String)
            mPC20XXID = Value
        End Set
    End Property


    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property


    Public Property State() As String
        Get
            Return mState
        End Get
        Set(ByVal Value As String)
            mState = Value
        End Set
    End Property

    Public Property DateOfBirth() As String
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As String)
            mDateOfBirth = Value
        End Set
    End Property

    Public Property RaceEthencity() As String
        Get
            Return mRaceEthencity
        End Get
        Set(ByVal Value As String)
            mRaceEthencity = Value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property

    Public Property ExpectedDeliveryDate() As String
        Get
            Return mExpectedDeliveryDate
        End Get
        Set(ByVal value As String)
            mExpectedDeliveryDate = value
        End Set
    End Property

    Public Property GestationWeeks() As Integer
        Get
            Return mGestationWeeks
        End Get
        Set(ByVal value As Integer)
            mGestationWeeks = value
        End Set
    End Property

    Public Property CertEffectiveDate() As String
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal value As String)
            mCertEffectiveDate = value
        End Set
    End Property

    Public Property Gender() As Integer
        Get
            Return mGender
        End Get
        Set(ByVal value As Integer)
            mGender = value
        End Set
    End Property

    Public Property CertAssignedPriority() As String
        Get
            Return mCertAssignedPriority
        End Get
        Set(ByVal value As String)
            mCertAssignedPriority = value
        End Set
    End Property


    Public Property TANF() As Integer
        Get
            Return mTANF
        End Get
        Set(ByVal value As Integer)
            mTANF = value
        End Set
    End Property

    Public Property FoodStamps() As Integer
        Get
            Return mFoodStamps
        End Get
        Set(ByVal value As Integer)
            mFoodStamps = value
        End Set
    End Property

    Public Property Medicaid() As Integer
        Get
            Return mMedicaid
        End Get
        Set(ByVal value As Integer)
            mMedicaid = value
        End Set
    End Property

    Public Property Migrant() As String
        Get
            Return mMigrant
        End Get
        Set(ByVal value As String)
            mMigrant = value
        End Set
    End Property

    Public Property HouseholdSize() As Integer
        Get
            Return mHouseholdSize
        End Get
        Set(ByVal value As Integer)
            mHouseholdSize = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Decimal, including negatives. Nothing here relates the amount to
    ''' HouseholdSize.
    ''' </summary>
    Public Property FamilyIncome() As Decimal
        Get
            Return mFamilyIncome
        End Get
        Set(ByVal value As Decimal)
            mFamilyIncome = value
        End Set
    End Property
    Public Property IncomePeriod() As Integer
        Get
            Return mIncomePeriod
        End Get
        Set(ByVal value As Integer)
            mIncomePeriod = value
        End Set
    End Property
    Public Property IncomeRanges() As String
        Get
            Return mIncomeRanges
        End Get
        Set(ByVal value As String)
            mIncomeRanges = value
        End Set
    End Property

    Public Property RiskFactor1() As Integer
        Get
            Return mRiskFactor1
        End Get
        Set(ByVal value As Integer)
            mRiskFactor1 = value
        End Set
    End Property

    Public Property RiskFactor2() As Integer
        Get
            Return mRiskFactor2
        End Get
        Set(ByVal value As Integer)
            mRiskFactor2 = value
        End Set
    End Property

    Public Property RiskFactor3() As Integer
        Get
            Return mRiskFactor3
        End Get
        Set(ByVal value As Integer)
            mRiskFactor3 = value
        End Set
    End Property


    Public Property Hemoglobin() As String
        Get
            Return mHemoglobin
        End Get
        Set(ByVal value As String)
            mHemoglobin = value
        End Set
    End Property

    Public Property Hematocrit() As String
        Get
            Return mHematocrit
        End Get
        Set(ByVal value As String)
            mHematocrit = value
        End Set
    End Property

    Public Property WeightInPounds() As String
        Get
            Return mWeightInPounds
        End Get
        Set(ByVal value As String)
            mWeightInPounds = value
        End Set
    End Property

    ''' <summary>
    ''' This String property sits over a String field. The text is stored and returned as set,
    ''' including blank or fractional values.
    ''' </summary>
    Public Property WeightInOunces() As String
        Get
            Return mWeightInOunces
        End Get
        Set(ByVal value As String)
            mWeightInOunces = value
        End Set
    End Property

    Public Property HeightInInches() As String
        Get
            Return mHeightInInches
        End Get
        Set(ByVal value As String)
            mHeightInInches = value
        End Set
    End Property

    Public Property HeightInEighths() As String
        Get
            Return mHeightInEighths
        End Get
        Set(ByVal value As String)
            mHeightInEighths = value
        End Set
    End Property

    Public Property MeasurementDate() As String
        Get
            Return mMeasurementDate
        End Get
        Set(ByVal value As String)
            mMeasurementDate = value
        End Set
    End Property

    Public Property IsCurrentlyBreastfed() As Integer
        Get
            Return mIsCurrentlyBreastfed
        End Get
        Set(ByVal value As Integer)
            mIsCurrentlyBreastfed = value
        End Set
    End Property

    Public Property IsEverBreastFed() As Integer
        Get
            Return mIsEverBreastFed
        End Get
        Set(ByVal value As Integer)
            mIsEverBreastFed = value
        End Set
    End Property

    Public Property BreastfedTime() As String
        Get
            Return mBreastfedTime
        End Get
        Set(ByVal value As String)
            mBreastfedTime = value
        End Set
    End Property

    Public Property BreastfeedDate() As String
        Get
            Return mBreastfeedDate
        End Get
        Set(ByVal value As String)
            mBreastfeedDate = value
        End Set
    End Property

    Public Property FoodPackageCode1() As String
        Get
            Return mFoodPackageCode1
        End Get
        Set(ByVal value As String)
            mFoodPackageCode1 = value
        End Set
    End Property

    Public Property FoodPackageCode2() As String
        Get
            Return mFoodPackageCode2
        End Get
        Set(ByVal value As String)
            mFoodPackageCode2 = value
        End Set
    End Property

    Public Property FoodPackageCode3() As String
        Get
            Return mFoodPackageCode3
        End Get
        Set(ByVal value As String)
            mFoodPackageCode3 = value
        End Set
    End Property
    Public Property FoodPackageCode4() As String
        Get
            Return mFoodPackageCode4
        End Get
        Set(ByVal value As String)
            mFoodPackageCode4 = value
        End Set
    End Property

    Public Property FoodPackageCode5() As String
        Get
            Return mFoodPackageCode5
        End Get
        Set(ByVal value As String)
            mFoodPackageCode5 = value
        End Set
    End Property

    Public Property FoodPackageCode6() As String
        Get
            Return mFoodPackageCode6
        End Get
        Set(ByVal value As String)
            mFoodPackageCode6 = value
        End Set
    End Property

    Public Property FoodPackageCode7() As String
        Get
            Return mFoodPackageCode7
        End Get
        Set(ByVal value As String)
            mFoodPackageCode7 = value
        End Set
    End Property

    Public Property FoodPackageCode8() As String
        Get
            Return mFoodPackageCode8
        End Get
        Set(ByVal value As String)
            mFoodPackageCode8 = value
        End Set
    End Property

    Public Property FoodPackageCode9() As String
        Get
            Return mFoodPackageCode9
        End Get
        Set(ByVal value As String)
            mFoodPackageCode9 = value
        End Set
    End Property

    Public Property FoodPackageCode10() As String
        Get
            Return mFoodPackageCode10
        End Get
        Set(ByVal value As String)
            mFoodPackageCode10 = value
        End Set
    End Property

    Public Property FoodPackageCode11() As String
        Get
            Return mFoodPackageCode11
        End Get
        Set(ByVal value As String)
            mFoodPackageCode11 = value
        End Set
    End Property


    Public Property FoodPackageCode12() As String
        Get
            Return mFoodPackageCode12
        End Get
        Set(ByVal value As String)
            mFoodPackageCode12 = value
        End Set
    End Property

    Public Property FoodPackageCode13() As String
        Get
            Return mFoodPackageCode13
        End Get
        Set(ByVal value As String)
            mFoodPackageCode13 = value
        End Set
    End Property

    Public Property FoodPackageCode14() As String
        Get
            Return mFoodPackageCode14
        End Get
        Set(ByVal value As String)
            mFoodPackageCode14 = value
        End Set
    End Property


    Public Property EducationLevel() As Integer
        Get
            Return mEducationLevel
        End Get
        Set(ByVal value As Integer)
            mEducationLevel = value
        End Set
    End Property

    Public Property HousholdCount() As Integer
        Get
            Return mHousholdCount
        End Get
        Set(ByVal value As Integer)
            mHousholdCount = value
        End Set
    End Property

    Public Property PrevPregnancyDate() As String
        Get
            Return mPrevPregnancyDate
        End Get
        Set(ByVal value As String)
            mPrevPregnancyDate = value
        End Set
    End Property


    Public Property TotalPregnancies() As String
        Get
            Return mTotalPregnancies
        End Get
        Set(ByVal value As String)
            mTotalPregnancies = value
        End Set
    End Property

    Public Property LiveBirthsCount() As String
        Get
            Return mLiveBirthsCount
        End Get
        Set(ByVal value As String)
            mLiveBirthsCount = value
        End Set
    End Property

    Public Property PrePregWeight() As String
        Get
            Return mPrePregWeight
        End Get
        Set(ByVal value As String)
            mPrePregWeight = value
        End Set
    End Property

    Public Property WeightGained() As String
        Get
            Return mWeightGained
        End Get
        Set(ByVal value As String)
            mWeightGained = value
        End Set
    End Property

    Public Property ChildWeightInPounds() As String
        Get
            Return mChildWeightInPounds
        End Get
        Set(ByVal value As String)
            mChildWeightInPounds = value
        End Set
    End Property

    Public Property ChildWeightInOunces() As String
        Get
            Return mChildWeightInOunces
        End Get
        Set(ByVal value As String)
            mChildWeightInOunces = value
        End Set
    End Property

    Public Property ChildLengthInInches() As String
        Get
            Return mChildLengthInInches
        End Get
        Set(ByVal value As String)
            mChildLengthInInches = value
        End Set
    End Property

    Public Property ChildLengthInEighths() As String
        Get
            Return mChildLengthInEighths
        End Get
        Set(ByVal value As String)
            mChildLengthInEighths = value
        End Set
    End Property

    Public Property BloodTestDate() As String
        Get
            Return mBloodTestDate
        End Get
        Set(ByVal value As String)
            mBloodTestDate = value
        End Set
    End Property


#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        ' Runs the field reset so each assigned field has its starting value before the first
        ' property read.
        InitObject()
    End Sub

    ''' <summary>
    ''' Initialize an object
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The order of these lines does not matter: each writes one field and none reads another.
        mStateWicId = String.Empty
        mClinicId = String.Empty
        mState = String.Empty
        mDateOfBirth = String.Empty
        mRaceEthencity = String.Empty
        mWicStatus = String.Empty
        mExpectedDeliveryDate = String.Empty
        mGestationWeeks = 0
        mCertEffectiveDate = String.Empty
        mGender = 0
        ' An Integer 0 assigned to a String field is converted, so CertAssignedPriority reads "0"
        ' on a new item rather than empty text.
        mCertAssignedPriority = 0
        mTANF = 0
        mFoodStamps = 0
        mMedicaid = 0
        mMigrant = ""
        mHouseholdSize = 0
        ' Assigning Nothing to a Decimal stores its default of 0. The field has no null state.
        mFamilyIncome = Nothing
        mIncomePeriod = 0
        mIncomeRanges = String.Empty
        mRiskFactor1 = 0
        mRiskFactor2 = 0
        mRiskFactor3 = 0
        mRiskFactor4 = 0
        mRiskFactor5 = 0
        mRiskFactor6 = 0
        mRiskFactor7 = 0
        mRiskFactor8 = 0
        mRiskFactor9 = 0
        mRiskFactor10 = 0
        mHemoglobin = ""
        mHematocrit = ""
        mWeightInPounds = ""
        ' The field starts at "0". WeightInOunces reads "0" on a new item, while
        ' WeightInPounds reads "".
        mWeightInOunces = 0
        mHeightInInches = ""
        mHeightInEighths = ""
        mMeasurementDate = String.Empty
        mIsCurrentlyBreastfed = 0
        mIsEverBreastFed = 0
        mBreastfedTime = ""
        mBreastfeedDate = String.Empty
        mFoodPackageCode1 = ""
        mFoodPackageCode2 = ""
        mFoodPackageCode3 = ""
        mFoodPackageCode4 = ""
        mFoodPackageCode5 = ""
        mFoodPackageCode6 = ""
        mFoodPackageCode7 = ""
        mFoodPackageCode8 = ""
        mFoodPackageCode9 = ""
        mFoodPackageCode10 = ""
        mFoodPackageCode11 = ""
        mEducationLevel = 0
        mFoodPackageCode12 = ""
        mFoodPackageCode13 = ""
        mFoodPackageCode14 = ""
        mHousholdCount = 0
        mPrevPregnancyDate = String.Empty
        mTotalPregnancies = ""
        mLiveBirthsCount = ""
        mPrePregWeight = ""
        mWeightGained = ""
        mChildWeightInPounds = ""
        mChildWeightInOunces = ""
        mChildLengthInInches = ""
        mChildLengthInEighths = ""
        mBloodTestDate = String.Empty
    End Sub

    ''' <summary>
    ''' Empty override: no field is checked, so this Verify rejects no record.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class

''' <summary>
''' Typed wrapper over BusinessObjectCollection for USDADataItem records.
''' </summary>
Public Class USDADataItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Default indexer that casts the base item with CType. It throws InvalidCastException if the
    ''' stored element is not a USDADataItem.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As USDADataItem
        Get
            Return CType(MyBase.Item(index), USDADataItem)
        End Get
    End Property

End Class
