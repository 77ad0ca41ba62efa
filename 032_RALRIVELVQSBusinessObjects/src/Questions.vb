' Typed view over the base business-object collection: the default indexer casts each stored item
' to Question on read and stores the given Question on write.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
  Public Class Questions
     Inherits BusinessObjectCollection

#Region " Construction "

  Default Public Overloads Property Item(ByVal index As Integer) As Question
     Get
        Return CType(MyBase.Item(index), Question)
     End Get
     Set(ByVal Value As Question)
        MyBase.Item(index) = Value
     End Set
  End Property

#End Region

  End Class
