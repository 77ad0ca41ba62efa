' Maps eight name and mailing-address fields for certification-due labels. It pairs upper-case
' names with differently named counterparts, such as MAILADDRESS with HouseHoldAddress.
Imports WIC.Reporting

Public Class CertificationDueDetailLabelReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("CertDueDetailLabel", "CertificationDueDetailLabelItem")

        'Define the schema
        Dim fields(7) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("PARTICIPANTID", "ParticipantID")
        ' MIDDLEINITIAL is paired with MiddleName rather than a same-named field, so the two sides
        ' are not interchangeable.
        fields(1) = New TTXFieldMapping("MIDDLEINITIAL", "MiddleName")
        fields(2) = New TTXFieldMapping("MAILADDRESS", "HouseHoldAddress")
        fields(3) = New TTXFieldMapping("MAILCITY", "HouseHoldCity")
        fields(4) = New TTXFieldMapping("MAILSTATE", "HouseholdState")
        fields(5) = New TTXFieldMapping("MAILZIP", "HouseholdZip")
        fields(6) = New TTXFieldMapping("LASTNAME", "LastName")
        fields(7) = New TTXFieldMapping("FIRSTNAME", "FirstName")
        TTXFieldMappings = fields

    End Sub
End Class
