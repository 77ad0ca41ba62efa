' Describes how JOURNALENTRY columns line up with object properties for the shared data access
' layer. GetMappings builds a new FieldMappings on every call, sets the table name, and adds one
' FieldMapping per column in a fixed order. Nothing is kept between calls, so a caller that
' changes the returned list does not affect later callers.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class JournalEntryMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "JOURNALENTRY"

                ' JournalId and JournalEntrySequence are the only entries here with True as the
                ' third argument. The other numeric identifiers below pass False but still carry
                ' the PrimaryKey field type.
                .Add(New FieldMapping("JournalId", "JRNLID", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("JournalEntrySequence", "JRNLENTRYSEQ", True, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("FundId", "FUNDID", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("FinancialAccountCode", "FINACCTCD", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("NaturalAccountCode", "NATURALACCTCD", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                ' AgencyId is three-character text, the same length the journal list mapping gives
                ' its AgencyId column.
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.Text, 3))
                .Add(New FieldMapping("TransactionDate", "TRANDT", False, "Date", DataType.DateTime, FieldMapping.Zero))
                .Add(New FieldMapping("TransactionAmount", "TRANAMT", False, "Decimal", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("DebitCreditCode", "DEBITCREDITCD", False, "String", DataType.Text, 1))
                .Add(New FieldMapping("TransactionDescription", "TRANDESC", False, "String", DataType.Text, 200))
                .Add(New FieldMapping("TransactionReference", "TRANREF", False, "String", DataType.Text, 20))
                ' The property side is declared Boolean while the column side is one-character
                ' text, so conversion between the two is left to the mapping layer.
                .Add(New FieldMapping("IsPostPaid", "POSTPERIODIND", False, "Boolean", DataType.Text, 1))
                ' The four audit entries carry the CreateUser, CreateDate, ModifyUser and
                ' ModifyDate field types and pass a literal 0 rather than FieldMapping.Zero in the
                ' sixth position.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Text, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function
    End Class
End Namespace
