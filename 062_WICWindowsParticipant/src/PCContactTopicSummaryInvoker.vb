' Builds and renders the peer-counselor contact topic summary on top of ReportInvoker.
' GetReportData stores the dialog's service-site selection in ServiceSiteIds and reads it back as
' packed clinic keys through ClinicKeys. It then fills a typed DataSet from the stored procedure
' using the date range, grantee, agency and clinic filters. OnCreateReport sends that DataSet
' either to Excel with fixed column headings and formats, or with heading, user and date
' parameters to ReportManager for a PDF file, the printer or the viewer.
Imports System.IO
Imports System.Text
Imports Microsoft.Office.Interop.Excel
Imports WIC.Breastfeeding
Imports WIC.Reporting
Imports WIC.Shared.Settings
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

''' <summary> This class compiles the inputs required to generate the Peer Counselor - Contact by Topic
'''           Summary report, filters the input and invokes the Peer Counselor - Contact [Breastfeeding Participant]
'''           Detail Report to render on demand.
''' </summary>
Public Class PCContactTopicSummaryInvoker

#Region " Public Class-Level variables "
	Inherits ReportInvoker

	Private Const RPT_DESC As String = "A summary by topic of contacts made by peer counselors."
	Private Const RPT_ID As String = "CLN010"
	Private Const RPT_NAME As String = "Peer Counselor Contact Topic Summary"
	Private Const RPT_PATH As String = "..\Reports\rptBFCounselorContactSummarytReport.rpt"
	Private Const RPT_SPROC As String = "dbo.GetCounselorContactTopics"
	Private Const RPT_HELP_TOPIC As String = "Common\pl_generate_peer_counselor_contact_topic_summary_report.htm"
	Private Const RPT_HELP_TOPIC_ID As String = ""

#End Region

#Region " Private Class-Level variables "

	''' <summary>
	''' Holds the current dialog's service-site text; written in GetReportData just before
	''' ClinicKeys reads it.
	''' </summary>
	Private mServiceSiteIds As String

#End Region

#Region "Private Properties"

	Private ReadOnly sprocDataSetType As Type = GetType(dsBFCounselorTopic)

	''' <summary>
	''' Packs each carriage-return-separated "agency,clinic" line into a six-character key, both
	''' parts trimmed and right-aligned to three characters, and joins the keys with commas: "12,5"
	''' and "7,104" give " 12  5,  7104". Returns an empty string when nothing is stored; a line
	''' without a comma throws.
	''' </summary>
	Private ReadOnly Property ClinicKeys() As String
		Get
			If mServiceSiteIds Is Nothing OrElse mServiceSiteIds.Length = 0 Then
				Return String.Empty
			End If

			Dim sb As New StringBuilder
			Dim agencyClinic As String()

			For Each agencyClinicID As String In mServiceSiteIds.Split(vbCr)
				agencyClinic = agencyClinicID.Split(","c)
				sb.Append("," & Right("   " & agencyClinic(0).Trim, 3) & Right("   " & agencyClinic(1).Trim, 3))
			Next

			If sb.Length > 0 Then
				' Strips the comma placed before the first key.
				Return sb.ToString.Substring(1)
			End If

			Return String.Empty
		End Get
	End Property

	Private Property ServiceSiteIds() As String
		Get
			Return mServiceSiteIds
		End Get

		Set(ByVal Value As String)
			mServiceSiteIds = Value
		End Set
	End Property

#End Region

#Region "Public Constructors"

	Public Sub New(ByVal dialogIcon As Icon, Optional ByVal isClinic As Boolean = False)
		MyBase.New(CrystalReportTypeEnum.None, dialogIcon)

		HelpTopicID = RPT_HELP_TOPIC_ID
		HelpKeyword = RPT_HELP_TOPIC
		ReportDescription = RPT_DESC
		ReportID = RPT_ID
		ReportName = RPT_NAME
		ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, RPT_PATH)

		'Sets the Report Invoker Interface Style
		With InterfaceStyle
			.ShowDateRange2 = True
			' Now is captured once, so dates after this invoker was built cannot be picked.
			.MaxDate = Now
			.ShowClinicListBox = True
			.ShowReportDestinationWithRawData = True

			' Clinic users are bound to their current agency; others choose grantee, agency and
			' report-by options.
			If isClinic Then
				.UseCurrentAgency = True
			Else
				.ShowReportBy = True
				.ShowReportByState = True
				.ShowGranteeDropDown = True
				.ShowAgencyDropDown = True
			End If
		End With
	End Sub

#End Region

