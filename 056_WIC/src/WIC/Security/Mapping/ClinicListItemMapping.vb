' Maps clinic list items onto the V_CLINICLOCATIONS view, exposing the service site id and name as
' ClinicId and ClinicName; a fresh set is built on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security.Mapping
    Public Class ClinicListItemMapping : Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
#Region "Constructors"
        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_CLINICLOCATIONS"
                .Add(New FieldMapping("AgencyId", "AGENCYId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ClinicName", "SERVICESITENAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ClinicId", "SERVICESITEID", False, "String", DataType.String, 3))
                ' LocationId is tagged Linked, and no field in this set is flagged as a key.
                .Add(New FieldMapping("LocationId", "LOCATIONID", False, "Int32", DataType.Int32, 9, FieldMapping.FieldTypeEnum.Linked))
            End With

            Return mappings
        End Function
#End Region
    End Class
End Namespace
