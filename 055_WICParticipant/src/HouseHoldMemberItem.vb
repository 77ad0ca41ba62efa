' Holds one member of a household as a serializable business object: the member's StateWicId and
' HouseholdId, name, clinic and agency, WIC status, demographic text with matching code fields,
' certification dates, and the names of an authorized representative, an alternate and a proxy.
' Each property only reads or writes its own private field. There are no checks or derived values,
' so the object keeps whatever callers assign. InitObject loads the field mappings from
' HouseHoldMemberItemMapping into FieldValues, then resets every member to an empty string, zero
' or Nothing.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping
Imports WIC.Common

''' <summary>
''' Serializable lets the runtime serialize an instance only while every field type and each base
''' class can be serialized too. The fields here are String, Date and Integer, so any new field of
''' another type must meet the same rule.
''' </summary>
<Serializable()> Public Class HouseHoldMemberItem

    Inherits BusinessObject

#Region " Member Declarations "

    ''' <summary>
    ''' mStateWicId and mHouseholdId are both free strings; no code in this class checks their
    ''' format or ties one to the other.
    ''' </summary>
    Private mStateWicId As String
    Private mHouseholdId As String
    Private mName As String
    ''' <summary>
    ''' mWicStatus and mWicStatusCode are stored apart, and neither setter touches the other, so the
    ''' text and the code can disagree.
    ''' </summary>
    Private mWicStatus As String
    Private mWicStatusCode As String
    Private mClinicId As String
    Private mAgencyId As String
    ''' <summary>
    ''' mAge is text and is never worked out from mDateOfBirth, so the two stay consistent only if
    ''' callers set both.
    ''' </summary>
    Private mAge As String
    ''' <summary>
    ''' A Date can't be null: VB stores Nothing as Date.MinValue, which is what an unset date field
    ''' holds after InitObject.
    ''' </summary>
    Private mDateOfBirth As Date
    ''' <summary>
    ''' No range is enforced, and InitObject resets this to 0, so a stored 0 can't show whether 0
    ''' was given or nothing was.
    ''' </summary>
    Private mWeeksGestation As Integer
    ''' <summary>
    ''' mInsuranceType, mMedicalHome, mLanguage, mMaritalStatus and mEducationLevel each pair with a
    ''' code field declared below. The setters never update the partner, so changing the text leaves
    ''' the code as it was, and the reverse.
    ''' </summary>
    Private mInsuranceType As String
    Private mMedicalHome As String
    Private mLanguage As String
    Private mMaritalStatus As String
    Private mEducationLevel As String
    Private mInsuranceTypeCode As String
    ''' <summary>
    ''' mMedicalHomeId is an Integer, while every other code field in this group is a String.
    ''' </summary>
    Private mMedicalHomeId As Integer
    Private mLanguageCode As String
    Private mMaritalStatusCode As String
    Private mEducationLevelCode As String
    ''' <summary>
    ''' mAuthorizedRepresentative, mProxy1 and mProxy2 are whole strings kept apart from the split
    ''' name fields that start at mAuthRepLastName; no code here builds one from the other.
    ''' </summary>
    Private mAuthorizedRepresentative As String
    Private mProxy1 As String
    Private mProxy2 As String
    ''' <summary>
    ''' The five certification dates are independent fields; nothing here keeps them in order, such
    ''' as start before end, or compares them.
    ''' </summary>
    Private mCertEffectiveDate As Date
    Private mCertStartDate As Date
    Private mCertEndDate As Date
    Private mCertTermDate As Date
    Private mCertIneligibleDate As Date
    Private mAuthRepLastName As String
    Private mAuthRepFirstName As String
    Private mAuthRepMiddleInitial As String
    Private mAltAuthRepLastName As String
    Private mAltAuthRepFirstName As String
    Private mAltAuthRepMiddleInitial As String
    Private mProxyLastName As String
    Private mProxyFirstName As String
    Private mProxyMiddleInitial As String

#End Region

#Region " Property Declarations "

    ''' <summary>
    ''' Every property in this region only passes its field through, so assigning Nothing to a
    ''' String property stores Nothing rather than the empty string that InitObject uses.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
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
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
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
    ''' <summary>
    ''' An unset DateOfBirth returns Date.MinValue, and comparing it with = Nothing is then True
    ''' because VB reads Nothing as that value.
    ''' </summary>
    Public Property DateOfBirth() As Date

        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth = Value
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

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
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
    Public Property Age() As String
        Get
            Return mAge
        End Get
        Set(ByVal Value As String)
            mAge = Value
        End Set
    End Property
    Public Property WeeksGestation() As Integer
        Get
            Return mWeeksGestation
        End Get
        Set(ByVal Value As Integer)
            mWeeksGestation = Value
        End Set
    End Property
    Public Property InsuranceType() As String
        Get
            Return mInsuranceType
        End Get
        Set(ByVal Value As String)
            mInsuranceType = Value
        End Set
    End Property
    Public Property MedicalHome() As String
        Get
            Return mMedicalHome
        End Get
        Set(ByVal Value As String)
            mMedicalHome = Value
        End Set
    End Property
    Public Property Language() As String
        Get
            Return mLanguage
        End Get
        Set(ByVal Value As String)
            mLanguage = Value
        End Set
    End Property
    Public Property MaritalStatus() As String
        Get
            Return mMaritalStatus
        End Get
        Set(ByVal Value As String)
            mMaritalStatus = Value
        End Set
    End Property
    Public Property EducationLevel() As String
        Get
            Return mEducationLevel
        End Get
        Set(ByVal Value As String)
            mEducationLevel = Value
        End Set
    End Property
    Public Property InsuranceTypeCode() As String
        Get
            Return mInsuranceTypeCode
        End Get
        Set(ByVal Value As String)
            mInsuranceTypeCode = Value
        End Set
    End Property
    Public Property MedicalHomeId() As Integer
        Get
            Return mMedicalHomeId
        End Get
        Set(ByVal Value As Integer)
            mMedicalHomeId = Value
        End Set
    End Property
    Public Property LanguageCode() As String
        Get
            Return mLanguageCode
        End Get
        Set(ByVal Value As String)
            mLanguageCode = Value
        End Set
    End Property
    Public Property MaritalStatusCode() As String
        Get
            Return mMaritalStatusCode
        End Get
        Set(ByVal Value As String)
            mMaritalStatusCode = Value
        End Set
    End Property
    Public Property EducationLevelCode() As String
        Get
            Return mEducationLevelCode
        End Get
        Set(ByVal Value As String)
            mEducationLevelCode = Value
        End Set
    End Property
    Public Property AuthorizedRepresentative() As String

        Get
            Return mAuthorizedRepresentative
        End Get
        Set(ByVal Value As String)
            mAuthorizedRepresentative = Value
        End Set
    End Property
    Public Property Proxy1() As String
        Get
            Return mProxy1
        End Get
        Set(ByVal Value As String)
            mProxy1 = Value
        End Set
    End Property
    Public Property Proxy2() As String
        Get
            Return mProxy2
        End Get
        Set(ByVal Value As String)
            mProxy2 = Value
        End Set
    End Property
    Public Property CertEffectiveDate() As Date

        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mCertEffectiveDate = Value
        End Set
    End Property
    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As Date)
            mCertStartDate = Value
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
    Public Property CertTermDate() As Date
        Get
            Return mCertTermDate
        End Get
        Set(ByVal Value As Date)
            mCertTermDate = Value
        End Set
    End Property
    Public Property CertIneligibleDate() As Date
        Get
            Return mCertIneligibleDate
        End Get
        Set(ByVal Value As Date)
            mCertIneligibleDate = Value
        End Set
    End Property
    Public Property AuthRepLastName() As String
        Get
            Return mAuthRepLastName
        End Get
        Set(ByVal Value As String)
            mAuthRepLastName = Value
        End Set
    End Property
    Public Property AuthRepFirstName() As String
        Get
            Return mAuthRepFirstName
        End Get
        Set(ByVal Value As String)
            mAuthRepFirstName = Value
        End Set
    End Property
    Public Property AuthRepMiddleInitial() As String
        Get
            Return mAuthRepMiddleInitial
        End Get
        Set(ByVal Value As String)
            mAuthRepMiddleInitial = Value
        End Set
    End Property
    Public Property AltAuthRepLastName() As String
        Get
            Return mAltAuthRepLastName
        End Get
        Set(ByVal Value As String)
            mAltAuthRepLastName = Value
        End Set
    End Property
    Public Property AltAuthRepFirstName() As String
        Get
            Return mAltAuthRepFirstName
        End Get
        Set(ByVal Value As String)
            mAltAuthRepFirstName = Value
        End Set
    End Property
    Public Property AltAuthRepMiddleInitial() As String
        Get
            Return mAltAuthRepMiddleInitial
        End Get
        Set(ByVal Value As String)
            mAltAuthRepMiddleInitial = Value
        End Set
    End Property
    Public Property ProxyLastName() As String
        Get
            Return mProxyLastName
        End Get
        Set(ByVal Value As String)
            mProxyLastName = Value
        End Set
    End Property
    Public Property ProxyFirstName() As String
        Get
            Return mProxyFirstName
        End Get
        Set(ByVal Value As String)
            mProxyFirstName = Value
        End Set
    End Property
    Public Property ProxyMiddleInitial() As String
        Get
            Return mProxyMiddleInitial
        End Get
        Set(ByVal Value As String)
            mProxyMiddleInitial = Value
        End Set
    End Property

