' Builds the initial contacts report. The constructor sets the report file, help topic, landscape
' orientation and which dialog controls appear, and the controls depend on whether the application
' runs in state mode. GetReportData copies the output destination and period text from the dialog
' and fetches the dataset from the participant services agent using the dialog's dates, IDs and
' report-by choice. GetReportDefinition then maps dataset columns to report fields and attaches
' ReportData and the default parameters. It reads the OutputDestination that GetReportData
' assigns, so it must run after GetReportData for spreadsheet ordinals to be applied.
Imports System.Text
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Reporting
Imports WIC.Windows.Reporting


''' <summary>
''' Initial contacts report. In state mode it offers report-by, grantee and agency choices;
''' otherwise it is fixed to the current agency.
''' </summary>
Public Class InitialContactInvoker
    Inherits ReportInvoker

    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As Icon)
        MyBase.new(ReportType, Icon)
        ' The relative part is appended after the base directory, so the file is looked for in a
        ' Reports folder beside the base directory's parent. For example, a base of C:\App\bin\
        ' gives C:\App\bin\..\Reports\rptInitialContacts.rpt.
        ReportPath = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptInitialContacts.rpt").ToString
        Me.HelpTopicID = "96600"
        Me.PaperOrientation = PaperOrientation.Landscape

        With InterfaceStyle
            ' Only state mode shows the report-by, grantee and agency controls. Every other mode
            ' skips them and sets UseCurrentAgency instead.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.State Then
                .ShowReportBy = True
                .ShowReportByState = True
                .ShowGranteeDropDown = True
                .ShowAgencyDropDown = True
            Else
                .UseCurrentAgency = True
            End If

            .ShowDateRange = True
            ' Set once at construction, so a dialog left open past midnight keeps the earlier day
            ' as its maximum.
            .MaxDate = DateTime.Today
            .ShowClinicListBox = True
            .ShowWicCategoryListBox = True
            .ShowReportDestinationWithSpreadSheet = True
            ' All three non-spreadsheet outputs are explicitly enabled.
            .DisableDisplayOnScreen = False
            .DisableSendToPrinter = False
            .DisableSaveAsPDF = False
            .ShowProgressDialog = True

        End With
    End Sub

    ''' <summary>
    ''' Only dialogs derived from frmReportDialogBase are accepted, because the selections are read
    ''' from that type's properties. Any other form reaches the NotSupportedException below.
    ''' </summary>
    Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet

        If TypeOf ReportDialog Is frmReportDialogBase Then
            Dim baseRptDialog As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)

            ' This is stored on the invoker because GetReportDefinition later checks it to decide
            ' whether column ordinals are set for spreadsheet output.
            Me.OutputDestination = baseRptDialog.OutputDestination
            ' Two MM/dd/yyyy dates joined by " - ".
            Me.ReportPeriod = baseRptDialog.ApplicationFromDate.ToString("MM/dd/yyyy") & " - " & baseRptDialog.ApplicationToDate.ToString("MM/dd/yyyy")

            ' ReportBy is sent as the enum member name. The spreadsheet flag is read from the
            ' dialog, which matches the OutputDestination just copied.
            Return WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetInitialContactsReportData(baseRptDialog.ApplicationFromDate, _
                                                                                                 baseRptDialog.ApplicationToDate, _
                                                                                                 baseRptDialog.GranteeIDs, _
                                                                                                 baseRptDialog.AgencyIDs, _
                                                                                                 baseRptDialog.ServiceSiteIDs, _
                                                                                                 baseRptDialog.WicCategoryIDs, _
                                                                                                 System.Enum.GetName(GetType(StateOfficeReportEnum), baseRptDialog.ReportBy), _
                                                                                                 baseRptDialog.OutputDestination = WIC.Reporting.OutputDestination.SpreadSheet)
        Else
            ' No data is returned for an unsupported dialog; the call fails instead.
            Throw New NotSupportedException
        End If

    End Function

    ''' <summary>
    ''' Uses the default Crystal parameters with nothing added, unlike the initiation report.
    ''' </summary>
    Protected Overrides Function GetReportDefinition() As WIC.Reporting.TTXReportDefinition
        ' The base definition is extended here rather than built from scratch, and the mapping,
        ' data and parameters are then set on it.
        Dim def As WIC.Reporting.TTXReportDefinition = MyBase.GetReportDefinition()
        'Add parameters to the Report
        Dim reportParams As List(Of WIC.Reporting.ReportParameter) = def.GetDefaultCrystalParameters(False)

        ' The mapped table is named InitialContacts_TTX, and the second argument is left empty.
        Dim tableMapping As New WIC.Reporting.TTXTableMapping("InitialContacts_TTX", String.Empty)
        Dim fieldMapping As New List(Of WIC.Reporting.TTXFieldMapping)

        ' Each mapping passes the same name twice, then a column caption, then a format. Text
        ' columns use "@", and the three date columns use MM/dd/yyyy, the same pattern as the
        ' report period.
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId", "Agency ID", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName", "Agency Name", "@"))

        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("ServiceSiteId", "ServiceSiteId", "Clinic ID", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("ServiceSiteName", "ServiceSiteName", "Clinic Name", "@"))

        ' Grantee columns come after agency and clinic here, and only when grantees are included.
        If Me.IncludeGrantees Then
            fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("GranteeId", "GranteeId", "Grantee ID", "@"))
            fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("GranteeName", "GranteeName", "Grantee Name", "@"))
        End If

        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("WicStatus", "WicStatus", "WIC Category Code", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("WicStatusDescription", "WicStatusDescription", "WIC Category Description", "@"))

        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("HouseholdId", "HouseholdId", "Household ID", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("StateWicId", "StateWicId", "State WIC ID", "@"))
        ' The caption spelling "Intial" comes through as written, and so does the one on the
        ' Intial Contact Type mapping further down.
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("InitialContactDate", "InitialContactDate", "Intial Contact Date", "MM/dd/yyyy"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("FirstApptOfferedDate", "FirstApptOfferedDate", "First Appt Offered Date", "MM/dd/yyyy"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("CertEffectiveDate", "CertEffectiveDate", "Certification Effective Date", "MM/dd/yyyy"))

        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("MigrantInitialContact", "MigrantInitialContact", "Migrant at Initial Contact", "@"))
        ' This is the only mapping here with no format argument.
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("ProcessStandardDays", "ProcessStandardDays", "Processing Standard Number of Days"))

        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("InitialContactType", "InitialContactType", "Intial Contact Type", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("Comments", "Comments", "Comments", "@"))

        ' The list is copied to an array only after every mapping has been added. A mapping added
        ' after this line would not reach the table.
        tableMapping.TTXFieldMappings = fieldMapping.ToArray()

        def.TTXTableMapping = tableMapping

        'set ordinals before persisting data
        If Me.OutputDestination = WIC.Reporting.OutputDestination.SpreadSheet Then
            ' This runs only for spreadsheet output, after the mapping is attached to def and
            ' before def.Data is assigned. That follows the order the comment above asks for.
            WIC.Common.DBUtil.SetOrdinals(Me.ReportData, def.GetColumnOrdinals)
        End If

        def.Data = Me.ReportData
        ' The parameters are exactly the defaults from GetDefaultCrystalParameters(False), because
        ' nothing is added to reportParams.
        def.Parameters = reportParams.ToArray()
        Return def
    End Function

End Class
