' Maps diet-intake age categories from DIAGECATEGORY. Each row has an Int32 key, a one-character
' WIC status, a description, an age method code, minimum and maximum ages, a sort value and audit
' columns. GetMappings returns a new collection on each call.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DietIntakeAgeCategoryMapping
        Inherits DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "DIAGECATEGORY"

                ' AgeCategoryId is the only field passed True and tagged Key. Other diet mappings
                ' refer to it through their DIAGECATEGORYID columns.
                .Add(New FieldMapping("AgeCategoryId", "DIAGECATEGORYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 30))
                .Add(New FieldMapping("AgeMethodCode", "AGEMETHOD", False, "String", DataType.String, 1))
                ' MinAge and MaxAge are plain Int32 values. No unit or inclusive bound is stated
                ' here, and that may depend on the AgeMethodCode value.
                .Add(New FieldMapping("MinAge", "MINAGE", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("MaxAge", "MAXAGE", False, "Int32", DataType.Int32, 0))
                ' SortValue is an ordinary Int32 field, separate from the key.
                .Add(New FieldMapping("SortValue", "SORTVALUE", False, "Int32", DataType.Int32, 0))
                ' These are the audit columns with their CreateUser, CreateDate, UpdateUser and
                ' UpdateDate field types.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.UpdateDate))


            End With

            Return mappings
        End Function

    End Class


End Namespace
