' Maps rows of the V_FOODCATEGORY view to FoodCategoryListItem. A fresh FieldMappings is returned
' on each call with no sort order set, so rows arrive in whatever order the query yields.
Namespace Mapping
    '''<summary>Mapping definition class for entity FoodCategoryListItem.</summary>
    Public Class FoodCategoryListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        '''<summary>
        ''' Returns the field mappings for entity FoodCategoryListItem
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings

            mappings = New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings

                .TableName = "V_FOODCATEGORY"

                ' FoodItemId is tagged Key, the only FieldTypeEnum used in this mapping; the other
                ' fields take the overload without one.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodItemId", "FOODITEMID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NumberLong, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Key))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 93))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 1))
                ' Active is typed Boolean over a one-character Text column, whereas WicStatus,
                ' which has the same column shape, stays a String.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Active", "ACTIVE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Text, 1))

            End With

            Return mappings

        End Function

    End Class
End Namespace 'WIC.FoodInstruments.Mapping
