' Holds one record linking an agency, WIC status, breastfeeding flag and service site to an
' assigned caseload count, with create and modify audit fields, built on the BusinessObject base.
' The constructor runs InitObject, which attaches the field mappings from
' ClinicStatusAssignedCaseLoadMapping, loads FieldValues from them and then resets every backing
' field to a blank default. ClinicStatusAssignedCaseLoads is the matching collection, giving typed
' access to these records by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Data

Public Class ClinicStatusAssignedCaseLoad
    Inherits BusinessObject

#Region " Fields "
    ''' <summary>
    ''' The properties below read and write these fields directly, with no checks or conversions, so
    ''' InitObject is the only place that sets starting values.
    ''' </summary>
    Private mAgencyId As String
    Private mWicStatus As String
    Private mIsInfantFullyBreastFeeding As Boolean
    Private mAssignedCaseLoad As Integer
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date
    Private mServiceSiteId As String

#End Region

#Region " Public Properties "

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
    Public Property IsInfantFullyBreastFeeding() As Boolean
        Get
            Return mIsInfantFullyBreastFeeding
        End Get
        Set(ByVal Value As Boolean)
            mIsInfantFullyBreastFeeding = Value
        End Set
    End Property
    Public Property AssignedCaseLoad() As Integer
        Get
            Return mAssignedCaseLoad
        End Get
        Set(ByVal Value As Integer)
            mAssignedCaseLoad = Value
        End Set
    End Property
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
    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property
#End Region

#Region " Constructor "

    ''' <summary>
    ''' Calling InitObject here means a new instance has its mappings loaded and its fields reset
    ''' before any property is touched.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub 'New

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned first because the next line passes it to FieldValues.Load.
        FieldMappings = WIC.CaseloadMgmt.Mapping.ClinicStatusAssignedCaseLoadMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' Strings start empty rather than Nothing, the count starts at zero and both dates at
        ' Date.MinValue, so an unfilled record reads as unset without null checks.
        mAgencyId = ""
        mWicStatus = ""
        mIsInfantFullyBreastFeeding = False
        mAssignedCaseLoad = 0
        mCreateUser = ""
        mCreateDate = Date.MinValue
        mModifyUser = ""
        mModifyDate = Date.MinValue
        mServiceSiteId = ""
    End Sub 'InitObject

    ''' <summary>
    ''' The body is empty, so Verify accepts any combination of values on this record.
    ''' </summary>
    Public Overrides Sub Verify()
        'Nothing do to
    End Sub

#End Region

End Class 'ClinicStatusAssignedCaseLoad

#Region " ClinicStatusAssignedCaseLoads "
Public Class ClinicStatusAssignedCaseLoads
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base indexer, and CType casts the stored element, so an element of another
    ''' type at that index raises InvalidCastException.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ClinicStatusAssignedCaseLoad
        Get
            Return CType(MyBase.Item(index), ClinicStatusAssignedCaseLoad)
        End Get
    End Property

End Class 'ClinicStatusAssignedCaseLoads
#End Region
