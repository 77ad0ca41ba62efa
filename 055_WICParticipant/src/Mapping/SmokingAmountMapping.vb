' Builds the list pairing each property with its SMOKINGAMOUNT column, giving a type, a length
' and, for some, a handling kind.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class SmokingAmountMapping
    Inherits MappingBase

    ''' <summary>
    ''' Creates a new FieldMappings on every call, so each caller gets its own list.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "SMOKINGAMOUNT"
            ' Only this entry passes True as the third argument; non-string entries give length 0.
            .Add(New FieldMapping("SmokingAmountId", "SMOKINGAMOUNTID", True, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 30))
            ' Property names differ from the MINIMUM and MAXIMUM columns, and both are tagged
            ' Not_Updated.
            .Add(New FieldMapping("MinimumValue", "MINIMUM", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("MaximumValue", "MAXIMUM", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            ' The four audit columns are tagged by kind: create or modify user and date.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDttm))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDttm))
        End With

        Return map
    End Function

End Class
End Namespace
