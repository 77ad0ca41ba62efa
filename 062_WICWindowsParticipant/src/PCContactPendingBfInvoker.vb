' Builds and renders the breastfeeding peer-counselor contact-pending report on top of
' ReportInvoker. The constructor sets the report's identity, layout path and which dialog controls
' appear, and CreateDialog titles that dialog. OnCreateReport, given the completed dialog, calls
' GetReportData. GetReportData turns the dialog's dates, grantee, agency, clinic and radio-button
' choices into stored procedure parameters and fills a typed DataSet. That DataSet is then
' exported to Excel, or handed with title parameters to ReportManager for a PDF file, the printer
' or the on-screen viewer.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports Microsoft.Office.Interop.Excel
Imports WIC.Breastfeeding
Imports WIC.Reporting
Imports WIC.Shared.Settings
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

''' <summary> This class compiles the inputs required to generate the Peer Counselor Contact Pending
'''           - Breastfeeding report and it can be invoked to render the report on demand.
''' </summary>
Public Class PCContactPendingBfInvoker
	Inherits ReportInvoker
	Private Const RPT_DESC As String = "Lists breastfeeding participants who have not been contacted by a peer counselor."
	Private Const RPT_ID As String = "CLN008"
	Private Const RPT_NAME As String = "Peer Counselor Contact Pending - Breastfeeding"
	''' <summary>
	''' Combined with the application base directory in the constructor, so the layout file is
	''' looked up in a Reports folder under the parent of that directory.
	''' </summary>
	Private Const RPT_PATH As String = "..\Reports\PCContactPendingBf.rpt"
	Private Const RPT_SPROC As String = "dbo.GetPCContactPendingBf"

	Private Const RPT_HELP_TOPIC As String = ""
	Private Const RPT_HELP_TOPIC_ID As String = "97200"

	Private mGranteeId As Int32
	Private mOptionDialogIcon As Icon
	Private mReportFilePath As String = ""
	Private mReportFromDate As Date
	Private mReportToDate As Date

	''' <summary>
	''' Typed DataSet class created by reflection in GetReportData and filled by the stored
	''' procedure; its first table is what the Excel export receives.
	''' </summary>
	Private ReadOnly sprocDataSetType As Type = GetType(dsPCContactPending)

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
			' Now is captured once here, so dates after the moment this invoker was built cannot
			' be picked.
			.MaxDate = Now
			.ShowClinicListBox = True
			' GenericRadioButtonIndex 1 selects the second entry, the no-contacts option, which
			' both GetReportData and OnCreateReport test; any other index is treated as all
			' participants.
			.GenericRadioButtons = New String() {"Participant Selection", "Participants with No Contacts since Delivery", "All Participants"}
			.ShowReportDestinationWithRawData = True
			' Clinic users are limited to their current agency; everyone else gets the grantee and
			' agency drop-downs and the report-by choices.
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

	Private Property GranteeId() As Int32
		Get
			Return mGranteeId
		End Get
		Set(ByVal Value As Int32)
			mGranteeId = Value
		End Set
	End Property

	Private Property ReportFromDate() As Date
		Get
			Return mReportFromDate
		End Get
		Set(ByVal Value As Date)
			mReportFromDate = Value
		End Set
	End Property

	Public Overrides ReadOnly Property ReportGroup() As String
		Get
			Return "Breastfeeding Peer Counselor Reports"
		End Get
	End Property

	Private Property ReportToDate() As Date
		Get
			Return mReportToDate
		End Get
		Set(ByVal Value As Date)
			mReportToDate = Value
		End Set
	End Property

	Protected Overrides Function CreateDialog() As Form
		Dim dlgForm As Form = MyBase.CreateDialog()
		dlgForm.Text = "Generate " & Me.ReportName & " Report"
		Return dlgForm
	End Function

	''' <summary>
	''' Returns Nothing when the dialog is not a frmReportDialogBase. Each parameter is a string
	''' array of name, a code, an optional extra value and the value itself, handed unchanged to
	''' GetSprocDataSet.
	''' </summary>
	Protected Overrides Function GetReportData( _
	 ByVal ReportDialog As Form) As DataSet
		Dim rdialog As frmReportDialogBase
		Dim ds As DataSet = Nothing

		If TypeOf ReportDialog Is frmReportDialogBase Then
			rdialog = DirectCast(ReportDialog, frmReportDialogBase)

			Try
				ds = Activator.CreateInstance(sprocDataSetType)

			Catch
				Throw
			End Try

			' Set the Parameters
			Try
				Dim alParamList As New List(Of String())
				Dim paramValue As String()

				paramValue = {"@startDate", CStr(31), String.Empty, rdialog.ApplicationFromDate.ToString("yyyy-MM-dd")}
				alParamList.Add(paramValue)

				' Sends the day after the chosen end date, so anything within the end date itself
				' falls before this bound; an end date of the 31st becomes the 1st of the next
				' month.
				paramValue = {"@expireDate", CStr(31), String.Empty, rdialog.ApplicationToDate.AddDays(1).ToString("yyyy-MM-dd")}
				alParamList.Add(paramValue)

				' An empty grantee selection is sent as "0" rather than an empty string.
				paramValue = {"@granteeId", CStr(8), String.Empty, CStr(IIf(rdialog.GranteeIDs.Length = 0, "0", rdialog.GranteeIDs))}
				alParamList.Add(paramValue)

				paramValue = {"@agencyId", CStr(22), CStr(3), rdialog.AgencyIDs}
				alParamList.Add(paramValue)

				' The dialog's agency/clinic lines are packed into the comma-separated key list
				' built by ToClinicList.
				paramValue = {"@clinicKeyList", CStr(22), CStr(8000), ToClinicList(rdialog.ServiceSiteIDs)}
				alParamList.Add(paramValue)

				' CStr of the Boolean comparison sends the text "True" or "False".
				paramValue = {"@hasNoContacts", CStr(2), String.Empty, CStr(rdialog.GenericRadioButtonIndex = 1)}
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

		' GetReportData yields Nothing when the dialog is not a frmReportDialogBase, so this check
		' also keeps the cast below from failing.
		If ReportData Is Nothing Then
			Return
		End If
		Try
			Dim rdialog As frmReportDialogBase
			Dim reportDateRange As String
			rdialog = DirectCast(ReportDialog, frmReportDialogBase)
			Dim hasNoContactsSelected = rdialog.GenericRadioButtonIndex = 1

			Dim pcContactSetText As String = CStr(IIf(hasNoContactsSelected, "Participants with No Contacts since Delivery", "All Participants"))
			' The escaped slashes keep a literal / whatever the current culture's date separator
			' is.
			reportDateRange = rdialog.ApplicationFromDate.ToString("MM\/dd\/yyyy") + " - " + rdialog.ApplicationToDate.ToString("MM\/dd\/yyyy")

			' Excel export takes only the first table, with the subtitle and date range, and
			' returns before any report parameters are built.
			If rdialog.OutputDestination = OutputDestination.Excel Then
				ExportToExcel.SaveAsExcel(ReportData.Tables(0), ReportID, UserName, StateName, ReportName, pcContactSetText, reportDateRange, XlPageOrientation.xlLandscape, "")
				Return
			End If

			Dim alParamFields As New List(Of ReportParameter)
			alParamFields.Add(New ReportParameter("parHasNoContacts", hasNoContactsSelected))
			alParamFields.Add(New ReportParameter("parReportId", ReportID))
			alParamFields.Add(New ReportParameter("parReportTitle", StateName))
			alParamFields.Add(New ReportParameter("parReportTitle2", ReportName))
			alParamFields.Add(New ReportParameter("parReportTitle3", pcContactSetText))
			alParamFields.Add(New ReportParameter("parReportTitle4", reportDateRange))
			alParamFields.Add(New ReportParameter("parUserName", UserName))

			' File, printer and viewer all render the same ReportPath layout in landscape with the
			' same parameter list; the file is written as PDF.
			Select Case rdialog.OutputDestination
				Case OutputDestination.File
					ReportManager.SendReportToFile(ReportData, alParamFields.ToArray, ReportPath, _
						OutputFileFormat.PortableDocFormat, "")

				Case OutputDestination.Printer
					ReportManager.SendReportToPrinter(ReportData, alParamFields.ToArray, ReportPath, PrinterType.LaserJet, _
						1, PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Simplex)

				Case OutputDestination.Preview
					ReportManager.SendReportToViewer(ReportData, alParamFields.ToArray, ReportPath, PrinterType.LaserJet, _
						ReportName + " Report", 1, PaperOrientation.Landscape, False)

			End Select
		Catch
			Throw
		End Try
	End Sub

	''' <summary>
	''' Turns carriage-return-separated "agency,clinic" lines into comma-joined six-character keys,
	''' each part trimmed and right-aligned to three characters. For "12,5" and "7,104" the result
	''' is " 12  5,  7104". Parts longer than three characters keep only their last three, and a
	''' line without a comma throws when element 1 is read.
	''' </summary>
	Private Shared Function ToClinicList(ByVal agencyClinicIdList As String) As String
		If agencyClinicIdList Is Nothing OrElse agencyClinicIdList.Length = 0 Then
			Return String.Empty
		End If

		Dim sb As New StringBuilder
		Dim agencyClinic As String()

		For Each agencyClinicID As String In agencyClinicIdList.Split(vbCr)
			agencyClinic = agencyClinicID.Split(","c)
			sb.Append("," & Right("   " & agencyClinic(0).Trim, 3) & Right("   " & agencyClinic(1).Trim, 3))
		Next

		' Drops the comma the loop places before the first key.
		If sb.Length > 0 Then
			Return sb.ToString.Substring(1)
		End If

		Return String.Empty
	End Function
End Class
