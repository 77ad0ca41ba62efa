' Gives the base business-object collection a typed indexer that casts each stored item to Clinic.
Imports Microsoft.VisualBasic

Public Class Clinics
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) As Clinic
        Get
            Return DirectCast(MyBase.Item(index), Clinic)
        End Get
    End Property
End Class
