' Builds several state-office reports, each from one dialog: the user picks the period, agency or
' output, a service agent returns the data as XML, and the XML becomes a typed dataset, an item
' collection or a ReportData object. Each method then fills a ReportParameter array and sends the
' report to the printer, a text file or the on-screen viewer. The branch that compares the chosen
' destination with MaxReportType is the printer path. The shared form field mUserName supplies the
' USERNAME parameter. With Option Strict Off, Object values such as cboMonth.SelectedValue are
' converted at run time when passed where an Integer or String is expected.
Option Strict Off
Imports WIC.Utilities
Imports WIC.ServiceAgents
Imports WIC.Reporting
Imports WIC.CaseloadMgmt
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments
Imports WIC.Shared.Settings
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Common
Imports WIC.Breastfeeding
Imports WIC.AgencyOutreach
Imports WIC.Inventory
Imports WIC.DirectDistribution
Imports DRALENIA.BPDS.DataAccess


Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Local Variables "

#End Region

#Region " Generate Checks with No Issuance Information Report "
    ''' <summary>
    ''' Shows a month/year dialog, reads the paid-without-issuance XML into the
    ''' dsPaidWithoutIssuance dataset, and renders it through an .rpt file. The service call takes
    ''' cboMonth.SelectedValue and nudYear, while the heading uses dlg.Month and dlg.Year.
    ''' </summary>
    Private Sub GeneratePaidWithoutIssuanceMN()
        Dim dlg As New frmReportDialogWithMonthYear
        Dim month As Integer
        Dim year As Integer
        ' The path climbs one folder above the application's base directory into a sibling Reports
        ' folder, so the .rpt file must be deployed there for any destination to work.
        Dim rptFilePath As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\PaidWithoutIssuanceMN.rpt"
        Dim rpParms() As ReportParameter
        Dim rp As New ReportParameter

        'Set titles on user dialog boxes
        dlg.Text = PaidWithoutIssuanceMNDialogText

        ' Set before ShowDialog so the year limit is in place when the dialog opens.
        dlg.YearRangeLessThanOrEqualCurrentYear = True

        'Display user dialog box
        dlg.HelpProvider = "SO\Generate_List_of_Items_Paid_without_Issuance_Report_SCREEN.htm"
        ' Help is resolved for the participant executable in standalone mode, and HelpProvider
        ' names the page inside that help set.
        dlg.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.ParticipantExe, _
                                                        HelpIntegration.MainExecutableModeEnum.Standalone)

        Try
            If dlg.ShowDialog() = DialogResult.OK Then

                'Retrieve data from the middle tier as XML
                Dim outsideAgencyItemsXML As String

                ' SelectedValue is an Object and is passed late-bound. nudYear.Value is a Decimal,
                ' so it is converted explicitly to Int32.
                outsideAgencyItemsXML = _
                    WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetListOfPaidItemsWithoutIssuanceMN( _
                    dlg.cboMonth.SelectedValue, Convert.ToInt32(dlg.nudYear.Value))

                Dim dt As New WIC.Common.DataSetTranslator
                ' Runs before the XML is parsed, so anything it raises stops the method before a
                ' dataset or report exists; the Catch passes it on to the caller.
                dt.CheckForException(outsideAgencyItemsXML)

                Dim sr As New IO.StringReader(outsideAgencyItemsXML)

                ' The typed dataset's table and column names decide which parts of the returned
                ' XML are loaded by ReadXml.
                Dim dstable As New dsPaidWithoutIssuance
                dstable.ReadXml(sr)

                ' The prototype rp is used only for its type; this creates a five-slot
                ' ReportParameter array whose slots stay Nothing until each is assigned below.
                rpParms = CType(Array.CreateInstance(rp.GetType, 5), ReportParameter())

                '=== Report Heading ===
                rpParms(0) = New ReportParameter
                rpParms(0).Name = "RPTHEADING"
                rpParms(0).Value = BusinessRules.GetReportHeading()

                rpParms(1) = New ReportParameter
                rpParms(1).Name = "REPORTPERIOD"

                month = dlg.Month
                year = dlg.Year

                ' MonthName with False gives the full month name, so month 3 yields "March"
                ' followed by two spaces and the year.
                rpParms(1).Value = MonthName(month, False).ToString & _
                                    "  " & _
                                    year.ToString

                rpParms(2) = New ReportParameter
                rpParms(2).Name = "ENDOFLISTING"
                rpParms(2).Value = "End Of Listing"


                'set username so display correctly in report
                rpParms(3) = New ReportParameter
                rpParms(3).Name = "USERNAME"
                rpParms(3).Value = mUserName

                rpParms(4) = New ReportParameter
                rpParms(4).Name = "ProgramName"
                rpParms(4).Value = "WIC"

                ' Only the three listed destinations produce output; any other value falls through
                ' and the method ends with nothing sent. The printed copy is landscape and the
                ' viewer copy is portrait.
                Select Case dlg.CtlReportDestination.OutputDestination
                    Case MaxReportType
                        ReportManager.SendReportToPrinter(dstable, rpParms, rptFilePath, PrinterType.HighQuality, 1, PaperOrientation.Landscape, _
                                                            DuplexSetting.Vertical)

                    Case OutputDestination.ExportToFile
                        ReportManager.SendReportToFile(dstable, rpParms, rptFilePath, OutputFileFormat.ExportToText, "")

                    Case OutputDestination.ViewOnScreen
                        ReportManager.SendReportToViewer(dstable, rpParms, rptFilePath, PrinterType.HighQuality, _
                                                            "Items Paid Without Issuance", 1, PaperOrientation.Portrait, False)

                End Select

            End If

        Catch ex As Exception

            ' Rethrows to the caller after the Finally block runs.
            Throw ex

        Finally
            ' Erase sets the array reference to Nothing, which is harmless when the dialog was
            ' cancelled and the array was never created. The dialog is disposed on every path,
            ' including errors.
            Erase rpParms
            dlg.Dispose()

        End Try

    End Sub
#End Region

#Region " Participation Items "

    ''' <summary>
    ''' Builds the formula usage report from the agency, clinic, WIC status, formula and month/year
    ''' chosen in frmFormulaUsage. The data goes through a FormulaUsageReportDefinition object
    ''' rather than an .rpt path.
    ''' </summary>
    Private Sub GenerateFormulaUsageReport()
        Dim rpParms() As ReportParameter
        Dim rp As New ReportParameter

        Dim dlg As New frmFormulaUsage

        'Display user dialog box
        If dlg.ShowDialog = DialogResult.OK Then

            Dim Results As New FormulaUsageListItems
            Dim xmlResults As String
            xmlResults = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetFormualUsageItems(dlg.AgencyId, dlg.ClinicId, dlg.WicStatusCode, _
                                                                                           dlg.Formula, dlg.Month, dlg.Year)

            ' A blank reply skips parsing and leaves Results as an empty collection, so the report
            ' is still produced with no rows.
            If xmlResults.Trim.Length > 0 Then
                Dim translator As New Translator
                translator.fromXML(xmlResults, Results)
            End If

            ' Six slots, matching indexes 0 to 5 below.
            rpParms = CType(Array.CreateInstance(rp.GetType, 6), ReportParameter())

            rpParms(0) = New ReportParameter
            rpParms(0).Name = "RPTHEADING"
            rpParms(0).Value = BusinessRules.GetReportHeading()

            rpParms(1) = New ReportParameter
            rpParms(1).Name = "MONTHOF"
            rpParms(1).Value = MonthName(dlg.Month, False).ToString & " " & dlg.Year.ToString

            rpParms(2) = New ReportParameter
            rpParms(2).Name = "ENDOFLISTING"
            rpParms(2).Value = "End Of Listing"

            rpParms(3) = New ReportParameter
            ' PROGRAMCODENAME and RPTLOCATION are always sent as empty strings.
            rpParms(3).Name = "PROGRAMCODENAME"
            rpParms(3).Value = ""
            rpParms(4) = New ReportParameter
            rpParms(4).Name = "RPTLOCATION"
            rpParms(4).Value = ""

            'set username so display correctly in report
            rpParms(5) = New ReportParameter
            rpParms(5).Name = "USERNAME"
            rpParms(5).Value = mUserName

            ' When the dialog does not ask for details, each item's name and address fields are
            ' blanked in place before the definition is built, so every output shows the usage
            ' without identifying people.
            If Not dlg.ShowDetails Then
                For Each FormulaUsageRow As FormulaUsageListItem In Results
                    FormulaUsageRow.Address = ""
                    FormulaUsageRow.City = ""
                    FormulaUsageRow.ZipCode = ""
                    FormulaUsageRow.FirstName = ""
                    FormulaUsageRow.LastName = ""
                    FormulaUsageRow.MiddleInitial = ""
                    FormulaUsageRow.StateCode = ""
                Next
            End If


            ' Each branch builds its own definition from the same Results and rpParms; a
            ' destination outside the three tested values sends nothing.
            If dlg.CtlReportDestination.OutputDestination = MaxReportType Then
                ReportManager.SendReportToPrinter(New FormulaUsageReportDefinition(Results, rpParms), _
                                                        PrinterType.HighQuality, 1, PaperOrientation.Portrait, DuplexSetting.Vertical)

            ElseIf dlg.CtlReportDestination.OutputDestination = OutputDestination.ExportToFile Then

                ReportManager.SendReportToFile(New FormulaUsageReportDefinition(Results, rpParms), _
                                                        OutputFileFormat.ExportToText, Nothing)

            ElseIf dlg.CtlReportDestination.OutputDestination = OutputDestination.ViewOnScreen Then

                ReportManager.SendReportToViewer(New FormulaUsageReportDefinition(Results, rpParms), PrinterType.HighQuality, _
                                                        1, PaperOrientation.Portrait, False)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills an ActualEnrollmentVsCaseloadAssignedListItems collection for the chosen month and
    ''' year and renders it through EnrolledVsCaseloadAssignedReportDefintion. The destination is
    ''' read from dlg.ReportDestination rather than from the destination control.
    ''' </summary>
    Private Sub GenerateActualEnrollmentVsCaseloadAssignedReport()
        Dim report As ActualEnrollmentVsCaseloadAssignedListItems

        'Set dialog for month, year, and report destination

        Dim dlg As New frmReportDialogWithMonthYear
        Dim rp As New ReportParameter
        Dim rparms() As ReportParameter

        Try
            report = New ActualEnrollmentVsCaseloadAssignedListItems
            'set the dialog box up 
            dlg.Text = ActualEnrollmentVsCaseloadAssignedDialogTitle

            dlg.HelpProvider = "SO\Generate_Actual_Enrollment_versus_Caseload_Assigned_Report_SCREEN.htm"
            dlg.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.ParticipantExe, _
                                                            HelpIntegration.MainExecutableModeEnum.Standalone)

            If dlg.ShowDialog() = DialogResult.OK Then
                With dlg
                    Dim t As New Translator
                    Dim XML As String = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetEnrolledVsCaseloadAssignedItems(.Month, .Year)
                    ' An empty reply leaves the collection empty, and the report is still sent.
                    If XML <> "" Then
                        t.fromXML(XML, report)
                    End If
                End With
                'construct the Report Parameters
                rparms = CType(Array.CreateInstance(rp.GetType, 6), ReportParameter())

                rparms(0) = New ReportParameter
                rparms(0).Name = "parReportHeading"
                rparms(0).Value = BusinessRules.GetReportHeading()

                rparms(1) = New ReportParameter
                rparms(1).Name = "parReportName"
                rparms(1).Value = "Actual Enrollment Versus Caseload Assigned"

                rparms(2) = New ReportParameter
                rparms(2).Name = "parReportMonth"

                ' Year and month are joined as text before conversion, and the month is not
                ' zero-padded. A four-digit year with month 3 gives a five-digit value ending in
                ' 3, while month 11 gives a six-digit value ending in 11.
                With dlg
                    rparms(2).Value = CType(.Year.ToString &
                                            .Month.ToString, Integer)
                End With

                rparms(3) = New ReportParameter
                rparms(3).Name = "parColumnHeading"
                rparms(3).Value = "Clinic / County / Municipality"

                rparms(4) = New ReportParameter
                rparms(4).Name = "parCountyTotalCaption"
                ' The county total caption is always sent as an empty string.
                rparms(4).Value = ""

                'set name of staff member that belongs below name of Sr./Data Entry Staff
                rparms(5) = New ReportParameter
                rparms(5).Name = "USERNAME"
                rparms(5).Value = mUserName

                ' Printer output is portrait with vertical duplex here, and the viewer is also
                ' portrait.
                If dlg.ReportDestination = MaxReportType Then
                    ReportManager.SendReportToPrinter(New EnrolledVsCaseloadAssignedReportDefintion(report, rparms), _
                                                        PrinterType.HighQuality, 1, PaperOrientation.Portrait, _
                                                        DuplexSetting.Vertical)

                ElseIf dlg.ReportDestination = OutputDestination.ExportToFile Then

                    ReportManager.SendReportToFile(New EnrolledVsCaseloadAssignedReportDefintion(report, rparms), _
                                                        OutputFileFormat.ExportToText, Nothing)

                ElseIf dlg.ReportDestination = OutputDestination.ViewOnScreen Then
                    ReportManager.SendReportToViewer(New EnrolledVsCaseloadAssignedReportDefintion(report, rparms), _
                                                        PrinterType.HighQuality, _
                                                        1, PaperOrientation.Portrait, False)

                End If
            End If
        Catch ex As Exception

            Throw ex

        Finally
            Erase rparms
            ' Clearing the array and collection references happens whether the report succeeded or
            ' threw.
            report = Nothing
        End Try

        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the reported-participation-versus-caseload XML into a typed dataset and renders it
    ''' from RptedParticipationVSCaseloadAssigned.rpt. It also computes one summary parameter from
    ''' the loaded data.
    ''' </summary>
    Private Sub GenerateReportedVsCaseloadAssignedReport()

        Dim dlg As New frmReportDialogWithMonthYear
        Dim rpParms() As ReportParameter
        Dim rp As New ReportParameter
        Dim rptFilePath As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\RptedParticipationVSCaseloadAssigned.rpt"

        Try
            'Set titles on user dialog boxes
            dlg.Text = ReportedVsCaseloadAssignedDialogTitle

            'Display user dialog box
            dlg.HelpProvider = "SO\Generate_Reported_Participation_versus_Caseload_Assigned_Report_SCREEN.htm"
            dlg.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.ParticipantExe, _
                                                            HelpIntegration.MainExecutableModeEnum.Standalone)
            ' Set before ShowDialog so the dialog applies this year limit when it opens.
            dlg.LessThanOrEqualPCCurrentYear = True

            If dlg.ShowDialog() = DialogResult.OK Then
                Dim outsideAgencyItemsXML As String


                outsideAgencyItemsXML = String.Empty

                outsideAgencyItemsXML = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.LoadReportedParticipationVsCaseloadAssigned(dlg.Month, dlg.Year)

                Dim dt As New WIC.Common.DataSetTranslator
                ' Checked before ReadXml, so a reply it flags never reaches the dataset or the
                ' report.
                dt.CheckForException(outsideAgencyItemsXML)

                Dim sr As New IO.StringReader(outsideAgencyItemsXML)

                Dim dstable As New dsRptdParticipationVersusCaseloadAssigned
                dstable.ReadXml(sr)

                ' Four slots, for the heading, the period, the user and the caseload total.
                rpParms = CType(Array.CreateInstance(rp.GetType, 4), ReportParameter())

                '=== Report Heading ===
                rpParms(0) = New ReportParameter
                rpParms(0).Name = "RPTHEADING"
                rpParms(0).Value = BusinessRules.GetReportHeading()

                rpParms(1) = New ReportParameter
                rpParms(1).Name = "REPORTPERIOD"
                ' Produces text such as "Month of March" followed by one space and the year.
                rpParms(1).Value = "Month of " & MonthName(dlg.Month, False) & " " & dlg.Year.ToString

                'set username so display correctly in report
                rpParms(2) = New ReportParameter
                rpParms(2).Name = "USERNAME"
                rpParms(2).Value = mUserName

                rpParms(3) = New ReportParameter
                rpParms(3).Name = "CASELOADASSIGNED"
                ' Sums the CASELOADASSIGNED column over every row of RptdSummary, because the
                ' empty filter selects all rows. If the table has no rows, DataTable.Compute
                ' returns DBNull.Value, and that becomes the parameter value.
                rpParms(3).Value = dstable.RptdSummary.Compute("Sum(CASELOADASSIGNED)", "")

                ' Same three-way routing as the other .rpt-based report. Here printer output is
                ' portrait, and the viewer call passes 2 where the other viewer calls pass 1.
                Select Case dlg.ReportDestination
                    Case MaxReportType
                        ReportManager.SendReportToPrinter(dstable, rpParms, rptFilePath, PrinterType.HighQuality, 1, PaperOrientation.Portrait, _
                                                           DuplexSetting.Vertical)

                    Case OutputDestination.ExportToFile
                        ReportManager.SendReportToFile(dstable, rpParms, rptFilePath, OutputFileFormat.ExportToText, "")

                    Case OutputDestination.ViewOnScreen
                        ReportManager.SendReportToViewer(dstable, rpParms, rptFilePath, PrinterType.HighQuality, "Reported Participation Versus Caseload Assigned", 2, PaperOrientation.Portrait, False)

                End Select

            End If

        Catch ex As Exception

            Throw ex

        Finally
            Erase rpParms

        End Try

        dlg.Dispose()

    End Sub

