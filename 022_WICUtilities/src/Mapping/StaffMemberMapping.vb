' Maps four staff member properties onto the V_STAFFMEMBER view. No column is flagged True and no
' sort is set, so this mapping names no key and leaves row order unfixed.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class StaffMemberMapping : Inherits MappingBase

#Region "Mapping"

        Public Shared Function GetMappings() As FieldMappings
            Dim targetTable As String = "V_STAFFMEMBER"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}


            ' The property name differs from the column here, since UserProfileId reads USERID;
            ' Name allows up to 101 characters.
            mappings.Add(New FieldMapping("UserProfileId", "USERID", False, "String", DataType.String, 20))
            mappings.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("Name", "NAME", False, "String", DataType.String, 101))

            Return mappings

        End Function

#End Region


    End Class
End Namespace
