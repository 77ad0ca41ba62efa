' Represents one service site within an agency: its identity (agency id plus site id), contact and
' address details, issuance and follow-up codes, checkout state, issuance capability flags and
' audit stamps. The pair AgencyId and ServiceSiteId identifies a site, and both setters trim. Ids
' assigned through them are therefore unpadded in ServiceSiteKey, NameWithAgencyId and the
' comparisons made in ServiceSites. Status turns the checkout code and user into a display
' sentence. The constructor runs InitObject, which loads the ServiceSiteMapping set and resets
' every field to empty, zero, False or DateTime.MinValue. ToString chooses between the bare name
' and an id-prefixed name.
Imports WIC.Utilities.Mapping

Public Class ServiceSite
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

  ''' <summary>
  ''' These initializers use Nothing, which gives Nothing for strings, 0 for Integers, False for
  ''' Booleans and DateTime.MinValue for dates. InitObject then replaces the string Nothings with
  ''' empty strings.
  ''' </summary>
  Private mAddress As String = Nothing
  Private mAgencyId As String = Nothing
  Private mAreaCode As String = Nothing
  Private mChecksRequired As Integer = Nothing
  Private mCity As String = Nothing
  Private mServiceSiteId As String = Nothing
  Private mCountyCode As String = Nothing
  Private mDefaultLanguageCode As String = Nothing
  Private mFollowupMethodCode As String = Nothing
  Private mFollowupFrequencyCode As String = Nothing
  Private mIntroCerealCode As String = Nothing
  Private mIntroJuiceCode As String = Nothing
  Private mIsCheckedOut As Boolean = Nothing
  Private mIssuanceFrequencyCode As String = Nothing
  Private mSatelliteServerId As Integer = Nothing
  Private mName As String = Nothing
  Private mZipCode As String = Nothing
  Private mTelephone As String = Nothing
  Private mStateCode As String = Nothing
  Private mLastCheckoutDate As DateTime = Nothing
  Private mCheckedoutStatusCode As String = Nothing
  Private mCheckedoutUser As String = Nothing
  Private mCheckedoutDate As DateTime = Nothing
  Private mCreateUserId As String = Nothing
  Private mCreateDate As DateTime = Nothing
  Private mModifyUserId As String = Nothing
  Private mModifyDate As DateTime = Nothing
  'Added These Variables for CanIssue Checks, Vouchers and Distribution List
  'Added This Variables for CanIssue EBT
  Private mCanIssueChecks As Boolean = Nothing
  Private mCanIssueVouchers As Boolean = Nothing
  Private mCanIssueDistributionLists As Boolean = Nothing
  Private mCanIssueEbt As Boolean = Nothing
  Private mIsEbtCertified As Boolean = Nothing
  'For the EBT-Invoice Process
  Private mEmailAddress As String = Nothing
  'For Clinical Emergency Access
  Private mIsEmergencyBatch As Boolean = Nothing
#End Region

#Region " Properties "

  Property AgencyId() As String
    Get
      Return mAgencyId
    End Get
    Set(ByVal value As String)
      ' Trim is called on the incoming value, so assigning Nothing raises NullReferenceException.
      ' Leading and trailing spaces are dropped before the id is stored.
      mAgencyId = value.Trim
    End Set
  End Property

  ReadOnly Property NameWithAgencyId() As String
    Get
      ' Joins agency id, site id and name with " - ". For example, AgencyId "AG1", ServiceSiteId
      ' "S2" and Name "North" give "AG1 - S2 - North".
      Return AgencyId & " - " & ServiceSiteId & " - " & Name
    End Get
  End Property

  Property ServiceSiteId() As String
    Get
      Return mServiceSiteId
    End Get
    Set(ByVal value As String)
      ' This setter trims like AgencyId, so Nothing throws here too. The two trimmed ids together
      ' make up ServiceSiteKey.
      mServiceSiteId = value.Trim
    End Set
  End Property

  Property SatelliteServerId() As Integer
    Get
      Return mSatelliteServerId
    End Get
    Set(ByVal value As Integer)
      mSatelliteServerId = value
    End Set
  End Property

  Property CountyCode() As String
    Get
      Return mCountyCode
    End Get
    Set(ByVal value As String)
      mCountyCode = value
    End Set
  End Property

  Property Areacode() As String
    Get
      Return mAreaCode
    End Get
    Set(ByVal value As String)
      mAreaCode = value
    End Set
  End Property

  Property IssuanceFrequencyCode() As String
    Get
      Return mIssuanceFrequencyCode
    End Get
    Set(ByVal value As String)
      mIssuanceFrequencyCode = value
    End Set
  End Property

  Property FollowupMethodCode() As String
    Get
      Return mFollowupMethodCode
    End Get
    Set(ByVal value As String)
      mFollowupMethodCode = value
    End Set
  End Property

  Property FollowupFrequencyCode() As String
    Get
      Return mFollowupFrequencyCode
    End Get
    Set(ByVal Value As String)
      mFollowupFrequencyCode = Value
    End Set
  End Property

  Property IntroJuiceCode() As String
    Get
      Return mIntroJuiceCode
    End Get
    Set(ByVal value As String)
      mIntroJuiceCode = value
    End Set
  End Property

  Property ChecksRequired() As Integer
    Get
      Return mChecksRequired
    End Get
    Set(ByVal value As Integer)
      mChecksRequired = value
    End Set
  End Property

  Property DefaultLanguageCode() As String
    Get
      Return mDefaultLanguageCode
    End Get
    Set(ByVal value As String)
      mDefaultLanguageCode = value
    End Set
  End Property

  ''' <summary>
  ''' This flag is independent of CheckedoutStatusCode; Status reads only the code and the user, not
  ''' this flag.
  ''' </summary>
  Property IsCheckedOut() As Boolean
    Get
      Return mIsCheckedOut
    End Get
    Set(ByVal value As Boolean)
      mIsCheckedOut = value
    End Set
  End Property

  Property IsEmergencyBatch() As Boolean
    Get
      Return mIsEmergencyBatch
    End Get
    Set(ByVal value As Boolean)
      mIsEmergencyBatch = value
    End Set
  End Property

  Property Name() As String
    Get
      Return mName
    End Get
    Set(ByVal value As String)
      mName = value
    End Set
  End Property

  Property Address() As String
    Get
      Return mAddress
    End Get
    Set(ByVal value As String)
      mAddress = value
    End Set
  End Property

  Property City() As String
    Get
      Return mCity
    End Get
    Set(ByVal value As String)
      mCity = value
    End Set
  End Property

  ReadOnly Property ServiceSiteKey() As String
    Get
      ' Comma-joined key of the two ids, e.g. "AG1,S2". Because both setters trim, spaces around
      ' ids passed to them do not change the key.
      Return AgencyId & "," & ServiceSiteId
    End Get
  End Property

  Property Telephone() As String
    Get
      Return mTelephone
    End Get
    Set(ByVal value As String)
      mTelephone = value
    End Set
  End Property

  Property IntroCerealCode() As String
    Get
      Return mIntroCerealCode
    End Get
    Set(ByVal value As String)
      mIntroCerealCode = value
    End Set
  End Property

  Property StateCode() As String
    Get
      Return mStateCode
    End Get
    Set(ByVal value As String)
      mStateCode = value
    End Set
  End Property

  Property LastCheckoutDate() As DateTime
    Get
      Return mLastCheckoutDate
    End Get
    Set(ByVal Value As DateTime)
      mLastCheckoutDate = Value
    End Set
  End Property

  ''' <summary>
  ''' Read by Status: "I" and "O" produce a message, and any other code produces an empty status.
  ''' </summary>
  Property CheckedoutStatusCode() As String
    Get
      Return mCheckedoutStatusCode
    End Get
    Set(ByVal value As String)
      mCheckedoutStatusCode = value
    End Set
  End Property

  Property CheckedoutUser() As String
    Get
      Return mCheckedoutUser
    End Get
    Set(ByVal value As String)
      mCheckedoutUser = value
    End Set
  End Property

  Property CheckedoutDate() As DateTime
    Get
      Return mCheckedoutDate
    End Get
    Set(ByVal value As DateTime)
      mCheckedoutDate = value
    End Set

  End Property

  Property CreateUserId() As String
    Get
      Return mCreateUserId
    End Get
    Set(ByVal value As String)
      mCreateUserId = value
    End Set
  End Property

  Property CreateDate() As DateTime
    Get
      Return mCreateDate
    End Get
    Set(ByVal Value As DateTime)
      mCreateDate = Value
    End Set
  End Property

  Property ModifyUserId() As String
    Get
      Return mModifyUserId
    End Get
    Set(ByVal value As String)
      mModifyUserId = value
    End Set
  End Property

  Property ModifyDate() As DateTime
    Get
      Return mModifyDate
    End Get
    Set(ByVal Value As DateTime)
      mModifyDate = Value
    End Set
  End Property

  ReadOnly Property Status() As String
    Get
      Dim strStatus As String
      ' Select Case uses string equality, where Nothing equals "", so a Nothing code falls to Case
      ' Else. For example, code "O" with user "user1" gives "Checked out by user1".
      Select Case mCheckedoutStatusCode
        Case "I"
          strStatus = System.String.Concat("Check out in progress by ", mCheckedoutUser)
        Case "O"
          strStatus = System.String.Concat("Checked out by ", mCheckedoutUser)
        Case Else
          strStatus = ""
      End Select
      Return strStatus
    End Get
  End Property

  'Added These Variables for CanIssue Checks, Vouchers and Distribution List
  Property CanIssueChecks() As Boolean
    Get
      Return mCanIssueChecks
    End Get
    Set(ByVal value As Boolean)
      mCanIssueChecks = value
    End Set
  End Property

  Property CanIssueVouchers() As Boolean
    Get
      Return mCanIssueVouchers
    End Get
    Set(ByVal value As Boolean)
      mCanIssueVouchers = value
    End Set
  End Property

  Property CanIssueDistributionLists() As Boolean
    Get
      Return mCanIssueDistributionLists
    End Get
    Set(ByVal value As Boolean)
      mCanIssueDistributionLists = value
    End Set
  End Property

  'Added This Variables for CanIssue EBT
  Property CanIssueEbt() As Boolean
    Get
      Return mCanIssueEbt
    End Get
    Set(ByVal value As Boolean)
      mCanIssueEbt = value
    End Set
  End Property

  Property IsEbtCertified() As Boolean
    Get
      Return mIsEbtCertified
    End Get
    Set(ByVal value As Boolean)
      mIsEbtCertified = value
    End Set
  End Property


  Property EmailAddress() As String
    Get
      Return mEmailAddress
    End Get
    Set(ByVal value As String)
      mEmailAddress = value
    End Set
  End Property

  ReadOnly Property ServiceSiteNameWithId() As String
    Get
      ' Built straight from the fields without the agency id, e.g. "S2 - North". ToString falls
      ' back to this form.
      Return mServiceSiteId & " - " & mName
    End Get
  End Property

  Property ZipCode() As String
    Get
      Return mZipCode
    End Get
    Set(ByVal value As String)
      mZipCode = value
    End Set
  End Property

