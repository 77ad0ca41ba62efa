' Maps the V_ClassEnrollments view to list items for members enrolled in a class schedule,
' carrying name, household, WIC category and one telephone number.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
    Public Class ClassEnrollmentListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings()

            With mappings
                .TableName = "V_ClassEnrollments"

                ' ClassScheduleId and StateWicId are the two entries passing True as the third
                ' argument, so a row is distinguished by the pair, not by either alone.
                .Add(New FieldMapping("ClassScheduleId", "ClassScheduleId", True, "Integer", DataType.Int32, 0, FieldMapping.FieldTypeEnum.LookupCode))
                .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.String, 25))
                .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.String, 20))
                ' ClientName is mapped with length 1.
                .Add(New FieldMapping("ClientName", "ClientName", False, "String", DataType.String, 1))
                .Add(New FieldMapping("StateWicId", "StateWicId", True, "String", DataType.String, 8))
                .Add(New FieldMapping("HouseholdId", "HouseholdId", False, "String", DataType.String, 8))
                .Add(New FieldMapping("WicCategory", "WicCategory", False, "String", DataType.String, 1))
                ' The Telephone property reads only the Telephone1 column, with length 10.
                .Add(New FieldMapping("Telephone", "Telephone1", False, "String", DataType.String, 10))
            End With

            Return mappings
        End Function

    End Class
End Namespace
