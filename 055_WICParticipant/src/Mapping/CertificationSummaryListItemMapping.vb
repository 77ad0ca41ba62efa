' Builds the field list for certification summary list items read from the V_CERT_SUMMARY view:
' the certification id and its start, end and effective dates.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class CertificationSummaryListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        With mappings
            .TableName = "V_CERT_SUMMARY"
            ' Here CertificationId is passed False as the third argument, unlike the CERTCONTACT
            ' mappings, and the view's start and end columns lack the CERT prefix.
            .Add(New FieldMapping("CertificationId", "CERTIFICATIONID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Standard))
            .Add(New FieldMapping("StartDate", "STARTDATE", False, "Date", DataType.DbDate))
            .Add(New FieldMapping("EndDate", "ENDDATE", False, "Date", DataType.DbDate))
            .Add(New FieldMapping("CertEffectiveDate", "CERTEFFECTIVEDATE", False, "Date", DataType.DbDate))
        End With
        Return mappings
    End Function

End Class
End Namespace
