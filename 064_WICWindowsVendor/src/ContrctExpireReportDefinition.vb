' Adds the vendor address, contract end date, bank termination dates and vendor state to the
' common mappings for a contract expiry report, after the base constructor stores the data.
Imports WIC.MailMerge

Public Class ContrctExpireReportDefinition

    Inherits CommonMailMergeFieldDefinition

    #Region "Constructors..."

    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.New(Data)

        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("ContractEndDate", "ContractEndDate"))
        ' The bank dates pair with the same BankEffective names as the contract termination and
        ' disqualification letters.
        Me.FieldMappings.Add(New MailMergeFieldMapping("BankDateofTermination", "BankEffectiveDateOfTermination"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("BankDateofTerminationPlus5", "BankEffectiveDateOfTerminationPlus5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))

    End Sub

    #End Region

End Class