#End Region


#Region " Method Declarations "
    ''' <summary>
    ''' Only hands off to MyBase.New; member defaults are set in InitObject, not here.
    ''' </summary>
    Public Sub New()
        'Call BusinessObjectBase Constructor
        MyBase.New()
    End Sub
    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load reads it; swapping those two
    ''' statements would load whatever mappings the object held beforehand.
    ''' </summary>
    Protected Overrides Sub InitObject()
        'Populate Field Mapping
        FieldMappings = HouseHoldMemberItemMapping.GetMappings
        'Call Default Values
        FieldValues.Load(FieldMappings)

        'Init Member Variables
        mHouseholdId = ""
        ' The resets below follow the declarations one for one; a field added to the class needs
        ' its own line here, or it keeps the VB default, which is Nothing for a String.
        mStateWicId = ""
        mAge = ""
        mAgencyId = ""
        mClinicId = ""
        mDateOfBirth = Nothing
        mName = ""
        mWicStatus = ""
        mWicStatusCode = ""

        mWeeksGestation = 0
        mInsuranceType = ""
        mMedicalHome = ""
        mLanguage = ""
        mMaritalStatus = ""
        mEducationLevel = ""

        mInsuranceTypeCode = ""
        ' Reset to 0, so a real MedicalHomeId of 0 looks the same as an unset one.
        mMedicalHomeId = 0
        mLanguageCode = ""
        mMaritalStatusCode = ""
        mEducationLevelCode = ""

        mAuthorizedRepresentative = ""
        mProxy1 = ""
        mProxy2 = ""
        ' Each certification date reset to Nothing holds Date.MinValue, so an unset end date, for
        ' example, sorts before any real date.
        mCertEffectiveDate = Nothing
        mCertStartDate = Nothing
        mCertEndDate = Nothing
        mCertTermDate = Nothing
        mCertIneligibleDate = Nothing

        ' String.Empty and "" are the same value, so the name fields set with String.Empty start
        ' out exactly like the fields above that are set with "".
        mAuthRepLastName = String.Empty
        mAuthRepFirstName = String.Empty
        mAuthRepMiddleInitial = String.Empty
        mAltAuthRepLastName = String.Empty
        mAltAuthRepFirstName = String.Empty
        mAltAuthRepMiddleInitial = String.Empty
        mProxyLastName = String.Empty
        mProxyFirstName = String.Empty
        mProxyMiddleInitial = String.Empty
    End Sub

    'Verify Business Rules and Add Error / Warning / Info to the BrokenRuleCollection
    Public Overrides Sub Verify()

    End Sub

#End Region


End Class
