' Typed collection of prescriptions with date-based selection helpers.
Imports DRALENIA.BPDS

Public Class FoodPrescriptions
    Inherits BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodPrescription
        Get
            Return DirectCast(MyBase.Item(index), FoodPrescription)
        End Get
    End Property

    ''' <summary>
    ''' Returns a new collection of prescriptions dated strictly after RelativeTo; one dated exactly
    ''' RelativeTo is left out.
    ''' </summary>
    Public Function GetFuturePrescriptions(ByVal RelativeTo As Date) As FoodPrescriptions
        Dim result As New FoodPrescriptions

        For Each rx As FoodPrescription In Me
            If rx.PrescriptionDate > RelativeTo Then result.Add(rx)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Returns the first prescription whose date equals Today at midnight, or Nothing if none does.
    ''' A date that carries a time of day never matches.
    ''' </summary>
    Public Function GetTodaysPrescription() As FoodPrescription
        For Each rx As FoodPrescription In Me
            If rx.PrescriptionDate = Today Then Return rx
        Next
        Return Nothing
    End Function
End Class
