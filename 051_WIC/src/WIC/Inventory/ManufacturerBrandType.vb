' Defines a brand type record and a wider brand type list row, with a collection for each.
' ManufacturerBrandType holds its own id, a ManufacturerBrandId, a description, and create and
' modify stamps. ManufacturerBrandTypeListItem keeps the two ids and the stamps and adds
' TypeDescription, BrandName and Name. Each constructor calls its InitObject, which loads values
' from its own mapping class and then resets every field. ManufacturerBrandTypes gives read-only
' typed access; ManufacturerBrandTypeListItems also accepts indexed writes.
Imports WIC.Inventory.Mapping
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory
''' <summary>
''' Verify is empty, so a type with no brand id or no description is not rejected by this class.
''' </summary>
Public Class ManufacturerBrandType
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Properties "

    Private mManufacturerBrandTypeId As Integer
    Public Property ManufacturerBrandTypeId() As Integer
        Get
            Return Me.mManufacturerBrandTypeId
        End Get
        Set(ByVal value As Integer)
            Me.mManufacturerBrandTypeId = value
        End Set
    End Property
    ''' <summary>
    ''' Zero after construction until a brand id is assigned.
    ''' </summary>
    Private mManufacturerBrandId As Integer
    Public Property ManufacturerBrandId() As Integer
        Get
            Return Me.mManufacturerBrandId
        End Get
        Set(ByVal value As Integer)
            Me.mManufacturerBrandId = value
        End Set
    End Property
    Private mDescription As String
    Public Property Description() As String
        Get
            Return Me.mDescription
        End Get
        Set(ByVal value As String)
            Me.mDescription = value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal value As String)
            Me.mCreateUserId = value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal value As Date)
            Me.mCreateDate = value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal value As String)
            Me.mModifyUserId = value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal value As Date)
            Me.mModifyDate = value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Runs the override below, so field values are loaded and reset before New returns.
    ''' </summary>
    Public Sub New()
        Me.InitObject()
    End Sub

#End Region

#Region " Overridden methods "

    ''' <summary>
    ''' Initialize an instance
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' FieldMappings is set first because Load reads it on the next line.
        Me.FieldMappings = ManufacturerBrandTypeMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' These resets run after Load and cover all seven fields; each string starts as
        ' String.Empty, not Nothing.
        Me.mManufacturerBrandTypeId = 0
        Me.mManufacturerBrandId = 0
        Me.mDescription = String.Empty
        Me.mCreateUserId = String.Empty
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = String.Empty
        Me.mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' Verify that this object would be able to save against the db
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

''' <summary>
''' List row for a brand type. It has no Description property; instead it has TypeDescription, plus
''' BrandName and Name, and it loads through ManufacturerBrandTypeListItemMapping.
''' </summary>
Public Class ManufacturerBrandTypeListItem
    Inherits DRALENIA.BPDS.BusinessObject
#Region " Properties "

    Private mManufacturerBrandTypeId As Integer
    Public Property ManufacturerBrandTypeId() As Integer
        Get
            Return Me.mManufacturerBrandTypeId
        End Get
        Set(ByVal value As Integer)
            Me.mManufacturerBrandTypeId = value
        End Set
    End Property
    Private mManufacturerBrandId As Integer
    Public Property ManufacturerBrandId() As Integer
        Get
            Return Me.mManufacturerBrandId
        End Get
        Set(ByVal value As Integer)
            Me.mManufacturerBrandId = value
        End Set
    End Property
    Private mTypeDescription As String
    Public Property TypeDescription() As String
        Get
            Return Me.mTypeDescription
        End Get
        Set(ByVal value As String)
            Me.mTypeDescription = value
        End Set
    End Property
    Private mBrandName As String
    Public Property BrandName() As String
        Get
            Return Me.mBrandName
        End Get
        Set(ByVal value As String)
            Me.mBrandName = value
        End Set
    End Property
    Private mName As String
    Public Property Name() As String
        Get
            Return Me.mName
        End Get
        Set(ByVal value As String)
            Me.mName = value
        End Set
    End Property
    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal value As String)
            Me.mCreateUserId = value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal value As Date)
            Me.mCreateDate = value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal value As String)
            Me.mModifyUserId = value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal value As Date)
            Me.mModifyDate = value
        End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
        Me.InitObject()
    End Sub

#End Region

#Region " Overridden methods "

    ''' <summary>
    ''' The parentheses on GetMappings() change nothing; it is the same Shared call as the bare form
    ''' in ManufacturerBrandType.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = ManufacturerBrandTypeListItemMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        Me.mManufacturerBrandTypeId = 0
        Me.mManufacturerBrandId = 0
        ' All three text fields and both user ids start as String.Empty, the ids at zero and the
        ' dates at Date.MinValue.
        Me.mTypeDescription = String.Empty
        Me.mName = String.Empty
        Me.mBrandName = String.Empty
        Me.mCreateUserId = String.Empty
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = String.Empty
        Me.mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' Empty, so this row type imposes no rule on its values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

#Region " Collections "

''' <summary>
''' Collection
''' </summary>
Public Class ManufacturerBrandTypes
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

    ''' <summary>
    ''' A read-only indexer: CType casts the base element and throws InvalidCastException for
    ''' another type.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As ManufacturerBrandType
        Get
            Return CType(MyBase.Item(index), ManufacturerBrandType)
        End Get
    End Property

#End Region

End Class

Public Class ManufacturerBrandTypeListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

    ''' <summary>
    ''' Has a setter that passes value straight to the base indexer. Because value is typed, reads
    ''' of elements set this way cast without failure.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As ManufacturerBrandTypeListItem
        Get
            Return CType(MyBase.Item(index), ManufacturerBrandTypeListItem)
        End Get
        Set(ByVal value As ManufacturerBrandTypeListItem)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class

#End Region

End Namespace
