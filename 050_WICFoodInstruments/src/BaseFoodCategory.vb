''' <summary>
''' One base food category row, with its description, sort value and audit fields.
''' </summary>
Public Class BaseFoodCategory
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' The id is a String, unlike the Integer ids of the batch classes, and InitObject sets it to
    ''' an empty string rather than leaving it Nothing.
    ''' </summary>
    Private mBaseFoodCategoryId As String
    Private mDescription As String
    Private mSortValue As Integer
    ''' <summary>
    ''' The four audit fields are plain storage; nothing in this class fills them from the current
    ''' user or clock, so callers must set them.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property BaseFoodCategoryId() As String
        Get
            Return (mBaseFoodCategoryId)
        End Get

        Set(ByVal Value As String)
            mBaseFoodCategoryId = Value
        End Set

    End Property

    Public Property Description() As String
        Get
            Return (mDescription)
        End Get

        Set(ByVal Value As String)
            mDescription = Value
        End Set

    End Property

    Public Property SortValue() As Integer
        Get
            Return (mSortValue)
        End Get

        Set(ByVal Value As Integer)
            mSortValue = Value
        End Set

    End Property

    Public Property CreateUserId() As String
        Get
            Return (mCreateUserId)
        End Get

        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set

    End Property

    Public Property CreateDate() As DateTime
        Get
            Return (mCreateDate)
        End Get

        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set

    End Property

    Public Property ModifyUserId() As String
        Get
            Return (mModifyUserId)
        End Get

        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set

    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return (mModifyDate)
        End Get

        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set

    End Property


    ''' <summary>
    ''' The constructor runs no code of its own and does not call InitObject, so until InitObject
    ''' runs the strings hold Nothing, SortValue holds 0 and the dates hold DateTime.MinValue.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Mappings must be assigned before FieldValues.Load reads them. Assigning Nothing to a
    ''' DateTime gives DateTime.MinValue, so both audit dates start at MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' The strings are reset to "" so that reads after initialisation return an empty string,
        ' not Nothing.
        mBaseFoodCategoryId = ""
        mDescription = ""
        mSortValue = 0
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' No checks are made here, so any combination of values passes Verify, including an empty id
    ''' or description.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
