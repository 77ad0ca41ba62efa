' Builds the definition for the household address labels report. The shared constructor computes a
' Reports folder path one level above the application base directory, and sets up a single
' report-name parameter. Each instance joins that folder with the report file name the caller
' picks, and attaches the member address list. It also attaches a mapping that ties the
' HouseholdAddressLabels_ttx table to the address list items.
Imports WIC.Reporting
Imports WIC.Participant

Namespace WIC.Windows.Calendar
	Public Class AppointmentNoticeAddressReportDefinition
		Inherits TTXReportDefinition

		Private Shared ReadOnly ReportName As String
		Private Shared ReadOnly ReportParameters As IReportParameter()

		''' <summary>
		''' Runs once, before the type is first used, so every instance shares this one folder path
		''' and this one parameter array instance.
		''' </summary>
		Shared Sub New()
			Dim sb As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
			' Only the folder is stored here, ending in a backslash; the constructor appends the
			' caller's file name to it.
			ReportName = sb.Append("..\Reports\").ToString

			ReportParameters = New IReportParameter() {New ReportParameter("parReportName", "Household Address Labels Report")}
		End Sub

        Public Sub New(ByVal data As WIC.Participant.MemberAddressInfoListItems, ByVal selectedReportName As String)
			Name = "Address Labels Report"
            ' For example, with selectedReportName "Labels.rpt" the path becomes the base
            ' directory followed by "..\Reports\Labels.rpt".
            ReportPath = ReportName & selectedReportName
			Parameters = ReportParameters
			Me.Data = data
			Me.TTXTableMapping = New AppointmentNoticeAddressReportMapping
		End Sub
	End Class

	Public Class AppointmentNoticeAddressReportMapping
		Inherits TTXTableMapping

		Public Sub New()
			MyBase.New("HouseholdAddressLabels_ttx", "MemberAddressInfoListItem")

			' Most pairs use the same name on both sides, but Address, State, Zip and City are
			' paired with the Mail-prefixed property names.
			Me.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("StateWicId", "StateWicId"), _
				New TTXFieldMapping("FirstName", "FirstName"), New TTXFieldMapping("MiddleInitial", "MiddleInitial"), _
				New TTXFieldMapping("LastName", "LastName"), New TTXFieldMapping("Address", "MailAddress"), _
				New TTXFieldMapping("State", "MailState"), New TTXFieldMapping("Zip", "MailZip"), _
				New TTXFieldMapping("City", "MailCity")}
		End Sub
	End Class
End Namespace
