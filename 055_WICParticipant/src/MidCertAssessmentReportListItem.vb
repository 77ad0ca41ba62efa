' Holds one row of the mid cert assessment report list. The row carries grantee, agency and
' service site ids with names, plus the participant's WIC status, household and state WIC ids,
' name and birth date. It also carries the authorised representative, two phone numbers, and the
' certification and mid cert dates. InitObject first runs the base InitObject, then assigns
' MidCertAssessmentReportListItemMapping to FieldMappings and resets every string to String.Empty
' and every date to Date.MinValue. The two formatted-phone properties derive display text from the
' raw numbers on each read, so the stored raw values stay unchanged.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

''' <summary>
''' Business object that holds the list of Member mid cert assessment report fields used when displaying the Member 
''' mid cert assessment report in the "Mid Cert assessment Report List" view.
''' </summary>
Public Class MidCertAssessmentReportListItem
    'MidCert

    Inherits BusinessObject

#Region "Declaration"
    ''' <summary>
    ''' Each id here is paired with a name field, and the class stores both without looking one up
    ''' from the other.
    ''' </summary>
    Private mGranteeId As String
    Private mGranteeName As String
    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    ''' <summary>
    ''' WicStatus and WicStatusDescription are set independently, and nothing here derives one from
    ''' the other.
    ''' </summary>
    Private mWicStatus As String
    Private mWicStatusDescription As String
    Private mHouseHoldId As String
    Private mStateWicId As String
    Private mParticipantName As String
    Private mDateOfBirth As Date
    Private mAuthRepName As String
    ''' <summary>
    ''' These raw phone strings are what FormattedTelephone1 and FormattedTelephone2 pass to
    ''' FormatPhone.
    ''' </summary>
    Private mTelephone1 As String
    Private mTelephone2 As String
    ''' <summary>
    ''' All five dates are non-nullable, so a date that has not happened yet, such as a mid cert not
    ''' yet completed, can only appear as Date.MinValue.
    ''' </summary>
    Private mLastDateToUse As Date
    Private mCertEffectiveDate As Date
    Private mCertEndDate As Date
    Private mMidCertDueDate As Date
    Private mMidCertCompletedDate As Date
#End Region

#Region "Property"

    Public Property GranteeId() As String
        Get
            Return mGranteeId
        End Get
        Set(ByVal value As String)
            mGranteeId = value
        End Set
    End Property

    Public Property GranteeName() As String
        Get
            Return mGranteeName
        End Get
        Set(ByVal value As String)
            mGranteeName = value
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

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal value As String)
            mAgencyName = value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal value As String)
            mServiceSiteId = value
        End Set
    End Property

    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal value As String)
            mServiceSiteName = value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal value As String)
            mWicStatus = value
        End Set
    End Property

    Public Property WicStatusDescription() As String
        Get
            Return mWicStatusDescription
        End Get
        Set(ByVal value As String)
            mWicStatusDescription = value
        End Set
    End Property

    Public Property HouseHoldId() As String
        Get
            Return mHouseHoldId
        End Get
        Set(ByVal value As String)
            mHouseHoldId = value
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

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal value As String)
            mParticipantName = value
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

    Public Property AuthRepName() As String
        Get
            Return mAuthRepName
        End Get
        Set(ByVal value As String)
            mAuthRepName = value
        End Set
    End Property

    Public Property Telephone1() As String
        Get
            Return mTelephone1
        End Get
        Set(ByVal value As String)
            mTelephone1 = value
        End Set
    End Property

    Public Property Telephone2() As String
        Get
            Return mTelephone2
        End Get
        Set(ByVal value As String)
            mTelephone2 = value
        End Set
    End Property

    Public Property LastDateToUse() As Date
        Get
            Return mLastDateToUse
        End Get
        Set(ByVal value As Date)
            mLastDateToUse = value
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

    Public Property MidCertDueDate() As Date
        Get
            Return mMidCertDueDate
        End Get
        Set(ByVal value As Date)
            mMidCertDueDate = value
        End Set
    End Property

    Public Property MidCertCompletedDate() As Date
        Get
            Return mMidCertCompletedDate
        End Get
        Set(ByVal value As Date)
            mMidCertCompletedDate = value
        End Set
    End Property

    ''' <summary>
    ''' Computed from the current mTelephone1 each time it is read. There is no setter, so a
    ''' formatted value cannot be written back.
    ''' </summary>
    Public ReadOnly Property FormattedTelephone1() As String
        Get
            ' After InitObject, mTelephone1 is String.Empty, so this passes an empty string until
            ' a number is set, and what comes back in that case is up to FormatPhone.
            Return WIC.Common.Utilities.FormatPhone(Me.mTelephone1)
        End Get
    End Property

    Public ReadOnly Property FormattedTelephone2() As String
        Get
            Return WIC.Common.Utilities.FormatPhone(Me.mTelephone2)
        End Get
    End Property

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Private/Protected Methods"
#End Region

#Region "Base Method Overrides"

    Protected Overrides Sub InitObject()
        ' The base InitObject is called first and FieldMappings is assigned after it, so any value
        ' the base call leaves in FieldMappings is replaced by this class's mappings.
        MyBase.InitObject()
        ' FieldValues.Load is not called in this method, unlike the other items in this project
        ' that set FieldMappings.
        FieldMappings = MidCertAssessmentReportListItemMapping.GetMappings()
        mGranteeId = String.Empty
        mGranteeName = String.Empty
        mAgencyId = String.Empty
        mAgencyName = String.Empty
        mServiceSiteId = String.Empty
        mServiceSiteName = String.Empty
        mWicStatus = String.Empty
        mWicStatusDescription = String.Empty
        mHouseHoldId = String.Empty
        mStateWicId = String.Empty
        mParticipantName = String.Empty
        ' Nothing gives Date.MinValue, so each date field reads as Date.MinValue until it is set.
        mDateOfBirth = Nothing
        mAuthRepName = String.Empty
        mTelephone1 = String.Empty
        mTelephone2 = String.Empty
        mLastDateToUse = Nothing
        mCertEffectiveDate = Nothing
        mCertEndDate = Nothing
        mMidCertDueDate = Nothing
        mMidCertCompletedDate = Nothing
    End Sub

    ''' <summary>
    ''' Verify performs no checks for this report row.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
