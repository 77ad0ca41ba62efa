' Maps peer-group price figures from the V_AVGMAXPRICE view. The fields are a peer group code, a
' food instrument type code of up to five characters, and maximum and average prices held as
' Decimal properties over currency columns. GetMappings returns a new mapping set on each call and
' attaches no generator or sort order.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities
Imports WIC.Vendor.BusinessLayer
Imports WIC.Vendor.BusinessObjects
Imports WIC.Vendor.Interface


Namespace Mapping
''' <summary>
''' Mapping for FSA average and maximum price Entity.
''' </summary>
''' <remarks>
''' --------------------------------------------------------------
''' Modification History
'''--------------------------------------------------------------
''' 06/01/11
'''v7.2	Changed field AvgPrice to AveragePrice
''' </remarks>
''' 

Public Class FoodItemPriceMapping
    Inherits MappingBase
#Region "Methods"
    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings

        With mappings
            .TableName = "V_AVGMAXPRICE"
            ' PeerGroupCode is the only field passed True as the third argument, and it is also
            ' marked Internal.
            .Add(New FieldMapping("PeerGroupCode", "PEERGROUP", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
            .Add(New FieldMapping("FoodInstrumentTypeCode", "FOODINSTRUMENTTYPE", False, "String", DataType.String, 5))
            .Add(New FieldMapping("MaxPrice", "MAXPRICE", False, "Decimal", BPDS.DataAccess.DataType.CurrencyDB, 0, FieldMapping.FieldTypeEnum.Internal))
            .Add(New FieldMapping("AveragePrice", "AVERAGEPRICE", False, "Decimal", BPDS.DataAccess.DataType.CurrencyDB, 0, FieldMapping.FieldTypeEnum.Internal))
        End With
        Return mappings
    End Function
#End Region
End Class
End Namespace
