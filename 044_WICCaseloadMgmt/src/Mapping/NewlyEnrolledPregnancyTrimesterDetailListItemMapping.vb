' Maps agency, state and race codes and names, plus twelve Int32 trimester counts and a
' participation month, onto a newly enrolled pregnancy trimester detail list item. GetMappings
' builds a new FieldMappings on each call and returns it.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' This class holds a DAO mapping for accessing contents from the 
''' table v_NEWLY_ENROLLED_PREGNANCY_TRIMESTER_DETAIL
''' </summary>
<System.Diagnostics.CodeAnalysis.SuppressMessage( _
      "Microsoft.Design", _
      "CA1053:StaticHolderTypesShouldNotHaveConstructors" _
      )> _
        Public Class NewlyEnrolledPregnancyTrimesterDetailListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "V_NEWLY_ENROLLED_PREGNANCY_TRIMESTER_DETAIL"

            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
            ' StateCode reads StateCd as a two-character string; the other member names match
            ' their columns.
            .Add(New FieldMapping("StateCode", "StateCd", False, "String", DataType.String, 2))
            .Add(New FieldMapping("RaceCode", "RaceCode", False, "String", DataType.String, 3))
            .Add(New FieldMapping("RaceName", "RaceName", False, "String", DataType.String, 135))
            ' The trimester counts form three groups, Trimester1x, Trimester2x and Trimester3x,
            ' each with the suffixes 1, 2, 3 and N. All twelve are Int32 with length 0 and no
            ' field type flag.
            .Add(New FieldMapping("Trimester11", "Trimester11", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester12", "Trimester12", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester13", "Trimester13", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester1N", "Trimester1N", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester21", "Trimester21", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester22", "Trimester22", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester23", "Trimester23", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester2N", "Trimester2N", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester31", "Trimester31", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester32", "Trimester32", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester33", "Trimester33", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Trimester3N", "Trimester3N", False, "Int32", DataType.Int32, 0))
            ' ParticipationCYM is a six-character string here, whereas the medical prescription
            ' and migrant mappings declare the same member name as Int32.
            .Add(New FieldMapping("ParticipationCYM", "ParticipationCYM", False, "String", DataType.String, 6))
        End With

        Return objMappings
    End Function

End Class
End Namespace
