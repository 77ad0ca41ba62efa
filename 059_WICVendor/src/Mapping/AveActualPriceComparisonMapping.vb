' Maps rows of the V_AveActualPriceComparison view to properties and returns a new FieldMappings
' on each call. Each row pairs a peer group, food instrument type and food item with a vendor,
' plus redemption totals and a price.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

    ''' <summary>
    ''' Models the database mapping
    ''' </summary>    
    Public Class AveActualPriceComparisonMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "V_AveActualPriceComparison"
                ' PeerGroup is mapped here as a 50-character string, while the banking vendor file
                ' mapping reads a PeerGroup as Int32.
                .Add(New FieldMapping("PeerGroup", "PeerGroup", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("FoodInstrumentType", "FOODINSTRUMENTTYPE", False, "String", DataType.DbString, 5))
                ' The numeric entries are all Int32 with DbInt and pass no size argument.
                .Add(New FieldMapping("ItemQuantity", "ItemQUANTITY", False, "Int32", DataType.DbInt))
                .Add(New FieldMapping("FoodItem", "FoodItem", False, "String", DataType.DbString, 60))
                .Add(New FieldMapping("VendorID", "VendorID", False, "String", DataType.DbString, 6))
                .Add(New FieldMapping("TradeName", "TradeName", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("TotalRedeemed", "TotalRedeemed", False, "Int32", DataType.DbInt))
                .Add(New FieldMapping("RedeemedOvrAverage", "RedeemedOvrAverage", False, "Int32", DataType.DbInt))
                ' The property AvgPrice reads the AVGPrice column; the two names differ only in
                ' case.
                .Add(New FieldMapping("AvgPrice", "AVGPrice", False, "Int32", DataType.DbInt))


            End With

            Return map

        End Function

    End Class

End Namespace
