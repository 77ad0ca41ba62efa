' Business object recording one process identifier with the date and time it is executing, plus
' audit fields for creation and last modification. The string setters trim their input and throw
' on Nothing, while the date properties store values unchanged. The constructor calls InitObject,
' which attaches CurrentlyExecutingMapping's field mappings, loads FieldValues from them, and
' resets every field to String.Empty or DateTime.MinValue.
Option Explicit On 

Imports DRALENIA.BPDS.BusinessObject

Public Class CurrentlyExecuting
    Inherits DRALENIA.BPDS.BusinessObject

    Private mProcessId As String
    Private mExecutionDateTime As DateTime
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property ProcessId() As String
        Get
            Return mProcessId
        End Get
        Set(ByVal Value As String)
            ' Trimmed so the same identifier with or without padding spaces is stored identically.
            mProcessId = Value.Trim
        End Set
    End Property
    Public Property ExecutionDateTime() As DateTime
        Get
            Return mExecutionDateTime
        End Get
        Set(ByVal Value As DateTime)
            mExecutionDateTime = Value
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
        MyBase.FieldMappings = WIC.BatchProcess.Mapping.CurrentlyExecutingMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)
        mProcessId = String.Empty
        ' DateTime.MinValue until the execution time is assigned.
        mExecutionDateTime = DateTime.MinValue
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue
    End Sub
    ''' <summary>
    ''' Performs no validation.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