#End Region

#Region " Automatically Generate Outreach Agency Listing "
    ''' <summary>
    ''' Takes the outreach agency list the dialog gathered, fills in agency and county names, and
    ''' can print address labels first. It can then pause for the user, and in every accepted case
    ''' it finishes with the outreach listing report. Both outputs go to the same chosen
    ''' destination.
    ''' </summary>
    Private Sub GenerateOutreachAgencyReport()
        Dim report As New ReportEngine
        Dim settings As New PrintSettings

        Dim rp As New ReportParameter
        Dim rparms() As ReportParameter

        Dim dlg As New WIC.Windows.Common.frmOutreachListingDialog
        dlg.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.ParticipantExe, _
                                                        HelpIntegration.MainExecutableModeEnum.Standalone)
        dlg.HelpProvider = "Common\Generate_Outreach_Listing_Report_SCREEN.htm"

        If dlg.ShowDialog() = DialogResult.OK Then

            ' Names are looked up per item from its AgencyId and CountyCode, so both the labels
            ' and the listing show names instead of codes.
            For Each areaItems As OutreachAgencyListItem In dlg.OutreachAgencyListItems
                areaItems.AgencyName = GetAgencyName(areaItems.AgencyId)
                areaItems.County = GetCountyName(areaItems.CountyCode)
            Next

            'set labels first check box
            'check for labels first, reload list with offset 
            If dlg.CtlAddressLabels.chkGenerateLabelsFirst.Checked AndAlso dlg.OutreachAgencyListItems.Count > 0 Then
                Dim labelType As String
                Dim labeltypeValue As AddressLabelSettings.lteLabelTypeEnumType

                labelType = dlg.CtlAddressLabels.LabelType

                ' Maps the label control's text to the label-layout enum; any other text leaves
                ' labeltypeValue at the enum's default value.
                Select Case labelType
                    Case "Avery4013"
                        labeltypeValue = AddressLabelSettings.lteLabelTypeEnumType.Avery4013
                    Case "Avery5160"
                        labeltypeValue = AddressLabelSettings.lteLabelTypeEnumType.Avery5160
                    Case "Avery5163"
                        labeltypeValue = AddressLabelSettings.lteLabelTypeEnumType.Avery5163
                End Select

                Dim visionAgentEnrollments As New OutreachAgencyListItems
                If dlg.CtlAddressLabels.StartingLabelPosition > 0 Then
                    Dim offset As Integer
                    Dim GridRowCount As Integer
                    ' Converts the 1-based label position to a count of labels to skip; starting
                    ' position 4 gives an offset of 3.
                    offset = dlg.CtlAddressLabels.StartingLabelPosition

                    If offset >= 1 Then
                        offset = offset - 1
                    Else
                        offset = offset
                    End If

                    Dim translator As New Translator
                    Dim gridXml As String = String.Empty
                    ' Serializing and deserializing fills visionAgentEnrollments as a separate
                    ' collection. Blank entries inserted there do not reach
                    ' dlg.OutreachAgencyListItems, which the listing report uses unchanged
                    ' afterwards.
                    translator.toXML(dlg.OutreachAgencyListItems, gridXml)

                    translator.fromXML(gridXml, visionAgentEnrollments)

                    ' Each pass inserts a blank item at index 0. An offset of 3 puts three empty
                    ' labels in front, so the first agency prints on label 4 of a partly used
                    ' sheet, and an offset of 0 runs the loop no times.
                    For GridRowCount = 0 To offset - 1
                        Dim newitem As New OutreachAgencyListItem
                        newitem.Address1 = ""
                        newitem.Address2 = ""
                        newitem.AgencyId = ""
                        newitem.AgencyName = ""
                        newitem.City = ""
                        newitem.ContactName = ""
                        newitem.County = ""
                        newitem.CountyCode = ""
                        newitem.OrganizationName = ""
                        newitem.StateCode = ""
                        newitem.ZipCode = ""
                        visionAgentEnrollments.Insert(0, newitem)
                    Next

                End If

                ' Printed labels go through a ReportEngine with PrintSettings naming the label
                ' printer chosen in the dialog, not through ReportManager like the other outputs.
                If dlg.CtlReportDestination.OutputDestination = MaxReportType Then
                    settings.PaperOrientation = PaperOrientation.Portrait
                    settings.PrinterName = dlg.CtlAddressLabels.cboLabelPrinters.SelectedValue

                    report.CreateReport(New OutreachAgencyAddressLabelReportDefinition(visionAgentEnrollments, labeltypeValue), settings)

                ElseIf dlg.CtlReportDestination.OutputDestination = OutputDestination.ExportToFile Then

                    ReportManager.SendReportToFile(New OutreachAgencyAddressLabelReportDefinition(visionAgentEnrollments, labeltypeValue), _
                                                            OutputFileFormat.ExportToText, Nothing)

                ElseIf dlg.CtlReportDestination.OutputDestination = OutputDestination.ViewOnScreen Then

                    ReportManager.SendReportToViewer(New OutreachAgencyAddressLabelReportDefinition(visionAgentEnrollments, labeltypeValue), PrinterType.HighQuality, _
                                                            1, PaperOrientation.Portrait, False)

                End If
            End If

            'pause prior to printing if the user wants to. 
            If dlg.CtlAddressLabels.PauseAfterPrintingLabels Then
                Dim resMgr As New ResourceManager
                MsgBox(resMgr.GetString(10575D))
            End If

            ' Two parameters, for the staff member and the heading.
            rparms = CType(Array.CreateInstance(rp.GetType, 2), ReportParameter())
            'set name of staff member that belongs below name of Sr./Data Entry Staff
            rparms(0) = New ReportParameter
            rparms(0).Name = "parStaffMember"
            ' The staff name comes from the current identity in ApplicationManager rather than
            ' from mUserName.
            rparms(0).Value = ApplicationManager.CurrentStaffMember.Identity.Name

            'indicates that the report title is first page header
            rparms(1) = New ReportParameter
            rparms(1).Name = "parReportHeading"
            rparms(1).Value = BusinessRules.GetReportHeading()

            ' The listing always uses the dialog's original agency list without placeholder rows,
            ' printed or viewed in landscape.
            If dlg.CtlReportDestination.OutputDestination = MaxReportType Then
                ReportManager.SendReportToPrinter(New OutreachListingReportDefinition(dlg.OutreachAgencyListItems, rparms), _
                                                        PrinterType.HighQuality, 1, PaperOrientation.Landscape, DuplexSetting.Vertical)

            ElseIf dlg.CtlReportDestination.OutputDestination = OutputDestination.ExportToFile Then

                ReportManager.SendReportToFile(New OutreachListingReportDefinition(dlg.OutreachAgencyListItems, rparms), _
                                                        OutputFileFormat.ExportToText, Nothing)

            ElseIf dlg.CtlReportDestination.OutputDestination = OutputDestination.ViewOnScreen Then

                ReportManager.SendReportToViewer(New OutreachListingReportDefinition(dlg.OutreachAgencyListItems, rparms), PrinterType.HighQuality, _
                                                        1, PaperOrientation.Landscape, False)

            End If
        End If
    End Sub

