' Holds one state's profile (state code, name, federal state code, agency code and name, and
' location) plus creation and modification audit fields, each behind a plain get/set property.
' Construction runs InitObject, which loads the mappings from Mapping.StateProfileMapping into
' FieldValues before resetting the fields. Verify checks nothing, so the values a caller sets are
' kept as given.
Imports WIC.Common
Namespace WIC.Common
Public Class StateProfile
    Inherits DRALENIA.BPDS.BusinessObject

#Region "mMembers"

    ''' <summary>
    ''' The code fields are free text: no length or format is enforced, so any casing or padding a
    ''' caller supplies is kept.
    ''' </summary>
    Private mStateCode As String
    Private mName As String
    Private mFederalStateCode As String
    Private mDualPartStateAgencyCode As String
    Private mStateAgencyName As String
    Private mStateLocation As String
    Private mCreateUserId As String
    ''' <summary>
    ''' The audit dates hold Date.MinValue until they are set, because InitObject assigns Nothing to
    ''' them.
    ''' </summary>
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region "Properties"

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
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

    Public Property FederalStateCode() As String
        Get
            Return mFederalStateCode
        End Get
        Set(ByVal Value As String)
            mFederalStateCode = Value
        End Set
    End Property

    Public Property DualPartStateAgencyCode() As String
        Get
            Return mDualPartStateAgencyCode
        End Get
        Set(ByVal Value As String)
            mDualPartStateAgencyCode = Value
        End Set
    End Property

    Public Property StateAgencyName() As String
        Get
            Return mStateAgencyName
        End Get
        Set(ByVal Value As String)
            mStateAgencyName = Value
        End Set
    End Property

    Public Property StateLocation() As String
        Get
            Return mStateLocation
        End Get
        Set(ByVal Value As String)
            mStateLocation = Value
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

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Runs InitObject so the mappings are loaded and the fields reset before any property is read.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.StateProfileMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' All text fields start as empty strings, not Nothing, so comparisons and Trim work on a
        ' fresh object. CreateUserId starts as "" here, whereas SecuritySetting starts it as "0".
        mStateCode = ""
        mName = ""
        mFederalStateCode = ""
        mDualPartStateAgencyCode = ""
        mStateAgencyName = ""
        mStateLocation = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing


    End Sub

    ''' <summary>
    ''' Empty override: no field is required, so an empty StateCode is not rejected by this class.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
End Namespace
