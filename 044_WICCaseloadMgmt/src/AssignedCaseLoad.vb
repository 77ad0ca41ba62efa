' Holds one agency's total assigned caseload, plus who created and last modified the record and
' when, as a BusinessObject with plain get/set properties over private fields. Construction runs
' InitObject, which loads the field mappings from Mapping.AssignedCaseLoadMapping into FieldValues
' and then resets the fields to empty values.
Imports DRALENIA.BPDS

''' <summary>
''' Total assigned caseload for one agency, with audit user and date fields.
''' </summary>
Public Class AssignedCaseLoad
    Inherits BusinessObject

#Region "Private Variables"

    Dim mAgencyId As String
    Dim mTotalAssignedCaseLoad As Integer
    Dim mCreateUser As String
    Dim mCreateDate As Date
    Dim mModifyUser As String
    Dim mModifyDate As Date

#End Region

#Region "Properties"

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property TotalAssignedCaseLoad() As Integer
        Get
            Return mTotalAssignedCaseLoad
        End Get
        Set(ByVal Value As Integer)
            mTotalAssignedCaseLoad = Value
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

#Region "Construction"
    ''' <summary>
    ''' Runs InitObject, so a new instance has empty strings, a zero total and Date.MinValue
    ''' dates.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Called from New, this assigns all six private fields, so none keeps an earlier value after
    ''' it runs.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings come first because FieldValues.Load reads them.
        FieldMappings = Mapping.AssignedCaseLoadMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Strings start as "" rather than Nothing, so AgencyId, CreateUser and ModifyUser are not
        ' null straight after construction.
        mAgencyId = ""
        mTotalAssignedCaseLoad = 0
        mCreateUser = ""
        ' Assigning Nothing to a Date gives its default, Date.MinValue, not a null, so an unset
        ' CreateDate or ModifyDate must be recognised by comparing against Date.MinValue.
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region
End Class
