' A typed collection of DistributeFood items whose default Item casts each base entry, so any
' other type throws InvalidCastException.
Imports DRALENIA.BPDS

Public Class DistributeFoods
    Inherits BusinessObjectCollection

#Region "  Public Default Property "

    Public Default ReadOnly Property Item(ByVal index As Integer) As DistributeFood
        Get
            Return CType(MyBase.Item(index), DistributeFood)
        End Get
    End Property
#End Region

#Region " Constructors "
    Public Sub New()

    End Sub

#End Region
End Class