#End Region

#Region " Constructors/Destructors "

  ''' <summary>
  ''' Every new ServiceSite passes through InitObject, so its string fields read "" rather than the
  ''' Nothing from their initializers.
  ''' </summary>
  Public Sub New()
    InitObject()
  End Sub

#End Region

#Region " Initialization "

  ''' <summary>
  ''' FieldValues.Load runs first, and the assignments after it put every private field back to its
  ''' starting value. They write the fields directly, so the trimming setters are not involved.
  ''' </summary>
  Protected Overrides Sub InitObject()
    FieldMappings = ServiceSiteMapping.GetMappings
    FieldValues.Load(FieldMappings)

    ' Initialize Variables
    mAgencyId = ""
      mServiceSiteId = ""
    mSatelliteServerId = 0
    mCountyCode = ""
    mAreaCode = ""
    mIssuanceFrequencyCode = ""
    mFollowupMethodCode = ""
    mFollowupFrequencyCode = ""
    mIntroJuiceCode = ""
    mChecksRequired = 0
    mDefaultLanguageCode = ""
    mName = ""
    mAddress = ""
    mCity = ""
    mZipCode = ""
    mTelephone = ""
    mIntroCerealCode = ""
    mIsCheckedOut = False
    mStateCode = ""
    ' Assigning Nothing to a DateTime stores DateTime.MinValue, so unset dates read as that value
    ' rather than as a missing date.
    mLastCheckoutDate = Nothing
    mCheckedoutStatusCode = ""
    mCheckedoutUser = ""
    mCheckedoutDate = Nothing
    'Added These Variables for CanIssue Checks, Vouchers and Distribution List
    mCanIssueChecks = False
    mCanIssueVouchers = False
    mCanIssueDistributionLists = False
    'Added This Variables for CanIssue EBT
    mCanIssueEbt = False
    mIsEbtCertified = False
    mCreateUserId = ""
    mCreateDate = Nothing
    mModifyUserId = ""
    mModifyDate = Nothing
    'For the EBT-Invoice Process
    mEmailAddress = ""
    mIsEmergencyBatch = False

  End Sub

#End Region

#Region " Validation "

  Public Overrides Sub Verify()

  End Sub

#End Region

#Region " ToString "

  Public Overrides Function ToString() As String
    ' Name is returned unchanged when it already begins with the site id and a space, or equals
    ' "ALL" in any letter case. With id "S2": Name "S2 North" returns "S2 North", Name "all"
    ' returns "all", and Name "North" returns "S2 - North". A name already in the "S2 - North"
    ' form starts with "S2 ", so it is not prefixed twice.
    If Name.StartsWith(ServiceSiteId & " ") OrElse Name.ToUpper() = "ALL" Then
      Return Name
    Else
      Return ServiceSiteNameWithId
    End If

  End Function

#End Region

End Class
