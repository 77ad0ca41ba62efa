''' <summary>
''' A collection of <see cref="MedicalPrescriptionListItem"/> objects.
''' </summary>
Public Class MedicalPrescriptionListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="MedicalPrescriptionListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="MedicalPrescriptionListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As MedicalPrescriptionListItem
        Get
            Return CType(MyBase.Item(index), MedicalPrescriptionListItem)
        End Get
    End Property
End Class
