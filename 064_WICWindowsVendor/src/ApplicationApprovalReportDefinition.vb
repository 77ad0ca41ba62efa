' Adds the contract start and end date fields to the common mail merge mappings, after the base
' constructor stores the data and maps the common fields.
Imports WIC.MailMerge

Public Class ApplicationApprovalReportDefinition

    Inherits CommonMailMergeFieldDefinition

    #Region "Constructors..."

    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.New(Data)
        Me.FieldMappings.Add(New MailMergeFieldMapping("ContractStartDate", "ContractStartDate"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ContractEndDate", "ContractEndDate"))
    End Sub

    #End Region


End Class
