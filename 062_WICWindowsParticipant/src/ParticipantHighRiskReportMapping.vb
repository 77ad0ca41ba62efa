' Sets two base names and twenty-two name pairs. Most first names are upper case and many differ
' from their partners, so each pair has to be read individually rather than assumed to match.
' Slots 12 to 15 and 20 to 21 are the same six pairs that ParticipantsHighRiskSummaryMapping uses.
Imports WIC.Reporting

Public Class ParticipantHighRiskReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ParticipantHighRiskReport", "ParticipantHighRiskListItem")
        ' Bound 21 yields twenty-two slots, indexes 0 to 21.
        TTXFieldMappings = New TTXFieldMapping(21) {}
        TTXFieldMappings(0) = New TTXFieldMapping("MEMBERNAME", "ParticipantName")
        TTXFieldMappings(1) = New TTXFieldMapping("WICSTATUS", "WicCategory")
        TTXFieldMappings(2) = New TTXFieldMapping("DATEOFBIRTH", "DOB")
        TTXFieldMappings(3) = New TTXFieldMapping("PHONENUMBER", "PhoneNumber")
        TTXFieldMappings(4) = New TTXFieldMapping("STATEWICID", "StateWicID")
        TTXFieldMappings(5) = New TTXFieldMapping("HIGHRISKREASON", "HighRiskReason")
        TTXFieldMappings(6) = New TTXFieldMapping("APPOINTMENTTIME", "AppointmentTime")
        ' The first name "DESCRIPTION" is paired with "NextAppointment", so the two sides share no
        ' wording.
        TTXFieldMappings(7) = New TTXFieldMapping("DESCRIPTION", "NextAppointment")
        TTXFieldMappings(8) = New TTXFieldMapping("MAILADDRESS", "MailAddress")
        TTXFieldMappings(9) = New TTXFieldMapping("MAILCITY", "MailCity")
        TTXFieldMappings(10) = New TTXFieldMapping("MailSTATE", "MailState")
        ' "ZIPCODE" pairs with "MailZip", while the neighbouring mail pairs keep a MAIL prefix on
        ' both sides.
        TTXFieldMappings(11) = New TTXFieldMapping("ZIPCODE", "MailZip")
        TTXFieldMappings(12) = New TTXFieldMapping("AGENCYID", "AgencyID")
        ' "NAME" and "SERVICESITENAME" (slot 15) map to "AgencyName" and "ClinicName"
        ' respectively.
        TTXFieldMappings(13) = New TTXFieldMapping("NAME", "AgencyName")
        TTXFieldMappings(14) = New TTXFieldMapping("CLINICID", "ClinicID")
        TTXFieldMappings(15) = New TTXFieldMapping("SERVICESITENAME", "ClinicName")
        TTXFieldMappings(16) = New TTXFieldMapping("APPOINTMENTDATE", "AppointmentDate")
        TTXFieldMappings(17) = New TTXFieldMapping("CERTENDDATE", "CertEndDate")
        TTXFieldMappings(18) = New TTXFieldMapping("CERTEFFECTIVEDATE", "CertEffectiveDate")
        TTXFieldMappings(19) = New TTXFieldMapping("WithAppointment", "WithAppointment")
        ' "NumWithAppt" and "NumWOAppt" (next slot) pair with the longer
        ' ParticipantsWith/WithoutAppointment names.
        TTXFieldMappings(20) = New TTXFieldMapping("NumWithAppt", "ParticipantsWithAppointment")
        TTXFieldMappings(21) = New TTXFieldMapping("NumWOAppt", "ParticipantsWithoutAppointment")
    End Sub

End Class
