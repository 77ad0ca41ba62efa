' Maps the V_FORMULA_COMPLIANCE_ITEMS view onto the formula compliance list item, with one row per
' WIC status, agency and service site. GetMappings returns a new FieldMappings with six
' descriptive entries followed by eighteen Int32 counts in three groups of six. Every count entry
' and ParticipationCYM carry the Numeric field type. Apart from PARTICIPATIONCYM, the column names
' match the property names character for character. FormulaContNContReportListItemMapping reads
' the same view through a separate collection with a subset of these columns, so a change to one
' mapping does not carry over to the other.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ''' <summary>
    ''' Defines the database schema mapping for the FormulaComplianceListItem.
    ''' </summary>
    Public Class FormulaComplianceListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim result As New FieldMappings
            With result
                .TableName = "V_FORMULA_COMPLIANCE_ITEMS"

                ' The status is a one-character string here, while the goal-setting mapping maps
                ' its WICSTATUS column as Int32.
                .Add(New FieldMapping("WicStatus", "WICStatus", False, "String", DataType.VarChar, 1))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.VarChar, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.VarChar, 3))
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.VarChar, 50))
                ' ParticipationCYM is the only entry here whose column name (PARTICIPATIONCYM) is
                ' in upper case, so it differs in case from its property name.
                .Add(New FieldMapping("ParticipationCYM", "PARTICIPATIONCYM", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

                ' The first group of six counts uses the Cont prefix and covers the MilkCon,
                ' MilkPow, ReadyMilk, SoyCon, SoyPow and ReadySoy columns.
                .Add(New FieldMapping("CountContMilkCon", "CountContMilkCon", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContMilkPow", "CountContMilkPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContReadyMilk", "CountContReadyMilk", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContSoyCon", "CountContSoyCon", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContSoyPow", "CountContSoyPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountContReadySoy", "CountContReadySoy", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

                ' The NCont group repeats the same six suffixes as the Cont group, so the two
                ' groups line up column for column.
                .Add(New FieldMapping("CountNContMilkCon", "CountNContMilkCon", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContMilkPow", "CountNContMilkPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContReadyMilk", "CountNContReadyMilk", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContSoyCon", "CountNContSoyCon", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContSoyPow", "CountNContSoyPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountNContReadySoy", "CountNContReadySoy", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

                ' The third group of six spells its names differently from the first two groups
                ' (MilkSpecialCont, ReadyMilkSpecial and so on). Any property that reads these
                ' columns has to use these names exactly as written.
                .Add(New FieldMapping("CountMilkSpecialCont", "CountMilkSpecialCont", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountMilkSpecialPow", "CountMilkSpecialPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountReadyMilkSpecial", "CountReadyMilkSpecial", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountSoySpecialCont", "CountSoySpecialCont", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountSoySpecialPow", "CountSoySpecialPow", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
                .Add(New FieldMapping("CountReadySoySpecial", "CountReadySoySpecial", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

            End With
            ' The returned collection holds 24 entries in total: 6 descriptive fields plus 3
            ' groups of 6 counts.
            Return result
        End Function
    End Class
End Namespace
