' Carries one line of an order item report, adding an order number, a packaging quantity, the
' quantity ordered and a unit cost to the product fields reached through InventoryReportBase.
' InitObject runs from the constructor after the base constructor. It loads this type's mappings
' into FieldValues and then clears both the class's own four values and seven descriptive fields
' it does not declare. OrderFormInfo holds a collection of these rows as OrderItemReportListItems,
' which only reads elements by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class OrderItemReportListItem
        Inherits InventoryReportBase

#Region "Class Variables"
        ''' <summary>
        ''' These numeric fields are Long, wider than the Integer ids and quantities in OrderItem,
        ''' so Integer values copy into them without loss.
        ''' </summary>
        Private mOrderNumber As Long
        Private mOrderPackagingQty As Long
        Private mLineItemQtyOrdered As Long
        ''' <summary>
        ''' EstimatedCostEach is a Decimal, so it keeps the cents of the unit cost.
        ''' </summary>
        Private mEstimatedCostEach As Decimal
#End Region

#Region "Public Properties"
        Public Property OrderNumber() As Long
            Get
                Return mOrderNumber
            End Get
            Set(ByVal Value As Long)
                mOrderNumber = Value
            End Set
        End Property

        Public Property OrderPackagingQty() As Long
            Get
                Return mOrderPackagingQty
            End Get
            Set(ByVal Value As Long)
                mOrderPackagingQty = Value
            End Set
        End Property

        Public Property LineItemQtyOrdered() As Long
            Get
                Return mLineItemQtyOrdered
            End Get
            Set(ByVal Value As Long)
                mLineItemQtyOrdered = Value
            End Set
        End Property

        Public Property EstimatedCostEach() As Decimal
            Get
                Return mEstimatedCostEach
            End Get
            Set(ByVal Value As Decimal)
                mEstimatedCostEach = Value
            End Set
        End Property

#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub
#End Region

#Region "Methods"
        Protected Overrides Sub InitObject()
            ' GetMappings is called without parentheses, which Visual Basic accepts for a call
            ' that takes no arguments.
            FieldMappings = OrderItemReportListItemMapping.GetMappings
            FieldValues.Load(FieldMappings)
            mOrderNumber = 0
            mOrderPackagingQty = 0
            mLineItemQtyOrdered = 0
            mEstimatedCostEach = 0

            ' These fields are not declared in this class. Resetting them to String.Empty keeps
            ' the report columns from holding Nothing on a new row.
            mManufacturerName = String.Empty
            mBrand = String.Empty
            mBrandType = String.Empty
            mSubClassUseCode = String.Empty
            mSubClassUseType = String.Empty
            mSubClassUseDescription = String.Empty
            mSubClassTypeDescription = String.Empty
        End Sub

        Public Overrides Sub Verify()
            'Do nothing
        End Sub

#End Region

    End Class

    Public Class OrderItemReportListItems
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As OrderItemReportListItem
            Get

                ' CType throws InvalidCastException if the element is not a report row.
                Return CType(MyBase.Item(index), OrderItemReportListItem)

            End Get
        End Property

#Region "Public Properties"
#End Region

    End Class


End Namespace
