' Describes four fields of V_PARTICIPANTSUMMARY_FOODINSTRUMENTS keyed by participant StateWicId,
' and sets a two-field sort on the mappings' OrderBy list. No field passes True as the flag, has a
' generator or carries an audit tag.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
Public Class PrtFoodInstrumentListItemMapping
   Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings

        ' note that there is an underscore at the end, then mappings get initialized
        Dim mappings As New FieldMappings _
            With {.TableName = "V_PARTICIPANTSUMMARY_FOODINSTRUMENTS"}

        Dim orderByClause As New OrderbyClause

        mappings.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataAccess.DataType.String, 8))

        ' TotalFoodInstruments is the only field tagged ForeignKey in this mapping.
        mappings.Add(New FieldMapping("TotalFoodInstruments", "TotalFoodInstruments", False, "Int32", DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.ForeignKey))

        mappings.Add(New FieldMapping("LastUseDate", "LastUseDate", False, "Date", DataAccess.DataType.Date, 0))

        mappings.Add(New FieldMapping("FirstUseDate", "FirstUseDate", False, "Date", DataAccess.DataType.Date, 0))

        ' Sort fields.
        With mappings.OrderBy
            ' The names are added in sequence, so FirstUseDate comes before LastUseDate in the
            ' OrderBy list. Both match the names given to the mapped properties.
            .Add("FirstUseDate")
            .Add("LastUseDate")

            ' Done.
        End With

        Return mappings
    End Function
End Class
End Namespace
