' Maps the result columns of [dbo].[uspReportGetMedicalPrescriptionsRxExpiration], which carry
' participant, physician, agency, grantee and service site details with a prescription end date
' and a last date to use. GetMappings returns a freshly built FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
<System.Diagnostics.CodeAnalysis.SuppressMessage( _
   "Microsoft.Design", _
   "CA1053:StaticHolderTypesShouldNotHaveConstructors" _
   )> _
Public Class MedicalPrescriptionRxExpirationListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "[dbo].[uspReportGetMedicalPrescriptionsRxExpiration]"

            ' StateWicId is the only entry whose column name, STATEWICID, is upper case. Every
            ' other column here matches its member name exactly.
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.String, 50))
            ' PrescriptionEndDate and LastDateToUse use DataType.Date and pass no length argument,
            ' so they rely on the shorter FieldMapping constructor overload.
            .Add(New FieldMapping("PrescriptionEndDate", "PrescriptionEndDate", False, "Date", DataType.Date))
            .Add(New FieldMapping("ParticipantName", "ParticipantName", False, "String", DataType.String, 100))
            .Add(New FieldMapping("Description", "Description", False, "String", DataType.String, 60))
            .Add(New FieldMapping("GranteeId", "GranteeId", False, "String", DataType.String, 11))
            .Add(New FieldMapping("GranteeName", "GranteeName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("LastDateToUse", "LastDateToUse", False, "Date", DataType.Date))
            .Add(New FieldMapping("PhysicianName", "PhysicianName", False, "String", DataType.String, 100))
            ' Reason allows up to 4000 characters, the largest length in any mapping in this
            ' document.
            .Add(New FieldMapping("Reason", "Reason", False, "String", DataType.String, 4000))

        End With

        Return objMappings
    End Function

End Class
End Namespace
