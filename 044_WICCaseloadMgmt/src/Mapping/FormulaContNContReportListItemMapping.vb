' Maps a second list item onto the same V_FORMULA_COMPLIANCE_ITEMS view that
' FormulaComplianceListItemMapping uses. It keeps the status, agency and site fields and twelve of
' the eighteen counts, and drops the six Special counts. GetMappings returns a new collection each
' call, built in an order that differs from the compliance mapping.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

    ''' <summary>
    ''' Defines the database schema mapping for the FormulaContNContReportListItem.
    ''' </summary>
    Public Class FormulaContNContReportListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim result As New FieldMappings

            With result
                ' The view name is the same string as in FormulaComplianceListItemMapping, so both
                ' mappings depend on the same view columns.
                .TableName = "V_FORMULA_COMPLIANCE_ITEMS"

                .Add(New FieldMapping("WicStatus", "WICStatus", False, "String", DataType.VarChar, 1))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.VarChar, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.VarChar, 3))
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.VarChar, 50))
                ' Only four Cont counts come here. CountContReadyMilk and CountContReadySoy are
                ' added after the NCont group.
                .Add(New FieldMapping("CountContMilkCon", "CountContMilkCon", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContMilkPow", "CountContMilkPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContSoyCon", "CountContSoyCon", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContSoyPow", "CountContSoyPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                'NContFood  
                .Add(New FieldMapping("CountNContMilkCon", "CountNContMilkCon", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContMilkPow", "CountNContMilkPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContReadyMilk", "CountNContReadyMilk", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContSoyCon", "CountNContSoyCon", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContSoyPow", "CountNContSoyPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContReadySoy", "CountNContReadySoy", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

                ' These two ready-to-feed Cont counts sit apart from the other Cont entries. If
                ' the order of entries matters to a consumer, moving them changes the field order
                ' of the item.
                .Add(New FieldMapping("CountContReadyMilk", "CountContReadyMilk", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContReadySoy", "CountContReadySoy", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

                ' ParticipationCYM is added last here, while the compliance mapping adds it sixth.
                ' With it, the collection holds 18 entries: 5 descriptive fields, 12 counts and
                ' this one.
                .Add(New FieldMapping("ParticipationCYM", "PARTICIPATIONCYM", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

            End With

            ' A new collection is built per call, so callers never share or change each other's
            ' copy.
            Return result
        End Function
    End Class

End Namespace
