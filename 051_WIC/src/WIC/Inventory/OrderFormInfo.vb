' Bundles what an order form needs into one object: the order request, its report line items and
' the supplier, each held as a plain reference with no base class, mappings or checks. No
' constructor is declared, so a new instance has all three properties set to Nothing until a
' caller assigns them.
Namespace WIC.Inventory

    Public Class OrderFormInfo

#Region "Class Variables"
        Private mOrderRequest As WIC.Inventory.OrderRequest
        Private mOrderItemReportListItems As OrderItemReportListItems
        Private mSupplier As ExternalVendor
#End Region

#Region "Public Properties"

        Public Property OrderRequest() As WIC.Inventory.OrderRequest
            Get
                Return mOrderRequest
            End Get
            Set(ByVal Value As WIC.Inventory.OrderRequest)
                mOrderRequest = Value
            End Set
        End Property

        Public Property OrderItemReportListItems() As WIC.Inventory.OrderItemReportListItems
            Get
                Return mOrderItemReportListItems
            End Get
            Set(ByVal Value As WIC.Inventory.OrderItemReportListItems)
                mOrderItemReportListItems = Value
            End Set
        End Property

        Public Property Supplier() As ExternalVendor
            Get
                Return mSupplier
            End Get
            Set(ByVal Value As ExternalVendor)
                mSupplier = Value
            End Set
        End Property

#End Region

#Region "Constructors"
#End Region


    End Class

End Namespace
