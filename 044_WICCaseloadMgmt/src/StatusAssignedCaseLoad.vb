' Represents an agency's assigned caseload count for one WIC status, together with a
' fully-breastfeeding-infant flag and create/modify audit fields. InitObject assigns
' StatusAssignedCaseLoadMapping and loads FieldValues from it. It then resets every field to an
' empty string, False, zero or the default date. The setters store values unchanged and Verify
' checks nothing, so any values the caller supplies are kept as given. StatusAssignedCaseLoads
' hands these objects back already typed.
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Mapping

Public Class StatusAssignedCaseLoad
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Public Constructors"

#End Region


#Region "Private Variables"

    Private mAgencyId As String
    Private mWicStatus As String
    Private mIsInfantFullyBreastFeeding As Boolean
    ''' <summary>
    ''' The setter accepts any Integer, including zero and negatives, because no check is applied
    ''' anywhere in this class.
    ''' </summary>
    Private mAssignedCaseLoad As Integer
    ''' <summary>
    ''' Nothing in this class fills the audit fields automatically, so callers must set the create
    ''' and modify user and date themselves.
    ''' </summary>
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region

#Region "Public Properties"


    ''' <summary>
    ''' AgencyId as string
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    ''' <summary>
    ''' WicStatus as string
    ''' </summary>
    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal value As String)
            mWicStatus = value
        End Set
    End Property

    ''' <summary>
    ''' IsInfantFullyBreastFeeding as boolean
    ''' </summary>
    Public Property IsInfantFullyBreastFeeding() As Boolean
        Get
            Return mIsInfantFullyBreastFeeding
        End Get
        Set(ByVal value As Boolean)
            mIsInfantFullyBreastFeeding = value
        End Set
    End Property

    ''' <summary>
    ''' AssignedCaseLoad as int32
    ''' </summary>
    Public Property AssignedCaseLoad() As Integer
        Get
            Return mAssignedCaseLoad
        End Get
        Set(ByVal value As Integer)
            mAssignedCaseLoad = value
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

#End Region

#Region "Protected Methods"

    ''' <summary>
    ''' Initialize the object and set the default values. 
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' The mappings are assigned before FieldValues.Load because Load is given the same
        ' FieldMappings property just set.
        MyBase.FieldMappings = StatusAssignedCaseLoadMapping.GetMappings
        '  Set Values
        Me.FieldValues.Load(MyBase.FieldMappings)

        mAgencyId = ""
        mWicStatus = ""
        ' The flag starts as False, so a new record counts as not fully breastfeeding until it is
        ' set.
        mIsInfantFullyBreastFeeding = False
        mAssignedCaseLoad = 0
        mCreateUser = ""
        ' Nothing on a Date yields Date.MinValue, so the dates of a freshly initialized record
        ' read as MinValue rather than null.
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing

    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Verify the object.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
