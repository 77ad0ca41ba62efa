' Returns a new mapping set on each call holding one integer entry that links the foodinstrumentId
' property to the FoodinstrumentId column.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class FoodInstrumentMapping
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.Mappings
            Dim foodinstrumentMappings As New DRALENIA.BPDS.DataAccess.Mappings

            Dim foodinstrumentIdMap As PropertyMap = New PropertyMap("foodinstrumentId", "FoodinstrumentId", SqlDbType.Int)
            foodinstrumentMappings.Add(foodinstrumentIdMap)

            Return foodinstrumentMappings
        End Function
    End Class
End Namespace
