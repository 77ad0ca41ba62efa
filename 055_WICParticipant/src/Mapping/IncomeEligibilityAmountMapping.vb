' Maps income eligibility amounts to the INCOMEELIGIBILITYAMOUNT table, with FiscalYear and
' HouseholdSize as the True-flagged pair, annual, monthly and weekly figures, and audit fields.
' Unlike the other mappings here, it also attaches a sort order to the FieldMappings it returns.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Common

Namespace Mapping

    Public Class IncomeEligibilityAmountMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fms As New FieldMappings
            Dim oc As New OrderbyClause

            With fms
                .TableName = "INCOMEELIGIBILITYAMOUNT"
                .Add(New FieldMapping("FiscalYear", "FISCALYEAR", True, "String", DataType.String, 4))
                .Add(New FieldMapping("HouseholdSize", "HOUSEHOLDSIZE", True, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("AnnualAmount", "ANNUALAMOUNT", False, "Decimal", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("MonthlyAmount", "MONTHLYAMOUNT", False, "Decimal", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("WeeklyAmount", "WEEKLYAMOUNT", False, "Decimal", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
                ' Sort keys are added by property name, FiscalYear first. Rows are therefore
                ' ordered by year, then by household size within a year. For example, one year's
                ' sizes 1, 2 and 3 come before the next year's size 1.
                oc.Add("FiscalYear", SortDirection.Ascending)
                oc.Add("HouseholdSize", SortDirection.Ascending)
                .OrderBy = oc
            End With

            Return fms
        End Function

    End Class
End Namespace
