' Maps seven fields of a referring agency list item onto HowClientHeard_TTX with identical names.
' The fields cover agency, clinic, application date, how the client heard about WIC, and a
' quantity.
Imports WIC.Reporting

Public Class HowClientHeardReportDefinitionMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("HowClientHeard_TTX", "ReferringAgencyListItem")
        Dim fields(6) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("AgencyId", "AgencyId")
        fields(1) = New TTXFieldMapping("AgencyName", "AgencyName")
        fields(2) = New TTXFieldMapping("ApplicationDate", "ApplicationDate")
        fields(3) = New TTXFieldMapping("ClinicId", "ClinicId")
        fields(4) = New TTXFieldMapping("ClinicName", "ClinicName")
        fields(5) = New TTXFieldMapping("HowHeardAboutWic", "HowHeardAboutWic")
        fields(6) = New TTXFieldMapping("Quantity", "Quantity")
        TTXFieldMappings = fields
    End Sub
End Class
