' Maps V_MIGRANT_ENROLLMENT onto a migrant report list item. Agency, priority and race/ethnicity
' codes sit alongside counts of pregnant, breastfed, non-breastfed, infant and child participants.
' GetMappings builds and returns a new FieldMappings on every call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
<System.Diagnostics.CodeAnalysis.SuppressMessage(
      "Microsoft.Design",
      "CA1053:StaticHolderTypesShouldNotHaveConstructors"
      )> _
Public Class MigrantReportListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "V_MIGRANT_ENROLLMENT"

            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.String, 50))
            ' Several member names differ from their columns; for example, PriorityCode reads
            ' PRIORITY and CountInfant reads COUNTINFANTS. An edit to the view must update the
            ' second argument, not the member name.
            .Add(New FieldMapping("PriorityCode", "PRIORITY", False, "String", DataType.String, 1))
            ' RaceEthencityCode is spelled as shown and reads the three-character RACEETHNICITY
            ' column, while RACEDESC holds up to 135 characters.
            .Add(New FieldMapping("RaceEthencityCode", "RACEETHNICITY", False, "String", DataType.String, 3))
            .Add(New FieldMapping("RaceDesc", "RACEDESC", False, "String", DataType.String, 135))
            .Add(New FieldMapping("CountPregnant", "COUNTPREGNANT", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("CountBreastFed", "COUNTBREASTFED", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("CountNonBreastFed", "COUNTNONBREASTFED", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("CountInfant", "COUNTINFANTS", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("CountChildren", "COUNTCHILDREN", False, "Int32", DataType.Int32, 0))
            ' ParticipationCYM is the only entry here flagged AllowSpecifyDisplayString. Its
            ' column name is mixed case, unlike the upper-case columns above it.
            .Add(New FieldMapping("ParticipationCYM", "ParticipationCYM", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
        End With

        Return objMappings
    End Function

End Class
End Namespace
