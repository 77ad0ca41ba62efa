''' <summary>
''' An appeal filed by a vendor. AppealId is the id of the follow-up activity that records it.
''' </summary>
Public Class Appeal
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Starts at 0 in InitObject, so 0 marks an appeal not yet tied to a follow-up activity.
    ''' </summary>
    Private mAppealId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' AppealTypeCode and UpdateRecordCode are free strings, and nothing here restricts them to a
    ''' set of codes.
    ''' </summary>
    Private mAppealTypeCode As String
    ''' <summary>
    ''' FileDate starts as Nothing, which for DateTime is DateTime.MinValue, so an appeal with no
    ''' file date reads as that value, not as null.
    ''' </summary>
    Private mFileDate As DateTime
    ''' <summary>
    ''' Comments starts empty and has no length limit in this class.
    ''' </summary>
    Private mComments As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    ''' <summary>
    ''' CreateDate and ModifyDate are reset to DateTime.MinValue the same way, so code testing for
    ''' an unset date must compare against that value.
    ''' </summary>
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
#End Region

#Region " Public Properties "

    Public Property AppealId() As Integer
        Get
            Return mAppealId
        End Get
        Set(ByVal Value As Integer)
            mAppealId = Value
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

    Public Property AppealTypeCode() As String
        Get
            Return mAppealTypeCode
        End Get
        Set(ByVal Value As String)
            mAppealTypeCode = Value
        End Set
    End Property

    Public Property FileDate() As DateTime
        Get
            Return mFileDate
        End Get
        Set(ByVal Value As DateTime)
            mFileDate = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal Value As String)
            mComments = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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
        ' The mappings come from AppealMapping and must be assigned before FieldValues.Load, which
        ' takes them as its argument; the member fields are reset afterwards.
        FieldMappings = Mapping.AppealMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mAppealId = 0
        mVendorId = String.Empty
        mAppealTypeCode = String.Empty
        mFileDate = Nothing
        mComments = String.Empty
        mUpdateRecordCode = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' Verify is empty, so a missing file date, an empty VendorId or a zero AppealId are all
    ''' accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
