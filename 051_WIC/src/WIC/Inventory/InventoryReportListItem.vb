' Holds one product row of inventory totals: received date and quantity, units ordered, received,
' pending receipt, consigned and on hand, a subclass, and the text fields from
' InventoryReportBase. New runs InitObject, which loads values from InventoryReportListItemMapping
' and then resets every field, its own and the inherited ones, to zero, an empty string or
' Date.MinValue. InventoryReportListItems gives typed access by index.
#Region " Imports "

Imports WIC.Inventory.Mapping

#End Region

Namespace WIC.Inventory
#Region " Code "

#Region " Information Class "

''' <summary>
''' No property is derived from another. PendingReceipt, for instance, is stored as given and is
''' never computed from UnitsOrdered and UnitsReceived.
''' </summary>
Public Class InventoryReportListItem
    Inherits InventoryReportBase

#Region " Properties "

    Private mReceivedDate As Date
    Public Property ReceivedDate() As Date
        Get
            Return Me.mReceivedDate
        End Get
        Set(ByVal value As Date)
            Me.mReceivedDate = value
        End Set
    End Property

    Private mQuantity As Integer
    Public Property Quantity() As Integer
        Get
            Return Me.mQuantity
        End Get
        Set(ByVal value As Integer)
            Me.mQuantity = value
        End Set
    End Property

    Private mProductId As Integer
    Public Property ProductId() As Integer
        Get
            Return Me.mProductId
        End Get
        Set(ByVal value As Integer)
            Me.mProductId = value
        End Set
    End Property

    Private mUnitsOrdered As Integer
    Public Property UnitsOrdered() As Integer
        Get
            Return Me.mUnitsOrdered
        End Get
        Set(ByVal value As Integer)
            Me.mUnitsOrdered = value
        End Set
    End Property

    Private mUnitsReceived As Integer
    Public Property UnitsReceived() As Integer
        Get
            Return Me.mUnitsReceived
        End Get
        Set(ByVal value As Integer)
            Me.mUnitsReceived = value
        End Set
    End Property

    Private mPendingReceipt As Integer
    Public Property PendingReceipt() As Integer
        Get
            Return Me.mPendingReceipt
        End Get
        Set(ByVal value As Integer)
            Me.mPendingReceipt = value
        End Set
    End Property

    Private mUnitsConsigned As Integer
    Public Property UnitsConsigned() As Integer
        Get
            Return Me.mUnitsConsigned
        End Get
        Set(ByVal value As Integer)
            Me.mUnitsConsigned = value
        End Set
    End Property

    Private mUnitsOnHand As Integer
    Public Property UnitsOnHand() As Integer
        Get
            Return Me.mUnitsOnHand
        End Get
        Set(ByVal value As Integer)
            Me.mUnitsOnHand = value
        End Set
    End Property


    Private mSubClass As String
    Public Property SubClass() As String
        Get
            Return Me.mSubClass
        End Get
        Set(ByVal value As String)
            Me.mSubClass = value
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
        ' The mappings are assigned first because Load reads them on the next line.
        Me.FieldMappings = InventoryReportListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' The resets follow Load, so running InitObject again clears every value back to these
        ' defaults.
        Me.mProductId = 0
        Me.mUnitsOrdered = 0
        Me.mUnitsReceived = 0
        Me.mPendingReceipt = 0
        Me.mUnitsConsigned = 0
        Me.mUnitsOnHand = 0
        Me.mSubClass = ""
        ' The inherited fields are reset here because the base InitObject is empty and never
        ' clears them.
        Me.mBrand = ""
        Me.mBrandType = ""
        Me.mSubClassUseCode = ""
        Me.mSubClassUseType = ""
        Me.mSubClassUseDescription = ""
        Me.mSubClassTypeDescription = ""
        ' Goes through the property setter, which only stores the value, so the effect matches the
        ' direct field writes around it.
        Me.ManufacturerName = ""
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

#End Region

''' <summary>
''' Collection
''' </summary>
Public Class InventoryReportListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

    ''' <summary>
    ''' CType raises InvalidCastException when the element at index is of another type.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As InventoryReportListItem
        Get
            Return CType(MyBase.Item(index), InventoryReportListItem)
        End Get
    End Property


#End Region

End Class

#End Region
End Namespace
