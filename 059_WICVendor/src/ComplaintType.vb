''' <summary>
''' Describes one complaint category: an id, a description, a sort value, an update record code and
''' create/modify audit fields. The constructor runs InitObject, which loads ComplaintTypeMapping
''' into FieldValues and then clears every member. ComplaintTypes gives typed, indexed access to a
''' list of these categories.
''' </summary>
Public Class ComplaintType
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"

    Private mComplaintTypeId As Integer
    Private mDescription As String
    ''' <summary>
    ''' Ordering is left to callers; the class stores this number but sorts nothing by it.
    ''' </summary>
    Private mSortvalue As Integer
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mModifyDate As DateTime
    Private mModifyUserId As String
    Private mCreateDate As DateTime

#End Region

#Region "Public Properties"

    Public Property ComplaintTypeId() As Integer
        Get
            Return mComplaintTypeId
        End Get
        Set(ByVal Value As Integer)
            mComplaintTypeId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property Sortvalue() As Integer
        Get
            Return mSortvalue
        End Get
        Set(ByVal Value As Integer)
            mSortvalue = Value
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    Sub New()
        ' Calls InitObject so a new instance starts with its mappings loaded and known member
        ' values.
        Call InitObject()
    End Sub

#End Region

#Region "Overrides Subs"

    Protected Overrides Sub InitObject()
        ' GetMappings is called without parentheses, which Visual Basic allows for a parameterless
        ' method; the result must be set before FieldValues.Load reads it.
        MyBase.FieldMappings = Mapping.ComplaintTypeMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        ' Each of the eight members is reset here: the id and sort value to 0, the strings to
        ' empty, and the dates to DateTime.MinValue.
        mComplaintTypeId = 0
        mDescription = ""
        mSortvalue = 0
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mModifyDate = DateTime.MinValue
        mModifyUserId = ""
        mCreateDate = DateTime.MinValue
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class ComplaintTypes
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Default Shadows indexer: types(i) returns a ComplaintType, and assignment stores into the
    ''' base collection at that index.
    ''' </summary>
    Default Shadows Property Item(ByVal index As Integer) As ComplaintType
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As ComplaintType)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
