Imports DRALENIA.BPDS.Base
Imports Wic.Utilities.Mapping

'-----------------------------------------------------------------------------
' Project	 : WIC.Utilities
' Class		 : Agency
' 
' Namespace: WIC.Utilities
'
' <summary>
'     BO object - maps to Agency table
' </summary>
'<history>
' 	8/19/2005	Created
'-----------------------------------------------------------------------------
Public Class Agency
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Backing fields for the Agency table row. The Boolean and Date fields start at False and
    ''' Date.MinValue through InitObject.
    ''' </summary>
    Private mAgencyId As String
    Private mFairHearingOfficerName As String
    Private mFairHearingOfficerTelephone As String
    Private mName As String
    Private mAddress As String
    Private mCity As String
    Private mZip As String
    Private mTelephone As String
    Private mRequireClinic As Boolean
    Private mRequireProvider As Boolean
    Private mIsHiddenAgency As Boolean
    Private mIsStatewide As Boolean
    Private mStateCD As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    ''' <summary>
    ''' The id is trimmed on set and again on get, so callers never see surrounding spaces.
    ''' Setting Nothing throws, because Trim is called on the value.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId.Trim
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value.Trim
        End Set
    End Property

    Public Property FairHearingOfficerName() As String
        Get
            Return mFairHearingOfficerName
        End Get
        Set(ByVal Value As String)
            mFairHearingOfficerName = Value
        End Set
    End Property

    Public Property FairHearingOfficerTelephone() As String
        Get
            Return mFairHearingOfficerTelephone
        End Get
        Set(ByVal Value As String)
            mFairHearingOfficerTelephone = Value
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

    ''' <summary>
    ''' The trimmed id and the name joined by " - ". For example, id "A1" and name "North" give
    ''' "A1 - North". A new object gives " - ".
    ''' </summary>
    Public ReadOnly Property NameWithId() As String
        Get
            Return AgencyId & " - " & Name
        End Get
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

    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property

    Public Property IsHiddenAgency() As Boolean
        Get
            Return mIsHiddenAgency
        End Get
        Set(ByVal Value As Boolean)
            mIsHiddenAgency = Value
        End Set
    End Property

    Public Property IsRequireClinic() As Boolean
        Get
            Return mRequireClinic
        End Get
        Set(ByVal Value As Boolean)
            mRequireClinic = Value
        End Set
    End Property

    Public Property IsRequireProvider() As Boolean
        Get
            Return mRequireProvider
        End Get
        Set(ByVal Value As Boolean)
            mRequireProvider = Value
        End Set
    End Property

    Public Property IsStatewide() As Boolean
        Get
            Return mIsStatewide
        End Get
        Set(ByVal Value As Boolean)
            mIsStatewide = Value
        End Set
    End Property

    Public Property StateCD() As String
        Get
            Return mStateCD
        End Get
        Set(ByVal Value As String)
            mStateCD = Value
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

    Public Property Zip() As String
        Get
            Return mZip
        End Get
        Set(ByVal Value As String)
            mZip = Value
        End Set
    End Property

    '---------------------------------
    'Constructor 
    'use the InitObject method to set all of the default values for the variables 
    'and make sure to initialize a mFieldValue object to hold the mapping information
    '---------------------------------
    Public Sub New()
        MyBase.New()
        ' InitObject must run in the constructor so the field mappings and defaults exist
        ' before any property or FieldValues use.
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
        MyBase.FieldMappings = WIC.Utilities.Mapping.AgencyMapping.GetMappings()
        Me.FieldValues.Load(MyBase.FieldMappings)

        ' The strings start as "" rather than Nothing, so the trimming AgencyId getter does
        ' not throw on a new object.
        mAgencyId = ""
        mFairHearingOfficerName = ""
        mFairHearingOfficerTelephone = ""
        mName = ""
        mAddress = ""
        mCity = ""
        mZip = ""
        mTelephone = ""
        ' Nothing assigned to a Boolean is False, and assigned to a Date it is Date.MinValue.
        mRequireClinic = Nothing
        mRequireProvider = Nothing
        mIsHiddenAgency = Nothing
        mIsStatewide = Nothing
        mStateCD = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' No business rules are checked for an agency, so BrokenRules is never filled here.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' 
    ''' Function:	ToString
    ''' 
    ''' <summary>
    ''' Displays the Name property in the combo box
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' 	08/18/2005	Created
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Public Overrides Function ToString() As String
        ' Only the name is returned, without the id. A new object returns "".
        Return Me.mName
    End Function
End Class
