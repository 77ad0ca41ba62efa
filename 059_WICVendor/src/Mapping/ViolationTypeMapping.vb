' Maps VIOLATIONTYPE rows onto a violation type object. GetMappings returns a new FieldMappings
' with the table name, a two-part identifier, the description and numeric rule columns, the four
' audit columns, and an ACTIVE column placed last.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class ViolationTypeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "VIOLATIONTYPE"
                ' CATEGORY and VIOLATIONTYPEID are the only entries with the third argument True.
                ' VIOLATION stores the same pair in its own CATEGORY and VIOLATIONTYPEID columns.
                .Add(New FieldMapping("Category", "CATEGORY", True, "String", DataType.String, 20))
                .Add(New FieldMapping("ViolationTypeId", "VIOLATIONTYPEID", True, "String", DataType.String, 3))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 135))
                ' All four numeric columns in this mapping are marked NullIfZero.
                .Add(New FieldMapping("SanctionPoints", "SANCTIONPOINTS", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                .Add(New FieldMapping("DaysToApply", "DAYSTOAPPLY", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                ' IsFormulaUsed names Boolean as its object type while its column is a
                ' one-character string, so turning the stored character into a Boolean is left to
                ' the FieldMapping layer.
                .Add(New FieldMapping("IsFormulaUsed", "USEFORMULA", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("DaysToDisqualification", "DAYSDQ", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                .Add(New FieldMapping("SortValue", "SORTVALUE", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))

                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateByUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateByDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateByUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateByDate))

                ' Active is declared as a one-character String on both sides, unlike
                ' IsFormulaUsed.
                .Add(New FieldMapping("Active", "ACTIVE", False, "String", DataType.String, 1))
            End With

            Return MyFieldMappings
        End Function

    End Class
End Namespace
