''' <summary>
''' Represents fields in the Batch Process Log Message object
''' </summary>
Public Class BatchProcessLogMessage
    Inherits DRALENIA.BPDS.BusinessObject

    Private mLogId As Integer
    Private mProcessId As String
    Private mLogDateTime As Date
    Private mLogMessage As String

    Public Property LogId() As Integer
        Get
            Return mLogId
        End Get
        Set(ByVal Value As Integer)
            mLogId = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the user ids on BankReconciliationItem, this value is stored as given, untrimmed.
    ''' </summary>
    Public Property ProcessId() As String
        Get
            Return mProcessId
        End Get
        Set(ByVal Value As String)
            mProcessId = Value
        End Set
    End Property

    Public Property LogDateTime() As Date
        Get
            Return mLogDateTime
        End Get
        Set(ByVal Value As Date)
            mLogDateTime = Value
        End Set
    End Property

    Public Property LogMessage() As String
        Get
            Return mLogMessage
        End Get
        Set(ByVal Value As String)
            mLogMessage = Value
        End Set
    End Property

    Public Sub New()
        ' Calls InitObject so the mappings and defaults are set on construction.
        InitObject()
    End Sub

    Protected Overloads Overrides Sub InitObject()
        ' FieldMappings is assigned first because FieldValues.Load on the next line reads it.
        MyBase.FieldMappings = Mapping.BatchProcessLogMessageMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Nothing gives 0 for the Integer id and DateTime.MinValue for the date.
        mLogId = Nothing
        mProcessId = ""
        mLogDateTime = Nothing
        mLogMessage = ""
    End Sub

    ''' <summary>
    ''' Empty, so no field is validated.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
