' Maps the columns of V_JOURNAL_LIST to list item properties and fixes the order in which rows are
' sorted. GetMappings creates a new FieldMappings and OrderbyClause on each call, adds every
' column mapping, and then attaches the sort clause before returning, so each caller gets its own
' copy. No entry here passes True as the third argument, and none carries an audit field type.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class JournalListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings()
            ' The clause is filled and attached only after all field entries have been added.
            Dim orderby As New OrderbyClause

            With mappings
                .TableName = "V_JOURNAL_LIST"

                ' Property and column names are identical except for three pairs: JournalTypeCode
                ' maps to JournalType, DebitCreditCode to DebitCredit, and IsPostPeriod to
                ' PostPeriod.
                .Add(New FieldMapping("AccountingYear", "AccountingYear", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("AccountingPeriod", "AccountingPeriod", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("JournalStatusCode", "JournalStatusCode", False, "String", DataType.Text, 1))
                .Add(New FieldMapping("PostedDate", "PostedDate", False, "Date", DataType.DateTime, FieldMapping.Zero))
                .Add(New FieldMapping("ValueTypeCode", "ValueTypeCode", False, "String", DataType.Text, 2))
                .Add(New FieldMapping("JournalTypeCode", "JournalType", False, "String", DataType.Text, 2))
                .Add(New FieldMapping("JournalId", "JournalId", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("JournalSeq", "JournalSeq", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("TransactionDate", "TransactionDate", False, "Date", DataType.DateTime, FieldMapping.Zero))
                .Add(New FieldMapping("TransactionDescription", "TransactionDescription", False, "String", DataType.Text, 200))
                .Add(New FieldMapping("TransactionAmount", "TransactionAmount", False, "Decimal", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("DebitCreditCode", "DebitCredit", False, "String", DataType.Text, 1))
                ' As in the journal entry mapping, a Boolean property sits on a one-character text
                ' column.
                .Add(New FieldMapping("IsPostPeriod", "PostPeriod", False, "Boolean", DataType.Text, 1))
                .Add(New FieldMapping("FundName", "FundName", False, "String", DataType.Text, 120))
                .Add(New FieldMapping("FinancialAccountName", "FinancialAccountName", False, "String", DataType.Text, 50))
                .Add(New FieldMapping("NaturalAccountName", "NaturalAccountName", False, "String", DataType.Text, 50))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.Text, 50))
                ' CreateUserId is a plain ten-character text field here, with no CreateUser field
                ' type, whereas the table mappings give CREATEUSERID a length of 20.
                .Add(New FieldMapping("CreateUserId", "CreateUserId", False, "String", DataType.Text, 10))
                .Add(New FieldMapping("FundId", "FundId", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("FinancialAccountCode", "FinancialAccountCode", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("NaturalAccountCode", "NaturalAccountCode", False, "Int32", DataType.Numeric, FieldMapping.Zero, FieldMapping.FieldTypeEnum.PrimaryKey))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.Text, 3))

                ' Rows sort by JournalId and then by JournalSeq within a journal, both ascending.
                ' For example, journal 7 with sequences 2 and 1 comes back as 7/1 then 7/2, ahead
                ' of every row of journal 8. These strings match both the property and the column
                ' names of those entries, so a rename on either side needs checking here.
                orderby.Add("JournalId", SortDirection.Ascending)
                orderby.Add("JournalSeq", SortDirection.Ascending)

                ' Without this assignment the clause built above would be dropped and no ordering
                ' would be attached to the mappings.
                mappings.OrderBy = orderby


            End With

            Return mappings
        End Function

    End Class
End Namespace
