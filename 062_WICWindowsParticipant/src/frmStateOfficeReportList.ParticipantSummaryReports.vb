' Holds the state office participant report commands of the report list form; each private sub
' shows its own report dialog, collects the user's period and filter choices, fetches the data
' through ServiceInstance, and hands a report definition or dataset to ReportManager for printer,
' file or screen output, with one also offering Excel. Nothing runs past the dialog unless the
' user answers OK, and every dialog is configured (title, help, year limits) before ShowDialog is
' called. Some subs translate service XML into ReportData with Translator and take parameters from
' it, while others build their own ReportParameter arrays from LocalCache, the dialog values and
' the form's mUserName. Option Strict Off lets Object values such as combo SelectedValue, IIf
' results and Array.CreateInstance results be assigned to typed variables without explicit casts.
Option Strict Off
Option Explicit On

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Reporting.Controls
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.Shared.Settings
Imports WIC.CaseloadMgmt
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Reporting
Imports WIC.InventoryMgmt
Imports WIC.BenefitDelivery
Imports WIC.Windows.Reporting.Daily
Imports WIC.Windows.Reporting.Quarterly
Imports WIC.Windows.Reporting.Monthly
Imports WIC.Windows.Reporting.OutreachNutEd
Imports WIC.FinancialManagement
Imports WIC.Windows.Reporting.WrittenAgreement
Imports WIC.Windows.FoodInstruments

Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " SO - Participant Reports"

    ''' <summary>
    ''' Builds the yearly unduplicated redeemed participation report for the whole state, all
    ''' agencies or one agency; the service receives a year-month string, the menu origin, the
    ''' agency id and the filter type, and returns XML that becomes the report's data, parameters
    ''' and name.
    ''' </summary>
    Private Sub GenerateRdmdParticipationUnduplicatedYearlyReport()

        ' Created outside the Try so the Finally block can always dispose it, including when the
        ' user cancels.
        Dim reportDialog As New frmReportDialogWithReportByAgency
        Dim invokedFrom As InvokedFromTypeEnum
        Dim selectedFilterType As Integer
        Dim rptData As New ReportData
        Dim monthViewSelected As String
        Dim agencyString As String = String.Empty
        Dim trans As New Translator

        Try
            With reportDialog
                .Text = RdmdParticipationUndupYearlyReportDialogTitle
                .HelpProvider = HelpIntegration.StateOfficeHelpFilename & "Generate_Redeemed_Participation_Unduplicated_-_Yearly_Report_SCREEN.htm"
                .HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Agency, HelpIntegration.MainExecutableModeEnum.StateOfficeMode)
                If reportDialog.ShowDialog() = DialogResult.OK Then
                    With reportDialog
                        ' Produces a yyyymm key by zero-padding one-digit months, e.g. year 2024
                        ' and month value 7 give "2024" & "0" & "7" = "202407", while month 11
                        ' gives "202411".
                        monthViewSelected = .nudYear.Value & _
                                                    IIf(.cboMonth.SelectedValue.ToString.Length = 1, "0", "") & _
                                                    .cboMonth.SelectedValue

                        invokedFrom = InvokedFromTypeEnum.FromMenu

                        'Determine the state office report type by evaluating the radio buttons on the state office - note the state office report type also includes individual agency selection
                        'Abandoning grantees for report generation from the state office
                        If .cboAgency.SelectedIndex > -1 And .rdoAgency.Checked = True Then
                            ' The agency id is only filled when the agency option is chosen and a
                            ' row is selected; otherwise it stays empty.
                            agencyString = CStr(.cboAgency.SelectedValue)
                            selectedFilterType = ClinicReportBase.TypeOfFilterOptionEnum.ByAgency
                        End If

                        ' These checks are separate Ifs, not ElseIf, so a later checked option
                        ' overrides an earlier one; if no option matches, selectedFilterType keeps
                        ' its Integer default of 0.
                        If .rdoState.Checked = True Then
                            selectedFilterType = ClinicReportBase.TypeOfFilterOptionEnum.StateWide
                        End If

                        If .rdoAll.Checked = True Then
                            selectedFilterType = ClinicReportBase.TypeOfFilterOptionEnum.All
                        End If

                    End With

                    ' The service returns the report as an XML string, which must be translated
                    ' into rptData before any report definition can be built from it.
                    Dim xmlReportData As String = ServiceInstance.CaseLoadServices.GetRdmdParticipationUnduplicatedYearlyReportData(monthViewSelected, _
                        invokedFrom, agencyString, selectedFilterType)

                    trans.fromXML(xmlReportData, rptData)

                    ' The same definition is built in each branch and only the ReportManager
                    ' target differs; a destination matching none of the three branches produces
                    ' no output.
                    If reportDialog.OutputDestination = OutputDestination.SendToPrinter Then
                        Dim report As New RdmdParticipationUnduplicatedYearlyReportDefinition(rptData.GetReportData, _
                            rptData.GetReportParameters, rptData.ReportName)

                        ReportManager.SendReportToPrinter(report)

                    ElseIf reportDialog.OutputDestination = OutputDestination.SendToFile Then
                        Dim report As New RdmdParticipationUnduplicatedYearlyReportDefinition(rptData.GetReportData, _
                            rptData.GetReportParameters, rptData.ReportName)

                        ReportManager.SendReportToFile(report)

                    ElseIf reportDialog.OutputDestination = OutputDestination.DisplayOnScreen Then
                        Dim report As New RdmdParticipationUnduplicatedYearlyReportDefinition(rptData.GetReportData, _
                            rptData.GetReportParameters, rptData.ReportName)

                        ReportManager.SendReportToViewer(report)
                    End If

                End If
            End With
        Catch ex As Exception
            ' The exception goes back to the caller; the Finally block below still disposes the
            ' dialog first.
            Throw ex
        Finally
            reportDialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Produces the Formula Supplementation of Breastfed Infants report for one month, taking a
    ''' DataSet straight from the service and pairing it with four locally built parameters; the
    ''' Using block disposes the dialog on every exit path.
    ''' </summary>
    Private Sub GenerateFormulaSupplementOfBFIReport()

        Using reportDialog As New frmReportDialogWithMonthYear
        Dim reportSubmitDate As String
        Dim ds As New DataSet
        Dim parameterTemplate As New ReportParameter
        Dim htReportParams As ReportParameter()

        ' Process control is read before the dialog opens so its current month-end date can seed
        ' the default month and year; this service call happens even if the user later cancels.
        Dim processControlData As String = ServiceInstance.SystemServices.GetProcessControlInfo()
        Dim trans As New Translator
        Dim processControl As New ProcessControl

        trans.fromXML(processControlData, processControl)

        'Initialize the settings of the report dialog window
        With reportDialog
            .Text = FormulaSupplementOfBFITitle

            .HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Agency, HelpIntegration.MainExecutableModeEnum.StateOfficeMode)
            .HelpProvider = HelpIntegration.StateOfficeHelpFilename & "Generate_Formula_Supplementation_of_Breastfed_Infants_Report_SCREEN.htm"

            ' SetSelectedMonth takes a month name, so the month number is converted first, e.g. 3
            ' becomes "March".
            .SetSelectedMonth = MonthName(processControl.CurrentMonthEndDate.Month)
            .Year = processControl.CurrentMonthEndDate.Year

            .IncludeCheckForYearRange = True
            ' Together with IncludeCheckForYearRange this asks the dialog to hold the selection
            ' within a year range and up to the current month and year.
            .WithInCurrentMonthYear = True

        End With

        'Show the report dialog window
        If reportDialog.ShowDialog() = DialogResult.OK Then
            reportSubmitDate = reportDialog.Year & reportDialog.Month

            'Retrieve report data from the database
            ds = ServiceInstance.CaseLoadServices.GetFormulaSupplementOfBFI(reportDialog.Month, reportDialog.Year)

            'Set up report parameters to be displayed on the report
            htReportParams = Array.CreateInstance(parameterTemplate.GetType, 4)

            ' The parameter names must match those the FormulaSupplementOfBFIReportDefinition
            ' report expects, so renaming them here would leave those fields blank or fail.
            htReportParams(0) = New ReportParameter
            htReportParams(0).Name = "RPTHEADING"
            htReportParams(0).Value = LocalCache.BusinessRules.GetReportHeading()

            htReportParams(1) = New ReportParameter
            htReportParams(1).Name = "REPORTPERIOD"
            ' Renders as, for example, "Month of March  2024", with two spaces before the year.
            htReportParams(1).Value = "Month of " & MonthName(reportDialog.Month).ToString & "  " & reportDialog.Year.ToString

            htReportParams(2) = New ReportParameter
            htReportParams(2).Name = "USERNAME"
            htReportParams(2).Value = mUserName

            htReportParams(3) = New ReportParameter
            htReportParams(3).Name = "ENDOFLISTING"
            htReportParams(3).Value = "Y"

            'Send report to printer
            If reportDialog.ReportDestination = OutputDestination.SendToPrinter Then
                ' This dialog exposes the choice as ReportDestination rather than
                ' OutputDestination; only printer, file and screen are handled.
                Dim report As New FormulaSupplementOfBFIReportDefinition(ds, htReportParams)

                ReportManager.SendReportToPrinter(report)

                'Send report to file (previously screen or mail)
            ElseIf reportDialog.ReportDestination = OutputDestination.SendToFile Then
                Dim report As New FormulaSupplementOfBFIReportDefinition(ds, htReportParams)

                ReportManager.SendReportToFile(report)

                'Send report to viewer
            ElseIf reportDialog.ReportDestination = OutputDestination.DisplayOnScreen Then
                Dim report As New FormulaSupplementOfBFIReportDefinition(ds, htReportParams)

                ReportManager.SendReportToViewer(report)
            End If
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Produces the participation by priority, category and ethnicity group report filtered by
    ''' clinic, agency, grantee or state; the ElseIf chain means the first checked option wins, and
    ''' with none checked the filter type stays 0 and every id stays empty.
    ''' </summary>
    Private Sub GenerateParticipationByPriorityCategoryEthnicityReport()
        Dim invokedFrom As InvokedFromTypeEnum
        Dim selectedFilterType As Integer
        Dim rptData As New ReportData()
        Dim trans As New Translator
        Dim agency As String = String.Empty
        Dim monthViewSelected As String
        Dim clinic As String = String.Empty
        Dim grantee As String = String.Empty

        Try
            ' The Using sits inside the Try, so the dialog is disposed before the catch rethrows.
            Using reportDialog As New frmReportDialogWithReportByClinic()
            reportDialog.Text = "Generate Participation by Priority/Category/Ethnicity Group Report"
            reportDialog.HelpProvider = HelpIntegration.StateOfficeHelpFilename & "Generate_Participation_by_Priority_Category_Ethnicity_Group_Report_SCREEN.htm"
            reportDialog.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Agency, HelpIntegration.MainExecutableModeEnum.StateOfficeMode)
            reportDialog.MonthFrequency = MonthFrequencyEnum.Varied
            reportDialog.StateOfficeReportType = ClinicReportTypeEnum.ParticipationByEthnicityGroupPriorityCategory
            reportDialog.IsGranteeReport = True
            ' The dialog is set up for grantee-level reporting without an "all" choice, offers
            ' spreadsheet output, and limits the year to no later than the process-control current
            ' year.
            reportDialog.IgnoreAllOption = True
            reportDialog.ShowSpreadsheetOption = True
            reportDialog.LessThanOrEqualPCCurrentYear = True
            If reportDialog.ShowDialog() = DialogResult.OK Then
                ' Builds the same padded yyyymm key as the yearly report, e.g. 2023 and month 9
                ' give "202309", but takes the year from SelectedYear.
                monthViewSelected = reportDialog.SelectedYear & _
                IIf(reportDialog.cboMonth.SelectedValue.ToString.Length = 1, "0", "") & _
                reportDialog.cboMonth.SelectedValue

                invokedFrom = InvokedFromTypeEnum.FromMenu

                'Determine the user selection for a report type
                If reportDialog.rdoClinic.Checked = True Then
                    selectedFilterType = ClinicReportBase.TypeOfFilterOptionEnum.byClinic
                    ' The clinic option takes the agency from the combo's SelectedValue while the
                    ' agency option takes AgencyId; both are Object-to-String assignments that
                    ' Option Strict Off allows.
                    agency = reportDialog.cboAgency.SelectedValue
                    clinic = reportDialog.cboClinic.SelectedValue
                    ' For clinic and agency filters the grantee id is only sent when the grantee
                    ' business rule is enabled; otherwise it stays empty.
                    If LocalCache.BusinessRules.GetIncludeGranteesEnabled() Then
                        grantee = Trim(reportDialog.GranteeId)
                    End If
                ElseIf reportDialog.rdoAgency.Checked = True Then
                    selectedFilterType = ClinicReportBase.TypeOfFilterOptionEnum.ByAgency
                    agency = reportDialog.AgencyId
                    If LocalCache.BusinessRules.GetIncludeGranteesEnabled() Then
                        grantee = Trim(reportDialog.GranteeId)
                    End If
                ElseIf reportDialog.rdoGrantee.Checked = True Then
                    selectedFilterType = ClinicReportBase.TypeOfFilterOptionEnum.ByGrantee
                    ' Trim removes surrounding spaces so the id sent to the service has no
                    ' padding.
                    grantee = Trim(reportDialog.GranteeId)
                ElseIf reportDialog.rdoState.Checked = True Then
                    selectedFilterType = ClinicReportBase.TypeOfFilterOptionEnum.StateWide
                End If

                ' Clinic and grantee are passed along with agency so the service can apply
                ' whichever filter the type selects.
                Dim xmlReportData As String = ServiceInstance.CaseLoadServices.GetParticipationByPriorityCategoryEthnicityReportData(monthViewSelected, _
                             invokedFrom, agency, selectedFilterType, clinic, grantee)
                trans.fromXML(xmlReportData, rptData)

                ' The destination comes from the dialog's CtlReportDestination control, which is
                ' the only one of these dialogs here that can also offer Excel.
                With reportDialog.CtlReportDestination
                    If .OutputDestination = OutputDestination.SendToPrinter Then
                        Dim report As New ParticipationByCategoryPriorityEthnicityReportDefinition(rptData.GetReportData, _
                            rptData.GetReportParameters, rptData.ReportName)
                        ReportManager.SendReportToPrinter(report)

                    ElseIf .OutputDestination = OutputDestination.SendToFile Then
                        Dim report As New ParticipationByCategoryPriorityEthnicityReportDefinition(rptData.GetReportData, _
                            rptData.GetReportParameters, rptData.ReportName)
                        ReportManager.SendReportToFile(report)

                    ElseIf .OutputDestination = OutputDestination.SendToExcel Then
                        ' Excel output is written by the dialog itself from the raw report data
                        ' and the current user name, bypassing ReportManager.
                        reportDialog.SaveExcelOutput(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName, mUserName)

                    ElseIf .OutputDestination = OutputDestination.DisplayOnScreen Then
                        Dim report As New ParticipationByCategoryPriorityEthnicityReportDefinition(rptData.GetReportData, _
                            rptData.GetReportParameters, rptData.ReportName)
                        ReportManager.SendReportToViewer(report)
                    End If
                End With
            End If
            End Using

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Produces the supplemental summary statistics report by agency, asking one
    ''' SupplementalStatisticsSummary object for five sections in turn and loading each section's
    ''' data into its own property of a single report definition before the definition is finished
    ''' and sent out.
    ''' </summary>
    Private Sub GenerateSummaryStatsSupplementalReport()

        Dim supplementalDialog As New frmReportDialogWithMonthYear
        Dim reportsupplementalSummaryStatsListItems As SummaryStatisticsSupplementalListItems = Nothing
        Dim parameterTemplate As New ReportParameter
        Dim reportParameters() As ReportParameter
        Dim previousSupplementalSummaryStatsListItems As SummaryStatisticsSupplementalListItems = Nothing

        Try


            reportsupplementalSummaryStatsListItems = New SummaryStatisticsSupplementalListItems
            previousSupplementalSummaryStatsListItems = New SummaryStatisticsSupplementalListItems

            With supplementalDialog
                .Text = SummaryStatsSuppDialogTitle
                ' The dialog starts on the system year and keeps the selection within its year
                ' range and the current month and year.
                .IsYearShouldBeDefaultToSystemYear = True
                .IncludeCheckForYearRange = True
                .WithInCurrentMonthYear = True
                .InvokedFrom = frmReportDialogWithMonthYear.InvokedFromDialogEnum.StateOffice
                .HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Agency, HelpIntegration.MainExecutableModeEnum.StateOfficeMode)

                If .ShowDialog() = DialogResult.OK Then
                    Dim supplementalStatisticsSummary As New SupplementalStatisticsSummary
                    Dim sectionReportData As New ReportData
                    Dim parentDataSet As New DataSet
                    Dim selectedYearMonthDataSet As New DataSet
                    Dim currentYearMonthData As New DataSet

                    ' Sets the period key, e.g. year 2024 and month 3 give "2024" & "03" =
                    ' "202403".
                    supplementalStatisticsSummary.SelectedYearMonth = .Year.ToString & _
                                                                      .Month.ToString.PadLeft(2, "0"c)

                    Dim summaryStatisticsSupplementalBreakdownReportDefinition As New SummaryStatisticsSupplementalDefinition

                    With supplementalStatisticsSummary

                        .InvokedFrom = InvokedFromTypeEnum.FromMenu
                        .ReportBy = StateOfficeReportEnum.ByAgency

                        ' ReportSection must be set before each GetReportData call, since the same
                        ' object serves all five sections and the section chosen decides what
                        ' comes back.
                        .ReportSection = SupplementalStatisticsSummary.SumStatSecNameEnum.IPData
                        ' Each call replaces sectionReportData, so after the last section it holds
                        ' the WCRecFormula result.
                        sectionReportData = .GetReportData()
                        summaryStatisticsSupplementalBreakdownReportDefinition.IPData = sectionReportData.GetReportData

                        .ReportSection = SupplementalStatisticsSummary.SumStatSecNameEnum.NewDPEData
                        sectionReportData = .GetReportData()
                        summaryStatisticsSupplementalBreakdownReportDefinition.DPEData = sectionReportData.GetReportData

                        .ReportSection = SupplementalStatisticsSummary.SumStatSecNameEnum.NewICRiskCData
                        sectionReportData = .GetReportData()
                        summaryStatisticsSupplementalBreakdownReportDefinition.ICRiskCData = sectionReportData.GetReportData

                        .ReportSection = SupplementalStatisticsSummary.SumStatSecNameEnum.NewWomenRiskCData
                        sectionReportData = .GetReportData()
                        summaryStatisticsSupplementalBreakdownReportDefinition.WomenRiskCData = sectionReportData.GetReportData

                        .ReportSection = SupplementalStatisticsSummary.SumStatSecNameEnum.WCRecFormulaData
                        sectionReportData = .GetReportData()
                        summaryStatisticsSupplementalBreakdownReportDefinition.WCRecFormulaData = sectionReportData.GetReportData

                    End With

                    ' Report parameters and the report name come from the last section fetched, so
                    ' the order of the section calls above decides which section's parameters
                    ' label the report.
                    summaryStatisticsSupplementalBreakdownReportDefinition.CreateDefinition(sectionReportData.GetReportParameters, sectionReportData.ReportName)

                    ' The definition was already completed by CreateDefinition, so each branch
                    ' only picks the ReportManager target.
                    If .ReportDestination = OutputDestination.SendToPrinter Then
                        ReportManager.SendReportToPrinter(summaryStatisticsSupplementalBreakdownReportDefinition)
                    ElseIf .ReportDestination = OutputDestination.SendToFile Then
                        ReportManager.SendReportToFile(summaryStatisticsSupplementalBreakdownReportDefinition)
                    ElseIf .ReportDestination = OutputDestination.DisplayOnScreen Then
                        ReportManager.SendReportToViewer(summaryStatisticsSupplementalBreakdownReportDefinition)
                    End If
                End If
            End With
        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally block clears the locals and disposes the dialog whether the report
            ' succeeded or threw.
            reportParameters = Nothing
            reportsupplementalSummaryStatsListItems = Nothing
            previousSupplementalSummaryStatsListItems = Nothing

            supplementalDialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Produces the breastfeeding summary statistics report for one month from list items returned
    ''' as XML, with five locally built parameters including the last day of the chosen month.
    ''' </summary>
    Private Sub GenerateSummaryStatsBreastfeedingReport()
        Dim dialog As New frmReportDialogWithMonthYear
        Dim reportSumStatBFListItems As SummaryStatisticsBreastfeedingListItems = Nothing
        Dim htReportParams As ReportParameter()
        Dim parameterTemplate As New ReportParameter
        Try

            reportSumStatBFListItems = New SummaryStatisticsBreastfeedingListItems

            With dialog
                .Text = SummaryStatsBFDialogTitle

                .IsYearShouldBeDefaultToSystemYear = True

                .IncludeCheckForYearRange = True
                .WithInCurrentMonthYear = True
                .InvokedFrom = frmReportDialogWithMonthYear.InvokedFromDialogEnum.StateOffice

                .HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Agency, HelpIntegration.MainExecutableModeEnum.StateOfficeMode)

                If .ShowDialog() = DialogResult.OK Then
                    Dim trans As New Translator
                    ' The month start comes from an integer yyyymm key, e.g. 2024 and month 2 give
                    ' 202402.
                    Dim minDate As Date = WIC.Common.Utilities.GetMonthStartDate(CInt(.Year.ToString() & _
                                                                             .Month.ToString.PadLeft(2, "0"c)))

                    'Get the date value of the last day of month
                    Dim maxDate As Date = DateSerial(Year(minDate), Month(minDate) + 1, 0)

                    ' An empty reply skips translation, so the report is still produced from the
                    ' freshly created, empty list items.
                    Dim mSummaryStatsBF As String = ServiceInstance.CaseLoadServices.GetSummaryStatsBreastfeedingItems(.Month, .Year)

                    If mSummaryStatsBF <> "" Then
                        trans.fromXML(mSummaryStatsBF, reportSumStatBFListItems)
                    End If

                    ' Five slots for the five parameters filled below; the names must match those
                    ' the breastfeeding report definition reads.
                    htReportParams = Array.CreateInstance(parameterTemplate.GetType, 5)

                    htReportParams(0) = New ReportParameter
                    htReportParams(0).Name = "parReportHeading"
                    htReportParams(0).Value = LocalCache.BusinessRules.GetReportHeading()

                    htReportParams(1) = New ReportParameter
                    htReportParams(1).Name = "parReportName"
                    htReportParams(1).Value = SummaryStatsBF

                    htReportParams(2) = New ReportParameter
                    htReportParams(2).Name = "parReportPeriodHeading"
                    htReportParams(2).Value = "Report Month of " & MonthName(.Month).ToString & " " & .Year

                    htReportParams(3) = New ReportParameter
                    htReportParams(3).Name = "parReportMonthEnd"
                    ' Passed as a Date value rather than text, so the report formats the month end
                    ' itself.
                    htReportParams(3).Value = maxDate

                    htReportParams(4) = New ReportParameter
                    htReportParams(4).Name = "USERNAME"
                    htReportParams(4).Value = mUserName

                    If .ReportDestination = OutputDestination.SendToPrinter Then
                        ReportManager.SendReportToPrinter(New SummaryStatisticsBreastfeedingReportDefinition(reportSumStatBFListItems, htReportParams))

                    ElseIf .ReportDestination = OutputDestination.SendToFile Then
                        ReportManager.SendReportToFile(New SummaryStatisticsBreastfeedingReportDefinition(reportSumStatBFListItems, htReportParams))

                    ElseIf .ReportDestination = OutputDestination.DisplayOnScreen Then
                        ReportManager.SendReportToViewer(New SummaryStatisticsBreastfeedingReportDefinition(reportSumStatBFListItems, htReportParams))

                    End If

                End If
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally block clears the locals and disposes the dialog whether the report
            ' succeeded or threw.
            htReportParams = Nothing
            reportSumStatBFListItems = Nothing

            dialog.Dispose()


        End Try
    End Sub

    ''' <summary>
    ''' Produces the EBT issuance reconciliation report for a single day or a whole month; it turns
    ''' the choice into an inclusive start and end timestamp, loads the service XML into a
    ''' dsEBTReconciliation dataset held by an EBTReconciliation object, and passes that dataset
    ''' with three parameters to ReportManager.
    ''' </summary>
    Private Sub GenerateEBTIssuanceReconciliationReport()
        'Get the dialog for selecting a datespan for the reconciliation report
        Dim reportDialog As New frmReportDialogDayorMonthYear

        ' The wait cursor is set before the Try, and the Finally block always restores the default
        ' cursor.
        Me.Cursor = Cursors.WaitCursor
        Try
            'Configure the dialog options here
            With reportDialog
                'Datespan View report
                .Text = EBTIssuanceReconciliationReportSubItemText1

                'Open the dialog
                If reportDialog.ShowDialog() <> DialogResult.OK Then
                    ' Leaving here still runs the Finally block, so the dialog is disposed and the
                    ' cursor reset on cancel.
                    Exit Sub
                End If

                'Setup the dates
                Dim minDate As Date
                Dim maxDate As Date
                Dim reportName As String
                Dim reportParams() As ReportParameter

                If reportDialog.rbDate.Checked = True Then
                    ' Single-day range: 5 March 2024 gives 00:00:00.000 through 23:59:59.999 on
                    ' the same day, because one millisecond is subtracted from the next midnight.
                    minDate = reportDialog.dtpDay.Value.Date
                    maxDate = minDate.AddDays(1).AddMilliseconds(-1)
                Else
                    ' Builds text such as "3/1/2024" and parses it as the first of the month, so
                    ' it relies on a month-first date format.
                    minDate = CDate(reportDialog.cboMonth.SelectedValue & "/1/" & Convert.ToInt32(reportDialog.nudYear.Value))
                    ' Month range: for February 2024, DaysInMonth is 29, so 1 February plus 29
                    ' days is 1 March, and minus 1 ms gives 29 February 23:59:59.999.
                    maxDate = minDate.AddDays(DateTime.DaysInMonth(minDate.Year, minDate.Month)).AddMilliseconds(-1)
                End If

                'Create a new EBTReconciliation object to manage the process of printing the report
                Dim report As New EBTReconciliation(minDate, maxDate, False)

                'Set up the report parameters
                ' Report Parameters
                Dim parameterTemplate As New ReportParameter
                ' Setup the report
                reportName = report.ReportName
                ' Array.CreateInstance returns a plain Array; Option Strict Off lets it be
                ' assigned to the typed ReportParameter array.
                reportParams = Array.CreateInstance(parameterTemplate.GetType, 3)

                reportParams(0) = New ReportParameter
                reportParams(0).Name = "parReportName"
                reportParams(0).Value = EBTIssuanceReconciliationReportText

                reportParams(1) = New ReportParameter
                reportParams(1).Name = "parPeriod"
                If reportDialog.rbDate.Checked = True Then
                    ' In day mode both dates print the same day, e.g. "Benefit Period: 03/05/2024
                    ' - 03/05/2024".
                    reportParams(1).Value = "Benefit Period: " & minDate.ToString("MM/dd/yyyy") & " - " & maxDate.ToString("MM/dd/yyyy")
                Else ' If rbMonth.Checked = True
                    ' Uses the combo's display text instead of its value, so the heading shows the
                    ' month as the list shows it.
                    reportParams(1).Value = "Month of " & reportDialog.cboMonth.Text & " " & reportDialog.nudYear.Value
                End If

                reportParams(2) = New ReportParameter
                reportParams(2).Name = "parUserName"
                reportParams(2).Value = mUserName


                'Get the report data from the database server
                Dim xml As String = ServiceInstance.FoodInstrumentServices.GetEBTReconciliationData(minDate, maxDate)

                'Load the report data into the data set
                Dim sr As New System.IO.StringReader(xml)
                ' A new dataset is attached to the report before ReadXml fills it, so each run
                ' starts from empty tables.
                report.ReconciliationDataset = New dsEBTReconciliation
                report.ReconciliationDataset.ReadXml(sr)
                ' The reader is only needed while ReadXml consumes the string.
                sr.Dispose()

                'Send the report to the appropriate place
                Select Case reportDialog.CtlReportDestination1.OutputDestination
                    ' These ReportManager overloads take the dataset, parameters and report name
                    ' directly rather than a report definition.
                    Case OutputDestination.DisplayOnScreen
                        ' Screen output also passes the food instrument printer type and a title,
                        ' so printing from the viewer targets that printer.
                        ReportManager.SendReportToViewer(report.ReconciliationDataset, reportParams, reportName, PrinterType.FoodInstrumentPrinter, "EBT Reconciliation")

                    Case OutputDestination.SendToPrinter
                        ReportManager.SendReportToPrinter(report.ReconciliationDataset, reportParams, reportName)

                    Case OutputDestination.SendToFile
                        ' File output is written in the native format; a destination matching no
                        ' case produces no output.
                        ReportManager.SendReportToFile(report.ReconciliationDataset, reportParams, reportName, OutputFileFormat.native, "")
                End Select
            End With
        Catch ex As Exception
            ' Unlike the other subs here, errors are reported to the user with the form's title
            ' instead of being rethrown.
            HandleException(ex, Me.Text)
        Finally

            'Clean up
            reportDialog.Dispose()

            'Reset the cursor
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
