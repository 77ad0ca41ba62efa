' Defines one reason attached to a vendor probation as a serializable business object. Each reason
' is linked by ProbationId and VendorId, identified by a reason code, and carries an update flag.
' ProbationReasons is its typed collection, and Probation holds one of these collections in its
' Reasons property.
Imports DRALENIA

''' <summary>
''' Class for business object ProbationReason
''' </summary>
<Serializable()> _
Public Class ProbationReason
    Inherits BPDS.BusinessObject

    Private mProbationId As Integer
    Private mVendorId As String
    Private mReasonCode As String
    Private mIsUpdateRecord As Boolean

    Public Property ProbationId() As Integer
        Get
            Return mProbationId
        End Get

        Set(ByVal Value As Integer)
            mProbationId = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get

        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property ReasonCode() As String
        Get
            Return mReasonCode
        End Get

        Set(ByVal Value As String)
            mReasonCode = Value
        End Set
    End Property

    Public Property IsUpdateRecord() As Boolean
        Get
            Return mIsUpdateRecord
        End Get

        Set(ByVal Value As Boolean)
            mIsUpdateRecord = Value
        End Set
    End Property


    ''' <summary>
    ''' Initializes new ProbationReason.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mapping class is reached through the Mapping namespace prefix. It must be assigned
        ' before FieldValues.Load reads it on the next line.
        FieldMappings = Mapping.ProbationReasonMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Nothing sets the Integer ID to 0 and leaves it there until the property is assigned.
        mProbationId = Nothing
        mVendorId = ""
        mReasonCode = ""
        mIsUpdateRecord = False
    End Sub

    Public Overrides Sub Verify()
        'nothing to verify
    End Sub

End Class

''' <summary>
''' Collection class of ProbationReason 
''' </summary>
<Serializable()> _
Public Class ProbationReasons
    Inherits BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Elements are cast to ProbationReason on read, so any other type in the list causes
    ''' InvalidCastException.
    ''' </summary>
    Public Default Shadows Property Item(ByVal index As Integer) As ProbationReason
        Get
            Return DirectCast(MyBase.Item(index), ProbationReason)
        End Get
        Set(ByVal Value As ProbationReason)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
