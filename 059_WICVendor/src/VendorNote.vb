''' <summary>
''' Holds one note attached to a vendor: a numeric note id, vendor and user ids, user name,
''' description, note text, an update record code, and create and modify audit stamps. Construction
''' runs InitObject, which loads FieldValues from Mapping.VendorNoteMapping, sets the id to 0 and
''' the strings to "", and sets both timestamps to DateTime.MinValue. VendorNotes casts collection
''' elements to VendorNote on indexed access.
''' </summary>
Public Class VendorNote
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Vendor Note Properties "

    ''' <summary>
    ''' Reads 0 after construction until a value is assigned.
    ''' </summary>
    Private mVendorNoteId As Integer
    Public Property VendorNoteId() As Integer
        Get
            Return Me.mVendorNoteId
        End Get
        Set(ByVal Value As Integer)
            Me.mVendorNoteId = Value
        End Set
    End Property

    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Private mUserId As String
    Public Property UserId() As String
        Get
            Return Me.mUserId
        End Get
        Set(ByVal Value As String)
            Me.mUserId = Value
        End Set
    End Property

    Private mUserName As String
    Public Property UserName() As String
        Get
            Return Me.mUserName
        End Get
        Set(ByVal Value As String)
            Me.mUserName = Value
        End Set
    End Property

    Private mDescription As String
    Public Property Description() As String
        Get
            Return Me.mDescription
        End Get
        Set(ByVal Value As String)
            Me.mDescription = Value
        End Set
    End Property

    Private mText As String
    Public Property Text() As String
        Get
            Return Me.mText
        End Get
        Set(ByVal Value As String)
            Me.mText = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain string; nothing in this class limits or interprets its values.
    ''' </summary>
    Private mUpdateRecordCode As String
    Public Property UpdateRecordCode() As String
        Get
            Return Me.mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            Me.mUpdateRecordCode = Value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is declared as DateTime and its setter takes Date. In VB both name
    ''' System.DateTime, so no conversion happens, and the same holds for ModifyDate.
    ''' </summary>
    Private mCreateDate As DateTime
    Public Property CreateDate() As DateTime
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As DateTime
    Public Property ModifyDate() As DateTime
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property
#End Region

#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned first because the next line hands it to FieldValues.Load.
        Me.FieldMappings = Mapping.VendorNoteMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mVendorNoteId = 0
        Me.mVendorId = ""
        Me.mUserId = ""
        Me.mUserName = ""
        Me.mDescription = ""
        Me.mText = ""
        Me.mUpdateRecordCode = ""
        Me.mCreateUserId = ""
        ' Nothing stores DateTime.MinValue, so CreateDate and ModifyDate read as that value until
        ' assigned.
        Me.mCreateDate = Nothing
        Me.mModifyUserId = ""
        Me.mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class


Public Class VendorNotes
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base Item by name, so this typed indexer applies only through a
    ''' VendorNotes reference. A base-typed reference reaches the base Item.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As VendorNote
        Get
            Return CType(MyBase.Item(index), VendorNote)
        End Get
        Set(ByVal Value As VendorNote)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
