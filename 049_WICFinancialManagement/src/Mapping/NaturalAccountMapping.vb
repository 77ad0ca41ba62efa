' Describes how a natural account maps onto the NATURALACCOUNT table. One shared function builds a
' FieldMappings collection, names the table and adds one FieldMapping per property. Each mapping
' pairs a property with its column, .NET type name, database type and size, and the key and audit
' columns also get a field role.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    ''' <summary>
    ''' Maps NATURALACCOUNT, keyed by NaturalAccountCode alone, the only field passing True.
    ''' JournalEntry and the journal list view carry the same code.
    ''' </summary>
    Public Class NaturalAccountMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Creates a new collection on every call, so a caller that changes the result doesn't
        ''' affect what other callers get.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "NATURALACCOUNT"

                .Add(New FieldMapping("NaturalAccountCode", "NATURALACCTCD", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("NaturalAccountName", "NATURALACCTNAME", False, "String", DataType.Text, 50))
                .Add(New FieldMapping("NormalAccountBalanceCode", "NORMALACCTBALCD", False, "String", DataType.Text, 1))
                .Add(New FieldMapping("FinancialAccountTypeCode", "FINACCTTYPECD", False, "String", DataType.Text, 1))
                ' Both indicator properties are Boolean values stored in one-character text
                ' columns.
                .Add(New FieldMapping("IsAgencyRequired", "AGENCYREQDIND", False, "Boolean", DataType.Text, 1))
                .Add(New FieldMapping("IsMandatoryAccount", "MANDATORYACCTIND", False, "Boolean", DataType.Text, 1))
                ' Each of the four audit columns is tagged with its own FieldTypeEnum role. User
                ' ids allow 20 characters, while the two DateTime columns pass size 0.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function
    End Class
End Namespace
