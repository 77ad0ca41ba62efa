' Holds one row of a high-risk participant list that has no appointment. Each row carries the
' participant's identity and contact details, a high-risk reason, the certification dates, and the
' agency and clinic the participant belongs to. Every property passes its private field through
' unchanged, with no checks or conversion. NonApointmentHighRiskListItems is the typed collection
' that hands these rows back without a cast at the call site.
Imports DRALENIA.BPDS

''' <summary>
''' Plain data holder built on BusinessObject. Its only behaviour is resetting fields in InitObject
''' and an empty Verify.
''' </summary>
Public Class NonApointmentHighRiskListItem
    Inherits BusinessObject

    Private mParticipantName As String
    Private mWicCategory As String
    Private mDOB As Date
    Private mPhoneNumber As String
    Private mStateWicID As String
    Private mHighRiskReason As String
    Private mAppointmentDate As Date
    Private mMailAddress As String
    Private mMailCity As String
    Private mMailState As String
    Private mMailZip As String
    Private mCertEffectiveDate As Date
    Private mCertEndDate As Date
    Private mClinicID As String
    Private mAgencyID As String
    Private mAgencyName As String
    Private mClinicName As String

    Public Property AppointmentDate() As Date
        Get
            Return mAppointmentDate
        End Get
        Set(ByVal value As Date)
            mAppointmentDate = value
        End Set
    End Property

    Public Property ClinicID() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal value As String)
            mClinicID = value
        End Set
    End Property

    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal value As String)
            mAgencyID = value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal value As String)
            mAgencyName = value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal value As String)
            mClinicName = value
        End Set
    End Property

    Public Property CertEffectiveDate() As Date
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal value As Date)
            mCertEffectiveDate = value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal value As Date)
            mCertEndDate = value
        End Set
    End Property

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal value As String)
            mParticipantName = value
        End Set
    End Property

    Public Property MailAddress() As String
        Get
            Return mMailAddress
        End Get
        Set(ByVal value As String)
            mMailAddress = value
        End Set
    End Property

    Public Property MailCity() As String
        Get
            Return mMailCity
        End Get
        Set(ByVal value As String)
            mMailCity = value
        End Set
    End Property

    Public Property MailState() As String
        Get
            Return mMailState
        End Get
        Set(ByVal value As String)
            mMailState = value
        End Set
    End Property

    Public Property MailZip() As String
        Get
            Return mMailZip
        End Get
        Set(ByVal value As String)
            mMailZip = value
        End Set
    End Property

    Public Property WicCategory() As String
        Get
            Return mWicCategory
        End Get
        Set(ByVal value As String)
            mWicCategory = value
        End Set
    End Property

    Public Property DOB() As Date
        Get
            Return mDOB
        End Get
        Set(ByVal value As Date)
            mDOB = value
        End Set
    End Property

    Public Property PhoneNumber() As String
        Get
            Return mPhoneNumber
        End Get
        Set(ByVal value As String)
            mPhoneNumber = value
        End Set
    End Property

    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal value As String)
            mStateWicID = value
        End Set
    End Property

    Public Property HighRiskReason() As String
        Get
            Return mHighRiskReason
        End Get
        Set(ByVal value As String)
            mHighRiskReason = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor sets nothing itself. The empty-string and empty-date values are assigned in
    ''' InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets every string field to an empty string and every Date field to Nothing, so no string
    ''' property reads back as a null reference after this runs.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mParticipantName = ""
        mWicCategory = ""
        mPhoneNumber = ""
        mStateWicID = ""
        mHighRiskReason = ""
        ' Assigning Nothing to a Date gives its minimum value, 1/1/0001 00:00, not a null. An
        ' unset DOB, appointment date or certification date therefore reads back as that minimum
        ' value.
        mDOB = Nothing
        mAppointmentDate = Nothing
        mMailAddress = ""
        mMailCity = ""
        mMailState = ""
        mMailZip = ""
        mCertEffectiveDate = Nothing
        mCertEndDate = Nothing
        mClinicID = ""
        mAgencyID = ""
        mAgencyName = ""
        mClinicName = ""
    End Sub

    ''' <summary>
    ''' Verify is empty, so this class rejects no combination of field values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed wrapper over BusinessObjectCollection. Storage, counting and ordering all come from the
''' base collection.
''' </summary>
Public Class NonApointmentHighRiskListItems
    Inherits BusinessObjectCollection
    ''' <summary>
    ''' Shadows the base indexer so callers get NonApointmentHighRiskListItem directly. The getter
    ''' converts with CType, so an element of any other type stored in the collection raises
    ''' InvalidCastException when read. An index out of range fails in the base Item.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As NonApointmentHighRiskListItem
        Get
            Return CType(MyBase.Item(index), NonApointmentHighRiskListItem)
        End Get
        Set(ByVal value As NonApointmentHighRiskListItem)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
