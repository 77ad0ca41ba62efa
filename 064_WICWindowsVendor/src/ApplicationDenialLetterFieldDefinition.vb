Imports WIC.MailMerge

Public Class ApplicationDenialLetterFieldDefinition

    Inherits CommonMailMergeFieldDefinition

    #Region "Constructors..."

    ''' <summary>
    ''' The base constructor takes the data to merge and maps the common fields before these five
    ''' are added.
    ''' </summary>
    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.New(Data)

        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason1", "DenialReason1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason2", "DenialReason2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason3", "DenialReason3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason4", "DenialReason4"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DenialReason5", "DenialReason5"))

    End Sub

    #End Region

End Class
