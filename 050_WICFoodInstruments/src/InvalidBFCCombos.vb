''' <summary>
''' A collection whose Item property returns each stored element cast to InvalidBFCCombo, throwing
''' for other types.
''' </summary>
Public Class InvalidBFCCombos
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows ReadOnly Property Item(ByVal index As Integer) As InvalidBFCCombo
        Get
            Return CType(MyBase.Item(index), InvalidBFCCombo)
        End Get
    End Property
End Class
