''' <summary>
''' Represents one complaint against a vendor: its id, type id, received and incident dates, a
''' high-risk flag, staff names, a free-text description and create/modify audit fields.
''' Construction calls InitObject. InitObject loads the field mappings from ComplaintMapping into
''' the base class's FieldValues, then resets the members to empty strings, zeros, False and
''' DateTime.MinValue. Complaints is the matching collection, and its typed indexer returns
''' Complaint items.
''' </summary>
Public Class Complaint
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"

    Private mComplaintId As Integer
    Private mReceivedDate As DateTime
    ''' <summary>
    ''' Holds a type id that starts at 0; nothing in this class checks that the id exists.
    ''' </summary>
    Private mComplaintTypeId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' A plain flag with no rule tying it to ComplaintTypeId; it starts False.
    ''' </summary>
    Private mHighRisk As Boolean
    Private mUpdateRecord As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mFollowupStaff As String
    Private mReportStaff As String
    Private mComplaintDescription As String
    ''' <summary>
    ''' InitObject does not assign this member, but a DateTime field defaults to the same value as
    ''' DateTime.MinValue, so on a new instance it starts where the other dates do.
    ''' </summary>
    Private mIncidentDate As DateTime

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Starts at 0 after InitObject; the class never assigns an id itself.
    ''' </summary>
    Public Property ComplaintId() As Integer
        Get
            Return mComplaintId
        End Get
        Set(ByVal Value As Integer)
            mComplaintId = Value
        End Set
    End Property

    Public Property ReceivedDate() As DateTime
        Get
            Return mReceivedDate
        End Get
        Set(ByVal Value As DateTime)
            mReceivedDate = Value
        End Set
    End Property

    Public Property ComplaintTypeId() As Integer
        Get
            Return mComplaintTypeId
        End Get
        Set(ByVal Value As Integer)
            mComplaintTypeId = Value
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

    Public Property HighRisk() As Boolean
        Get
            Return mHighRisk
        End Get
        Set(ByVal Value As Boolean)
            mHighRisk = Value
        End Set
    End Property

    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal Value As String)
            mUpdateRecord = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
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
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


    Public Property FollowupStaff() As String
        Get
            Return mFollowupStaff
        End Get
        Set(ByVal Value As String)
            mFollowupStaff = Value
        End Set
    End Property

    Public Property ReportStaff() As String
        Get
            Return mReportStaff
        End Get
        Set(ByVal Value As String)
            mReportStaff = Value
        End Set
    End Property

    Public Property ComplaintDescription() As String
        Get
            Return mComplaintDescription
        End Get
        Set(ByVal Value As String)
            mComplaintDescription = Value
        End Set
    End Property
    Public Property IncidentDate() As DateTime
        Get
            Return mIncidentDate
        End Get
        Set(ByVal Value As DateTime)
            mIncidentDate = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    Sub New()
        ' Runs InitObject so a new Complaint has its mappings loaded and no string member is
        ' Nothing before any property is read.
        Call InitObject()
    End Sub

#End Region

#Region "Overrides Subs"

    Protected Overrides Sub InitObject()
        ' Assigned before FieldValues.Load because Load takes the mappings from the base class's
        ' FieldMappings.
        MyBase.FieldMappings = Mapping.ComplaintMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mComplaintId = 0
        mReceivedDate = DateTime.MinValue
        mComplaintTypeId = 0
        mVendorId = String.Empty
        mHighRisk = False
        mUpdateRecord = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue
        ' Audit members above start empty or at DateTime.MinValue; the class never fills
        ' CreateUserId, ModifyDate or the other audit fields on its own.
        mReportStaff = ""
        mFollowupStaff = ""
        mComplaintDescription = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class Complaints
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows replaces the base indexer for callers holding a Complaints reference, so
    ''' complaints(i) yields a Complaint; code holding the base type still reaches the base indexer.
    ''' </summary>
    Default Shadows Property Item(ByVal index As Integer) As Complaint
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As Complaint)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
