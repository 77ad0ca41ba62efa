' Holds one member's on-site list record as plain fields behind get and set properties, together
' with OnSiteListItems, a collection typed to return these records. InitObject first fetches the
' OnSiteListItemMapping mappings and loads them into the base FieldValues. It then resets the
' private fields to empty strings, False or the default date. No property validates or converts,
' so each getter returns exactly what its setter last stored, or the InitObject default. Because
' both classes are Serializable, a list of items can be serialized as a whole as long as each
' element and its fields are serializable.
Imports DRALENIA.BPDS

''' <summary>
''' One member on the on-site list, with household, agency and clinic, certification dates, status
''' flags and the outcome flags Refused, NoShow and EBTIssuanceSuccessful. Being Serializable, every
''' field added must also be of a serializable type.
''' </summary>
<Serializable()> _
Public Class OnSiteListItem
    Inherits BusinessObject

    Private mHouseholdId As String
    Private mStateWicId As String
    Private mMemberName As String
    Private mClinicId As String
    Private mAgencyId As String
    Private mInclude As Boolean
    Private mDateOfBirth As Date
    Private mHasValidCertification As Boolean
    Private mWicStatusCode As String
    Private mIsMigrant As Boolean
    Private mHasDelayedBloodwork As Boolean
    Private mLastDateToUseOnWicChecks As Date
    Private mCertificationDueDate As Date
    Private mCertStartDate As Date
    ''' <summary>
    ''' Unlike the other Date fields, this one is named for a date and time; a Date holds both, so
    ''' any time of day assigned to it is kept.
    ''' </summary>
    Private mOnPremisesDateTime As Date
    Private mEBTIssuanceSuccessful As Boolean
    Private mRefused As Boolean
    Private mNoShow As Boolean
    Private mModifyUserId As String
    ''' <summary>
    ''' Held separately from ClinicId. Both are plain strings that are set independently.
    ''' </summary>
    Private mOnsiteClnId As String

    ''' <summary>
    ''' EBTIssuanceSuccessful, Refused and NoShow are separate fields, and no setter clears the
    ''' others, so an item can hold more than one of them True at once.
    ''' </summary>
    Public Property EBTIssuanceSuccessful() As Boolean
        Get
            Return mEBTIssuanceSuccessful
        End Get
        Set(ByVal value As Boolean)
            mEBTIssuanceSuccessful = value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get

        Set(ByVal value As String)
            mHouseholdId = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get

        Set(ByVal value As String)
            mStateWicId = value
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

    Public Property MemberName() As String
        Get
            Return mMemberName
        End Get
        Set(ByVal value As String)
            mMemberName = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal value As String)
            mClinicId = value
        End Set
    End Property

    Public Property HasValidCertification() As Boolean
        Get
            Return mHasValidCertification
        End Get
        Set(ByVal value As Boolean)
            mHasValidCertification = value
        End Set
    End Property

    ''' <summary>
    ''' Include is a plain flag with no link to the other fields; setting it changes no status or
    ''' outcome value.
    ''' </summary>
    Public Property Include() As Boolean
        Get
            Return mInclude
        End Get
        Set(ByVal value As Boolean)
            mInclude = value
        End Set
    End Property


    Public Property DateOfBirth() As Date
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal value As Date)
            mDateOfBirth = value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal value As String)
            mWicStatusCode = value
        End Set
    End Property
    Public Property IsMigrant() As Boolean
        Get
            Return mIsMigrant
        End Get
        Set(ByVal value As Boolean)
            mIsMigrant = value
        End Set
    End Property

    Public Property HasDelayedBloodwork() As Boolean
        Get
            Return mHasDelayedBloodwork
        End Get
        Set(ByVal value As Boolean)
            mHasDelayedBloodwork = value
        End Set
    End Property

    Public Property LastDateToUseOnWicChecks() As Date
        Get
            Return mLastDateToUseOnWicChecks
        End Get
        Set(ByVal value As Date)
            mLastDateToUseOnWicChecks = value
        End Set
    End Property

    Public Property CertificationDueDate() As Date
        Get
            Return mCertificationDueDate
        End Get
        Set(ByVal value As Date)
            mCertificationDueDate = value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As Date)
            mCertStartDate = value
        End Set
    End Property

    Public Property OnPremisesDateTime() As Date
        Get
            Return mOnPremisesDateTime
        End Get
        Set(ByVal value As Date)
            mOnPremisesDateTime = value
        End Set
    End Property

    Public Property Refused() As Boolean
        Get
            Return mRefused
        End Get
        Set(ByVal value As Boolean)
            mRefused = value
        End Set
    End Property

    Public Property NoShow() As Boolean
        Get
            Return mNoShow
        End Get
        Set(ByVal value As Boolean)
            mNoShow = value
        End Set
    End Property

    Public Property ModifyUserID() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property OnsiteClnId() As String
        Get
            Return mOnsiteClnId
        End Get
        Set(ByVal value As String)
            mOnsiteClnId = value
        End Set
    End Property

    ''' <summary>
    ''' Sets nothing itself; the field defaults come only from InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Verify checks nothing, so an item with empty ids and default dates passes it unchanged.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

    Protected Overrides Sub InitObject()

        ' The mappings are fetched and loaded into the base FieldValues before the private fields
        ' are reset.
        FieldMappings = Mapping.OnSiteListItemMapping.GetMappings
        MyBase.FieldValues.Load(FieldMappings)

        ' Strings start as "" rather than Nothing, so calling Length or Trim on a fresh item's
        ' HouseholdId gives 0 or "" instead of throwing NullReferenceException.
        mHouseholdId = ""
        mStateWicId = ""
        mClinicId = ""
        mAgencyId = ""
        mMemberName = ""
        ' Dates start at Date.MinValue. The Booleans start False, so Include, Refused, NoShow and
        ' the other flags start off until set.
        mDateOfBirth = Nothing
        mInclude = False
        mHasValidCertification = False
        mWicStatusCode = ""
        mIsMigrant = False
        mHasDelayedBloodwork = False
        mLastDateToUseOnWicChecks = Nothing
        mCertificationDueDate = Nothing
        mCertStartDate = Nothing
        mOnPremisesDateTime = Nothing
        mRefused = False
        mNoShow = False
        ' OnsiteClnId is reset to "" apart from ClinicId, so after InitObject both read "" until
        ' each is loaded.
        mOnsiteClnId = ""

    End Sub

End Class

''' <summary>
''' Serializable like its items, so it can only be serialized while every stored element is too.
''' </summary>
<Serializable()> _
Public Class OnSiteListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base Item only when the collection is used as OnSiteListItems; through a
    ''' BusinessObjectCollection reference the base Item runs and no cast is made. For example,
    ''' items(0).MemberName compiles directly, with no CType at the call site.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As OnSiteListItem
        Get
            ' CType throws InvalidCastException if the stored element is not an OnSiteListItem.
            Return CType(MyBase.Item(index), OnSiteListItem)
        End Get
        Set(ByVal value As OnSiteListItem)
            ' The setter takes only an OnSiteListItem at compile time and hands it to the base
            ' Item at the same index.
            MyBase.Item(index) = value
        End Set
    End Property
End Class
