' Extends the common mappings for a contract termination letter with the bank termination dates,
' the termination date and the vendor address. These are added after the base constructor stores
' the data and adds the common fields.
Imports WIC.MailMerge

Public Class ContractTerminationLetterFieldDefinition

    Inherits CommonMailMergeFieldDefinition

    #Region "Constructors"

    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.New(Data)
        ' Four mappings here have names that differ from their second argument: the two bank
        ' dates, TerminationDate and VState.
        Me.FieldMappings.Add(New MailMergeFieldMapping("BankDateofTerminationPlus5", "BankEffectiveDateOfTerminationPlus5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("BankDateofTermination", "BankEffectiveDateOfTermination"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("TerminationDate", "DateOfTermination"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))
    End Sub

    #End Region

End Class