#Region " Protected Methods "

	Protected Overrides Function CreateDialog() As Form
		Dim dlgForm As Form = MyBase.CreateDialog()
		dlgForm.Text = "Generate " & Me.ReportName & " Report"

		Return dlgForm
	End Function

	''' <summary>
	''' Returns Nothing unless the dialog is a frmReportDialogBase; otherwise fills a new instance
	''' of the typed DataSet from the stored procedure.
	''' </summary>
	Protected Overrides Function GetReportData(ByVal reportDialog As Form) As DataSet
		Dim rdialog As frmReportDialogBase
		Dim ds As DataSet = Nothing

		If TypeOf reportDialog Is frmReportDialogBase Then
			rdialog = DirectCast(reportDialog, frmReportDialogBase)

			Try
				ds = Activator.CreateInstance(sprocDataSetType)
			Catch
				Throw
			End Try

			Try
				' Must come before the @clinicKeyList entry, which reads ClinicKeys computed from
				' this value.
				ServiceSiteIds = rdialog.ServiceSiteIDs

				Dim alParamList As New List(Of String())
				Dim paramValue As String()

				paramValue = {"@startDate", CStr(31), String.Empty, rdialog.ApplicationFromDate.ToString("yyyy-MM-dd")}
				alParamList.Add(paramValue)

				' The day after the chosen end date is sent, putting the whole end date before the
				' bound; a 31st becomes the next month's 1st.
				paramValue = {"@expireDate", CStr(31), String.Empty, rdialog.ApplicationToDate.AddDays(1).ToString("yyyy-MM-dd")}
				alParamList.Add(paramValue)

				' An empty grantee selection becomes "0".
				paramValue = {"@granteeId", CStr(8), String.Empty, CStr(IIf(rdialog.GranteeIDs.Length = 0, "0", rdialog.GranteeIDs))}
				alParamList.Add(paramValue)

				paramValue = {"@agencyId", CStr(22), CStr(3), rdialog.AgencyIDs}
				alParamList.Add(paramValue)

				paramValue = {"@clinicKeyList", CStr(22), CStr(8000), ClinicKeys}
				alParamList.Add(paramValue)

				'Calls the Business Tier Function to Fill the DataSet.
				ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(ds, RPT_SPROC, alParamList.ToArray, False)

			Catch
				Throw
			End Try
		End If
		Return ds
	End Function

	Protected Overrides Sub OnCreateReport(ByVal ReportDialog As Form)
		'Generates the data to be plugged into the report
		ReportData = GetReportData(ReportDialog)

		' Nothing means the dialog was not a frmReportDialogBase, which also protects the cast
		' below.
		If ReportData Is Nothing Then
			Return
		End If
		Try
			Dim rdialog As frmReportDialogBase
			Dim reportDateRange As String
			rdialog = DirectCast(ReportDialog, frmReportDialogBase)

			' The heading comes from the cached business rules and is used both as a report
			' parameter and as the Excel heading.
			Dim reportHeading As String = LocalCache.BusinessRules.GetReportHeading()
			reportDateRange = rdialog.ApplicationFromDate.ToString("MM\/dd\/yyyy") + " - " + rdialog.ApplicationToDate.ToString("MM\/dd\/yyyy")

			Dim alParamFields As New List(Of ReportParameter)
			alParamFields.Add(New ReportParameter("parReportName", reportHeading))
			alParamFields.Add(New ReportParameter("parReportHeading", ReportName))
			alParamFields.Add(New ReportParameter("parUserName", UserName))

			' The report receives the dialog's dates as chosen, not the extended end date sent to
			' the stored procedure.
			alParamFields.Add(New ReportParameter("parFromDate", rdialog.ApplicationFromDate))
			alParamFields.Add(New ReportParameter("parToDate", rdialog.ApplicationToDate))
			alParamFields.Add(New ReportParameter("parGrandTotalTitle", "Report Total"))

			Select Case rdialog.OutputDestination
				Case OutputDestination.Excel
					' Twenty headings for columns A through T; each pairs with the format entry at
					' the same index.
					Dim colHeadings As String() = {
						"Grantee ID",
						"Grantee Name",
						"Agency ID",
						"Agency Name",
						"Clinic ID",
						"Clinic Name",
						"Counselor ID",
						"Counselor Name",
						"Contact ID",
						"Contact Date",
						"Type Sort",
						"Type Code",
						"Contact Type",
						"State WIC ID",
						"Participant Name",
						"WIC Code",
						"WIC Category",
						"Est. Delivery",
						"Actual Delivery",
						"Topic"
					}

					' Each entry is a column range, a comma, then an Excel number format. An empty
					' format keeps the default, "@" stores the agency and clinic IDs in C and E as
					' text, and column J, Contact Date, is shown as month/day/year.
					Dim colFormats As String() = {
						"A:A,",
						"B:B,",
						"C:C,@",
						"D:D,",
						"E:E,@",
						"F:F,",
						"G:G,",
						"H:H,",
						"I:I,",
						"J:J,mm\/dd\/yyyy",
						"K:K,",
						"L:L,",
						"M:M,",
						"N:N,",
						"O:O,",
						"P:P,",
						"Q:Q,",
						"R:R,",
						"S:S,",
						"T:T,"
					}

					Dim excel As New ExportToExcel

					' Unlike the other destinations, Excel receives the whole DataSet plus
					' headings and formats, and returns without using the report parameters.
					excel.SaveAsExcel(
						ReportData, ReportName, ReportID, _
						XlPageOrientation.xlLandscape, colHeadings, reportHeading, _
						UserName, colFormats, reportDateRange, "", "")
					Return

				Case OutputDestination.File
					ReportManager.SendReportToFile( _
					 ReportData, alParamFields.ToArray, ReportPath, OutputFileFormat.PortableDocFormat, "")

				Case OutputDestination.Printer
					ReportManager.SendReportToPrinter( _
					 ReportData, alParamFields.ToArray, ReportPath, PrinterType.LaserJet, _
					 1, PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Simplex)

				' The viewer window is titled with the report name plus " Report" and shows the
				' layout in landscape.
				Case OutputDestination.Preview
					ReportManager.SendReportToViewer( _
					 ReportData, alParamFields.ToArray, ReportPath, PrinterType.LaserJet, _
					 ReportName + " Report", 1, PaperOrientation.Landscape, False)

			End Select
		Catch
			Throw
		End Try
	End Sub

#End Region

End Class
