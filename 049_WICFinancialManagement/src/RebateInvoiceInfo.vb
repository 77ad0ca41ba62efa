' Bundles one RebateInvoice, its RebateInvoiceItems and a supplier name into a single object.
' InitObject creates an empty invoice and an empty item list and clears the name; it loads no
' field mappings, and Verify adds no rules and does not verify the contained invoice or items.
Imports DRALENIA.BPDS

Public Class RebateInvoiceInfo
    Inherits BusinessObject

#Region "Properties"

    ''' <summary>
    ''' This class declares no constructor, so both object fields stay Nothing until InitObject runs
    ''' or a setter assigns them.
    ''' </summary>
    Private mRebateInvoice As RebateInvoice
    Public Property RebateInvoice() As RebateInvoice
        Get
            Return mRebateInvoice
        End Get
        Set(ByVal Value As RebateInvoice)
            mRebateInvoice = Value
        End Set
    End Property

    Private mRebateInvoiceItems As RebateInvoiceItems
    Public Property RebateInvoiceItems() As RebateInvoiceItems
        Get
            Return mRebateInvoiceItems
        End Get
        Set(ByVal Value As RebateInvoiceItems)
            mRebateInvoiceItems = Value
        End Set
    End Property

    Private mSupplierName As String = ""
    Public Property SupplierName() As String
        Get
            Return mSupplierName
        End Get
        Set(ByVal Value As String)
            mSupplierName = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Protected Overrides Sub InitObject()
        ' Set up the properties

        mRebateInvoice = New RebateInvoice
        mRebateInvoiceItems = New RebateInvoiceItems
        mSupplierName = ""
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
