' Maps diet recommendations read from V_Diet_Recommendations. It first configures a ValueGenerator
' that calls the GetNextValue stored procedure to supply DiRecommendationID. That generator is
' attached to the DiRecommendationID field in place of a field type. The remaining fields link the
' recommendation to an age category, an amount, a reported value, a food description and a
' participant contact.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DietRecommendationMapping
        Inherits DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            ' A new generator is built on every call, together with the mappings, so no generator
            ' state is shared between callers.
            Dim valueGenSerialNo As New ValueGenerator

            With valueGenSerialNo
                .By() = ValueGenerator.Method.StoredProcedure
                .Function() = "GetNextValue"
                .Parameters.Add("SerialNo", "SerialNo")
                ' The identity name is read when GetMappings runs, not when a row is saved.
                ' Building the mappings therefore needs a current principal with an identity, and
                ' it records whoever is current at that moment.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("DiRecommendationID", "")
                ' The generator is set to CreateOnly mode and writes its result to the
                ' DiRecommendationID property named below.
                .On() = ValueGenerator.Mode.CreateOnly
                .OutputPropertyName() = "DiRecommendationID"
            End With

            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "V_Diet_Recommendations"

                ' This is the only field built with the generator instead of a FieldTypeEnum
                ' value. AgeCategoryID is the only field passed True.
                .Add(New FieldMapping("DiRecommendationID", "DIRECOMMENDATIONID", False, "Int32", DataType.Int32, 0, valueGenSerialNo))
                .Add(New FieldMapping("AgeCategoryID", "DIAGECATEGORYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("RecommendedAmount", "RECOMMENDEDAMOUNT", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("Reported", "Reported", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("FoodDescription", "FoodDescription", False, "String", DataType.String, 50))
                .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 10))
                .Add(New FieldMapping("ContactDate", "ContactDate", False, "Date", DataType.Date, 0))


            End With

            Return mappings
        End Function

    End Class


End Namespace
