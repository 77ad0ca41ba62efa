' Maps the same bank termination dates and vendor address fields as the contract termination
' letter, but without TerminationDate, after the base constructor stores the data.
Imports WIC.MailMerge

Public Class DisqualificationNotificationLetterFieldDefinition

    Inherits CommonMailMergeFieldDefinition


    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)
        MyBase.New(Data)

        ' Both bank dates are paired with the longer BankEffectiveDateOfTermination names, not
        ' with identical ones.
        Me.FieldMappings.Add(New MailMergeFieldMapping("BankDateofTerminationPlus5", "BankEffectiveDateOfTerminationPlus5"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("BankDateofTermination", "BankEffectiveDateOfTermination"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VZipCode", "VZipCode"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine1", "VAddressLine1"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VAddressLine2", "VAddressLine2"))
        Me.FieldMappings.Add(New MailMergeFieldMapping("VCity", "VCity"))
        ' VState pairs with VStateCode, as in the other vendor address definitions.
        Me.FieldMappings.Add(New MailMergeFieldMapping("VState", "VStateCode"))

    End Sub


End Class
