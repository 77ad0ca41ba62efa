' Builds the group class roster report definition. The report title is taken from the shared
' resource manager rather than a literal. The enrollment list is converted with
' ObjectTranslator.toDataSet before it becomes the report data, unlike the other calendar
' definitions, which assign their lists directly. A mapping ties the GroupClassRoster_TTX table to
' ClassEnrollmentReportListItem fields.
Imports WIC.Calendar
Imports WIC.Reporting
Imports WIC.Common

Namespace WIC.Windows.Calendar
	Public Class GroupClassRosterReportDefinition
		Inherits TTXReportDefinition

		Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\GroupClassRoster.rpt"

		Public Sub New(ByVal data As ClassEnrollmentReportListItems, ByVal reportParameters As IReportParameter())
			' The title is looked up by report type, so changing the displayed name happens in the
			' resource manager, not here.
			Name = WIC.Common.ResourceManager.GetReportTitle(WIC.Common.CrystalReportTypeEnum.GroupClassRoster)
			ReportPath = ReportName
			Parameters = reportParameters
			' The collection type and the item type are both passed, so toDataSet receives the
			' item shape explicitly. The mapping below names the same
			' ClassEnrollmentReportListItem.
			Me.Data = ObjectTranslator.toDataSet(data, GetType(WIC.Calendar.ClassEnrollmentReportListItems), GetType(WIC.Calendar.ClassEnrollmentReportListItem))
			Me.TTXTableMapping = New GroupClassRosterReportMapping
		End Sub
	End Class

	Public Class GroupClassRosterReportMapping
		Inherits TTXTableMapping

		Public Sub New()
			MyBase.New("GroupClassRoster_TTX", "ClassEnrollmentReportListItem")

			' All nineteen pairs use identical names on both sides, covering grantee, agency,
			' site, class schedule and member contact fields.
			Me.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("GranteeId", "GranteeId"), _
				New TTXFieldMapping("GranteeName", "GranteeName"), _
				New TTXFieldMapping("AgencyId", "AgencyId"), New TTXFieldMapping("AgencyName", "AgencyName"), _
				New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"), New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"), _
				New TTXFieldMapping("ClassScheduleId", "ClassScheduleId"), New TTXFieldMapping("ClassDate", "ClassDate"), _
				New TTXFieldMapping("ClassTime", "ClassTime"), New TTXFieldMapping("ClassDuration", "ClassDuration"), _
				New TTXFieldMapping("ClassResource", "ClassResource"), New TTXFieldMapping("ClassTopic", "ClassTopic"), _
				New TTXFieldMapping("ClassLanguage", "ClassLanguage"), New TTXFieldMapping("HouseHoldId", "HouseHoldId"), _
				New TTXFieldMapping("StateWicId", "StateWicId"), New TTXFieldMapping("FullName", "FullName"), _
				New TTXFieldMapping("WicStatus", "WicStatus"), New TTXFieldMapping("FormattedTelephone1", "FormattedTelephone1"), _
				New TTXFieldMapping("FormattedTelephone2", "FormattedTelephone2")}
		End Sub
	End Class
End Namespace
