' Carries one inventory line for a product. It holds the product id and name, the inventory and
' inventory item ids, a serial number, a tracked flag, a quantity, a status text and a location
' id, plus the text fields inherited from InventoryReportBase. New calls InitObject, which loads
' FieldValues with the set built by BFInventoryListItemMapping, whose entries name these
' properties.
Imports WIC.Inventory.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Base

Namespace WIC.Inventory
''' <summary>
''' Verify is empty, so no combination of values is rejected by this class, such as a tracked item
''' with no serial number.
''' </summary>
Public Class BFInventoryListItem
    Inherits InventoryReportBase

#Region " Properties "

    Private _productid As Integer
    Public Property ProductId() As Integer
        Get
            Return Me._productid
        End Get
        Set(ByVal value As Integer)
            Me._productid = value
        End Set
    End Property

    Private mProductName As String
    Public Property ProductName() As String
        Get
            Return Me.mProductName
        End Get
        Set(ByVal Value As String)
            Me.mProductName = Value
        End Set
    End Property

    Private _inventoryitemid As Integer
    Public Property InventoryItemId() As Integer
        Get
            Return Me._inventoryitemid
        End Get
        Set(ByVal Value As Integer)
            Me._inventoryitemid = Value
        End Set
    End Property

    Private _inventoryid As Integer
    Public Property InventoryId() As Integer
        Get
            Return Me._inventoryid
        End Get
        Set(ByVal Value As Integer)
            Me._inventoryid = Value
        End Set
    End Property

    Private mserialnumber As String
    Public Property SerialNumber() As String
        Get
            Return Me.mserialnumber
        End Get
        Set(ByVal Value As String)
            Me.mserialnumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Its mapping entry uses DataType.Bit, which makes it the only Boolean among this item's
    ''' values; it starts as False.
    ''' </summary>
    Private _istracked As Boolean
    Public Property IsTracked() As Boolean
        Get
            Return Me._istracked
        End Get
        Set(ByVal Value As Boolean)
            Me._istracked = Value
        End Set
    End Property

    Private _quantity As Integer
    Public Property Quantity() As Integer
        Get
            Return Me._quantity
        End Get
        Set(ByVal Value As Integer)
            Me._quantity = Value
        End Set
    End Property

    ''' <summary>
    ''' Its mapping entry carries a trailing 1, while the setter stores any string, including
    ''' Nothing, without checking its length.
    ''' </summary>
    Private _STATUS As String
    Public Property Status() As String
        Get
            Return Me._STATUS
        End Get
        Set(ByVal value As String)
            Me._STATUS = value
        End Set
    End Property

    Private _inventorylocationid As Integer
    Public Property InventoryLocationId() As Integer
        Get
            Return Me._inventorylocationid
        End Get
        Set(ByVal Value As Integer)
            Me._inventorylocationid = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Calls the override below, so every new instance already holds its mappings.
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
        ' Each call to GetMappings builds a new FieldMappings object, so instances do not share
        ' one set, and Load must come after the assignment that feeds it.
        Me.FieldMappings = BFInventoryListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
    End Sub

    ''' <summary>
    ''' Verify that this object is able to be saved against the DB
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
End Namespace
