' Holds one entry of a participant's transfer history: who moved, from where to where, when it
' took effect, and the staff ID and name fields recorded with it. Option Strict forbids implicit
' narrowing conversions and late binding in this file. Most string setters trim their input, while
' XferDateTime and EffectiveTime are stored as given. InitObject loads the transfer history
' mappings and then resets every field to an empty string or Date.MinValue.
Option Strict On
Option Explicit On 

''' <summary>
''' Serializable lets instances go through the runtime's formatter-based serialization, which also
''' requires the base class and every field type to be serializable.
''' </summary>
<Serializable()> _
Public Class XferHistoryListItem
    Inherits DRALENIA.BPDS.BusinessObject

    Private mStateWicId As String
    ''' <summary>
    ''' The transfer date and time are kept as text, unlike EffectiveDate, which is a Date; no
    ''' parsing or trimming is applied.
    ''' </summary>
    Private mXferDateTime As String
    Private mEffectiveDate As Date
    Private mEffectiveTime As String
    Private mParticipant As String
    Private mXferFrom As String
    Private mXferTo As String
    Private mStaffId As String
    Private mFirstName As String
    Private mLastName As String
    Private mMiddleInitial As String


    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            ' Trim removes leading and trailing white space, so " 123 " is stored as "123".
            ' Passing Nothing throws NullReferenceException because Trim is called on it.
            mStateWicId = Value.Trim
        End Set
    End Property
    Public Property XferDateTime() As String
        Get
            Return mXferDateTime
        End Get
        Set(ByVal Value As String)
            mXferDateTime = Value
        End Set
    End Property

    Public Property Participant() As String
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As String)
            mParticipant = Value.Trim
        End Set
    End Property

    Public Property XferFrom() As String
        Get
            Return mXferFrom
        End Get
        Set(ByVal Value As String)
            mXferFrom = Value.Trim
        End Set
    End Property

    Public Property XferTo() As String
        Get
            Return mXferTo
        End Get
        Set(ByVal Value As String)
            mXferTo = Value.Trim
        End Set
    End Property

    Public Property StaffId() As String
        Get
            Return mStaffId
        End Get
        Set(ByVal Value As String)
            mStaffId = Value.Trim
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value.Trim
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value.Trim
        End Set
    End Property

    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value.Trim
        End Set
    End Property

    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
        End Set
    End Property

    Public Property EffectiveTime() As String
        Get
            Return mEffectiveTime
        End Get
        Set(ByVal Value As String)
            mEffectiveTime = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Participant.Mapping.XferHistoryListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' These fields are assigned directly, bypassing the trimming setters, so these defaults
        ' are the only values in this class that skip Trim.
        mStateWicId = ""
        mXferDateTime = ""
        mFirstName = ""
        mLastName = ""
        mMiddleInitial = ""
        mParticipant = ""
        mXferFrom = ""
        mXferTo = ""
        mStaffId = ""
        mEffectiveDate = Date.MinValue
        mEffectiveTime = ""

    End Sub

    Public Overrides Sub Verify()
    End Sub


End Class
