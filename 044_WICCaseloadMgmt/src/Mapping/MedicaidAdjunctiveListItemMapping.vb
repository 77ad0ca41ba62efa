' Maps the counts in V_MEDICAID_ADJUNCTIVE_ITEMS onto a list item keyed by agency and service site
' codes. Each participant category has a plain count and a Med-prefixed counterpart, and the month
' comes from CertEffectiveDateCYM. GetMappings builds and returns a new FieldMappings on each
' call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
<System.Diagnostics.CodeAnalysis.SuppressMessage( _
      "Microsoft.Design", _
      "CA1053:StaticHolderTypesShouldNotHaveConstructors" _
      )> _
        Public Class MedicaidAdjunctiveListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "V_MEDICAID_ADJUNCTIVE_ITEMS"

            ' AgencyId and ServiceSiteId are three-character strings, the same length used for
            ' these codes in the other mappings here.
            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String, 3))
            ' InfantCount is the one count whose member name differs from its column, CountInfant.
            ' The other counts reuse the column name unchanged.
            .Add(New FieldMapping("InfantCount", "CountInfant", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Child12Cnt", "Child12Cnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Child23Cnt", "Child23Cnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Child34Cnt", "Child34Cnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("Child45Cnt", "Child45Cnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("PregnantCnt", "PregnantCnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("BreastFedCnt", "BreastFedCnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("NonBreastFedCnt", "NonBreastFedCnt", False, "Int32", DataType.Int32, 0))
            ' The eight Med-prefixed entries mirror the eight plain counts above one for one, so
            ' keep the two groups parallel. Note that MedBreastfedCnt and MedNonBreastfedCnt use a
            ' lower-case "fed", unlike BreastFedCnt and NonBreastFedCnt.
            .Add(New FieldMapping("MedInfantCnt", "MedInfantCnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("MedChild12Cnt", "MedChild12Cnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("MedChild23Cnt", "MedChild23Cnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("MedChild34Cnt", "MedChild34Cnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("MedChild45Cnt", "MedChild45Cnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("MedPregnantCnt", "MedPregnantCnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("MedBreastfedCnt", "MedBreastfedCnt", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("MedNonBreastfedCnt", "MedNonBreastfedCnt", False, "Int32", DataType.Int32, 0))
            ' CertEffectiveDateCYM is carried with DataType.String and a length of 6.
            .Add(New FieldMapping("CertEffectiveDateCYM", "CertEffectiveDateCYM", False, "Date", DataType.String, 6))

        End With

        Return objMappings
    End Function

End Class
End Namespace
