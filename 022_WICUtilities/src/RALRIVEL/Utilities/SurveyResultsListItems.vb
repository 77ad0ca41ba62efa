' Provides a typed collection whose default indexer returns each stored element cast to
' SurveyResultsListItem, raising InvalidCastException for any other type.
Imports WIC.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Namespace Global.WIC.Utilities
    Public Class SurveyResultsListItems
        Inherits BusinessObjectCollection
        Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As SurveyResultsListItem
            Get
                Return CType(MyBase.Item(index), SurveyResultsListItem)
            End Get


        End Property

    End Class


End Namespace
