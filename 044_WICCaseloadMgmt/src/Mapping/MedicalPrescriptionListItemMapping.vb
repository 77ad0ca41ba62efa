' Describes the result columns of [dbo].[uspReportGetMedicalPrescriptions] for a medical
' prescription list item. Agency, grantee and service site identifiers and names sit beside infant
' and women-and-child counts. Unlike most mappings in this folder, the class declares no base
' class.
Imports DRALENIA.BPDS.DataAccess
Namespace Mapping
<System.Diagnostics.CodeAnalysis.SuppressMessage( _
   "Microsoft.Design", _
   "CA1053:StaticHolderTypesShouldNotHaveConstructors" _
   )> _
Public Class MedicalPrescriptionListItemMapping

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            ' TableName here holds a bracketed, dbo-qualified object name rather than a V_ view
            ' name, and every member name matches its column name.
            .TableName = "[dbo].[uspReportGetMedicalPrescriptions]"

            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("Description", "Description", False, "String", DataType.String, 60))
            ' All three Int32 entries, including ParticipationCYM, are flagged
            ' AllowSpecifyDisplayString. ParticipationCYM is Int32 here but a six-character string
            ' in the trimester detail mapping.
            .Add(New FieldMapping("InfantCount", "InfantCount", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
            .Add(New FieldMapping("WomenChildCount", "WomenChildCount", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
            .Add(New FieldMapping("ParticipationCYM", "ParticipationCYM", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
            ' GranteeId allows 11 characters, longer than the three-character agency and site
            ' codes.
            .Add(New FieldMapping("GranteeId", "GranteeId", False, "String", DataType.String, 11))
            .Add(New FieldMapping("GranteeName", "GranteeName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.String, 50))

        End With

        Return objMappings
    End Function

End Class
End Namespace
