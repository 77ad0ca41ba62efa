' Maps V_MONTHLY_TERMINATION_DETAIL onto a monthly termination detail list item. Each row names a
' participant by first name, last name and state WIC id, with termination reason, certification
' status, termination date and reported month, under its agency and clinic. GetMappings returns a
' new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
<System.Diagnostics.CodeAnalysis.SuppressMessage( _
      "Microsoft.Design", _
      "CA1053:StaticHolderTypesShouldNotHaveConstructors" _
   )> _
Public Class MonthlyTerminationDetailListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "V_MONTHLY_TERMINATION_DETAIL"

            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
            ' TermReasonCode is one character here, while the summary mapping allows two
            ' characters for the same TERMREASON column name.
            .Add(New FieldMapping("TermReasonCode", "TERMREASON", False, "String", DataType.String, 1))
            .Add(New FieldMapping("TermReasonDescription", "TERMREASONDESC", False, "String", DataType.String, 135))
            ' ReportedCYM is kept as a six-character string, not as a date.
            .Add(New FieldMapping("ReportedCYM", "REPORTEDCYM", False, "String", DataType.String, 6))
            .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 20))
            .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 25))
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
            ' The member WicStatus reads the CERTWICSTATUS column.
            .Add(New FieldMapping("WicStatus", "CERTWICSTATUS", False, "String", DataType.String, 1))
            .Add(New FieldMapping("CertTermDate", "CERTTERMDATE", False, "Date", DataType.Date))
            ' ClinicName and AgencyName take their values from ServiceSiteName and Name, the only
            ' mixed-case columns in this mapping.
            .Add(New FieldMapping("ClinicName", "ServiceSiteName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("AgencyName", "Name", False, "String", DataType.String, 50))

        End With

        Return objMappings
    End Function

End Class
End Namespace
