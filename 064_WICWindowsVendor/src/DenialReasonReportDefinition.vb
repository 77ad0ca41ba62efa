' Adds the vendor address, zip code, state and three denied reasons to the common mappings, after
' the base constructor stores the data and maps the common fields.
Imports WIC.MailMerge


Public Class DenialReasonReportDefinition

    Inherits CommonMailMergeFieldDefinition

    #Region "Constructors..."

    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.New(Data)

        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        ' There are only three slots, named DeniedReason1 to DeniedReason3, unlike the five
        ' DenialReason slots in the denial letter definitions.
        Me.FieldMappings.Add(New MailMergeFieldMapping("DeniedReason1", "DeniedReason1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DeniedReason2", "DeniedReason2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("DeniedReason3", "DeniedReason3"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))

    End Sub

    #End Region

End Class
