' Maps a summary row of V_FOODINSTRUMENTPRINTS onto a print list item: a participant's state WIC
' id, first and last use dates and an instrument count. GetMappings rebuilds it as a new
' FieldMappings on each call.
Imports WIC.FoodInstruments.Components
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class FoodInstrumentPrintListItemMapping
    Inherits MappingBase

#Region " Map "

    Public Shared Function GetMappings() As FieldMappings
        Dim fiMaps As New FieldMappings


        With fiMaps
            .TableName = "V_FOODINSTRUMENTPRINTS"

            ' No entry carries the key flag, and no sort order is set.
            .Add(New FieldMapping("StateWicId", "StatewicId", False, "String", DataType.String, 8))

            .Add(New FieldMapping("FirstUseDate", "FirstUseDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("LastUseDate", "LastUseDate", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("FIcount", "FICount", False, "Int32", DataType.Decimal, 0))


        End With

        Return fiMaps
    End Function

#End Region
End Class
End Namespace
