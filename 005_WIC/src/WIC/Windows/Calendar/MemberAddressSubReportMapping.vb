' Maps the MemberAddress_TTX table to MemberAddressInfoListItem properties. The appointment notice
' letter definition uses it for its ApptNoticeMemAddr subreport.
Imports WIC.Participant
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
	Public Class MemberAddressSubReportMapping
		Inherits TTXTableMapping

		Public Sub New()
            MyBase.New("MemberAddress_TTX", "MemberAddressInfoListItem")

            ' Unlike the household labels mapping, each pair here keeps the Mail-prefixed names on
            ' both sides, and Telephone and MemberName are added.
            Me.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("FirstName", "FirstName"), New TTXFieldMapping("MiddleInitial", "MiddleInitial"), _
                New TTXFieldMapping("LastName", "LastName"), New TTXFieldMapping("MemberName", "MemberName"), New TTXFieldMapping("MailAddress", "MailAddress"), _
                New TTXFieldMapping("MailCity", "MailCity"), New TTXFieldMapping("MailState", "MailState"), New TTXFieldMapping("MailZip", "MailZip"), _
                New TTXFieldMapping("Telephone", "Telephone"), New TTXFieldMapping("StateWicId", "StateWicId")}
        End Sub
	End Class
End Namespace
