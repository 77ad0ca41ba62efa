' Holds one received quantity for a product on a date; InventoryReceivedItems gives typed indexed
' access to a set of them. New runs InitObject, which loads field values from
' InventoryReceivedItemMapping and then sets the three values to zero and Date.MinValue.
Namespace WIC.Inventory
Public Class InventoryReceivedItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Properties "

    Private mProductId As Integer
    Public Property ProductId() As Integer
        Get
            Return Me.mProductId
        End Get
        Set(ByVal Value As Integer)
            Me.mProductId = Value
        End Set
    End Property

    Private mReceivedDate As Date
    Public Property ReceivedDate() As Date
        Get
            Return Me.mReceivedDate
        End Get
        Set(ByVal Value As Date)
            Me.mReceivedDate = Value
        End Set
    End Property

    Private mQuantity As Integer
    Public Property Quantity() As Integer
        Get
            Return Me.mQuantity
        End Get
        Set(ByVal Value As Integer)
            Me.mQuantity = Value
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
    ''' Initialize an instance
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = WIC.Inventory.Mapping.InventoryReceivedItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' These equal the language defaults for a new object. They matter when InitObject runs
        ' again, because they wipe any earlier values.
        Me.mProductId = 0
        Me.mReceivedDate = Date.MinValue
        Me.mQuantity = 0
    End Sub

    ''' <summary>
    ''' Verify that this object would be able to save against the db
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class InventoryReceivedItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' CType throws InvalidCastException if the stored element is not an InventoryReceivedItem.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As InventoryReceivedItem
        Get
            Return CType(MyBase.Item(index), InventoryReceivedItem)
        End Get
    End Property

End Class
End Namespace
