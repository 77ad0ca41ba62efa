' Typed list of RebateInvoice objects over BusinessObjectCollection.
#Region "Namespaces"
Imports System.ComponentModel
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common
#End Region

Public Class RebateInvoices
    Inherits BusinessObjectCollection

#Region "Constructors"

#End Region

#Region "Properties"
    ''' <summary>
    ''' Shadows hides the base indexer; CType throws InvalidCastException when an element is not a
    ''' RebateInvoice.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As RebateInvoice
        Get
            Return CType(MyBase.Item(index), RebateInvoice)
        End Get
    End Property
#End Region

End Class
