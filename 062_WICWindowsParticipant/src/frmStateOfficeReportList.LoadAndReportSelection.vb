' Runs the state office report list form: the load handler fills in help, agency, user name, icon
' and the report list, and a double-click on an item starts one report. A double-clicked item
' whose Tag holds a ReportInvoker runs that invoker. Any other item has its caption compared with
' a chain of caption strings, and the first match picks a Generate method. Most Generate methods
' open a modal report dialog, set its report type, title or help topic, show it, dispose it and
' rethrow any error to the double-click handler. The initial and closeout participation report
' fetches and formats its own data, using the mUserName value captured at load.
Option Explicit On

Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Returns early if the user cancels. Otherwise it turns the chosen month and year into a
    ''' yyyymm key, asks the food instrument service for the data as a string, and lets
    ''' DataSetTranslator check that string before it is parsed as XML into the typed dataset. It
    ''' then builds three named report parameters and sends the report to the chosen destination.
    ''' Unlike the other dialog-based generators here, it catches its own errors, so nothing it
    ''' raises reaches the double-click handler.
    ''' </summary>
    Private Sub GenerateInitAndCloseoutParticipationReport()

        '***************************************************************************
        '  Procedure   : GenerateInitAndCloseoutParticipationReport
        '  Parameters  : none
        '  Description : display a report dialog with month and year selection and
        '                call middle layer function.
        '                
        '  Modification history:
        '     Date     Purpose
        '   03/16/2010  Created
        '***************************************************************************

        Dim alResults As New WIC.Windows.Common.frmReportDialogWithMonthYear
        ' Holds the raw service reply, which CheckForException sees before the StringReader and
        ' ReadXml steps read it as XML.
        Dim strResults As String = String.Empty
        Dim intMonth As Integer
        Dim intYear As Integer
        Dim ds As WIC.FoodInstruments.dsInitAndCloseoutParticipation
        Dim theDate As Date
        Dim yearMonthStr As String

        Try

            '++ get month and year for report
            alResults.LessThanOrEqualPCCurrentYear = True 'US 8016
            ' The dialog title is the same caption string that the double-click handler matches to
            ' route to this method.
            alResults.Text = InitAndCloseoutParticipationReportText
            alResults.HelpProvider = "SO/Generate_Initial_and_Closeout_Participation_by_Clinic,_Agency_and_Grantee_Report__screen.htm"
            alResults.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Standard, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
            ' Any result other than OK, such as Cancel or closing the window, leaves the method.
            ' Exit Sub inside Try still runs the Finally block, so the dialog is disposed and the
            ' cursor reset even on cancel.
            If alResults.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' A missing selection converts to 0, and any month outside 1 to 12 makes the New Date
            ' call below throw; that exception goes to the Catch block.
            intMonth = CType(alResults.cboMonth.SelectedValue, Integer)
            ' NumericUpDown.Value is a Decimal, so CType converts it to a whole year for both the
            ' yyyymm key and the period date.
            intYear = CType(alResults.nudYear.Value, Integer)

            ' The fixed-width formats pad with zeros, so year 2010 and month 3 give "201003", and
            ' month 11 of the same year gives "201011". Year and month together always make six
            ' digits for four-digit years.
            yearMonthStr = String.Empty

            '++ build yyyymm string to pass to middle layer
            yearMonthStr = intYear.ToString("0000") & intMonth.ToString("00")

            '++ retrieve dataset from middle layer
            strResults = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetInitAndCloseoutParticipation(yearMonthStr)

            '++ test results coming back from middle layer
            Dim dsTranslator As WIC.Common.DataSetTranslator = New WIC.Common.DataSetTranslator
            ' The check runs before any parsing. If it throws, the dataset is never built and the
            ' exception lands in the Catch block, where HandleException shows it.
            dsTranslator.CheckForException(strResults)
            ' Wraps the reply string so that ReadXml can consume it as a text stream.
            Dim ioStringReader As System.IO.StringReader = New System.IO.StringReader(strResults)
            '++ convert to data set
            ds = New WIC.FoodInstruments.dsInitAndCloseoutParticipation
            ' ReadXml fills the tables of the typed dataset from the reply. This dataset is the
            ' data source passed to every output destination below.
            ds.ReadXml(ioStringReader)

            '++ set report params
            Dim reportParam As New WIC.Reporting.ReportParameter
            ' The path is built from the application's base directory and then steps up one
            ' folder. For example, a base directory of X\bin\ resolves to
            ' X\Reports\InitAndCloseoutParticipation.rpt.
            Dim strReportPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\InitAndCloseoutParticipation.rpt"

            ' Array.CreateInstance uses reportParam only for its type and creates a three-element
            ' array whose slots start as Nothing. The size must match the three indexes filled
            ' below, or the report would receive an empty slot.
            Dim reportParams() As WIC.Reporting.ReportParameter = CType(Array.CreateInstance(reportParam.GetType, 3), WIC.Reporting.ReportParameter())
            reportParams(0) = New WIC.Reporting.ReportParameter
            ' Each Name must match a parameter defined in the report file. The heading value comes
            ' from the local cache business rules.
            reportParams(0).Name = "parReportHeading"
            reportParams(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading

            '++ month and year
            theDate = New Date(intYear, intMonth, 1)
            ' theDate is built from the year, month and day 1. For example, month 3 of 2010
            ' gives 1 March 2010 and, under an English culture, "Month of March 2010". The
            ' month name follows the current culture.
            reportParams(1) = New WIC.Reporting.ReportParameter
            reportParams(1).Name = "parPeriod"
            ' "MMMM" gives the full month name and "yyyy" the four-digit year, so the period text
            ' needs only the first day of the chosen month.
            reportParams(1).Value = "Month of " & theDate.ToString("MMMM") & " " & theDate.ToString("yyyy")

            reportParams(2) = New WIC.Reporting.ReportParameter
            reportParams(2).Name = "parUserName"
            ' mUserName is set once in the load handler from the authenticated user's full name,
            ' so the report shows the user as of form load.
            reportParams(2).Value = mUserName


            '++ display report in viewer, print it or send it to file
            Select Case alResults.CtlReportDestination.OutputDestination

                ' Each destination takes different arguments: the viewer gets a window title, one
                ' copy and landscape orientation. A destination value that matches no Case
                ' produces no output, but the Finally block still runs.
                Case WIC.Reporting.OutputDestination.Viewer
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(ds, reportParams, strReportPath, WIC.Shared.Settings.PrinterType.Document,
                                                                           "Initial and Closeout Participation by Clinic, Agency and Grantee", 1,
                                                                           WIC.Reporting.PaperOrientation.Landscape, False)

                Case WIC.Reporting.OutputDestination.Printer
                    ' The printer path prints one copy in portrait orientation and simplex.
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(ds, reportParams, strReportPath, WIC.Shared.Settings.PrinterType.Document, 1,
                                                                            WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)

                Case WIC.Reporting.OutputDestination.File
                    ' The file path writes the same dataset and parameters in portable document
                    ' format, with an empty string for the last argument.
                    WIC.Windows.Reporting.ReportManager.SendReportToFile(ds, reportParams, strReportPath, WIC.Reporting.OutputFileFormat.PortableDocFormat, "")

            End Select

        Catch ex As Exception
            ' Failures in the dialog, the service call, XML parsing or report output all end here
            ' and are shown with the form's title.
            HandleException(ex, Text)
        Finally
            ' This method never sets the wait cursor itself. The double-click handler sets it
            ' before calling, and it is reset to the default here as well as in that handler.
            alResults.Dispose()
            Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Shows the wait cursor while it sets the help file path, the agency, the user name, the
    ''' window title, the icon and the report captions and items. Any error is reported through
    ''' HandleException, and the cursor is restored in Finally.
    ''' </summary>
    Private Sub frmStateOfficeReportList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objAuth As WIC.Shared.Security.AuthenticationManager

        Cursor = Cursors.WaitCursor
        Try
            ' The form's own help namespace prefixes the base directory to GetHelpPath. The
            ' dialogs that take the HelpNameSpace property instead get GetHelpPath alone.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Standard, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)

            ' In state office mode the agency is the state office agency from the local cache. In
            ' any other mode it is the agency of the signed-in staff member's location.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.StateOffice Then
                mAgencyID = WIC.LocalCache.BusinessRules.StateOfficeAgencyId
            Else
                mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
            End If

            'CR574 - Get the Userame from the Authentication manager
            objAuth = New WIC.Shared.Security.AuthenticationManager
            ' mUserName is captured here once and later becomes the parUserName report parameter.
            mUserName = objAuth.CurrentUser.FullName

            mResourceManager = New WIC.Common.ResourceManager
            ' This title is also the caption that HandleException receives from this form's error
            ' handlers.
            Text = WindowTitle
            Icon = mResourceManager.GetIcon(4042D)
            GetReportStrings()
            AddItemsToReportList()
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Opens the agency report dialog set to the HowHeard central admin report type, with an
    ''' absolute help namespace. The help keyword is registered on the dialog itself, so the help
    ''' topic is tied to that dialog. The dialog does the report work, and any error is rethrown to
    ''' the double-click handler.
    ''' </summary>
    Private Sub GenerateHowHeardReport()

        ''***************************************************************************
        ''  Procedure   : GenerateHowHeardReport
        ''  Parameters  : none
        ''  Description : displays the agency report dialog for the report of
        ''                how clients heard about the program.
        ''  Modification history:
        ''     Date     Purpose
        ''   10/06/2005  Created
        ''***************************************************************************


        Try

            Dim objDispositionReport As New frmAgencyReportDialog

            objDispositionReport.ReportType = WIC.Participant.CentralAdminReportTypeEnum.HowHeard
            objDispositionReport.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Standard, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
            objDispositionReport.HelpProvider1.SetHelpKeyword(objDispositionReport, "Common\Generate_How_Clients_Heard_about_WIC_Report_SCREEN.htm")
            objDispositionReport.ShowDialog()
            objDispositionReport.Dispose()

        Catch ex As Exception
            ' Rethrowing hands the error to the double-click handler's Catch, which reports it and
            ' resets the cursor.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Uses the agency/clinic/month/year dialog with the ParticipantHighRisk clinic report type.
    ''' Help is set through the dialog's HelpProvider1 component. The breastfeeding summary method
    ''' sets help on the same dialog class through its HelpNameSpace and HelpProvider properties
    ''' instead.
    ''' </summary>
    Private Sub GenerateParticipantHighRiskReport()

        '***************************************************************************
        '  Procedure   : GenerateParticipantHighRiskReport
        '  Parameters  : none
        '  Description : displays the participant high risk report dialog
        '  Modification history:
        '     Date     Purpose
        '   7/18/2006    Created
        '***************************************************************************
        Dim ReportDialog As frmReportDialogAgencyClinicMonthYear
        Try
            ReportDialog = New frmReportDialogAgencyClinicMonthYear
            ReportDialog.Text = "Generate Participant High Risk Report"

            ReportDialog.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Standard, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
            ReportDialog.ReportNameType = WIC.Participant.ClinicReportTypeEnum.ParticipantHighRisk

            ReportDialog.HelpProvider1.SetHelpKeyword(ReportDialog, "Common\Generate_Participant_High_Risk_Report__SCREEN.htm")

            ReportDialog.ShowDialog()

            ReportDialog.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Opens the agency date-range dialog with an Excel option for the VoucherAudit clinic report
    ''' type. Only the help namespace is set here, not a help keyword, and errors are rethrown to
    ''' the caller.
    ''' </summary>
    Private Sub GenerateAgencyVoucherAuditReport() ' US 7813
        Dim objDialog As frmAgencyDateRangeWithExcelReportDialog
        Try
            objDialog = New frmAgencyDateRangeWithExcelReportDialog
            objDialog.Text = AgencyVoucherAuditSubItemText1
            objDialog.ReportNametype = WIC.Participant.ClinicReportTypeEnum.VoucherAudit
            objDialog.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Standard, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
            objDialog.ShowDialog()
            objDialog.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the agency/clinic date-range dialog for the PeerCounselorPrenatalReferral report type.
    ''' Both date flags are set to True before ShowDialog.
    ''' </summary>
    Private Sub GeneratePeerCounselorPrenatalReferralReport() 'US#8951

        Dim objAgencyClinicDateRangeDialog As frmReportDialogAgencyClinicDateRange

        Try
            objAgencyClinicDateRangeDialog = New frmReportDialogAgencyClinicDateRange
            objAgencyClinicDateRangeDialog.Text = "Generate Prenatal Women Peer Counselor Referrals Report"
            ' The null-conditional call passes Nothing when this form has no icon. Otherwise Clone
            ' gives the dialog its own Icon object, separate from this form's.
            objAgencyClinicDateRangeDialog.Icon = CType(Icon?.Clone(), System.Drawing.Icon)

            objAgencyClinicDateRangeDialog.ReportNameType = WIC.Participant.ClinicReportTypeEnum.PeerCounselorPrenatalReferral
            objAgencyClinicDateRangeDialog.CheckFromDateGreaterThanToday = True
            objAgencyClinicDateRangeDialog.CheckToDateGreaterThanToday = True
            objAgencyClinicDateRangeDialog.ShowDialog()

            objAgencyClinicDateRangeDialog.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as the how-heard report on the same dialog class, but with the
    ''' IneligibilitySummary report type and its own help topic.
    ''' </summary>
    Private Sub GenerateIneligibilityReport()

        '***************************************************************************
        '  Procedure   : GenerateIneligibilityReport
        '  Parameters  : none
        '  Description : displays the agency report dialog for the ineligibility
        '                summary report.
        '  Modification history:
        '     Date     Purpose
        '   04/29/2011  CR 5870 used new user control frmAgencyReportDialog
        '   10/06/2005  Created
        '***************************************************************************


        Try

            Dim objIneligibilitySummary As New frmAgencyReportDialog


            objIneligibilitySummary.ReportType = WIC.Participant.CentralAdminReportTypeEnum.IneligibilitySummary
            objIneligibilitySummary.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Standard, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
            objIneligibilitySummary.HelpProvider1.SetHelpKeyword(objIneligibilitySummary, "Common\Generate_Ineligibility_Summary_Report_SCREEN.htm")

            objIneligibilitySummary.ShowDialog()
            objIneligibilitySummary.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sets only the dialog title before showing it; no report type or help settings are given to
    ''' this dialog here.
    ''' </summary>
    Private Sub GenerateAverageParticipantsPerFormulaType()

        Dim alResults As frmReportDialogWithTwoMonthsTwoYears

        Try

            alResults = New frmReportDialogWithTwoMonthsTwoYears
            alResults.Text = AverageParticipantsPerFormulaTypeSubItemText1
            alResults.ShowDialog()
            alResults.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Sets the wait cursor, then runs the item's ReportInvoker if its Tag holds one, or otherwise
    ''' routes by caption text. Every exception from the chosen path, including ones the Generate
    ''' methods rethrow, is reported by the Catch below, and the cursor is always restored.
    ''' </summary>
    Private Sub lstReportSelection_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReportSelection.DoubleClick

        Dim objItem As ListViewItem
        Dim objReportInvoker As Object
        Dim reportText As String
        Cursor = Cursors.WaitCursor
        Try

            ' If nothing is selected, Item(0) throws, and the Catch reports the error instead of
            ' running a report.
            objItem = lstReportSelection.SelectedItems.Item(0)
            objReportInvoker = objItem.Tag
            ' An invoker in the Tag takes precedence, so caption matching is used only for items
            ' without one.
            If objReportInvoker IsNot Nothing AndAlso TypeOf objReportInvoker Is WIC.Windows.Reporting.ReportInvoker Then
                'Call the Report Invoker to Generate the Report
                CType(objReportInvoker, WIC.Windows.Reporting.ReportInvoker).CreateReport()

            Else
                ' Only the first matching branch runs, and a caption that matches no branch does
                ' nothing. A few branches compare against literal strings instead of caption
                ' fields, so the item text must match those literals exactly.
                reportText = objItem.Text
                If reportText = ReferraltoOutsideAgencyItemText Then
                    'Referral Report
                    GenerateReferralReport()
                ElseIf reportText = HowHeardAboutItemText Then
                    GenerateHowHeardReport()
                ElseIf reportText = WaitingListItemText Then
                    GenerateWaitingListSummaryReport()
                ElseIf reportText = IncomeEligibilityItemText Then
                    GenerateIncomeEligibilityReport()
                ElseIf reportText = FIRedemptionItemText Then
                    GenerateFIRedemptionReport()
                ElseIf reportText = VoidedFIText Then
                    GenerateVoidedFoodInstruments()
                ElseIf reportText = CashedVoidedText Then
                    GenerateVoidStolenCashedExceptions()
                ElseIf reportText = FITYpeByTypeText Then
                    ' One method serves two list items through a Boolean: True for the by-type
                    ' variant and False for the by-quantity variant. The migrant, trimester and
                    ' caseload branches below work the same way.
                    GenerateFITypebyType(True)
                ElseIf reportText = FITYpeByQuantityText Then
                    GenerateFITypebyType(False)
                ElseIf reportText = PaidWithoutText Then
                    GeneratePaidWithoutIssuance()
                ElseIf reportText = PaidWithoutMNText Then
                    GeneratePaidWithoutIssuanceMN()
                ElseIf reportText = FormulaUsageText Then
                    GenerateFormulaUsageReport()
                ElseIf reportText = ActualEnrollmentVsCaseloadAssignedText Then
                    GenerateActualEnrollmentVsCaseloadAssignedReport()
                ElseIf reportText = ReportedVsCaseloadAssignedText Then
                    GenerateReportedVsCaseloadAssignedReport()
                ElseIf reportText = "Outreach Listing Report" Then
                    GenerateOutreachAgencyReport()
                ElseIf reportText = RedeemedHighRiskPriorityText Then
                    GenerateRedeemedHighRiskPriority()
                ElseIf reportText = UnduplicatedEnrollmentYearlyStateText Then
                    GenerateUnduplicatedEnrollmentYearlyState()
                ElseIf reportText = DualEnrollmentText Then
                    GenerateDualEnrollment()
                ElseIf reportText = "Generate Dual Participation File" Then
                    GenerateDualParticipationFile()
                ElseIf reportText = DualParticipationText Then
                    GenerateDualParticipation()
                ElseIf reportText = GoalSettingsText Then
                    GenerateGoalSettingReport()
                ElseIf reportText = FormulaComplianceText Then
                    GenerateFormulaComplianceReport()
                ElseIf reportText = NutritionEducationText Then
                    GenerateNutritionEducationReport()
                ElseIf reportText = FormulaContNContText Then
                    GenerateFormulaContractNContractReport()
                ElseIf reportText = GeneratePC20XXText Then
                    GeneratePC20XXFile()
                ElseIf reportText = HighRiskOutreach Then
                    GenerateHighRiskOutReach()
                ElseIf reportText = MigrantEnrollmentText Then
                    GenerateMigrantReport(True)
                ElseIf reportText = NonParticipationReasonText Then
                    GenerateNonParticiPationReasonReport() 'CR 5726 12/10/2010
                ElseIf reportText = RedeemedParticipation Then
                    GenerateRedeemedParticipationReport() '4/21/2011
                ElseIf reportText = CompPrePostText Then
                    GenerateCompPrePostCertificationReport()  'CR 6380
                ElseIf reportText = ParticipantFIText Then
                    GenerateParticipantFIReport()
                ElseIf reportText = NewlyEnrolledPregnancyTrimesterDetailText Then
                    ' False selects the trimester detail report here; the summary caption below
                    ' passes True.
                    GenerateNewlyEnrolledPregnancyTrimesterItems(False)
                ElseIf reportText = NewlyEnrolledPregnancyTrimesterSummaryText Then
                    GenerateNewlyEnrolledPregnancyTrimesterItems(True)
                ElseIf reportText = FoodPrescriptionsText Then
                    GenerateFoodPrescriptionsReport()
                ElseIf reportText = MedicaidAdjunctiveEligibiltyText Then
                    GenerateMedicaidAdjunctiveEligibilityReport()
                ElseIf reportText = CaseloadAssignCompEnrollText Then
                    ' True selects the enrolled comparison; the reported comparison on the next
                    ' branch passes False.
                    GenerateCaseloadAssignedCompEnrolledReport(True)
                ElseIf reportText = CaseloadAssignCompRptdText Then
                    GenerateCaseloadAssignedCompEnrolledReport(False)
                ElseIf reportText = ReportedParticipation Then
                    GenerateReportedParticipationWICUnDuplicatedReport()
                ElseIf reportText = MigrantParticipationText Then
                    GenerateMigrantReport(False)
                ElseIf reportText = PartInsurTypeText Then
                    GenerateParticipantInsuranceTypeReport()
                ElseIf reportText = SurveyResultsText Then
                    GenerateSurveyResultsReport()
                ElseIf reportText = ClinicActivityText Then
                    GenerateClinicActivityReport()
                ElseIf reportText = MonthlyTerminationText Then
                    GenerateMonthlyTerminationReport()
                ElseIf reportText = IncomeGuidelinesText Then
                    GenerateIncomeGuidelinesReport()
                ElseIf reportText = UnduplicatedEnrollmentYearlyText Then
                    GenerateEnrollmentUnduplicatedYearly()
                ElseIf reportText = UndupReportedParticYearlyText Then
                    GenerateReportedPaticipantionUndupYearly()
                ElseIf reportText = UnduplicatedMonthlyRedemptionText Then
                    GenerateMonthlyRedemptionUnduplicated()
                ElseIf reportText = EstimatedEligibleRptdPartReportText Then
                    GenerateEstimatedEligibleComparisonReport()
                ElseIf reportText = FoodDistributionStateReportText Then
                    GenerateFoodDistributionReportState()
                ElseIf reportText = EnrollmentMonthlyReportText Then
                    GenerateEnrollmentMonthlyReport()
                ElseIf reportText = CaseloadManagementProjectionSystemText Then
                    GenerateCaseLoadProjectionReport()
                ElseIf reportText = RdmdParticipationPriorityReportText Then
                    GenerateRedeemedParticipationPrioritySummary()
                ElseIf reportText = RdmdFIExpendituresReportText Then
                    GenerateRedeemedFIExpenditures()
                ElseIf reportText = EnrolleesByAgeRaceReportText Then
                    GenerateEnrolleesByAgeRace()
                ElseIf reportText = FIPackageCostReportText Then
                    GenerateFoodInstrumentPackageCostReport()
                ElseIf reportText = MinorityHealthSurveyReportText Then
                    GenerateMinorityHealthSurveyReport()
                ElseIf reportText = RdmdParticipationUndupYearlyReportText Then
                    GenerateRdmdParticipationUnduplicatedYearlyReport()
                ElseIf reportText = UnduplicatedEnrollmentYearlyFederalText Then
                    GenerateUnduplicatedEnrollmentYearlyFederal()
                ElseIf reportText = UnduplicatedEnrollmentYearlyCalendarText Then
                    GenerateUnduplicatedEnrollmentYearlyCalendar()
                ElseIf reportText = ParticipationProcStatsText Then
                    GenerateParticpationProcessingStatsReport()
                ElseIf reportText = FormulaSupplementOfBFIText Then
                    GenerateFormulaSupplementOfBFIReport()
                ElseIf reportText = StaffActivityReportText Then
                    GenerateStaffActivityReport()
                ElseIf reportText = "Breast Pump Issuance" Then
                    GenerateBreastpumpIssuanceReport()
                ElseIf reportText = BreastfeedingSuppliesIssuanceText Then
                    GenerateBreastfeedingSuppliesIssuanceReport()
                ElseIf reportText = "Breast Pump Issuance to Breastfeeding Counselors" Then
                    GenerateBreastpumpIssuanceToBreastfeedingCounselors()
                ElseIf reportText = "Breast Pumps Returned to Manufacturer" Then
                    GenerateBreastpumpsReturnedToManufacturerReport()
                ElseIf reportText = "Breast Pumps Loaned to Locations" Then
                    GenerateBreastpumpsLoanedToLocationsReport()
                ElseIf reportText = ParticipationByCategoryPriorityEthnicityReportText Then
                    GenerateParticipationByPriorityCategoryEthnicityReport()
                ElseIf reportText = IneligibilitySummaryItem Then
                    GenerateIneligibilityReport()
                ElseIf reportText = CertProcessStandardsItemText Then
                    GenerateInitialCertificationProcessReportDialog() 'Com. #5 third qtr review
                ElseIf reportText = OneToOneReconText Then
                    GenerateOneToOneReconReport()
                ElseIf reportText = ParticipantHighRiskText Then
                    GenerateParticipantHighRiskReport()
                ElseIf reportText = PeerCounselorPrenatalReferralText Then
                    GeneratePeerCounselorPrenatalReferralReport()
                ElseIf reportText = AverageParticipantsPerFormulaType Then
                    GenerateAverageParticipantsPerFormulaType()
                ElseIf reportText = ReportedParticipationMonthly Then
                    GenerateReportedParticipationMonthly()
                ElseIf reportText = AgencyVoucherAudit Then
                    GenerateAgencyVoucherAuditReport() 'US 7813
                ElseIf reportText = SummaryStatsSupp Then
                    GenerateSummaryStatsSupplementalReport()
                ElseIf reportText = SummaryStatsBF Then
                    GenerateSummaryStatsBreastfeedingReport()
                ElseIf reportText = EBTIssuanceReconciliationReportText Then
                    GenerateEBTIssuanceReconciliationReport()
                ElseIf reportText = BankReconciliationControlReportText Then
                    GenerateBankReconciliationControlReport()
                ElseIf reportText = OverpricedChecksReportText Then
                    GenerateOverpricedChecksReport()
                ElseIf reportText = InitAndCloseoutParticipationReportText Then
                    ' This generator catches its own errors, so nothing from it reaches this
                    ' handler's Catch.
                    GenerateInitAndCloseoutParticipationReport()
                ElseIf reportText = YearToDateParticipationOutlayReportText Then
                    GenerateYearToDateParticpationOutlays()
                ElseIf reportText = BreastfeedingSummaryText Then
                    GenerateBreastfeedingSummaryReport()
                ElseIf reportText = WeightStatusByBMIText Then
                    GenerateBMIReport()
                ElseIf reportText = MidCertificationAssessmentText Then
                    GenerateMidCertificationAssessmentReport()
                End If
            End If
        Catch ex As Exception
            ' Shows errors with this form's title, including errors the Generate methods rethrow.
            HandleException(ex, Me.Text)
        Finally
            ' Runs on every path, so the wait cursor set above never stays on after a report
            ' dialog closes or fails.
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Gives the waiting list dialog its help settings through its string properties HelpNameSpace
    ''' and HelpProvider, not through a HelpProvider1 component.
    ''' </summary>
    Private Sub GenerateWaitingListSummaryReport()

        Dim objDialog As frmWaitingListSummary
        Try

            objDialog = New frmWaitingListSummary
            objDialog.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Standard, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
            objDialog.HelpProvider = "Common\Generate_Waiting_List_Summary_Report_SCREEN.htm"
            objDialog.ShowDialog()
            objDialog.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Opens the agency/clinic/month/year dialog for the BreastfeedingSummary report type, with
    ''' help set through the dialog's string properties, and rethrows any error to the double-click
    ''' handler.
    ''' </summary>
    Private Sub GenerateBreastfeedingSummaryReport()

        'US#7272 -- combination of State Office script, calling hardcoded Breastfeeding reports

        Dim objAgencyClinicMonthYearDialog As frmReportDialogAgencyClinicMonthYear

        Try
            objAgencyClinicMonthYearDialog = New frmReportDialogAgencyClinicMonthYear
            objAgencyClinicMonthYearDialog.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Standard, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
            objAgencyClinicMonthYearDialog.HelpProvider = "Common\Generate_Breastfeeding_Summary_Report_Screen.htm"
            objAgencyClinicMonthYearDialog.Text = BreastfeedingSummarySubItemText1
            objAgencyClinicMonthYearDialog.ReportNameType = WIC.Participant.ClinicReportTypeEnum.BreastfeedingSummary
            objAgencyClinicMonthYearDialog.ShowDialog()
            objAgencyClinicMonthYearDialog.Dispose()
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Opens the initial certification dialog in state agency mode, using the agency of the
    ''' signed-in staff member's location rather than the form's mAgencyID. In state office mode the
    ''' two can differ. It has no Try block, so errors go straight to the caller, and Dispose is
    ''' skipped if ShowDialog throws.
    ''' </summary>
    Public Sub GenerateInitialCertificationProcessReportDialog()

        Dim objReportDialog As frmInitialCertificationReportDialog

        objReportDialog = New frmInitialCertificationReportDialog
        objReportDialog.StateAgencyMode = True
        objReportDialog.AgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        objReportDialog.ShowDialog()
        objReportDialog.Dispose()

    End Sub

End Class
