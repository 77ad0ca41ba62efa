' Holds one participant's summary row as plain get/set properties: name, address, phone, household
' and WIC ids, birth date and certification dates. It also holds a typed collection of such rows.
' InitObject loads the field mappings into FieldValues, then sets every string to "" and every
' date to Date.MinValue. After that, a fresh item holds empty text rather than Nothing, and
' Date.MinValue marks a date that was never set.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

#Region "ParticipantSummaryListItem"
<Serializable()> _
Public Class ParticipantSummaryListItem
    Inherits BusinessObject

    ''' <summary>
    ''' The string fields stay Nothing until InitObject runs.
    ''' </summary>
    Private mCity As String
    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    Private mLastName As String
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property


    Private mFirstName As String
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Private mMiddleInitial As String
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property


    ''' <summary>
    ''' The three certification dates and DateOfBirth are DateTime values, so they cannot be
    ''' Nothing. Test them against Date.MinValue, the empty value InitObject assigns.
    ''' </summary>
    Private mCertStartDate As DateTime
    Public Property CertStartDate() As DateTime
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As DateTime)
            mCertStartDate = Value
        End Set
    End Property


    Private mCertEndDate As DateTime
    Public Property CertEndDate() As DateTime
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As DateTime)
            mCertEndDate = Value
        End Set
    End Property


    Private mCertEffectiveDate As DateTime
    Public Property CertEffectiveDate() As DateTime
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal Value As DateTime)
            mCertEffectiveDate = Value
        End Set
    End Property


    Private mStateWicId As String
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property


    Private mHouseholdId As String
    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    Private mDateOfBirth As DateTime
    Public Property DateOfBirth() As DateTime
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As DateTime)
            mDateOfBirth = Value
        End Set
    End Property

    Private mAddress As String
    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
        End Set
    End Property

    Private mStateCd As String
    Public Property StateCd() As String
        Get
            Return mStateCd
        End Get
        Set(ByVal Value As String)
            mStateCd = Value
        End Set
    End Property

    Private mZipCode As String
    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    Private mCountyCode As String
    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            mCountyCode = Value
        End Set
    End Property

    Private mTelephone1 As String
    Public Property Telephone1() As String
        Get
            Return mTelephone1
        End Get
        Set(ByVal Value As String)
            mTelephone1 = Value
        End Set
    End Property

    Private mAltAuthRepname As String
    Public Property AltAuthRepname() As String
        Get
            Return mAltAuthRepname
        End Get
        Set(ByVal Value As String)
            mAltAuthRepname = Value
        End Set
    End Property

    Private mDescription As String
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Private mCertAssignedPriority As String
    Public Property CertAssignedPriority() As String
        Get
            Return mCertAssignedPriority
        End Get
        Set(ByVal Value As String)
            mCertAssignedPriority = Value
        End Set
    End Property

    ''' <summary>
    ''' The constructor does no setup of its own; the mappings and field defaults come from
    ''' InitObject alone.
    ''' </summary>
    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()

        ' FieldMappings must be assigned before FieldValues.Load, which is passed this same
        ' property. Swapping the two lines would load whatever mapping set FieldMappings held
        ' before.
        Me.FieldMappings = Mapping. _
        ParticipantSummaryListItemMapping.GetMappings

        FieldValues.Load(Me.FieldMappings)

        ' Strings are reset to "" rather than Nothing, so callers can read Length or concatenate
        ' them without a null check.
        mLastName = ""
        mFirstName = ""
        mMiddleInitial = ""
        ' A DateTime field already defaults to Date.MinValue, so these lines also restore the
        ' empty value if InitObject runs again.
        mCertStartDate = Date.MinValue
        mCertEndDate = Date.MinValue
        mCertEffectiveDate = Date.MinValue
        mStateWicId = ""
        mHouseholdId = ""
        mDateOfBirth = Date.MinValue
        mAddress = ""
        mStateCd = ""
        mZipCode = ""
        mCountyCode = ""
        mTelephone1 = ""
        mAltAuthRepname = ""
        mDescription = ""
        mCertAssignedPriority = ""
        mCity = ""

    End Sub

    ''' <summary>
    ''' Verify adds nothing, so no value of this item is checked.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

<Serializable()> _
Public Class ParticipantSummaryListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base indexer so callers get a ParticipantSummaryListItem without casting. CType
    ''' throws InvalidCastException if the stored element is of another type.
    ''' </summary>
    Public Shadows Default Property Item(ByVal index As Integer) As ParticipantSummaryListItem
        Get
            Return CType(MyBase.Item(index), ParticipantSummaryListItem)
        End Get
        Set(ByVal Value As ParticipantSummaryListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
#End Region
