' Maps V_INCOME_GUIDELINES, whose columns are all upper case, onto an income guideline list item.
' GetMappings returns a newly built FieldMappings each time.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
<System.Diagnostics.CodeAnalysis.SuppressMessage(
      "Microsoft.Design",
      "CA1053:StaticHolderTypesShouldNotHaveConstructors"
      )> _
Public Class IncomeGuidelineListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "V_INCOME_GUIDELINES"

            ' FiscalYear is kept as a four-character string. Household size and the four poverty
            ' columns are Int32 with length 0 and carry no AllowSpecifyDisplayString flag, unlike
            ' the eligibility mapping.
            .Add(New FieldMapping("FiscalYear", "FISCALYEAR", False, "String", DataType.String, 4))
            .Add(New FieldMapping("HouseholdSize", "HOUSEHOLDSIZE", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Poverty100", "POVERTY100", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Poverty133", "POVERTY133", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Poverty170", "POVERTY170", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Poverty185", "POVERTY185", False, "Int32", DataType.Int32, 0))
        End With

        Return objMappings
    End Function

End Class
End Namespace
