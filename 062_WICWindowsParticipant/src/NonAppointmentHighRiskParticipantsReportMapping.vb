' Maps seventeen fields for high-risk participants without appointments onto
' NonAppointmentHighRiskParticipants1. Most pairs match an upper-case name with a renamed
' counterpart, such as DATEOFBIRTH with DOB.
Imports WIC.Reporting

Public Class NonAppointmentHighRiskParticipantsReportMapping
    Inherits TTXTableMapping


    Public Sub New()
        MyBase.New("NonAppointmentHighRiskParticipants1", "NonApointmentHighRiskListItem")

        'Define the schema
        Dim fields(16) As TTXFieldMapping
        ' LastAppointmentDate pairs with AppointmentDate, so the second side drops the Last
        ' prefix.
        fields(0) = New TTXFieldMapping("LastAppointmentDate", "AppointmentDate")
        fields(1) = New TTXFieldMapping("MEMBERNAME", "ParticipantName")
        fields(2) = New TTXFieldMapping("STATEWICID", "StateWicID")
        fields(3) = New TTXFieldMapping("DATEOFBIRTH", "DOB")
        fields(4) = New TTXFieldMapping("MAILADDRESS", "MailAddress")
        fields(5) = New TTXFieldMapping("MAILCITY", "MailCity")
        fields(6) = New TTXFieldMapping("MAILSTATE", "MailState")
        fields(7) = New TTXFieldMapping("ZIPCODE", "MailZip")
        fields(8) = New TTXFieldMapping("PHONENUMBER", "PhoneNumber")
        fields(9) = New TTXFieldMapping("CERTEFFECTIVEDATE", "CertEffectiveDate")
        fields(10) = New TTXFieldMapping("CERTENDDATE", "CertEndDate")
        fields(11) = New TTXFieldMapping("HIGHRISKREASON", "HighRiskReason")
        ' WICSTATUS pairs with WicCategory; further down, NAME pairs with AgencyName and
        ' SERVICESITENAME with ClinicName. These renames must be updated together when either side
        ' changes.
        fields(12) = New TTXFieldMapping("WICSTATUS", "WicCategory")
        fields(13) = New TTXFieldMapping("AGENCYID", "AgencyID")
        fields(14) = New TTXFieldMapping("CLINICID", "ClinicID")
        fields(15) = New TTXFieldMapping("NAME", "AgencyName")
        fields(16) = New TTXFieldMapping("SERVICESITENAME", "ClinicName")
        TTXFieldMappings = fields

    End Sub
End Class
