' Typed collection of prescription food lines, with an indexer that casts to FoodPrescriptionItem
' and a lookup by composite key.
Imports DRALENIA.BPDS

Public Class FoodPrescriptionItems
    Inherits BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodPrescriptionItem
        Get
            Return DirectCast(MyBase.Item(index), FoodPrescriptionItem)
        End Get
    End Property

    ''' <summary>
    ''' True at the first line matching all three keys at once; an empty collection gives False.
    ''' </summary>
    Public Function Contains(ByVal stateWicId As String _
                        , ByVal prescriptionDate As Date _
                        , ByVal foodItemId As String) As Boolean
        Contains = False

        For Each p As FoodPrescriptionItem In Me
            If p.PrescriptionDate = prescriptionDate _
                And p.StateWicId = stateWicId _
                And p.FoodItemId = foodItemId _
                Then
                Contains = True
                Exit Function
            End If
        Next

    End Function

End Class
