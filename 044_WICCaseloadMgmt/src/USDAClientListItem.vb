' Carries one client record with identity, demographic, status, certification and measurement
' values, plus a typed collection for a set of records. The constructor calls InitObject.
' InitObject assigns this type's field mappings, loads FieldValues from them, and then resets the
' fields to empty strings, zero, False or the default Date. Properties store and return values
' unchanged, and Verify adds no checks. Related values use mixed types: some dates are Date and
' others String, IsTerminated is a String beside a Boolean IsUnderMedicaid, and WeightInOunces is
' an Integer beside a String WeightInPounds, so code moving data in or out must convert field by
' field.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class USDAClientListItem
    Inherits BusinessObject

#Region "Fields"
    Private mStateWicId As String
    ''' <summary>
    ''' DateOfBirth, IneligibleDate, CertEndDate and TerminatedDate are Date values. A Date cannot
    ''' hold Nothing, so an unset one holds Date.MinValue, and that is the value to test for when no
    ''' date was supplied.
    ''' </summary>
    Private mDateOfBirth As Date
    Private mFirstName As String
    Private mGender As String
    Private mHouseholdId As String
    Private mLastName As String
    Private mMiddleInitial As String
    Private mWicStatusCode As String
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mIneligibleDate As Date
    Private mCertEndDate As Date
    ''' <summary>
    ''' IsTerminated is text, not Boolean. No code here defines which strings count as terminated,
    ''' so callers must agree on the values.
    ''' </summary>
    Private mIsTerminated As String
    Private mTerminatedDate As Date
    Private mIsUnderMedicaid As Boolean
    Private mRaceEthencity As String
    Private mEducationLevel As String
    Private mHemoglobin As String
    Private mHematocrit As String
    Private mWeightInPounds As String
    Private mHeightInInches As String
    ''' <summary>
    ''' WeightInOunces is the only Integer among the measurement fields. Pounds, inches, eighths,
    ''' hemoglobin and hematocrit are all kept as text.
    ''' </summary>
    Private mWeightInOunces As Integer
    Private mHeightInEighths As String
    ''' <summary>
    ''' MeasurementDate, BloodTestDate and CertEffectiveDate are Strings, unlike the Date fields
    ''' above. They start empty and are never parsed or checked, so any format set is returned as
    ''' is.
    ''' </summary>
    Private mMeasurementDate As String
    Private mBloodTestDate As String
    Private mCertEffectiveDate As String
    Private mCertAssignedPriority As String
    Private mMigrant As String
    ''' <summary>
    ''' Integer count starting at 0. The setter accepts any value, including zero or negatives.
    ''' </summary>
    Private mHousholdCount As Integer
    Private mState As String
#End Region

#Region "Properties"

    ''' <summary>
    ''' InitObject does not reset this property's field, unlike every other String field in the
    ''' class. A new item therefore returns Nothing here while the other String properties return
    ''' empty text, so check for Nothing before calling string members on it.
    ''' </summary>
    Public Property EducationLevel() As String
        Get
            Return mEducationLevel
        End Get
        Set(ByVal value As String)
            mEducationLevel = value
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

    Public Property State() As String
        Get
            Return mState
        End Get
        Set(ByVal Value As String)
            mState = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing to this property stores Date.MinValue, not a null, so Nothing and
    ''' Date.MinValue cannot be told apart once set.
    ''' </summary>
    Public Property DateOfBirth() As Date
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property Gender() As String
        Get
            Return mGender
        End Get
        Set(ByVal Value As String)
            mGender = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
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

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property


    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property IneligibleDate() As Date
        Get
            Return mIneligibleDate
        End Get
        Set(ByVal Value As Date)
            mIneligibleDate = Value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property

    Public Property IsTerminated() As String
        Get
            Return mIsTerminated
        End Get
        Set(ByVal Value As String)
            mIsTerminated = Value
        End Set
    End Property

    Public Property TerminatedDate() As Date
        Get
            Return mTerminatedDate
        End Get
        Set(ByVal Value As Date)
            mTerminatedDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Boolean starting at False, so an unset value cannot be told apart from an explicit False.
    ''' </summary>
    Public Property IsUnderMedicaid() As Boolean
        Get
            Return mIsUnderMedicaid
        End Get
        Set(ByVal Value As Boolean)
            mIsUnderMedicaid = Value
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

    Public Property CertEffectiveDate() As String
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal value As String)
            mCertEffectiveDate = value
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

    Public Property BloodTestDate() As String
        Get
            Return mBloodTestDate
        End Get
        Set(ByVal value As String)
            mBloodTestDate = value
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
    ''' Integer typed, so the setter only takes whole numbers, and a blank or fractional ounce value
    ''' cannot be held here.
    ''' </summary>
    Public Property WeightInOunces() As Integer
        Get
            Return mWeightInOunces
        End Get
        Set(ByVal value As Integer)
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

    Public Property Migrant() As String
        Get
            Return mMigrant
        End Get
        Set(ByVal value As String)
            mMigrant = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of HouseholdId: nothing here derives the count from other records sharing that
    ''' identifier.
    ''' </summary>
    Public Property HousholdCount() As Integer
        Get
            Return mHousholdCount
        End Get
        Set(ByVal value As Integer)
            mHousholdCount = value
        End Set
    End Property


#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Calls InitObject so the mappings are loaded and the fields reset before the object is used.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub


    Protected Overrides Sub InitObject()
        ' FieldMappings is set before FieldValues.Load, which receives it. Reversing the two lines
        ' would load from the earlier FieldMappings value.
        Me.FieldMappings = Mapping.USDAClientListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        mStateWicId = ""
        ' Nothing assigned to a Date field stores Date.MinValue. This applies to each Date reset
        ' in this method.
        mDateOfBirth = Nothing
        mFirstName = ""
        mGender = ""
        mHouseholdId = ""
        mLastName = ""
        mMiddleInitial = ""
        mWicStatusCode = ""
        mAgencyId = ""
        mServiceSiteId = ""
        mIneligibleDate = Nothing
        mCertEndDate = Nothing
        mIsTerminated = ""
        mTerminatedDate = Nothing
        ' The Boolean starts False, and the single Integer measurement and the count start at 0,
        ' below.
        mIsUnderMedicaid = False
        mRaceEthencity = ""
        mHemoglobin = ""
        mHematocrit = ""
        mMigrant = ""
        mWeightInPounds = ""
        mWeightInOunces = 0
        mHeightInInches = ""
        mHeightInEighths = ""
        mMeasurementDate = String.Empty
        mBloodTestDate = String.Empty
        mCertEffectiveDate = String.Empty
        mCertAssignedPriority = ""
        mHousholdCount = 0
        mState = ""

    End Sub

    ''' <summary>
    ''' Empty override: no field is checked, so this accepts any combination of values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub


#End Region
End Class

''' <summary>
''' Typed wrapper over BusinessObjectCollection for client rows.
''' </summary>
Public Class USDAClientListItems
    Inherits BusinessObjectCollection
    ''' <summary>
    ''' Default indexer that casts the base item with CType. It throws InvalidCastException if the
    ''' stored element is not a USDAClientListItem. Index range handling stays with the base Item.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As USDAClientListItem
        Get
            Return CType(MyBase.Item(index), USDAClientListItem)
        End Get
    End Property
End Class
