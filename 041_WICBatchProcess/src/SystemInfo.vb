' Holds one system information row: machine and service site ids, version strings for several
' databases and components, the date of the last end-of-day run, and create and modify audit
' fields. InitObject takes the shared list from Mapping.SystemInfoMapping, loads FieldValues from
' it and resets every field. Eleven property names match mapping fields by name; the audit user
' properties are CreateUser and ModifyUser, while the mapping names those columns CreateUserId and
' ModifyUserId. SystemInfos is the typed collection of these objects.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

Public Class SystemInfo
    Inherits BusinessObject

#Region "  "

    ''' <summary>
    ''' Version values are kept as free text; nothing here parses or compares them.
    ''' </summary>
    Private mMachineId As String
    Private mServiceSiteDBVersion As String
    Private mSystemAdminVersion As String
    Private mQueueManagerVersion As String
    Private mReferenceDBVersion As String
    Private mStatewideDBVersion As String
    Private mServiceSiteId As String
    Private mVendorDBVersion As String
    ''' <summary>
    ''' Date of the last end-of-day run; Date.MinValue until one is set.
    ''' </summary>
    Private mEODLastRunDate As Date

    ''' <summary>
    ''' Named CreateUser and ModifyUser here, unlike the CreateUserId and ModifyUserId entries in
    ''' SystemInfoMapping.
    ''' </summary>
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Does nothing itself; field setup lives in the InitObject override.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Initialize class field values.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitObject()

        ' setup the map between the database and the class parameters
        FieldMappings = Mapping.SystemInfoMapping.GetMappings()

        ' initialize the object values
        FieldValues.Load(FieldMappings)

        ' initialize class fields
        mMachineId = ""
        ' Strings are reset to empty rather than Nothing, so callers can compare them directly.
        mServiceSiteDBVersion = ""
        mSystemAdminVersion = ""
        mQueueManagerVersion = ""
        mReferenceDBVersion = ""
        mStatewideDBVersion = ""
        mServiceSiteId = ""
        mVendorDBVersion = ""
        ' Date.MinValue marks a date not yet set, as for the two audit dates below.
        mEODLastRunDate = Date.MinValue

        mCreateUser = ""
        mCreateDate = Date.MinValue
        mModifyUser = ""
        mModifyDate = Date.MinValue

    End Sub

#End Region

#Region "  "

    ''' <summary>
    ''' Plain accessors with no checks; values are stored exactly as given.
    ''' </summary>
    Public Property MachineId() As String
        Get
            Return mMachineId
        End Get
        Set(ByVal Value As String)
            mMachineId = Value
        End Set
    End Property

    Public Property ServiceSiteDBVersion() As String
        Get
            Return mServiceSiteDBVersion
        End Get
        Set(ByVal Value As String)
            mServiceSiteDBVersion = Value
        End Set
    End Property

    Public Property SystemAdminVersion() As String
        Get
            Return mSystemAdminVersion
        End Get
        Set(ByVal Value As String)
            mSystemAdminVersion = Value
        End Set
    End Property

    Public Property QueueManagerVersion() As String
        Get
            Return mQueueManagerVersion
        End Get
        Set(ByVal Value As String)
            mQueueManagerVersion = Value
        End Set
    End Property

    Public Property ReferenceDBVersion() As String
        Get
            Return mReferenceDBVersion
        End Get
        Set(ByVal Value As String)
            mReferenceDBVersion = Value
        End Set
    End Property

    Public Property StatewideDBVersion() As String
        Get
            Return mStatewideDBVersion
        End Get
        Set(ByVal Value As String)
            mStatewideDBVersion = Value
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

    Public Property VendorDBVersion() As String
        Get
            Return mVendorDBVersion
        End Get
        Set(ByVal Value As String)
            mVendorDBVersion = Value
        End Set
    End Property

    ''' <summary>
    ''' No check ties this to any date range; any Date, including Date.MinValue, is accepted.
    ''' </summary>
    Public Property EODLastRunDate() As Date
        Get
            Return mEODLastRunDate
        End Get
        Set(ByVal Value As Date)
            mEODLastRunDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The mapping lists CreateUserId, not CreateUser, so the two names differ.
    ''' </summary>
    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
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

    ''' <summary>
    ''' The mapping lists ModifyUserId, not ModifyUser, so the two names differ.
    ''' </summary>
    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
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

#Region "  "

    ''' <summary>
    ''' Handle special primary keys allocation settings, if necessary
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

#Region " Collections "

''' <summary>
''' Collection of SystemInfo
''' </summary>
''' <remarks></remarks>
Public Class SystemInfos
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Returns the indexed business object.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As SystemInfo
        Get
            ' The cast raises InvalidCastException if the entry at that index is not a SystemInfo.
            Return CType(MyBase.Item(index), SystemInfo)
        End Get
    End Property

End Class
#End Region
