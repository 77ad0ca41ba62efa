' Pairs a business-object collection used as the merge data source with the field mappings applied
' to it. DataSource starts as Nothing, and the mappings start as an empty collection.
Imports DRALENIA.BPDS

Namespace Global.WIC.MailMerge
Public Class MailMergeReportDefinition

  Private mDataSource As DRALENIA.BPDS.BusinessObjectCollection
  Private mFieldMappings As MailMergeFieldMappings

  Public Property DataSource As DRALENIA.BPDS.BusinessObjectCollection
    Get
      Return mDataSource
    End Get
    Set(ByVal Value As DRALENIA.BPDS.BusinessObjectCollection)
      mDataSource = Value
    End Set
  End Property

  Public Property FieldMappings As MailMergeFieldMappings
    Get
      Return mFieldMappings
    End Get
    Set(ByVal Value As MailMergeFieldMappings)
      mFieldMappings = Value
    End Set
  End Property

  ''' <summary>
  ''' Only the constructor guarantees non-null mappings; the FieldMappings setter still accepts
  ''' Nothing.
  ''' </summary>
  Public Sub New()

    mFieldMappings = New MailMergeFieldMappings()

  End Sub

End Class
End Namespace
