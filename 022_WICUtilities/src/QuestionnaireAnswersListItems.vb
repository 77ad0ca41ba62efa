' Typed collection of QuestionnaireAnswersListItem rows; the default indexer returns the base item
' at index as that type.
Imports DRALENIA.BPDS.Base
Public Class QuestionnaireAnswersListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Indexors"

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As QuestionnaireAnswersListItem
        Get
            Return CType(MyBase.Item(index), Object)
        End Get
    End Property

#End Region

End Class
