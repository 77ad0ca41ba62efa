' Typed collection of reason codes. The Item indexer uses DirectCast, so an element of another
' type raises InvalidCastException when read.
Imports DRALENIA.BPDS

Public Class FoodPrescriptionItemReasons
    Inherits BusinessObjectCollection

#Region "Methods"

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodPrescriptionItemReason
        Get
            Return DirectCast(MyBase.Item(index), FoodPrescriptionItemReason)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new collection by adding each element in index order.
    ''' </summary>
    Public Function Copy() As FoodPrescriptionItemReasons
        Dim copyOfCollection As New FoodPrescriptionItemReasons

        For index As Integer = 0 To Count - 1
            copyOfCollection.Add(Me(index))
        Next

        Return copyOfCollection
    End Function

#End Region

End Class
