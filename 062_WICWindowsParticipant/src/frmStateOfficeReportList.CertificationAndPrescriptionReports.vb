' Holds five private report routines on the state office report list form. Each routine shows a
' modal report dialog and turns the chosen month and year into a date range. It then calls a
' caseload or system service and loads the reply into a dataset or list-items object. Next it
' fills a fixed-size array of named ReportParameter values and sends the report to the printer, a
' file or the viewer through ReportManager, according to the destination the user picked. All five
' read the form's mUserName and the shared report heading, and dispose their dialog in Finally;
' three pass errors to HandleException and two rethrow them to the caller.
Imports WIC.CaseloadMgmt
Imports WIC.ServiceAgents
Imports WIC.Shared.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Reporting
Imports WIC.Utilities
Imports WIC.Shared
Imports WIC.Common


' ==============================================================================================
'   Class Name:     frmStateOfficeReportList
'
'   Purpose:        provide users a way to choose the type of reports.  
'                   fired by choosing from WIC main menu 
'
'   Notes:          
' ==============================================================================================
Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Private const


    '----------------------------------------------------------------------
    ' Generate a Comparison of Prenatal and Postpartum Certification Report.
    ' The report takes up to a year as a parameter. The user enters the month and year
    ' when the report should start.
    '----------------------------------------------------------------------
    Private Sub GenerateCompPrePostCertificationReport()

        ' Typed dataset that is filled directly from the service's XML reply with ReadXml, not
        ' through the Translator the other routines use.
        Dim objCollection As CaseloadMgmt.dsComPrenatalPostpartumCert
        Dim dtEnd As Date
        Dim agencyId As String
        Dim reportParameters As ReportParameter()
        Dim rptParameter As New ReportParameter
        Dim reportParam As Integer
        Dim dtStart As Date
        Dim reportFile As String


        Dim lstrWICEndDate As String = ""
        Dim lstrWICStartDate As String = ""

        ' The dialog is created before the Try block, so the Finally block can always dispose it,
        ' even when showing it fails.
        Dim report_dlg As New frmReportDialogWithReportPeriodAgency

        report_dlg.Text = CompPrePostDialogText
        report_dlg.LessThanOrEqualPCCurrentYear = True
        report_dlg.HelpProvider = "SO\Generate_Comparison_of_Prenatal_and_Postpartum_Certification_Report_SCREEN.htm"
        report_dlg.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
        Try

            ' Only an OK result produces a report; Cancel skips straight to the Finally block,
            ' which still disposes the dialog.
            If report_dlg.ShowDialog() = DialogResult.OK Then

                ' The report file path is built from the application base directory, going one
                ' folder up and then into Reports, so the .rpt file must sit beside the program's
                ' folder.
                reportFile = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ComparisonOfPreAndPostCert.rpt"

                Dim lintMonthReceived As Integer = report_dlg.SelectedMonth
                Dim lintYearReceived As Integer = report_dlg.SelectedYear

                ' Quarterly goes back two months and any other choice goes back eleven, so the
                ' window is 3 or 12 months long, ending with the selected month. Example: month 2
                ' quarterly starts on the first of month 12 of the prior year, because AddMonths
                ' rolls the year back.
                If report_dlg.rdoQuarterly.Checked Then
                    dtStart = CDate(lintMonthReceived & "/01/" & lintYearReceived).AddMonths(-2)
                Else
                    dtStart = CDate(lintMonthReceived & "/01/" & lintYearReceived).AddMonths(-11)
                End If


                ' Builds a yyyyMM key by zero-padding single-digit months: month 3 gives the
                ' suffix "03" and month 11 gives "11", so the service always gets a six-character
                ' period for a four-digit year.
                If dtStart.Month < 10 Then
                    lstrWICStartDate = dtStart.Year.ToString & "0" + dtStart.Month.ToString
                Else
                    lstrWICStartDate = dtStart.Year.ToString & dtStart.Month.ToString
                End If

                ' Adds DaysInMonth minus one to the first of the month to reach its last day; for
                ' February in a leap year, 29 - 1 = 28 days lands on the 29th. Only the year and
                ' month of this date are used below.
                dtEnd = CDate(lintMonthReceived & "/01/" & lintYearReceived).AddDays(System.DateTime.DaysInMonth(lintYearReceived, lintMonthReceived) - 1)

                ' Same zero-padding as the start key; the resulting end key always names the
                ' selected month itself.
                If dtEnd.Month < 10 Then
                    lstrWICEndDate = dtEnd.Year.ToString & "0" + dtEnd.Month.ToString
                Else
                    lstrWICEndDate = dtEnd.Year.ToString & dtEnd.Month.ToString
                End If

                ' reportParam tells the service the scope: 1 for the user's agency, 2 for the
                ' state radio button, and 3 for any other choice. Outside the agency case, the
                ' agency id is sent as "*".
                If report_dlg.rdoAgency.Checked = True Then  ' report for the user agency
                    agencyId = report_dlg.AgencyId
                    reportParam = 1
                Else
                    agencyId = "*"           'dummy
                    If report_dlg.rdoState.Checked Then
                        reportParam = 2
                    Else : reportParam = 3
                    End If
                End If

                Dim myXML As String = String.Empty

                ' The service returns the report rows as an XML string built from the scope, the
                ' agency and the two yyyyMM keys.
                myXML = ServiceInstance.CaseLoadServices.LoadComPrenatalPostpartumCert(reportParam, agencyId, lstrWICStartDate, lstrWICEndDate)

                'created a new DataSetTransalator Instance
                Dim rdt As New WIC.Common.DataSetTranslator
                ' The raw reply goes to CheckForException before it is parsed; anything that call
                ' throws is caught by the Catch block below.
                rdt.CheckForException(myXML)

                Dim sr As New System.IO.StringReader(myXML)

                objCollection = New dsComPrenatalPostpartumCert

                ' ReadXml needs a TextReader, so the XML string is wrapped in a StringReader
                ' first.
                objCollection.ReadXml(sr)

                'only want 6 reportParameters, just create it here
                reportParameters = CType(System.Array.CreateInstance(rptParameter.GetType, 6), ReportParameter())
                'Report Title
                reportParameters(0) = New ReportParameter
                ' The array is created with exactly six slots, and every slot from 0 to 5 must be
                ' assigned below; an unassigned slot would stay Nothing when the array is passed
                ' to ReportManager.
                reportParameters(0).Name = "RPTHEADING"
                reportParameters(0).Value = LocalCache.BusinessRules.GetReportHeading()

                ' Sub Report Title
                reportParameters(1) = New ReportParameter
                reportParameters(1).Name = "RPTSUBNAME"
                reportParameters(1).Value = "Comparison Of Prenatal And Postpartum Certification"

                ' PERIOD
                reportParameters(2) = New ReportParameter
                reportParameters(2).Name = "RPTPERIOD"

                ' Reads the same month and year again from the dialog; the values match those used
                ' above to build the date keys.
                lintMonthReceived = report_dlg.SelectedMonth
                lintYearReceived = report_dlg.SelectedYear

                ' The period label shows only the selected month, which ends the window, not the
                ' computed start month.
                reportParameters(2).Value = MonthName(lintMonthReceived).ToString & " " & lintYearReceived.ToString

                ' Add username
                reportParameters(3) = New ReportParameter
                reportParameters(3).Name = "USERNAME"
                reportParameters(3).Value = mUserName

                reportParameters(4) = New ReportParameter
                reportParameters(4).Name = "REPORTBY"
                ' REPORTBY is always "3" here, whatever scope was sent to the service as
                ' reportParam.
                reportParameters(4).Value = "3"

                reportParameters(5) = New ReportParameter
                reportParameters(5).Name = "ISYearly"

                ' ISYearly is "Y" only when the yearly radio button is checked; every other choice
                ' sends "N".
                If report_dlg.rdoYearly.Checked Then
                    reportParameters(5).Value = "Y"
                Else
                    reportParameters(5).Value = "N"
                End If

                ' Printer and viewer output use landscape orientation; file output uses the rptf
                ' format with an empty final argument. If the destination matches none of the
                ' three values, nothing is output.
                If report_dlg.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(objCollection, reportParameters, reportFile, WIC.Shared.Settings.PrinterType.ReportPrinter, 1, WIC.Reporting.PaperOrientation.Landscape, DuplexSetting.Simplex)
                ElseIf report_dlg.OutputDestination = WIC.Reporting.OutputDestination.File Then
                    ReportManager.SendReportToFile(objCollection, reportParameters, reportFile, OutputFileFormat.rptf, "")
                ElseIf report_dlg.OutputDestination = WIC.Reporting.OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(objCollection, reportParameters, reportFile, WIC.Shared.Settings.PrinterType.ReportPrinter, CompPrePostText, 1, WIC.Reporting.PaperOrientation.Landscape)
                End If

            End If
        Catch ex As Exception
            ' Passes the error to the form's HandleException with the form's title instead of
            ' letting it reach the menu caller.
            HandleException(ex, Me.Text)
        Finally
            ' rptParameter was only needed for its type when the array was created.
            rptParameter = Nothing
            report_dlg.Dispose()
        End Try
    End Sub


    '----------------------------------------------------------------------
    ' Generate a NumberOfParticipantsIssuedFIReport for a given 
    ' year and month. This report match with Report # SO-040
    '----------------------------------------------------------------------
    Private Sub GenerateParticipantFIReport()

        ' Starts as Nothing because the dialog is created inside the Try block; the Finally block
        ' checks for Nothing before disposing it.
        Dim rpt_dlg As frmReportDialogWithMonthYear = Nothing
        Try

            Dim objDataSet As System.Data.DataSet

            rpt_dlg = New frmReportDialogWithMonthYear()
            Dim pSetting As New PrintSettings()

            Dim insReportParameter As New ReportParameter

            Dim reportParameters As ReportParameter()
            Dim checkBoxReportParameter As New ReportParameter
            Dim reportParam2 As ReportParameter()

            Dim lstrPeriod As String

            rpt_dlg.Text = ParticipantFIFormTitle
            rpt_dlg.HelpProvider = "SO\Generate_Number_of_Participants_Issued_Food_Instruments_Report_SCREEN.htm"
            rpt_dlg.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)

            If rpt_dlg.ShowDialog() = DialogResult.OK Then

                ' The period value joins the dialog's Year and Month exactly as the dialog returns
                ' them, with no separator and no padding added here.
                lstrPeriod = rpt_dlg.Year & rpt_dlg.Month
                ' This service call returns a DataSet directly, so there is no XML parsing step as
                ' in the other routines.
                objDataSet = ServiceAgents.ServiceInstance.CaseLoadServices.GetParticipantIssuedFI(rpt_dlg.Month, rpt_dlg.Year)

                'only want 4 reportParameters, just create it here
                reportParameters = CType(System.Array.CreateInstance(insReportParameter.GetType, 4), ReportParameter())

                reportParameters(0) = New ReportParameter
                ' The first array holds four header values: heading, report name, period and user
                ' name.
                reportParameters(0).Name = "parReportHeading"
                reportParameters(0).Value = LocalCache.BusinessRules.GetReportHeading()

                ' initialize ReportName Parameter
                reportParameters(1) = New ReportParameter
                reportParameters(1).Name = "parReportName"
                reportParameters(1).Value = ParticipantFIText

                ' initialize ReportMonth Parameter
                reportParameters(2) = New ReportParameter
                reportParameters(2).Name = "parReportMonth"
                reportParameters(2).Value = lstrPeriod

                ' Add username
                reportParameters(3) = New ReportParameter
                reportParameters(3).Name = "USERNAME"
                reportParameters(3).Value = mUserName

                'only want 2 reportParameters, just create it here
                reportParam2 = CType(System.Array.CreateInstance(checkBoxReportParameter.GetType, 2), ReportParameter())
                'initialize Participant Category parameter
                reportParam2(0) = New ReportParameter
                ' A second, two-slot array carries WICSTATUS and AGENCYID, both empty, and is
                ' passed to the report definition separately from the header values.
                reportParam2(0).Name = "parWICSTATUS"
                reportParam2(0).Value = ""

                ' initialize AgencyId parameter
                reportParam2(1) = New ReportParameter
                reportParam2(1).Name = "parAGENCYID"
                reportParam2(1).Value = ""

                ' Each destination builds its own ParticipantFIIssuedReportDefinition from the
                ' same dataset, the same two parameter arrays and the same report file name.
                If rpt_dlg.ReportDestination = WIC.Reporting.OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter( _
                           New ParticipantFIIssuedReportDefinition(objDataSet, reportParameters, reportParam2, "ParticipantsIssuedFoodInstruments.rpt"), _
                           WIC.Shared.Settings.PrinterType.ReportPrinter, 1)
                ElseIf rpt_dlg.ReportDestination = WIC.Reporting.OutputDestination.File Then
                    ReportManager.SendReportToFile( _
                        New ParticipantFIIssuedReportDefinition(objDataSet, reportParameters, reportParam2, "ParticipantsIssuedFoodInstruments.rpt"))
                ElseIf rpt_dlg.ReportDestination = WIC.Reporting.OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer( _
                        New ParticipantFIIssuedReportDefinition(objDataSet, reportParameters, reportParam2, "ParticipantsIssuedFoodInstruments.rpt"), _
                        WIC.Shared.Settings.PrinterType.ReportPrinter, 1)
                End If
            End If
        Catch ex As Exception

            HandleException(ex, Me.Text)
        Finally
            ' Disposes the dialog only if its constructor ran; an exception thrown before or
            ' inside construction leaves it Nothing.
            If rpt_dlg IsNot Nothing Then rpt_dlg.Dispose()
        End Try
    End Sub



    '----------------------------------------------------------------------
    ' Generate a NewlyEnrolledPregnancyTrimester items for a given 
    ' year and month.
    '----------------------------------------------------------------------
    Private Sub GenerateNewlyEnrolledPregnancyTrimesterItems(ByVal isSummary As Boolean)
        ' Created up front and filled in place by the Translator from the service XML; it stays
        ' empty if the dialog is cancelled.
        Dim objListItems As New CaseloadMgmt.NewlyEnrolledPregnancyTrimesterDetailListItems
        Dim rptReportParameter As New ReportParameter
        Dim reportParameters As ReportParameter()
        Dim rpt_dlg As New frmReportDialogWithReportPeriodAgency()

        rpt_dlg.Text = NewlyEnrolledTrimesterDialogTitle

        ' isSummary changes only the help topic here and the report definition class below; the
        ' data request is the same for the summary and detail reports.
        If isSummary Then
            rpt_dlg.HelpProvider = "SO\Generate_Newly_Enrolled_Pregnant_Women_by_Trimester_Summary_Report_SCREEN.htm"
        Else
            rpt_dlg.HelpProvider = "SO\Generate_Newly_Enrolled_Pregnant_Women_by_Trimester_Detail_Report_SCREEN.htm"
        End If
        rpt_dlg.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)


        Try
            If rpt_dlg.ShowDialog() = DialogResult.OK Then
                Dim t As New DRALENIA.BPDS.DataAccess.Translator()
                Dim beginDate As Date
                Dim endDate As Date

                With rpt_dlg

                    If rpt_dlg.ReportPeriod = ReportPeriodEnum.Quarterly Then
                        ' DateSerial accepts month values out of range. For month 1, month -1
                        ' becomes November of the prior year, and day 0 of month + 1 is the last
                        ' day of the selected month, so month 12 gives day 0 of month 13, which is
                        ' December 31.
                        beginDate = DateSerial(.SelectedYear, .SelectedMonth - 2, 1)
                        endDate = DateSerial(.SelectedYear, .SelectedMonth + 1, 0)
                    Else
                        ' The yearly choice starts on January 1 of the selected year, so it covers
                        ' the year to date. The certification comparison report instead uses a
                        ' rolling twelve-month window.
                        beginDate = CDate("01/01/" & CStr(.SelectedYear))
                        endDate = DateSerial(.SelectedYear, .SelectedMonth + 1, 0)
                    End If

                    ' Unlike the certification report, this service takes real Date values and the
                    ' dialog's ReportType, not yyyyMM strings.
                    Dim myXML As String = ServiceInstance.CaseLoadServices.GetNewlyEnrolledPregnancyTrimesterDetailItems( _
                        .AgencyId, _
                        beginDate, _
                        endDate, _
                        .ReportType)

                    ' fromXML fills objListItems from the reply; that object then feeds whichever
                    ' report definition is built below.
                    t.fromXML(myXML, objListItems)

                End With


                'only want 6 reportParameters, just create it here
                reportParameters = CType(System.Array.CreateInstance(rptReportParameter.GetType, 6), ReportParameter())

                reportParameters(0) = New ReportParameter
                reportParameters(0).Name = "RPTHEADING"
                reportParameters(0).Value = LocalCache.BusinessRules.GetReportHeading()

                ' Pass Report Period parameter
                reportParameters(1) = New ReportParameter
                reportParameters(1).Name = "REPORTPERIOD"
                ' IIf evaluates both branches and returns Object, so CStr converts the "Quarterly"
                ' or "Yearly" label back to a string.
                Dim reportPeriod As String = CStr(IIf(rpt_dlg.ReportPeriod() = ReportPeriodEnum.Quarterly, "Quarterly", "Yearly"))
                ' The label reads like "Quarterly Ending March  <year>", with two spaces between
                ' the month name and the year.
                reportParameters(1).Value = reportPeriod & " Ending " & MonthName(rpt_dlg.SelectedMonth).ToString & "  " & rpt_dlg.SelectedYear.ToString

                'Pass Report By Parameter
                reportParameters(2) = New ReportParameter
                reportParameters(2).Name = "REPORTBY"
                ' REPORTBY carries the dialog's ReportType, the same value that was sent to the
                ' service.
                reportParameters(2).Value = rpt_dlg.ReportType

                ' Add username
                reportParameters(3) = New ReportParameter
                reportParameters(3).Name = "USERNAME"
                reportParameters(3).Value = mUserName

                'Pass EndOfListing
                reportParameters(4) = New ReportParameter
                reportParameters(4).Name = "ENDOFLISTING"
                reportParameters(4).Value = "End Of Listing"

                ' Add username
                reportParameters(5) = New ReportParameter
                ' Index 5 uses the same USERNAME name and value as index 3, which fills the last
                ' of the six slots.
                reportParameters(5).Name = "USERNAME"
                reportParameters(5).Value = mUserName

                ' call setting to open specified printer or show dailog to ask for printer selection
                If rpt_dlg.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                    ' call setting to open specified printer or show dailog to ask for printer selection
                    If isSummary Then
                        ReportManager.SendReportToPrinter(New NewlyEnrolledPregnancyTrimesterSummaryReportDefinition(objListItems, reportParameters), WIC.Shared.Settings.PrinterType.ReportPrinter, 1)
                    Else
                        ReportManager.SendReportToPrinter(New NewlyEnrolledPregnancyTrimesterDetailReportDefinition(objListItems, reportParameters), WIC.Shared.Settings.PrinterType.ReportPrinter, 1)
                    End If

                ElseIf rpt_dlg.OutputDestination = WIC.Reporting.OutputDestination.File Then
                    If isSummary Then
                        ReportManager.SendReportToFile(New NewlyEnrolledPregnancyTrimesterSummaryReportDefinition(objListItems, reportParameters))
                    Else
                        ReportManager.SendReportToFile(New NewlyEnrolledPregnancyTrimesterDetailReportDefinition(objListItems, reportParameters))
                    End If

                ElseIf rpt_dlg.OutputDestination = WIC.Reporting.OutputDestination.Viewer Then
                    If isSummary Then
                        ReportManager.SendReportToViewer(New NewlyEnrolledPregnancyTrimesterSummaryReportDefinition(objListItems, reportParameters), WIC.Shared.Settings.PrinterType.ReportPrinter, 1)
                    Else
                        ReportManager.SendReportToViewer(New NewlyEnrolledPregnancyTrimesterDetailReportDefinition(objListItems, reportParameters), WIC.Shared.Settings.PrinterType.ReportPrinter, 1)
                    End If
                End If


            End If
        Catch ex As Exception
            ' This routine rethrows to its caller instead of calling HandleException, so the menu
            ' code that called it receives the error.
            Throw ex
        Finally
            ' The Finally block releases the locals and disposes the dialog on success, on cancel
            ' and on error.
            reportParameters = Nothing
            objListItems = Nothing
            rpt_dlg.Dispose()
        End Try

    End Sub


    ' ==============================================================================================
    '   Function Name:  GenerateFoodPrescriptionsReport
    '
    '   Purpose:        Main function to generate Food Prescription Report.
    '
    '   Notes:          Infrastructure Request # 709.
    ' ==============================================================================================
    Private Sub GenerateFoodPrescriptionsReport()
        ' define local variables
        Dim prescriptionReportItems As New CaseloadMgmt.FoodPrescriptionReportListItems
        Dim agencyId As String
        Dim prescriptionReportString As String
        Dim reportParameters As ReportParameter()
        Dim startDate As Date
        Dim endDate As Date
        Dim rptParam As New ReportParameter
        ' This dialog exposes agency radio buttons and its own destination control instead of a
        ' plain OutputDestination property.
        Dim report_dlg As New frmReportDialogWithReportByAgency()

        Dim xmlTranslator As New DRALENIA.BPDS.DataAccess.Translator

        report_dlg.ReportFrom = 2
        report_dlg.Text = FoodPrescriptionsDialogText
        report_dlg.HelpProvider = "SO\Generate_Food_Prescriptions_Report_SCREEN.htm"
        report_dlg.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)

        Try
            ' Show report dialog
            If report_dlg.ShowDialog() = DialogResult.OK Then

                Dim reportMonth As Integer = report_dlg.SelectedMonth
                Dim reportYear As Integer = report_dlg.SelectedYear

                ' Start of the selected month; the window sent to the service is derived from it.
                startDate = CDate(reportMonth & "/01/" & reportYear)
                ' The lower bound sent to the service is two months before the selected month,
                ' rolling back into the prior year when needed.
                Dim trimStartDate As Date = startDate.AddMonths(-2)
                ' endDate is the last day of the selected month, computed the same way as in the
                ' certification report.
                endDate = CDate(startDate).AddDays(System.DateTime.DaysInMonth(reportYear, reportMonth) - 1)


                ' Agency scope sends the selected agency id, the all-agencies choice sends "ZZZ",
                ' and any other choice sends Nothing; the service decides what each value selects.
                If report_dlg.rdoAgency.Checked Then
                    agencyId = report_dlg.AgencyId
                ElseIf report_dlg.rdoAll.Checked Then
                    agencyId = "ZZZ"
                Else
                    agencyId = Nothing
                End If

                ' The end date is passed before the trimmed start date, matching the service's
                ' parameter order.
                prescriptionReportString = ServiceInstance.CaseLoadServices().GetFoodPrescriptionReportItems(agencyId, endDate, trimStartDate)

                ' An empty reply is not parsed, which leaves prescriptionReportItems empty while
                ' the report is still produced with only its headers.
                If prescriptionReportString <> String.Empty Then
                    xmlTranslator.fromXML(prescriptionReportString, prescriptionReportItems)
                End If

                ' set report parameters
                reportParameters = CType(System.Array.CreateInstance(rptParam.GetType, 4), ReportParameter())
                reportParameters(0) = New ReportParameter
                reportParameters(0).Name = "RPTHEADING"
                reportParameters(0).Value = LocalCache.BusinessRules.GetReportHeading()
                reportParameters(1) = New ReportParameter
                reportParameters(1).Name = "ENDOFLISTING"
                ' The ENDOFLISTING slot carries FoodPrescriptionsText rather than a fixed
                ' end-of-listing string.
                reportParameters(1).Value = FoodPrescriptionsText
                reportParameters(2) = New ReportParameter
                reportParameters(2).Name = "REPORTPERIOD"
                reportParameters(2).Value = MonthName(report_dlg.SelectedMonth).ToString & "  " & report_dlg.SelectedYear.ToString
                ' Pass USERNAME parameter
                reportParameters(3) = New ReportParameter
                reportParameters(3).Name = "USERNAME"
                reportParameters(3).Value = mUserName

                ' The destination is read from the dialog's CtlReportDestination control. Printer
                ' output is set to portrait, unlike the landscape certification report.
                If report_dlg.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(New FoodPrescriptionReportDefinition(prescriptionReportItems, reportParameters), _
                                                WIC.Shared.Settings.PrinterType.ReportPrinter, 1, _
                                                WIC.Reporting.PaperOrientation.Portrait)
                ElseIf report_dlg.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File Then
                    ReportManager.SendReportToFile(New FoodPrescriptionReportDefinition(prescriptionReportItems, reportParameters))

                ElseIf report_dlg.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(New FoodPrescriptionReportDefinition(prescriptionReportItems, reportParameters), _
                                                WIC.Shared.Settings.PrinterType.ReportPrinter, 1)
                End If
            End If

        Catch ex As Exception
            ' Errors here are shown through HandleException, and the Finally block still disposes
            ' the dialog.
            HandleException(ex, Me.Text)
        Finally
            rptParam = Nothing
            prescriptionReportItems = Nothing
            report_dlg.Dispose()
        End Try
    End Sub

    ' ==============================================================================================
    '   Function Name:  GenerateMedicaidAdjunctiveEligibilityReport
    '
    '   Purpose:        Generates and prints the Medicaid Adjunctive Eligibility Report
    '
    '   Return Values:  None
    '
    '   Functions/Subroutines called:
    '                   ProcessControl (BO)
    '                   BusinessRules.GetReportHeading
    '
    ' ==============================================================================================
    Private Sub GenerateMedicaidAdjunctiveEligibilityReport()
        ' The dialog is created before the Try block, so its Dispose in Finally runs even if
        ' loading the process control info fails.
        Dim rpt_dlg As New frmReportDialogWithMonthYear()
        Dim listItems As CaseloadMgmt.MedicaidAdjunctiveListItems
        Dim processInfo As New WIC.Utilities.ProcessControl
        Dim processXML As String
        Dim rptParam As ReportParameter
        Dim reportParameters As ReportParameter()
        Dim xmlTranslator As New DRALENIA.BPDS.DataAccess.Translator

        rptParam = New ReportParameter
        listItems = New CaseloadMgmt.MedicaidAdjunctiveListItems

        Try
            rpt_dlg.Text = MedicaidAdjunctiveReportTitle
            rpt_dlg.HelpProvider = "SO\Generate_Medicaid_Adjunctive_Eligibility_Report_SCREEN.htm"
            rpt_dlg.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)

            rpt_dlg.MonthFrequency = 2

            ' Before the dialog opens, the process control info is loaded so the dialog can start
            ' on the state reporting month. If this call or its parsing fails, the dialog is never
            ' shown and the error is rethrown.
            processXML = ServiceInstance.SystemServices().GetProcessControlInfo()
            xmlTranslator.fromXML(processXML, processInfo)

            ' Initialize the report dialog for the reporting period. Initialize it for the state reporting month.
            rpt_dlg.SetSelectedMonth = MonthName(processInfo.CurrentMonthEndDate.Month)
            rpt_dlg.Year = processInfo.CurrentMonthEndDate.Year

            ' Show the dialog so the user can select the reporting period
            If rpt_dlg.ShowDialog() = DialogResult.OK Then
                ' The window is the whole chosen month: from day 1 to day DaysInMonth, for example
                ' from the 1st to the 30th for a 30-day month.
                Dim dtStart As Date = CDate(rpt_dlg.Month.ToString & "/01/" & (rpt_dlg.Year).ToString)
                Dim dtEnd As Date = dtStart.AddDays(System.DateTime.DaysInMonth(rpt_dlg.Year, rpt_dlg.Month) - 1)

                ' processXML is reused for the report rows; the process control reply it held
                ' earlier is no longer needed.
                processXML = ServiceInstance.CaseLoadServices.GetMedicaidAdjunctiveItems(dtStart, dtEnd)
                xmlTranslator.fromXML(processXML, listItems)


                reportParameters = CType(System.Array.CreateInstance(rptParam.GetType, 4), ReportParameter())
                reportParameters(0) = New ReportParameter
                reportParameters(0).Name = "parReportHeading"
                reportParameters(0).Value = LocalCache.BusinessRules.GetReportHeading()

                reportParameters(1) = New ReportParameter
                reportParameters(1).Name = "parReportPeriod"
                ' The period label is built from dtStart, so it always names the month the user
                ' chose in the dialog.
                reportParameters(1).Value = (MonthName(dtStart.Month)).ToString & " " & dtStart.Year.ToString

                reportParameters(2) = New ReportParameter
                reportParameters(2).Name = "ENDOFLISTING"
                reportParameters(2).Value = "*** End of Listing ***"

                reportParameters(3) = New ReportParameter
                reportParameters(3).Name = "USERNAME"
                reportParameters(3).Value = mUserName

                ' All three destinations use the same list items and parameters; the printer and
                ' viewer calls name the report printer and pass 1 as their last argument.
                If rpt_dlg.ReportDestination = WIC.Reporting.OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter( _
                        New MedicaidAdjunctiveReportDefinition(listItems, reportParameters), _
                        WIC.Shared.Settings.PrinterType.ReportPrinter, 1)

                ElseIf rpt_dlg.ReportDestination = WIC.Reporting.OutputDestination.File Then
                    ReportManager.SendReportToFile( _
                        New MedicaidAdjunctiveReportDefinition(listItems, reportParameters))

                ElseIf rpt_dlg.ReportDestination = WIC.Reporting.OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer( _
                        New MedicaidAdjunctiveReportDefinition(listItems, reportParameters), _
                        WIC.Shared.Settings.PrinterType.ReportPrinter, 1)

                End If

            End If

        Catch ex As Exception
            ' Rethrows to the caller, as the trimester routine does, instead of calling
            ' HandleException.
            Throw ex
        Finally
            ' The Finally block releases the parameter array and list items and disposes the
            ' dialog on every path.
            reportParameters = Nothing
            listItems = Nothing
            rpt_dlg.Dispose()
        End Try

    End Sub

End Class
