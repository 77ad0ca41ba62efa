' Maps four enrollee count fields onto EnrolleesByCounty_TTX: state code, county, legal
' municipality and count. Each pair uses the same name on both sides.
Imports WIC.Reporting

Public Class EnrolleesByCountyReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("EnrolleesByCounty_TTX", "EnrolleesListItem")

        Dim fields(3) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("StateCode", "StateCode")
        fields(1) = New TTXFieldMapping("County", "County")
        fields(2) = New TTXFieldMapping("LegalMunicipality", "LegalMunicipality")
        fields(3) = New TTXFieldMapping("Count", "Count")
        TTXFieldMappings = fields

    End Sub
End Class
