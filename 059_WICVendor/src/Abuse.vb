''' <summary>
''' An abuse noted for a monitoring area during a visit. AbuseId is the id of the follow-up
''' activity that records it.
''' </summary>
Public Class Abuse
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Starts at 0 in InitObject, so 0 marks an abuse whose follow-up activity id has not been set.
    ''' </summary>
    Private mAbuseId As Integer
    ''' <summary>
    ''' VendorId and MonitorAreaID are plain strings that start empty, and nothing here checks that
    ''' they name an existing vendor or area.
    ''' </summary>
    Private mVendorId As String
    Private mMonitorAreaID As String
    Private mCreateUserId As String
    ''' <summary>
    ''' CreateDate and ModifyDate are reset to Nothing, which for DateTime is DateTime.MinValue, so
    ''' an unset date reads as that value rather than as null.
    ''' </summary>
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
#End Region

#Region " Public Properties "

    Public Property AbuseId() As Integer
        Get
            Return mAbuseId
        End Get
        Set(ByVal Value As Integer)
            mAbuseId = Value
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

    Public Property MonitorAreaID() As String
        Get
            Return mMonitorAreaID
        End Get
        Set(ByVal Value As String)
            mMonitorAreaID = Value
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

#End Region

#Region " Object Constructor "

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, which takes the mappings as its
        ' argument; the member fields are reset afterwards.
        FieldMappings = Mapping.AbuseMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mAbuseId = 0
        mVendorId = String.Empty
        mMonitorAreaID = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' No checks are made, so any combination of values passes Verify, including an empty VendorId.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
