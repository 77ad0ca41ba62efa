' Holds one scheduled batch process record as a BusinessObject: its id and name, whether it is
' scheduled, and who created and last modified it and when. The constructor calls InitObject,
' which sets the base class's field mappings from the ScheduledJobControl mapping, loads
' FieldValues from them, and resets every field to an empty string, False or Date.MinValue. The
' string setters trim what they are given.
Imports DRALENIA.BPDS
'''<Summary>
'''Handles CRUD operations
'''</Summary>
Public Class ScheduledJobControl
    Inherits BusinessObject


    Private mProcessId As String
    Public Property ProcessId() As String
        Get
            Return mProcessId
        End Get
        Set(ByVal Value As String)
            ' Trim is called on the incoming value, so assigning Nothing throws a
            ' NullReferenceException; leading and trailing blanks are dropped, as in the other
            ' string setters here.
            mProcessId = Value.Trim
        End Set
    End Property

    Private mProcessName As String
    Public Property ProcessName() As String
        Get
            Return mProcessName
        End Get
        Set(ByVal Value As String)
            mProcessName = Value.Trim
        End Set
    End Property

    Private mHasScheduled As Boolean
    Public Property HasScheduled() As Boolean
        Get
            Return mHasScheduled
        End Get
        Set(ByVal Value As Boolean)
            mHasScheduled = Value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value.Trim
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDTTM() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value.Trim
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDTTM() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Sub New()
        InitObject()
    End Sub 'New

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned first because FieldValues.Load is passed that same
        ' mapping.
        FieldMappings = Mapping.ScheduledJobControlMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' The backing fields are reset directly rather than through the properties, so no trimming
        ' runs here.
        mProcessId = String.Empty
        mProcessName = String.Empty
        mHasScheduled = False
        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue
    End Sub 'InitObject

    Public Overrides Sub Verify()
    End Sub 'Verify

End Class
