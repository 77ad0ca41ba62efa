' Maps the USDAFoodPackageListItem entity onto the V_USDA_FOODPACKAGE view. GetMappings builds a
' new FieldMappings object on each call with three columns: an instrument type code, a client id
' and a date.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class USDAFoodPackageListItemMapping
        Inherits MappingBase
        ''' <summary>
        ''' Returns the mappings for USDAFoodPackageListItem entity
        ''' </summary>
        ''' <returns>The <see cref="FieldMappings">field mappings</see> for USDAFoodPackageListItem entity.</returns>
        Public Shared Function GetMappings() As FieldMappings
            Dim fieldMappings As New FieldMappings()

            With fieldMappings
                .TableName = "V_USDA_FOODPACKAGE"
                ' FoodInstrumentTypeCode reads the FOODINSTRUMENTTYPE column, up to 10 characters.
                .Add(New FieldMapping("FoodInstrumentTypeCode", "FOODINSTRUMENTTYPE", False, "String", DataType.String, 10))
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                ' ParticipationDate is the only mapping in this view that passes a field type, and
                ' that field type is ModifyDate.
                .Add(New FieldMapping("ParticipationDate", "PARTICIPATIONDATE", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return fieldMappings
        End Function
    End Class
End Namespace
