' Typed collection of UndeliveredEmail objects; the default indexer casts each base-collection
' item to UndeliveredEmail on read and stores one on write.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class UndeleiverdEmails

   Inherits BusinessObjectCollection

#Region " Construction "

   Default Public Overloads Property Item(ByVal index As Integer) As UndeliveredEmail
      Get
         Return CType(MyBase.Item(index), UndeliveredEmail)
      End Get
      Set(ByVal Value As UndeliveredEmail)
         MyBase.Item(index) = Value
      End Set
   End Property

#End Region

End Class