#End Region

#Region " Generate RDMD Participation at High Risk Priority Goal Report "

    ''' <summary>
    ''' Requests the redeemed high-risk priority goal report for a month, year, agency and report
    ''' type, with Agency as the invoking type. Unlike the other methods, the report data,
    ''' parameters and report name all come back from the service in a ReportData object, so nothing
    ''' is assembled here.
    ''' </summary>
    Private Sub GenerateRedeemedHighRiskPriority()

        Dim dlg As New frmReportDialogWithReportByAgency
        Dim rptParams As New ReportData()
        Dim reportXml As String
        Dim t As New Translator
        dlg.Text = RedeemedHighRiskPriorityDialogTitle
        dlg.HelpProvider = "SO\Generate_Redeemed_Participation_High-Risk_Priority_Goal_Report_SCREEN.htm"
        dlg.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.ParticipantExe, _
                                                        HelpIntegration.MainExecutableModeEnum.Standalone)

        'default to reporting by year
        dlg.ReportFrom = MonthFrequencyEnum.Year

        Try

            'Display form
            If dlg.ShowDialog = DialogResult.OK Then

                reportXml = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GenerateRedeemedHighRiskPriority(dlg.cboMonth.SelectedValue, _
                                                           Convert.ToInt32(dlg.nudYear.Value), dlg.AgencyId, dlg.ReportType, _
                                                           WIC.Common.InvokedFromTypeEnum.Agency)

                ' Fills rptParams from the reply without a blank check, and the three destinations
                ' then read from that one object.
                t.fromXML(reportXml, rptParams)

                ' The destination is compared in the same order as the other reports:
                ' MaxReportType for the printer, then export, then viewer, and any other value
                ' sends nothing.
                If dlg.OutputDestination = MaxReportType Then

                    ReportManager.SendReportToPrinter(New RdmdParticipationHiRiskPriorityGoalReportDefinition(rptParams.GetReportData(), _
                        rptParams.GetReportParameters(), rptParams.ReportName), PrinterType.HighQuality, 1, _
                        PaperOrientation.Portrait, _
                        DuplexSetting.Vertical)

                ElseIf dlg.OutputDestination = OutputDestination.ExportToFile Then
                    ReportManager.SendReportToFile(New RdmdParticipationHiRiskPriorityGoalReportDefinition( _
                        rptParams.GetReportData(), rptParams.GetReportParameters(), rptParams.ReportName), _
                        OutputFileFormat.ExportToText, Nothing)

                ElseIf dlg.OutputDestination = OutputDestination.ViewOnScreen Then
                    ReportManager.SendReportToViewer(New _
                        RdmdParticipationHiRiskPriorityGoalReportDefinition(rptParams.GetReportData(), _
                        rptParams.GetReportParameters(), rptParams.ReportName), PrinterType.HighQuality, 1, PaperOrientation.Portrait, False)

                End If
            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub
#End Region


End Class
