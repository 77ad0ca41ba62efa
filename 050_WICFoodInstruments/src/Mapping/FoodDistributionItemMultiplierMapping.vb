' Maps FoodDistributionItemMultiplier to the FOODDISTRIBUTIONITEMPRICEMULTIPLIER table. Each row
' pairs a DistributionItemId with a ChildDistributionItemId and a Mulitplier value. GetMappings
' returns a new FieldMappings per call. Unlike FoodDistributionItemMapping, no ValueGenerator is
' attached, and the audit columns follow the same InsertOnly/UpdateOnly tagging.
Namespace Mapping
    '''<summary>Mapping definition class for entity FoodDistributionItemMultiplier.</summary>
    Public Class FoodDistributionItemMultiplierMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        '''<summary>
        ''' Returns the field mappings for entity FoodDistributionItemMultiplier
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings

            mappings = New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings

                .TableName = "FOODDISTRIBUTIONITEMPRICEMULTIPLIER"

                ' Both item IDs and the multiplier pass True as the third argument and are tagged
                ' Key.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ChildDistributionItemId", "CHILDDISTRIBUTIONITEMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                ' The property name Mulitplier is spelled as shown and maps to the column
                ' MULTIPLIER, so code that refers to the property by name must use this spelling.
                ' It is a Double declared with DataType.NumberLong.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Mulitplier", "MULTIPLIER", True, "Double", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                ' CreateUserId and CreateDate carry InsertOnly tags, ModifyUserId and ModifyDate
                ' carry UpdateOnly tags, and both user IDs are limited to 20 characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.InsertOnlyDtTm))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DateTimeType, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateOnlyDtTm))

            End With

            Return mappings

        End Function

    End Class
End Namespace 'WIC.FoodInstruments.Mapping
