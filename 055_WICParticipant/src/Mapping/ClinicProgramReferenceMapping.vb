' Maps only four columns of REFAGENCYCLINIC: the Identifier key plus description, service site and
' agency. It is the smaller counterpart of ClinicProgramReferenceListItemMapping over the same
' table, and each GetMappings call returns a new FieldMappings.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class ClinicProgramReferenceMapping
        Inherits DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "REFAGENCYCLINIC"

                ' The key is defined exactly as in the list-item mapping, so both mappings address
                ' rows by the same REFAGENCYID column.
                .Add(New FieldMapping("Identifier", "REFAGENCYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))

            End With

            Return mappings
        End Function

    End Class
End Namespace
