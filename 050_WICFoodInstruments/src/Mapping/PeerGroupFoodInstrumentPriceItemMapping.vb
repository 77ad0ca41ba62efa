' Builds the field-to-column mapping for the PEERGROUPFOODINSTTYPEPRICE table, which
' PeerGroupFoodInstrumentPriceItem.InitObject assigns to its FieldMappings and loads into
' FieldValues. Each entry pairs a property name of that business object with a column, a type
' name, a DataType and a length, and the four audit entries also carry a FieldTypeEnum tag. String
' entries pass their column length (5 or 20), and the numeric and date entries pass 0.
Imports  DRALENIA.BPDS.DataAccess.FieldMapping
Imports  DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class PeerGroupFoodInstrumentPriceItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region " Public Methods "
    ''' <summary>
    ''' A new FieldMappings is built on every call, so a caller that changes the returned object
    ''' does not affect what any other caller receives.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        Dim mappings As New FieldMappings
        With mappings
            .TableName = "PEERGROUPFOODINSTTYPEPRICE"

            ' Only this entry and the peer-group entry below pass True as the third argument;
            ' every other entry passes False.
            .Add(New FieldMapping("FoodInstrumentTypeCode", _
                                  "FOODINSTRUMENTTYPE", _
                                  True, _
                                  "String", _
                                  DataType.String, _
                                  5))
            .Add(New FieldMapping("PeerGroupCode", _
                                  "PEERGROUP", _
                                  True, _
                                  "Int32", _
                                  DataType.Int32, _
                                  0))
            ' Property and column names differ here: AveragePrice maps to AVGPRICE, and MaxPrice
            ' below maps to PRICE, so a column rename changes only the second argument.
            .Add(New FieldMapping("AveragePrice", _
                                  "AVGPRICE", _
                                  False, _
                                  "Decimal", _
                                  DataType.Int32, _
                                  0))
            .Add(New FieldMapping("MaxPrice", _
                                  "PRICE", _
                                  False, _
                                  "Decimal", _
                                  DataType.Int32, _
                                  0))
            ' The four audit entries each carry a distinct FieldTypeEnum audit tag, and the two
            ' user-id strings pass length 20.
            .Add(New FieldMapping("CreateUserId", _
                                  "CREATEUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldTypeEnum.IsaAuditCreateUserId))
            .Add(New FieldMapping("CreateDate", _
                                  "CREATEDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0, _
                                  FieldTypeEnum.IsaAuditCreateDate))
            .Add(New FieldMapping("ModifyUserId", _
                                  "MODIFYUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldTypeEnum.IsaAuditModifyUserId))
            .Add(New FieldMapping("ModifyDate", _
                                  "MODIFYDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0, _
                                  FieldTypeEnum.IsaAuditModifyDate))
            ' Unlike the two audit dates above it, this date entry carries no FieldTypeEnum tag.
            .Add(New FieldMapping("EffectivePriceDate", _
                                  "EFFECTIVEPRICEDATE", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0))
        End With

        Return mappings

    End Function

#End Region

End Class
End Namespace
