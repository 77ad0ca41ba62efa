' Business object pairing two process identifiers, with audit fields for who created and last
' modified the pair and when. The string setters trim their input, so stored identifiers carry no
' surrounding spaces, and a Nothing value throws. The constructor runs InitObject, which attaches
' ConflictControlItemMapping's field mappings, loads FieldValues from them, and resets the fields
' to String.Empty and DateTime.MinValue.
Option Explicit On 

Imports DRALENIA.BPDS.BusinessObject

Public Class ConflictControlItem
    Inherits DRALENIA.BPDS.BusinessObject


    Private mProcessId1 As String
    Private mProcessId2 As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property ProcessId1() As String
        Get
            Return mProcessId1
        End Get
        Set(ByVal Value As String)
            ' Trimming makes " P1 " and "P1" store the same identifier.
            mProcessId1 = Value.Trim
        End Set
    End Property
    Public Property ProcessId2() As String
        Get
            Return mProcessId2
        End Get
        Set(ByVal Value As String)
            mProcessId2 = Value.Trim
        End Set
    End Property
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value.Trim
        End Set
    End Property
    ''' <summary>
    ''' Exposed as CreateDTTM but backed by mCreateDate; it holds DateTime.MinValue until assigned.
    ''' </summary>
    Public Property CreateDTTM() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value.Trim
        End Set
    End Property
    Public Property ModifyDTTM() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings are assigned to the base object before FieldValues.Load is given them.
        MyBase.FieldMappings = WIC.BatchProcess.Mapping.ConflictControlItemMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)
        mProcessId1 = String.Empty
        mProcessId2 = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue
    End Sub

    ''' <summary>
    ''' Performs no validation; any pair of identifiers passes.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
