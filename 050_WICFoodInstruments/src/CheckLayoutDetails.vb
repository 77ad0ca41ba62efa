' Typed collection of CheckLayoutDetail entries; its indexer casts with CType on read, throwing
' for other types, and stores values through the base indexer.
Imports DRALENIA.BPDS

Public Class CheckLayoutDetails
    Inherits BusinessObjectCollection

#Region "Properties"

    Default Public Shadows Property Item(ByVal index As Integer) As CheckLayoutDetail
        Get
            Return CType(MyBase.Item(index), CheckLayoutDetail)
        End Get
        Set(ByVal Value As CheckLayoutDetail)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region
End Class
