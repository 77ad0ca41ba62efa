' Maps eighteen fields of TerminationNotice_ttx to same-named members of
' TerminationNoticeListItem. They cover the participant's name, StateWicId, gender and race,
' mailing address and phone, and termination reason, plus the fair hearing officer and agency
' contact details. TerminationNoticeReportDefinition uses it for the notice report.
Option Strict On
Option Explicit On

Imports WIC.Reporting

Public Class TerminationNoticeReportMapping
    Inherits TTXTableMapping

    Public Sub New()

        'this needs to match the table name in ttx
        MyBase.New("TerminationNotice_ttx", "TerminationNoticeListItem")

        ' TerminationNoticeAddressLabelsMapping reads the same four Mail names from this list item
        ' type, so renaming one of them on the list item affects both reports. The list is set
        ' only after MyBase.New, which must come first in a constructor.
        TTXFieldMappings = New TTXFieldMapping() _
                           {New TTXFieldMapping("FirstName", "FirstName"), _
                           New TTXFieldMapping("LastName", "LastName"), _
                            New TTXFieldMapping("MiddleInitial", "MiddleInitial"), _
                            New TTXFieldMapping("StateWicId", "StateWicId"), _
                            New TTXFieldMapping("Gender", "Gender"), _
                            New TTXFieldMapping("RaceEthnicity", "RaceEthnicity"), _
                            New TTXFieldMapping("MailAddress", "MailAddress"), _
                            New TTXFieldMapping("MailCity", "MailCity"), _
                            New TTXFieldMapping("MailState", "MailState"), _
                            New TTXFieldMapping("MailZip", "MailZip"), _
                            New TTXFieldMapping("Telephone", "Telephone"), _
                            New TTXFieldMapping("TerminationReason", "TerminationReason"), _
                             New TTXFieldMapping("FairHearingOfficerName", "FairHearingOfficerName"), _
                            New TTXFieldMapping("AgencyName", "AgencyName"), _
                            New TTXFieldMapping("AgencyAddress", "AgencyAddress"), _
                            New TTXFieldMapping("AgencyCity", "AgencyCity"), _
                            New TTXFieldMapping("AgencyZipCode", "AgencyZipCode"), _
                            New TTXFieldMapping("FairHearingOfficerTelephone", "FairHearingOfficerTelephone")}
    End Sub

End Class
