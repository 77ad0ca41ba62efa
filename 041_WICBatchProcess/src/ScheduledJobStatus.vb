' Holds one run record of a scheduled process as a BusinessObject: the process id, start and end
' times, a status code and a processed code. Unlike ScheduledJobControl, its setters store values
' exactly as given, without trimming, so blanks and Nothing are kept. The constructor calls
' InitObject, which sets the base class's field mappings from the ScheduledJobStatus mapping,
' loads FieldValues from them, and starts every field as an empty string or Date.MinValue.
Imports DRALENIA.BPDS

'''<Summary>
'''Handles CRUD operations
'''</Summary>
Public Class ScheduledJobStatus
    Inherits BusinessObject

    Private mProcessId As String
    Public Property ProcessId() As String
        Get
            Return (mProcessId)
        End Get
        Set(ByVal Value As String)
            mProcessId = Value
        End Set
    End Property

    Private mStartDateTime As Date
    Public Property StartDateTime() As Date
        Get
            Return (mStartDateTime)
        End Get
        Set(ByVal Value As Date)
            mStartDateTime = Value
        End Set
    End Property

    Private mEndDateTime As Date
    Public Property EndDateTime() As Date
        Get
            Return (mEndDateTime)
        End Get
        Set(ByVal Value As Date)
            mEndDateTime = Value
        End Set
    End Property

    Private mStatusCode As String
    Public Property StatusCode() As String
        Get
            Return (mStatusCode)
        End Get
        Set(ByVal Value As String)
            mStatusCode = Value
        End Set
    End Property

    Private mProcessedCode As String
    Public Property ProcessedCode() As String
        Get
            Return (mProcessedCode)
        End Get
        Set(ByVal Value As String)
            mProcessedCode = Value
        End Set
    End Property
    Public Sub New()
        InitObject()
    End Sub 'New

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.ScheduledJobStatusMapping.GetMappings()
        ' FieldValues.Load receives the mapping assigned on the line before, so these two lines
        ' must stay in this order.
        FieldValues.Load(FieldMappings)
        mProcessId = String.Empty
        mStartDateTime = Date.MinValue
        mEndDateTime = Date.MinValue
        mStatusCode = String.Empty
        mProcessedCode = String.Empty
    End Sub 'InitObject

    Public Overrides Sub Verify()
    End Sub 'Verify
End Class
