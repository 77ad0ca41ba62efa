' Records one received vendor application as a serializable business object. It holds the postmark
' or fax date, the received date, completion and undeliverable flags, reason codes for return and
' incompleteness, notes, an action date, an update record string and audit values. InitObject
' loads the ReceivedApplicationMapping mappings into FieldValues and then clears every field.
' ReceivedApplications is the typed collection whose indexer returns elements as
' ReceivedApplication.
Imports DRALENIA
Imports WIC.Vendor.Mapping

' -----------------------------------------------------
' Class: ReceivedApplication
' Description: Properties for the ReceivedApplication
'
' -----------------------------------------------------
<Serializable()> _
Public Class ReceivedApplication
    Inherits BPDS.BusinessObject

    Private mApplicationReceivedId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' Several dates are tracked per application. Each is a plain DateTime defaulting to
    ''' DateTime.MinValue, and no ordering between them is checked.
    ''' </summary>
    Private mPostMarkFaxDate As DateTime
    Private mReceivedDate As DateTime
    ''' <summary>
    ''' IsCompleted and ReasonIncompleteCode are stored separately, as are IsReturnedUndeliverable
    ''' and ReturnedReasonCode. Setting a flag neither clears nor requires its reason code.
    ''' </summary>
    Private mIsCompleted As Boolean
    Private mIsReturnedUndeliverable As Boolean
    Private mReturnedReasonCode As String
    Private mReasonIncompleteCode As String
    ''' <summary>
    ''' Free-form notes; this class places no limit on their length.
    ''' </summary>
    Private mNotes As String
    Private mActionDate As DateTime
    ''' <summary>
    ''' UpdateRecord is text and lacks the Code suffix that the equivalent field carries in the
    ''' other classes.
    ''' </summary>
    Private mUpdateRecord As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    ''' <summary>
    ''' Get/Set the ApplicationReceivedId value.
    ''' </summary>

    Public Property ApplicationReceivedId() As Integer
        Get
            Return mApplicationReceivedId
        End Get

        Set(ByVal Value As Integer)
            mApplicationReceivedId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the VendorId value.
    ''' </summary>

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get

        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the PostMarkFaxDate value.
    ''' </summary>

    Public Property PostMarkFaxDate() As DateTime
        Get
            Return mPostMarkFaxDate
        End Get

        Set(ByVal Value As DateTime)
            mPostMarkFaxDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ReceivedDate value.
    ''' </summary>

    Public Property ReceivedDate() As DateTime
        Get
            Return mReceivedDate
        End Get

        Set(ByVal Value As DateTime)
            mReceivedDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the IsCompleted value.
    ''' </summary>

    Public Property IsCompleted() As Boolean
        Get
            Return mIsCompleted
        End Get

        Set(ByVal Value As Boolean)
            mIsCompleted = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the IsReturnedUndeliverable value.
    ''' </summary>

    Public Property IsReturnedUndeliverable() As Boolean
        Get
            Return mIsReturnedUndeliverable
        End Get

        Set(ByVal Value As Boolean)
            mIsReturnedUndeliverable = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ReturnedReasonCode value.
    ''' </summary>

    Public Property ReturnedReasonCode() As String
        Get
            Return mReturnedReasonCode
        End Get

        Set(ByVal Value As String)
            mReturnedReasonCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ReasonIncompleteCode value.
    ''' </summary>

    Public Property ReasonIncompleteCode() As String
        Get
            Return mReasonIncompleteCode
        End Get

        Set(ByVal Value As String)
            mReasonIncompleteCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the Notes value.
    ''' </summary>

    Public Property Notes() As String
        Get
            Return mNotes
        End Get

        Set(ByVal Value As String)
            mNotes = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ActionDate value.
    ''' </summary>

    Public Property ActionDate() As DateTime
        Get
            Return mActionDate
        End Get

        Set(ByVal Value As DateTime)
            mActionDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the UpdateRecord value.
    ''' </summary>

    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get

        Set(ByVal Value As String)
            mUpdateRecord = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the CreateUserId value.
    ''' </summary>

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get

        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the CreateDate value.
    ''' </summary>

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get

        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ModifyUserId value.
    ''' </summary>

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get

        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set the ModifyDate value.
    ''' </summary>

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get

        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Initializes new ReceivedApplication.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mapping set must be in place before FieldValues.Load reads it.
        FieldMappings = ReceivedApplicationMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mApplicationReceivedId = Nothing
        mVendorId = ""
        ' The time-only literal and Nothing on the next line both give DateTime.MinValue, so the
        ' two styles are interchangeable here.
        mPostMarkFaxDate = #12:00:00 AM#
        mReceivedDate = Nothing
        ' Both flags start False and both reason codes empty, so a new application is marked
        ' neither complete nor returned.
        mIsCompleted = False
        mIsReturnedUndeliverable = False
        mReturnedReasonCode = ""
        mReasonIncompleteCode = ""
        mNotes = ""
        mActionDate = #12:00:00 AM#
        mUpdateRecord = ""
        mCreateUserId = ""
        mCreateDate = #12:00:00 AM#
        mModifyUserId = ""
        mModifyDate = #12:00:00 AM#
    End Sub


    ''' <summary>
    ''' No checks run, so a completed application can still carry an incomplete reason code.
    ''' </summary>
    Public Overrides Sub Verify()
        'nothing to verify
    End Sub
End Class

' -----------------------------------------------------
' Class: ReceivedApplications
' Description: Collection class
'
' -----------------------------------------------------
<Serializable()> _
Public Class ReceivedApplications
    Inherits BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer. DirectCast throws InvalidCastException for any element that is not a
    ''' ReceivedApplication, and Shadows means this indexer applies only through a
    ''' ReceivedApplications reference.
    ''' </summary>
    Public Default Shadows Property Item(ByVal index As Integer) As ReceivedApplication
        Get
            Return DirectCast(MyBase.Item(index), ReceivedApplication)
        End Get
        Set(ByVal Value As ReceivedApplication)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
