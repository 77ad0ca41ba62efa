' Adds the vendor address, zip code, telephone and state fields to the common mappings after the
' base constructor stores the data. Only VState has a differing second name, VStateCode.
Imports WIC.MailMerge

Public Class ComplianceBuyReportDefinition

    Inherits CommonMailMergeFieldDefinition

    #Region "Constructors..."

    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.new(Data)
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VTelephone", "VTelephone"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))
    End Sub

    #End Region


End Class
