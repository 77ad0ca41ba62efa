''' <summary>
''' A collection of <see cref="MedicalPrescriptionRxExpirationListItem"/> objects.
''' </summary>
Public Class MedicalPrescriptionRxExpirationListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="MedicalPrescriptionRxExpirationListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="MedicalPrescriptionRxExpirationListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As MedicalPrescriptionRxExpirationListItem
        Get
            Return CType(MyBase.Item(index), MedicalPrescriptionRxExpirationListItem)
        End Get
    End Property
End Class
