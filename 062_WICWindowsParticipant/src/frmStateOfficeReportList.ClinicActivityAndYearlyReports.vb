' Produces state-office caseload reports: survey results, clinic activity, monthly terminations,
' income guidelines and three yearly or priority summaries. Each routine opens its own parameter
' dialog and returns quietly on cancel. On OK it fetches XML from CaseLoadServices and loads it
' into a list collection, a typed dataset or a ReportData object. It then builds named
' ReportParameter values and passes a report definition to ReportManager for the printer, a PDF
' file or the viewer. All routines use mUserName and BusinessRules.GetReportHeading, dispose the
' dialog in Finally and rethrow any exception to the caller.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows

Imports WIC.Utilities
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Shared.Settings

Imports WIC.Windows.FoodInstruments
Imports WIC.CaseloadMgmt
Imports WIC.FinancialManagement

Imports WIC.Windows.Common
Imports System.Windows.Forms.Form

Partial Public Class frmStateOfficeReportList
        Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Property & Variable Declarations"

#End Region

#Region "Private Methods"

        ''' <summary>
        ''' Asks for a date range, loads survey results for that range into a SurveyResultsListItems
        ''' collection and prints, saves or shows them with three parameters: heading, period and
        ''' user name.
        ''' </summary>
        Private Sub GenerateSurveyResultsReport()

            Dim formGenerateReport As New frmReportDialogBaseDateRange
            Dim parameter As New ReportParameter
            Dim parameters() As ReportParameter
            Dim startDate, endDate As DateTime
            Dim surveyXml As String
            Dim surveyItems As New WIC.Utilities.SurveyResultsListItems
            Dim xmlTranslator As Translator

            Try
                formGenerateReport.Text = SurveyResultsDialogTitle
                formGenerateReport.HelpProvider = "SO\Generate_Survey_Results_Report_SCREEN.htm"
                formGenerateReport.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.StateOffice, HelpIntegration.MainExecutableModeEnum.Participant)

                ' Turns on the dialog's CheckIsDateGreater option before it is shown, so the
                ' setting applies to the dates entered.
                formGenerateReport.CheckIsDateGreater = True
                If formGenerateReport.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    xmlTranslator = New Translator
                    With formGenerateReport
                        startDate = .StartDate
                        endDate = .EndDate
                    End With

                    surveyXml = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetSurveyResults(startDate, endDate)
                    ' When the service returns an empty string, surveyItems stays the empty
                    ' collection created above, and the report still runs with no rows.
                    If surveyXml <> "" Then xmlTranslator.fromXML(surveyXml, surveyItems)

                    ' ReDim takes the upper bound, so (2) gives three slots, indexes 0 to 2, one
                    ' for each parameter set below.
                    ReDim parameters(2)
                    'Get Report Heading and Setup Parameters
                    parameters(0) = New ReportParameter
                    parameters(0).Name = "parReportHeading"
                    parameters(0).Value = BusinessRules.GetReportHeading()

                    parameters(1) = New ReportParameter
                    parameters(1).Name = "parReportPeriod"
                    ' The period is both dates in the current culture's short date format joined
                    ' by " - ", for example "1/1/2016 - 3/31/2016" under en-US settings.
                    parameters(1).Value = startDate.ToShortDateString & " - " & endDate.ToShortDateString

                    parameters(2) = New ReportParameter
                    parameters(2).Name = "USERNAME"
                    parameters(2).Value = mUserName


                    ' Exactly one branch runs; if the destination matches none of them, nothing is
                    ' output and the Finally block still disposes the dialog. The screen viewer is
                    ' opened in landscape while the printer gets portrait.
                    If formGenerateReport.ReportDestination = MaxReportType Then
                        ReportManager.SendReportToPrinter(New SurveyResultsReportDefinition(surveyItems, parameters), PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                    ElseIf formGenerateReport.ReportDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(New SurveyResultsReportDefinition(surveyItems, parameters), OutputFileFormat.PDF, Nothing)
                    ElseIf formGenerateReport.ReportDestination = OutputDestination.Screen Then
                        ReportManager.SendReportToViewer(New SurveyResultsReportDefinition(surveyItems, parameters), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                    End If


                End If
            Catch ex As Exception
                Throw ex
            Finally
                ' Runs whether the user pressed OK or cancelled, so the dialog is disposed on
                ' every path, including when an exception is rethrown.
                parameters = Nothing
                surveyItems = Nothing
                formGenerateReport.Dispose()
            End Try

        End Sub
        ''' <summary>
        ''' Asks for a month and year, loads clinic activity into the typed dsClinicActivity dataset
        ''' and renders it with the ClinicActivity.rpt file. Sixteen parameters are passed: four
        ''' header values and twelve per-month flags that tell the report which months to include.
        ''' </summary>
        Private Sub GenerateClinicActivityReport()

            Dim formGenerateReport As New frmReportDialogWithMonthYear
            Dim parameter As New ReportParameter
            Dim parameters() As ReportParameter
            ' The report file is found relative to the application base directory, in a Reports
            ' folder one level above it.
            Dim csrFileName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ClinicActivity.rpt"
            Dim startDate As String
            Dim currDate As String
            Dim monthYear As String
            Dim clinicActivityXml As String


            Try
                formGenerateReport.Text = ClinicActivityDialogTitle
                'TFS 11879
                formGenerateReport.LessThanOrEqualPCCurrentYear = True
                formGenerateReport.HelpProvider = "SO\Generate_Clinic_Activity_Report_SCREEN.htm"
                formGenerateReport.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.StateOffice, HelpIntegration.MainExecutableModeEnum.Participant)

                If formGenerateReport.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' Both values are kept as strings in CCYYMM form and are compared numerically
                    ' in the month loop below.
                    startDate = formGenerateReport.FederalStartCCYM
                    currDate = formGenerateReport.Curr_CCYYMM
                    'Return data from Database and store it into Dataset
                    clinicActivityXml = String.Empty
                    ' Only the dialog's Month and Year go to the service; startDate and currDate
                    ' are used solely to build the month flags.
                    clinicActivityXml = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.LoadClinicActivity(formGenerateReport.Month, formGenerateReport.Year)

                    Dim dsTranslator As New DataSetTranslator
                    ' The raw XML goes to CheckForException before the typed dataset reads it
                    ' through a StringReader.
                    dsTranslator.CheckForException(clinicActivityXml)
                    Dim rdr As New System.IO.StringReader(clinicActivityXml)
                    Dim ds As New WIC.CaseloadMgmt.dsClinicActivity
                    ds.ReadXml(rdr)


                    'Get Report Heading
                    ReDim parameters(15)
                    parameters(0) = New ReportParameter
                    parameters(0).Name = "parReportHeading"
                    parameters(0).Value = BusinessRules.GetReportHeading()

                    'Get Report Period from Dialog
                    parameters(1) = New ReportParameter
                    parameters(1).Name = "parReportPeriod"
                    ' Gives the month's full name and the year, for example month 3 and year 2016
                    ' give "March 2016" under en-US settings.
                    parameters(1).Value = (MonthName(formGenerateReport.Month) & " " & formGenerateReport.Year.ToString())

                    parameters(2) = New ReportParameter
                    parameters(2).Name = "parReportName"
                    ' parReportName gets the same heading text as parReportHeading.
                    parameters(2).Value = BusinessRules.GetReportHeading()

                    parameters(3) = New ReportParameter
                    parameters(3).Name = "USERNAME"
                    parameters(3).Value = mUserName


                    'Check if the monthly parameters should be included.
                    Dim i As Integer = 4
                    ' i starts at 4 because slots 0 to 3 hold the fixed parameters, so the twelve
                    ' months fill indexes 4 through 15.
                    Dim counter As Integer

                    For counter = 1 To 12
                        parameters(i) = New ReportParameter
                        ' Each flag is named after the upper-cased short month name, for example
                        ' "JAN" for counter 1 under en-US settings.
                        parameters(i).Name = UCase(MonthName(counter, True))
                        ' Months 10 to 12 take the first four characters of startDate as their
                        ' year, and months 1 to 9 take that year plus one. The + with a string
                        ' operand adds numerically, so "2015" + 1 gives 2016. With startDate
                        ' 201510, October becomes "201510" and January becomes "201601".
                        monthYear = CStr(IIf(counter > 9, Strings.Left(startDate, 4), Strings.Left(startDate, 4) + 1) & CStr(counter).PadLeft(2, CChar("0")))
                        ' A month gets "Include" only if it is no later than both currDate and the
                        ' dialog's ReportCCYM. For example, with currDate 201603 and ReportCCYM
                        ' 201601, October through January are included; February and March are
                        ' after ReportCCYM; April through September are after currDate.
                        If CDbl(monthYear) <= CLng(currDate) Then
                            parameters(i).Value = IIf(CInt(monthYear) > CInt(currDate) OrElse CInt(monthYear) > CInt(formGenerateReport.ReportCCYM), "", "Include")
                        Else
                            parameters(i).Value = ""
                        End If
                        ' Advances the array index in step with counter, so month n always lands
                        ' in slot n + 3.
                        i = i + 1
                    Next

                    'Print the report based on the passed destination
                    If formGenerateReport.ReportDestination = OutputDestination.Printer Then
                        ' This overload takes the dataset, the parameter array and the .rpt path
                        ' instead of a report definition object; the orientation is landscape for
                        ' every destination.
                        ReportManager.SendReportToPrinter(ds, parameters, csrFileName, PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                    ElseIf formGenerateReport.ReportDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(ds, parameters, csrFileName, OutputFileFormat.PDF, "")
                    ElseIf formGenerateReport.ReportDestination = OutputDestination.Screen Then
                        ReportManager.SendReportToViewer(ds, parameters, csrFileName, PrinterType.Report, ClinicActivityText, 1, PaperOrientation.Landscape, False)
                    End If
                End If

            Catch ex As Exception
                Throw ex
            Finally
                parameters = Nothing
                formGenerateReport.Dispose()
            End Try

        End Sub
        ''' <summary>
        ''' Asks for agency, clinic, report type, month and year and fetches only the summary or
        ''' only the detail data for the chosen type. It then renders that data with the matching
        ''' definition, using the same five parameters for both types.
        ''' </summary>
        Private Sub GenerateMonthlyTerminationReport()

            Dim formGenerateReport As New frmReportDialogWithAgencyClinicReportTypeMonthYear
            Dim detailItems As New MonthlyTerminationDetailListItems
            Dim summaryItems As New MonthlyTerminationSummaryListItems
            Dim parameter As New ReportParameter
            Dim parameters() As ReportParameter


            Try
                formGenerateReport.Text = MonthlyTerminationDialogTitle
                formGenerateReport.LessThanOrEqualPCCurrentYear = True
                formGenerateReport.NoDefaultPrinterCheck = True

                ' Help is set directly on the dialog's HelpProvider1, with the base directory put
                ' before the help path and a forward-slash keyword, instead of through the
                ' HelpProvider and HelpNameSpace properties used by the other routines.
                formGenerateReport.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(HelpIntegration.MainExecutableEnum.StateOffice, HelpIntegration.MainExecutableModeEnum.Participant)
                formGenerateReport.HelpProvider1.SetHelpKeyword(formGenerateReport, "SO/Generate_Monthly_Termination_Report_SCREEN.htm")

                If formGenerateReport.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Dim xmlTranslator As Translator
                    Dim detailXml, summaryXml As String

                    xmlTranslator = New Translator
                    detailXml = String.Empty
                    summaryXml = String.Empty

                    With formGenerateReport

                        ' Load the data from the server into the selected business collection
                        Select Case .ReportType
                            Case ReportTypeEnum.Summary
                                summaryXml = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetMonthlyTerminationSummaryItems(.AgencyID, .ClinicID, .SelectedMonth, .SelectedYear)
                            Case ReportTypeEnum.Detail
                                detailXml = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetMonthlyTerminationDetailItems(.AgencyID, .ClinicID, .SelectedMonth, .SelectedYear)
                        End Select
                    End With

                    If summaryXml <> String.Empty Then xmlTranslator.fromXML(summaryXml, summaryItems)

                    If detailXml <> String.Empty Then
                        ' A fresh Translator instance deserializes the detail XML rather than
                        ' reusing the one that may have read the summary.
                        xmlTranslator = New Translator
                        xmlTranslator.fromXML(detailXml, detailItems)
                    End If

                    ' Five slots, indexes 0 to 4: heading, agency name, report type, user name and
                    ' date range.
                    ReDim parameters(4)

                    'Get Report Heading and Setup Parameters
                    parameters(0) = New ReportParameter
                    parameters(0).Name = "parReportHeading"
                    parameters(0).Value = BusinessRules.GetReportHeading()

                    parameters(1) = New ReportParameter
                    parameters(1).Name = "parAgencyName"
                    ' Sets the form-level mAgencyIDAnotherForm flag just before GetAgencyName;
                    ' this routine does not set it back afterwards.
                    mAgencyIDAnotherForm = True
                    parameters(1).Value = GetAgencyName(formGenerateReport.AgencyID)

                    parameters(2) = New ReportParameter
                    parameters(2).Name = "parReportType"
                    ' parReportType receives the dialog's ReportType value itself, not a display
                    ' string.
                    parameters(2).Value = formGenerateReport.ReportType

                    parameters(3) = New ReportParameter
                    parameters(3).Name = "USERNAME"
                    parameters(3).Value = mUserName

                    parameters(4) = New ReportParameter
                    parameters(4).Name = "parDateRange"
                    parameters(4).Value = MonthName(formGenerateReport.SelectedMonth) & " " & formGenerateReport.SelectedYear.ToString()

                    ' The outer Select picks the definition type from ReportType and the inner
                    ' Select picks the output; a ReportType other than Summary or Detail produces
                    ' no output.
                    Select Case formGenerateReport.ReportType

                        Case ReportTypeEnum.Summary
                            'Sends to the correct output destination
                            Select Case formGenerateReport.Destination
                                Case OutputDestination.Printer
                                    ReportManager.SendReportToPrinter(New MonthlyTerminationSummaryReportDefinition(summaryItems, parameters, False, Nothing), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                                Case OutputDestination.File
                                    ReportManager.SendReportToFile(New MonthlyTerminationSummaryReportDefinition(summaryItems, parameters, False, Nothing), OutputFileFormat.PDF, Nothing)
                                Case OutputDestination.Screen
                                    ReportManager.SendReportToViewer(New MonthlyTerminationSummaryReportDefinition(summaryItems, parameters, False, Nothing), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                            End Select

                        Case ReportTypeEnum.Detail
                            Select Case formGenerateReport.Destination
                                Case OutputDestination.Printer
                                    ReportManager.SendReportToPrinter(New MonthlyTerminationDetailReportDefinition(detailItems, parameters, False, Nothing), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                                Case OutputDestination.File
                                    ReportManager.SendReportToFile(New MonthlyTerminationDetailReportDefinition(detailItems, parameters, False, Nothing), OutputFileFormat.PDF, Nothing)
                                Case OutputDestination.Screen
                                    ReportManager.SendReportToViewer(New MonthlyTerminationDetailReportDefinition(detailItems, parameters, False, Nothing), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                            End Select

                    End Select

                End If
            Catch ex As Exception
                Throw ex
            Finally
                ' Only summaryItems is cleared here; the dialog is disposed whatever the outcome.
                summaryItems = Nothing
                formGenerateReport.Dispose()
            End Try

        End Sub
        ''' <summary>
        ''' Asks for a single year, shown to the user as "Fiscal Year", and reports the income
        ''' guidelines for it. If the service returns no rows, it shows a warning instead of
        ''' producing an empty report.
        ''' </summary>
        Private Sub GenerateIncomeGuidelinesReport()

            Dim formGenerateReport As New frmReportDialogWithYearOnly
            Dim IncomeGuidelineItems As New WIC.CaseloadMgmt.IncomeGuidelineListItems
            Dim parameter As New ReportParameter
            Dim parameters() As ReportParameter
            Dim incomeGuidelineItemsXML As String

            Dim xmlTranslator As New Translator
            Try
                formGenerateReport.Text = IncomeGuidelinesDialogTitle
                formGenerateReport.lblYear.Text = "Fiscal Year"
                formGenerateReport.HelpProvider = "SO\Generate_Income_Guidelines_Report_SCREEN.htm"
                formGenerateReport.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.StateOffice, HelpIntegration.MainExecutableModeEnum.Participant)

                If formGenerateReport.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    incomeGuidelineItemsXML = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetIncomeGuidelineItems(formGenerateReport.SelectedYear)
                    ' An empty reply leaves the collection empty, which sends control to the
                    ' warning branch below.
                    If incomeGuidelineItemsXML <> "" Then xmlTranslator.fromXML(incomeGuidelineItemsXML, IncomeGuidelineItems)

                    ' The report is built only when at least one guideline row was loaded.
                    If IncomeGuidelineItems IsNot Nothing And IncomeGuidelineItems.Count > 0 Then
                        ReDim parameters(2)

                        'Get Report Heading and Setup Parameters
                        parameters(0) = New ReportParameter
                        parameters(0).Name = "parReportHeading"
                        parameters(0).Value = BusinessRules.GetReportHeading()

                        'Get Report Period from Dialog
                        parameters(1) = New ReportParameter
                        parameters(1).Name = "parReportPeriod"
                        ' The report period is just the selected year as text, for example "2016".
                        parameters(1).Value = formGenerateReport.SelectedYear.ToString()

                        parameters(2) = New ReportParameter
                        parameters(2).Name = "USERNAME"
                        parameters(2).Value = mUserName

                        Select Case formGenerateReport.ReportDestination
                            Case OutputDestination.Printer
                                ReportManager.SendReportToPrinter(New IncomeGuidelinesReportDefinition(IncomeGuidelineItems, parameters), PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                            Case OutputDestination.File
                                ReportManager.SendReportToFile(New IncomeGuidelinesReportDefinition(IncomeGuidelineItems, parameters), OutputFileFormat.PDF, Nothing)
                            Case OutputDestination.Screen
                                ReportManager.SendReportToViewer(New IncomeGuidelinesReportDefinition(IncomeGuidelineItems, parameters), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                        End Select
                    Else
                        ' Shows resource string 10204 as an exclamation box titled with this
                        ' form's caption; no report is produced in this case.
                        MsgBox(mResourceManager.GetString(10204D), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    End If
                End If
            Catch ex As Exception
                Throw ex
            Finally
                IncomeGuidelineItems = Nothing
                formGenerateReport.Dispose()
            End Try

        End Sub
        ''' <summary>
        ''' Unlike the routines above, the service builds the rows and the parameters itself, given
        ''' the month, year, agency, report type and the heading computed here. The returned
        ''' ReportData supplies both to the definition.
        ''' </summary>
        Private Sub GenerateEnrollmentUnduplicatedYearly()
            Dim formGenerateReport As New frmReportDialogWithReportByAgency
            Dim reportInfo As New ReportData
            Dim xmlTranslator As New Translator
            Try
                formGenerateReport.Text = "Generate Enrollment Unduplicated-Yearly Report"
                formGenerateReport.HelpProvider = "SO\Generate_Enrollment_Unduplicated_-_Yearly_Report_SCREEN.htm"
                formGenerateReport.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.StateOffice, HelpIntegration.MainExecutableModeEnum.Participant)
                If formGenerateReport.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Dim reportDataXml As String

                    reportDataXml = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetUnduplicateEnrollmentYearlyReportData(WIC.Common.InvokedFromTypeEnum.StateOffice, formGenerateReport.SelectedMonth, formGenerateReport.SelectedYear, formGenerateReport.AgencyId, formGenerateReport.ReportType, BusinessRules.GetReportHeading())
                    ' Deserializes straight into reportInfo without checking for an empty reply,
                    ' unlike the survey and income routines.
                    xmlTranslator.fromXML(reportDataXml, reportInfo)

                    ' The destination is read from the dialog's CtlReportDestination control
                    ' rather than from a property on the dialog itself.
                    With formGenerateReport.CtlReportDestination
                        If .OutputDestination = MaxReportType Then
                            '13696
                            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New WIC.Windows.Participant.UnduplicateEnrollmentReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                        ElseIf .OutputDestination = OutputDestination.File Then
                            WIC.Windows.Reporting.ReportManager.SendReportToFile(New WIC.Windows.Participant.UnduplicateEnrollmentReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters), OutputFileFormat.PDF, Nothing)
                        ElseIf .OutputDestination = OutputDestination.Screen Then
                            WIC.Windows.Reporting.ReportManager.SendReportToViewer(New UnduplicateEnrollmentReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                        End If
                    End With
                End If
            Catch ex As Exception
                Throw ex
            Finally
                xmlTranslator = Nothing
                formGenerateReport.Dispose()

            End Try
        End Sub
        ''' <summary>
        ''' Follows the same steps as GenerateEnrollmentUnduplicatedYearly with the same dialog
        ''' type, but calls the reported-participation service method and uses
        ''' ReportedParticipationUndupYearlyReportDefinition.
        ''' </summary>
        Private Sub GenerateReportedPaticipantionUndupYearly()
            Dim formGenerateReport As New frmReportDialogWithReportByAgency
            Dim reportInfo As New ReportData
            Dim xmlTranslator As New Translator

            Try
                formGenerateReport.Text = "Generate Reported Participation Unduplicated-Yearly"
                formGenerateReport.HelpProvider = "SO\Generate_Reported_Participation_Unduplicated_-_Yearly_Report_SCREEN.htm"
                formGenerateReport.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.StateOffice, HelpIntegration.MainExecutableModeEnum.Participant)


                If formGenerateReport.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Dim reportDataXml As String

                    ' The service receives InvokedFromTypeEnum.StateOffice and the heading, so the
                    ' returned ReportData already holds the report's parameters.
                    reportDataXml = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetReportedPaticipantionUndupYearlyReportData(WIC.Common.InvokedFromTypeEnum.StateOffice, formGenerateReport.SelectedMonth, formGenerateReport.SelectedYear, formGenerateReport.AgencyId, formGenerateReport.ReportType, BusinessRules.GetReportHeading())
                    xmlTranslator.fromXML(reportDataXml, reportInfo)

                    With formGenerateReport.CtlReportDestination
                        If .OutputDestination = MaxReportType Then
                            ReportManager.SendReportToPrinter(New ReportedParticipationUndupYearlyReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                        ElseIf .OutputDestination = OutputDestination.File Then
                            ReportManager.SendReportToFile(New ReportedParticipationUndupYearlyReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters), OutputFileFormat.PDF, Nothing)
                        ElseIf .OutputDestination = OutputDestination.Screen Then
                            ReportManager.SendReportToViewer(New ReportedParticipationUndupYearlyReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                        End If
                    End With

                End If
            Catch ex As Exception
                Throw ex
            Finally
                xmlTranslator = Nothing
                formGenerateReport.Dispose()

            End Try
        End Sub
        ''' <summary>
        ''' Builds its service arguments from the dialog's controls (year spinner, month combo,
        ''' agency combo and level radio buttons) rather than from dialog properties. It then
        ''' renders the returned ReportData together with the report name the service supplies.
        ''' </summary>
        Private Sub GenerateRedeemedParticipationPrioritySummary()

            Dim formGenerateReport As New frmReportDialogWithReportByAgency
            Dim xmlTranslator As New Translator
            Dim reportInfo As New ReportData
            Dim redeemedXml As String
            Dim invokedFrom As WIC.Common.InvokedFromTypeEnum


            Try
                formGenerateReport.Text = "Generate Redeemed Participation Priority Summary Report"
                formGenerateReport.HelpProvider = "SO\Generate_Redeemed_Participation_Priority_Summary_Report_SCREEN.htm"
                formGenerateReport.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.StateOffice, HelpIntegration.MainExecutableModeEnum.Participant)


                Dim selectedYearMonth As String
                ' Starts empty so that state-level and combined requests send no agency key.
                Dim agencyKey As String = String.Empty
                Dim reportLevel As Integer

                'Sets the Include All Function of the dialog box
                'we do not want this selection availalble for this report
                formGenerateReport.IngoreAllOption = True


                'TFS 11879
                formGenerateReport.UseProcesscontrolMonthYear = True
                ' Sets the same LessThanOrEqualPCCurrentYear option used by the clinic activity
                ' and monthly termination dialogs.
                formGenerateReport.LessThanOrEqualPCCurrentYear = True

                If formGenerateReport.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    With formGenerateReport

                        ' Joins the year to the month value and zero-pads one-digit months, so
                        ' year 2016 with month 3 gives "201603" and with month 11 gives "201611".
                        selectedYearMonth = (CStr(.nudYear.Value & IIf(.cboMonth.SelectedValue.ToString.Length = 1, "0", "") & .cboMonth.SelectedValue))
                        ' invokedFrom is always StateOffice for this report.
                        invokedFrom = CType(WIC.Common.InvokedFromTypeEnum.StateOffice, WIC.Common.InvokedFromTypeEnum)
                        ' The agency level and key apply only when an agency is selected and the
                        ' agency radio is checked. The state and all-radio checks come after it
                        ' and overwrite reportLevel when checked. If none apply, reportLevel stays
                        ' at its default of 0.
                        If (.cboAgency.SelectedIndex > -1) And .rdoAgency.Checked Then
                            agencyKey = CStr(.cboAgency.SelectedValue)
                            reportLevel = CInt((WIC.Common.StateOfficeReportEnum.AgencyLevel))
                        End If

                        If .rdoState.Checked Then
                            reportLevel = CInt((WIC.Common.StateOfficeReportEnum.StateLevel))
                        End If

                        If .rdoAll.Checked Then
                            reportLevel = CInt((WIC.Common.StateOfficeReportEnum.Both))
                        End If

                    End With
                    redeemedXml = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetRdmdParticipationPrioritySummaryReportData(selectedYearMonth, invokedFrom, agencyKey, reportLevel)
                    xmlTranslator.fromXML(redeemedXml, reportInfo)

                    ' Besides the data and parameters, the definition also takes
                    ' reportInfo.ReportName from the service reply.
                    If formGenerateReport.OutputDestination = MaxReportType Then
                        ReportManager.SendReportToPrinter(New RedeemedParticipationReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters, reportInfo.ReportName), PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                    ElseIf formGenerateReport.OutputDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(New RedeemedParticipationReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters, reportInfo.ReportName), OutputFileFormat.PDF, Nothing)
                    ElseIf formGenerateReport.OutputDestination = OutputDestination.Screen Then
                        ReportManager.SendReportToViewer(New RedeemedParticipationReportDefinition(reportInfo.GetReportData(), reportInfo.GetReportParameters, reportInfo.ReportName), PrinterType.Report, 1, PaperOrientation.Landscape, False)
                    End If
                End If

            Catch ex As Exception
                Throw ex
            Finally
                ' Clears the translator reference and disposes the dialog on every path, including
                ' cancel and rethrown exceptions.
                xmlTranslator = Nothing
                formGenerateReport.Dispose()

            End Try

        End Sub

#End Region


    End Class
