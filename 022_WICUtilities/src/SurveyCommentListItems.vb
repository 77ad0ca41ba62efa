''' <summary>
''' Typed indexer returning each base collection element cast to SurveyCommentListItem; other
''' element types raise InvalidCastException.
''' </summary>
Public Class SurveyCommentListItems
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As SurveyCommentListItem
    Get
      Return DirectCast(MyBase.Item(index), SurveyCommentListItem)
    End Get
  End Property

#End Region

End Class
