' Defines a brand record and a wider brand list row, each with its own collection.
' ManufacturerBrand holds a brand id, a ManufacturerId, a description, and create and modify
' stamps; ManufacturerBrandListItem holds the same plus a Name. Each constructor calls its
' InitObject, which loads values from the class's own mapping, ManufacturerBrandMapping or
' ManufacturerBrandListItemMapping, and then resets every field. ManufacturerBrands allows only
' typed reads, while ManufacturerBrandListItems also allows indexed writes.
Imports WIC.Inventory.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Base

Namespace WIC.Inventory
''' <summary>
''' Verify has an empty body, so a brand with a zero ManufacturerId or an empty description is not
''' rejected here.
''' </summary>
Public Class ManufacturerBrand
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Properties "

    Private mManufacturerBrandId As Integer
    Public Property ManufacturerBrandId() As Integer
        Get
            Return Me.mManufacturerBrandId
        End Get
        Set(ByVal value As Integer)
            Me.mManufacturerBrandId = value
        End Set
    End Property
    ''' <summary>
    ''' Starts at zero after construction, so zero here means no manufacturer id has been assigned.
    ''' </summary>
    Private mManufacturerId As Integer
    Public Property ManufacturerId() As Integer
        Get
            Return Me.mManufacturerId
        End Get
        Set(ByVal value As Integer)
            Me.mManufacturerId = value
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
    ''' Runs the override below, so the mappings and defaults are set before New returns.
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
        ' Assigned first, since the next line passes FieldMappings to Load.
        Me.FieldMappings = ManufacturerBrandMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' The resets follow Load. A property added to this class needs a reset here, or its string
        ' field starts as Nothing.
        Me.mManufacturerBrandId = 0
        Me.mManufacturerId = 0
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
''' Has the same ids, description and stamps as ManufacturerBrand plus Name, and loads through its
''' own mapping, ManufacturerBrandListItemMapping. Its Verify is also empty.
''' </summary>
Public Class ManufacturerBrandListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Properties "

    Private mManufacturerBrandId As Integer
    Public Property ManufacturerBrandId() As Integer
        Get
            Return Me.mManufacturerBrandId
        End Get
        Set(ByVal value As Integer)
            Me.mManufacturerBrandId = value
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
    Private mDescription As String
    Public Property Description() As String
        Get
            Return Me.mDescription
        End Get
        Set(ByVal value As String)
            Me.mDescription = value
        End Set
    End Property
    Private mManufacturerId As Integer
    Public Property ManufacturerId() As Integer
        Get
            Return Me.mManufacturerId
        End Get
        Set(ByVal value As Integer)
            Me.mManufacturerId = value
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
    ''' GetMappings() with parentheses is the same call as the bare form used by ManufacturerBrand.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = ManufacturerBrandListItemMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        Me.mManufacturerBrandId = 0
        Me.mManufacturerId = 0
        ' Name and Description both start as empty strings, not Nothing, until they are assigned.
        Me.mName = String.Empty
        Me.mDescription = String.Empty
        Me.mCreateUserId = String.Empty
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = String.Empty
        Me.mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

#Region " Collections "

''' <summary>
''' Collection
''' </summary>
Public Class ManufacturerBrands
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

    ''' <summary>
    ''' Read-only, so this collection offers no indexed assignment. CType throws
    ''' InvalidCastException for an element of the wrong type.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As ManufacturerBrand
        Get
            Return CType(MyBase.Item(index), ManufacturerBrand)
        End Get
    End Property

#End Region

End Class

Public Class ManufacturerBrandListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

    ''' <summary>
    ''' Unlike ManufacturerBrands, this indexer has a setter, which hands value to the base indexer;
    ''' the getter casts it back with CType.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As ManufacturerBrandListItem
        Get
            Return CType(MyBase.Item(index), ManufacturerBrandListItem)
        End Get
        Set(ByVal value As ManufacturerBrandListItem)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class

#End Region

End Namespace
