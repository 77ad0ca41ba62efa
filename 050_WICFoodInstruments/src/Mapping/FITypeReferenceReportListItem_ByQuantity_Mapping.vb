Namespace Mapping
''' <summary>Mapping definition class for by Quantity entity FITypeReferenceReport.</summary>
Public Class FITypeReferenceReportListItemQuantityMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Returns the field mappings for entity FITypeReferenceReportListItem
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As DRALENIA.BPDS.DataAccess.FieldMappings

        mappings = New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings

            ' This has the same single-column shape as the by-type mapping, and only the view
            ' differs. No sort order is set, so row order is not fixed by this mapping.
            .TableName = "V_FI_TYPE_REFERENCE_BY_QUANTITY"

            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Sqltext", "SQLText", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 747))

        End With

        Return mappings

    End Function
End Class
End Namespace 'WIC.FoodInstruments.Mapping
