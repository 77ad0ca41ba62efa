' A List of MailMergeItem with no members of its own.
Namespace Global.WIC.MailMerge
Public Class MailMergeItems
  Inherits List(Of MailMergeItem)

End Class
End Namespace
