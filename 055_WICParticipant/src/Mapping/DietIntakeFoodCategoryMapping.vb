' Reads food items per age category from the view V_Diet_FoodItems. It links a recommendation id,
' a food category id and an age category id to a recommended amount and a food description, with
' audit columns. Several fields are tagged Key, but only two are passed True.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DietIntakeFoodCategoryMapping
        Inherits DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "V_Diet_FoodItems"

                ' DiRecommendationID is tagged Key yet passed False. DiFoodCategoryID and
                ' mAgeCategoryID are the fields passed True.
                .Add(New FieldMapping("DiRecommendationID", "DIRECOMMENDATIONID", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("DiFoodCategoryID", "DIFOODCATEGORYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                ' The property is named mAgeCategoryID, not AgeCategoryId, so code addressing it
                ' by name must use this spelling.
                .Add(New FieldMapping("mAgeCategoryID", "DIAGECATEGORYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("RecommendedAmount", "RECOMMENDEDAMOUNT", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                ' FoodDescription uses the same name for both the property and the column, and is
                ' limited to 50 characters.
                .Add(New FieldMapping("FoodDescription", "FoodDescription", False, "String", DataType.String, 50))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            End With

            Return mappings
        End Function

    End Class


End Namespace
