Imports DRALENIA.BPDS
Imports Wic.Utilities.Mapping

'-----------------------------------------------------------------------------
' Project	 : WIC.Utilities
' Class		 : Clinic
' 
' Namespace: WIC.Utilities
'
' <summary>
'     BO object - maps to Clinic table
' </summary>
' <history>
' 	8/19/2005	Created
'   8/19/2005   for Clinic screen
'-----------------------------------------------------------------------------
Public Class Clinic
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Backing fields for the Clinic table row. Numeric, Boolean and Date fields start at 0,
    ''' False and Date.MinValue through InitObject.
    ''' </summary>
    Private mAgencyId As String
    Private mClinicId As String
    Private mCountyCode As String
    Private mAreaCode As String
    Private mIssuanceFrequencyCode As String
    Private mFollowupMethodCode As String
    Private mFollowupFrequencyCode As String
    Private mIntroJuiceCode As String
    Private mIntroCerealCode As String
    Private mChecksRequired As Integer
    Private mDefaultLanguageCode As String
    Private mIsCheckedOut As Boolean
    Private mClinicName As String
    Private mAddress As String
    Private mCity As String
    Private mStateCode As String
    Private mZipCode As String
    Private mTelephone As String
    Private mCheckedoutStatusCode As String
    Private mCheckedoutUser As String
    Private mCheckedoutDate As Date
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    ''' <summary>
    ''' Trimmed on both set and get. Setting Nothing throws because Trim is called on the value.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId.Trim
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Trimmed on both set and get. Setting Nothing throws because Trim is called on the value.
    ''' </summary>
    Public Property ClinicId() As String
        Get
            Return mClinicId.Trim
        End Get
        Set(ByVal Value As String)
            mClinicId = Value.Trim
        End Set
    End Property

    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            mCountyCode = Value
        End Set
    End Property

    Public Property AreaCode() As String
        Get
            Return mAreaCode
        End Get
        Set(ByVal Value As String)
            mAreaCode = Value
        End Set
    End Property

    Public Property IssuanceFrequencyCode() As String
        Get
            Return mIssuanceFrequencyCode
        End Get
        Set(ByVal Value As String)
            mIssuanceFrequencyCode = Value
        End Set
    End Property

    Public Property FollowupMethodCode() As String
        Get
            Return mFollowupMethodCode
        End Get
        Set(ByVal Value As String)
            mFollowupMethodCode = Value
        End Set
    End Property

    Public Property FollowupFrequencyCode() As String
        Get
            Return mFollowupFrequencyCode
        End Get
        Set(ByVal Value As String)
            mFollowupFrequencyCode = Value
        End Set
    End Property

    Public Property IntroJuiceCode() As String
        Get
            Return mIntroJuiceCode
        End Get
        Set(ByVal Value As String)
            mIntroJuiceCode = Value
        End Set
    End Property

    Public Property IntroCerealCode() As String
        Get
            Return mIntroCerealCode
        End Get
        Set(ByVal Value As String)
            mIntroCerealCode = Value
        End Set
    End Property

    Public Property ChecksRequired() As Integer
        Get
            Return mChecksRequired
        End Get
        Set(ByVal Value As Integer)
            mChecksRequired = Value
        End Set
    End Property

    Public Property DefaultLanguageCode() As String
        Get
            Return mDefaultLanguageCode
        End Get
        Set(ByVal Value As String)
            mDefaultLanguageCode = Value
        End Set
    End Property

    ''' <summary>
    ''' IsCheckedOut, CheckedoutStatusCode, CheckedoutUser and CheckedoutDate are set
    ''' independently, and nothing in this class keeps them consistent.
    ''' </summary>
    Public Property IsCheckedOut() As Boolean
        Get
            Return mIsCheckedOut
        End Get
        Set(ByVal Value As Boolean)
            mIsCheckedOut = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return mAddress
        End Get
        Set(ByVal Value As String)
            mAddress = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property

    Public Property CheckedoutStatusCode() As String
        Get
            Return mCheckedoutStatusCode
        End Get
        Set(ByVal Value As String)
            mCheckedoutStatusCode = Value
        End Set
    End Property

    Public Property CheckedoutUser() As String
        Get
            Return mCheckedoutUser
        End Get
        Set(ByVal Value As String)
            mCheckedoutUser = Value
        End Set
    End Property

    Public Property CheckedoutDate() As Date
        Get
            Return mCheckedoutDate
        End Get
        Set(ByVal Value As Date)
            mCheckedoutDate = Value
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

    '---------------------------------
    'Constructor 
    'use the InitObject method to set all of the default values for the variables 
    'and make sure to initialize a mFieldValue object to hold the mapping information
    '---------------------------------
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    '---------------------------------
    'Initialize the object
    'We map each of our BO object Fields to the datbase object fields and 
    'Capture that in the Field Mappings with Key being the BO property name

    '  FieldName - is the Name of the Property which you use as progammatic reference
    '  DbObjectName - actular datbase object name
    '  Type - the data type.  If you choose type is it will 
    '         look up type from DB and default length to the db field length. If you choose a type it will initialize
    '         as string type with a length of 0. If you choose an actual data type it will use that
    '         and ignore length.
    '  Length - if type is string then a length of zero will validate against any length of string. 
    '           If length > 0 then we validate the data length in the string and verify it is not
    '           over the max length
    Protected Overloads Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which builds the value slots
        ' from them.
        MyBase.FieldMappings = WIC.Utilities.Mapping.ClinicMapping.GetMappings()
        Me.FieldValues.Load(MyBase.FieldMappings)

        ' The ids start as "" so the trimming getters and Verify do not throw on a new object.
        mAgencyId = ""
        mClinicId = ""
        mCountyCode = ""
        mAreaCode = ""
        mIssuanceFrequencyCode = ""
        mFollowupMethodCode = ""
        mFollowupFrequencyCode = ""
        mIntroJuiceCode = ""
        mIntroCerealCode = ""
        ' Nothing gives 0 for the Integer and False for the Boolean. The Date fields below
        ' become Date.MinValue.
        mChecksRequired = Nothing
        mDefaultLanguageCode = ""
        mIsCheckedOut = Nothing
        mClinicName = ""
        mAddress = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mTelephone = ""
        mCheckedoutStatusCode = ""
        mCheckedoutUser = ""
        mCheckedoutDate = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' Requires AgencyId and ClinicId to be non-blank. Any other field may be empty.
    ''' </summary>
    Public Overrides Sub Verify()
        'Clear all previous logic run and populate with new data as necessary
        MyBase.BrokenRules.Clear()

        Dim lResourceManager As New Common.ResourceManager
        'Verify No AgencyId
        If Me.AgencyId.Trim = "" Then
            ' Both checks use the same message resource. The last argument names the property,
            ' which is what tells the two rules apart.
            MyBase.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Business, lResourceManager.GetString(10426D), "", "AgencyId")
        End If
        'Verify No ClinicId
        If Me.ClinicId.Trim = "" Then
            MyBase.BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Business, lResourceManager.GetString(10426D), "", "ClinicId")
        End If

        ' The resource manager is created per call and dropped here, so nothing is kept
        ' between Verify runs.
        lResourceManager = Nothing
    End Sub
End Class
