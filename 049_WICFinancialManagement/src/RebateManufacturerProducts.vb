' Typed list of RebateManufacturerProduct objects over BusinessObjectCollection.
#Region "Namespaces"
Imports System.ComponentModel
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common
#End Region

Public Class RebateManufacturerProducts
    Inherits BusinessObjectCollection

#Region "Constructors"

#End Region

#Region "Properties"
    ''' <summary>
    ''' Shadows hides the base indexer; CType throws InvalidCastException when the stored element is
    ''' another type.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As RebateManufacturerProduct
        Get
            Return CType(MyBase.Item(index), RebateManufacturerProduct)
        End Get
    End Property
#End Region

End Class
