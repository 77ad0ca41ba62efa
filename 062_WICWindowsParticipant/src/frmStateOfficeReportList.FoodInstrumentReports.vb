' Holds the state office food instrument and caseload report routines of frmStateOfficeReportList,
' plus the helper that adds a report entry to the selection list view. Each Generate routine
' follows the same path. It sets up a modal dialog and shows it. On OK it fetches XML from a
' service and loads it into a typed DataSet or a list through a translator. It then builds the
' report parameters and sends the result to the printer, a PDF file or the on-screen viewer,
' whichever destination the dialog has selected. The dialog is disposed in Finally, and any
' exception is rethrown to the caller rather than handled here.
Imports System.IO
Imports WIC.Breastfeeding
Imports WIC.ServiceAgents

Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Member Variables"
#End Region

#Region "Constants"

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Adds one row per invoker: the name goes in the first column with image index 0, then the
    ''' description and, when present, the group as sub-items.
    ''' </summary>
    Private Sub AddItemToList(ByVal invoker As Windows.Reporting.ReportInvoker)
        Try
            Dim lvItem As ListViewItem
            Dim item As String
            lvItem = lstReportSelection.Items.Add(invoker.ReportName, 0)
            lvItem.SubItems.Add(invoker.ReportDescription)
            item = invoker.ReportGroup
            ' In Visual Basic, comparing a String with Nothing using <> treats Nothing and ""
            ' alike, so the group column is added only for a non-empty group. A row without a
            ' group simply has one fewer sub-item.
            If item <> Nothing Then
                lvItem.SubItems.Add(item)
            End If
            ' Keeps the invoker on its row so the selected list item carries the object that runs
            ' its report.
            lvItem.Tag = invoker
        Catch ex As Exception
            ' Failures here are reported through HandleException with the form caption instead of
            ' propagating. A row already added before the failure stays in the list.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Income eligibility report: reads the filter choices from frmIncomeEligibility, loads the
    ''' matching XML into dsIncomeEligibility, and renders one of two report files depending on
    ''' whether every WIC status was requested.
    ''' </summary>
    Private Sub GenerateIncomeEligibilityReport()
        Dim incomeEligibility As New Common.frmIncomeEligibility
        Dim rptParam As New WIC.Reporting.ReportParameter
        Dim arrRptParameters As WIC.Reporting.ReportParameter()
        Dim rptPath As String = ""
        Try
            ' Cancelling the dialog skips everything; only the Finally block runs, which disposes
            ' the dialog.
            If incomeEligibility.ShowDialog = DialogResult.OK Then
                Dim xData As String = String.Empty

                'get xml data from service
                xData = ServiceInstance.CaseLoadServices().LoadIncomeEligibility(incomeEligibility.ClinicId, incomeEligibility.AgencyId, incomeEligibility.WicStatusCode, incomeEligibility.ReportBY, incomeEligibility.RaceEthencity, incomeEligibility.IncomeProofCode)
                Dim dataSet As New WIC.Common.DataSetTranslator
                ' The raw service string goes through CheckForException before it is parsed, so
                ' anything that check raises comes out before ReadXml is attempted.
                dataSet.CheckForException(xData)
                Dim tr As StringReader = New StringReader(xData)
                Dim eligibilityDs As New WIC.CaseloadMgmt.dsIncomeEligibility
                ' ReadXml fills the typed DataSet from the string, so the XML element names have
                ' to match the dsIncomeEligibility schema for rows to load.
                eligibilityDs.ReadXml(tr)
                'Create the report parameters.
                Dim myReportParams As New List(Of WIC.Reporting.ReportParameter)
                ' This report receives its heading and title as parReportHeading and
                ' parReportName. The other reports in this form use RPTHEADING and RptName, so the
                ' names cannot be shared across them.
                myReportParams.Add(New WIC.Reporting.ReportParameter("parReportHeading", Wic.LocalCache.BusinessRules.GetReportHeading))
                myReportParams.Add(New WIC.Reporting.ReportParameter("parReportName", IncomeEligibilityItemText))
                myReportParams.Add(New WIC.Reporting.ReportParameter("USERNAME", mUserName))
                ' The status code "*" means all statuses and selects the
                ' AllWicStatusEligibleIncome layout. Any specific code, such as a single status
                ' letter, uses IncomeEligibility.rpt.
                If incomeEligibility.WicStatusCode <> "*" Then
                    ' The report path goes up one folder from the application base directory into
                    ' Reports. The .rpt files must sit in that sibling folder at run time.
                    rptPath = System.AppDomain.CurrentDomain.BaseDirectory() & "..\Reports\IncomeEligibility.rpt"
                Else
                    rptPath = System.AppDomain.CurrentDomain.BaseDirectory() & "..\Reports\AllWicStatusEligibleIncome.rpt"
                End If
                ' The radio buttons are tested in order: printer, then PDF, then screen. If none
                ' is checked, the data is loaded but nothing is output.
                If incomeEligibility.CtlReportDestination1.rdoSendToPrinter.Checked Then
                    Windows.Reporting.ReportManager.SendReportToPrinter(eligibilityDs, myReportParams.ToArray, rptPath, WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Horizontal)
                ElseIf incomeEligibility.CtlReportDestination1.rdoSaveAsPDF.Checked Then
                    Windows.Reporting.ReportManager.SendReportToFile(eligibilityDs, myReportParams.ToArray, rptPath, WIC.Reporting.OutputFileFormat.PDF, "")
                ElseIf incomeEligibility.CtlReportDestination1.rdoDisplayOnScreen.Checked Then
                    Windows.Reporting.ReportManager.SendReportToViewer(eligibilityDs, myReportParams.ToArray, rptPath, WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, IncomeEligibilityItemText, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            arrRptParameters = Nothing
            incomeEligibility.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Food instrument redemption report for a chosen month and year, filtered by agency, clinic,
    ''' report-by choice and WIC status, rendered from FIRedemption.rpt.
    ''' </summary>
    Private Sub GenerateFIRedemptionReport()
        Dim fIRedemptiondlg As New frmReportDialogWithAllClinicAgencyStateOptions()
        Dim rptParam As New WIC.Reporting.ReportParameter
        Dim arrRptParameters As WIC.Reporting.ReportParameter()

        Try
            fIRedemptiondlg.Text = "Generate Food Instrument Redemption Report"
            ' Limits the selectable year so that it does not go past the PC's current year.
            fIRedemptiondlg.LessThanOrEqualPCCurrentYear = True
            fIRedemptiondlg.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.DRALENIA, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)
            fIRedemptiondlg.HelpProvider = "SO/Generate_Food_Instrument_Redemption_Report_SCREEN.htm"
            If fIRedemptiondlg.ShowDialog = DialogResult.OK Then
                Dim rptPath As String = System.AppDomain.CurrentDomain.BaseDirectory() & "..\Reports\FIRedemption.rpt"
                Dim xData As String = String.Empty
                ' Agency is passed before clinic here, the opposite of the income eligibility call
                ' above.
                xData = ServiceInstance.CaseLoadServices().LoadFIRedemption(fIRedemptiondlg.AgencyID, fIRedemptiondlg.ClinicId, fIRedemptiondlg.ReportBY, fIRedemptiondlg.SelectedMonth, fIRedemptiondlg.SelectedYear, fIRedemptiondlg.WicStatusCode)

                Dim dataSet As New WIC.Common.DataSetTranslator
                dataSet.CheckForException(xData)
                Dim tr As StringReader = New StringReader(xData)
                Dim FIRedemptionDs As New WIC.CaseloadMgmt.dsFIRedemption
                FIRedemptionDs.ReadXml(tr)
                'Create the report parameters.
                ReDim arrRptParameters(3)
                arrRptParameters(0) = New WIC.Reporting.ReportParameter
                arrRptParameters(0).Name = "RPTHEADING"
                arrRptParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading
                arrRptParameters(1) = New WIC.Reporting.ReportParameter
                arrRptParameters(1).Name = "USERNAME"
                arrRptParameters(1).Value = mUserName
                arrRptParameters(2) = New WIC.Reporting.ReportParameter
                arrRptParameters(2).Name = "RptName"
                arrRptParameters(2).Value = FIRedemptionItemText
                arrRptParameters(3) = New WIC.Reporting.ReportParameter
                arrRptParameters(3).Name = "REPORTPERIOD"
                With fIRedemptiondlg
                    ' Builds the period text from the full month name, one space and the year. For
                    ' example, month 7 gives "July", a space, then the year as digits.
                    arrRptParameters(3).Value = MonthName(.SelectedMonth, False).ToString.Trim + " " + .SelectedYear.ToString.Trim
                End With
                ' This dialog exposes its destination control as CtlReportDestination, while the
                ' income eligibility dialog uses CtlReportDestination1.
                If fIRedemptiondlg.CtlReportDestination.rdoSendToPrinter.Checked Then
                    Windows.Reporting.ReportManager.SendReportToPrinter(FIRedemptionDs, arrRptParameters, rptPath, WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Horizontal)
                ElseIf fIRedemptiondlg.CtlReportDestination.rdoSaveAsPDF.Checked Then
                    Windows.Reporting.ReportManager.SendReportToFile(FIRedemptionDs, arrRptParameters, rptPath, WIC.Reporting.OutputFileFormat.PDF, "")
                ElseIf fIRedemptiondlg.CtlReportDestination.rdoDisplayOnScreen.Checked Then
                    Windows.Reporting.ReportManager.SendReportToViewer(FIRedemptionDs, arrRptParameters, rptPath, WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, FIRedemptionItemText, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            arrRptParameters = Nothing
            fIRedemptiondlg.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Voided food instruments report: fetches the voided list for a month, year, report type and
    ''' agency, then renders it through a VoidedFoodInstruementsReportDefinition rather than an .rpt
    ''' path.
    ''' </summary>
    Private Sub GenerateVoidedFoodInstruments()
        Dim rptDialog As New frmReportDialogWithReportByAgency
        Dim selectedMonth As Integer
        Dim selectedYear As Integer
        Dim rptParam As New WIC.Reporting.ReportParameter
        Dim arrRptParameters As WIC.Reporting.ReportParameter()
        Dim voidedFoodInstruments As New WIC.FoodInstruments.VoidedFIListItems()
        Dim voidedFoodInstrumentsTranslator As New DRALENIA.BPDS.DataAccess.Translator()

        ' The dialog is configured before the Try block, so its Finally only covers the work that
        ' follows.
        rptDialog.Text = VoidedFIDialogText
        rptDialog.ReportFrom = WIC.Common.MonthFrequencyEnum.Monthly
        rptDialog.HelpProvider = "SO\Generate_Voided_Food_Instruments_Report_SCREEN.htm"
        rptDialog.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.DRALENIA, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)

        Try
            If rptDialog.ShowDialog = DialogResult.OK Then
                With rptDialog
                    ' A missing agency is replaced by an empty string before it reaches the
                    ' service call below.
                    If rptDialog.AgencyId Is Nothing Then
                        rptDialog.AgencyId = String.Empty
                    End If
                    ' The service receives the raw combo SelectedValue and spinner Value, while
                    ' the period parameter below is built from SelectedMonth and SelectedYear.
                    ' Both pairs need to stay in step.
                    Dim xmlData As String = ServiceInstance.FoodInstrumentServices().GetVoidedFoodInstruments(rptDialog.cboMonth.SelectedValue, rptDialog.nudYear.Value, rptDialog.ReportType, rptDialog.AgencyId)

                    ' An empty response leaves voidedFoodInstruments as a new, empty list. The
                    ' report is still produced, just with no rows.
                    If xmlData <> "" Then 'got xml and has data
                        voidedFoodInstrumentsTranslator.fromXML(xmlData, voidedFoodInstruments)
                    End If

                End With
                ' Bound 4 gives five parameters, 0 through 4.
                ReDim arrRptParameters(4)
                arrRptParameters(0) = New WIC.Reporting.ReportParameter
                arrRptParameters(0).Name = "RPTHEADING"
                arrRptParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading
                arrRptParameters(1) = New WIC.Reporting.ReportParameter
                arrRptParameters(1).Name = "REPORTPERIOD"
                selectedMonth = rptDialog.SelectedMonth
                selectedYear = rptDialog.SelectedYear
                ' The period uses two spaces between the month name and the year, unlike the
                ' single space in the redemption report.
                arrRptParameters(1).Value = MonthName((selectedMonth), False).ToString.Trim & "  " & (selectedYear).ToString.Trim

                arrRptParameters(2) = New WIC.Reporting.ReportParameter
                arrRptParameters(2).Name = "REPORTBY"
                ' REPORTBY carries the dialog's report type, the same value that was sent to the
                ' service, so the printed heading matches the data filter.
                arrRptParameters(2).Value = rptDialog.ReportType
                arrRptParameters(3) = New WIC.Reporting.ReportParameter
                arrRptParameters(3).Name = "USERNAME"
                arrRptParameters(3).Value = mUserName
                arrRptParameters(4) = New WIC.Reporting.ReportParameter
                arrRptParameters(4).Name = "ENDOFLISTING"
                arrRptParameters(4).Value = "End Of Listing"

                ' Destination is read from the dialog's own OutputDestination property. Each
                ' branch builds its own report definition from the same list and parameters.
                If rptDialog.OutputDestination = WIC.Reporting.OutputDestination.SendToPrinter Then
                    Windows.Reporting.ReportManager.SendReportToPrinter(New VoidedFoodInstruementsReportDefinition(voidedFoodInstruments, arrRptParameters), WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Horizontal)
                ElseIf rptDialog.OutputDestination = WIC.Reporting.OutputDestination.SaveAsPDF Then
                    Windows.Reporting.ReportManager.SendReportToFile(New VoidedFoodInstruementsReportDefinition(voidedFoodInstruments, arrRptParameters), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                ElseIf rptDialog.OutputDestination = WIC.Reporting.OutputDestination.DisplayOnScreen Then
                    Windows.Reporting.ReportManager.SendReportToViewer(New VoidedFoodInstruementsReportDefinition(voidedFoodInstruments, arrRptParameters), WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            arrRptParameters = Nothing
            voidedFoodInstruments = Nothing
            rptDialog.Dispose()
            voidedFoodInstrumentsTranslator = Nothing
        End Try
    End Sub

    Private Sub GenerateStaffActivityReport()
        ' Delegates entirely to the shared ParticipantReportDialogs routine, passing this form's
        ' icon and the StateOffice report type.
        ParticipantReportDialogs.GenerateStaffActivityReport(Me.Icon, WIC.Common.CrystalReportTypeEnum.StateOffice)
    End Sub

    ''' <summary>
    ''' Voided, stolen, lost and cashed exceptions report for a month and year. It renders only when
    ''' the service returns at least one item, and otherwise shows a warning message.
    ''' </summary>
    Private Sub GenerateVoidStolenCashedExceptions()
        Dim rptDialog As New Wic.Windows.Common.frmReportDialogWithMonthYear
        Dim selectedMonth As Integer
        Dim selectedYear As Integer
        Dim xmlData As String
        Dim processControl As New WIC.Utilities.ProcessControl()
        Dim rptParam As New WIC.Reporting.ReportParameter
        Dim arrRptParameters As WIC.Reporting.ReportParameter()
        Dim voidStolenCashedExceptionsTranslator As New DRALENIA.BPDS.DataAccess.Translator()
        Dim cashedExceptionsItemsList As New WIC.FoodInstruments.CashedExceptionsListItems()
        Dim cashedExceptionsListItem As New WIC.FoodInstruments.CashedExceptionsListItem()

        Try
            rptDialog.Text = VoidedStolenDialogText
            rptDialog.HelpProvider = "SO\Generate_Voided_Stolen_Lost_and_Cashed_Exceptions_Report_SCREEN.htm"
            rptDialog.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.DRALENIA, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)

            rptDialog.LessThanOrEqualPCCurrentYear = True

            If rptDialog.ShowDialog = DialogResult.OK Then
                With rptDialog
                    ' This service call takes only the month and year; there is no agency or
                    ' report-by filter.
                    xmlData = ServiceInstance.FoodInstrumentServices().GetCashedExceptionsListItems(rptDialog.cboMonth.SelectedValue, rptDialog.nudYear.Value)

                    If xmlData <> "" Then 'got xml and has data
                        voidStolenCashedExceptionsTranslator.fromXML(xmlData, cashedExceptionsItemsList)
                    End If
                End With
                ' The report is built only when the list has items. This also guarantees that
                ' index 0 exists for the PROGRAMCODE read below.
                If cashedExceptionsItemsList IsNot Nothing And cashedExceptionsItemsList.Count > 0 Then
                    ReDim arrRptParameters(4)

                    arrRptParameters(0) = New WIC.Reporting.ReportParameter
                    arrRptParameters(0).Name = "RPTHEADING"
                    arrRptParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading
                    arrRptParameters(1) = New WIC.Reporting.ReportParameter
                    arrRptParameters(1).Name = "REPORTPERIOD"
                    selectedMonth = rptDialog.Month
                    selectedYear = rptDialog.Year
                    ' The period is written as month name, two spaces and year, with no Trim,
                    ' unlike the voided report.
                    arrRptParameters(1).Value = MonthName(selectedMonth, False).ToString & "  " & selectedYear.ToString


                    arrRptParameters(2) = New WIC.Reporting.ReportParameter
                    arrRptParameters(2).Name = "PROGRAMCODE"

                    ' PROGRAMCODE comes from the first item alone, so every item is assumed to
                    ' share one program code.
                    arrRptParameters(2).Value = cashedExceptionsItemsList(0).ProgramCode

                    arrRptParameters(3) = New WIC.Reporting.ReportParameter
                    arrRptParameters(3).Name = "ENDOFLISTING"
                    ' ENDOFLISTING is left empty for this report, while the voided and
                    ' paid-without-issuance reports pass "End Of Listing".
                    arrRptParameters(3).Value = ""

                    arrRptParameters(4) = New WIC.Reporting.ReportParameter
                    arrRptParameters(4).Name = "USERNAME"
                    arrRptParameters(4).Value = mUserName


                    If rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.SendToPrinter Then
                        Windows.Reporting.ReportManager.SendReportToPrinter(New CashedExceptionsReportDefinition(cashedExceptionsItemsList, arrRptParameters), WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Horizontal)
                    ElseIf rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.SaveAsPDF Then
                        Windows.Reporting.ReportManager.SendReportToFile(New CashedExceptionsReportDefinition(cashedExceptionsItemsList, arrRptParameters), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                    ElseIf rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.DisplayOnScreen Then
                        Windows.Reporting.ReportManager.SendReportToViewer(New CashedExceptionsReportDefinition(cashedExceptionsItemsList, arrRptParameters), WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                    End If
                Else
                    ' With no data, message 10204 from the resource manager is shown with an
                    ' exclamation icon, and no report is produced.
                    MsgBox(mResourceManager.GetString(10204), MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            arrRptParameters = Nothing
            cashedExceptionsItemsList = Nothing
            ' This runs whether or not an exception leaves the Try block; the other report methods
            ' also dispose their dialog in Finally.
            rptDialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' One routine serves two reports. OrderBy True gives the by-type report with code FDI003, and
    ''' False gives the by-quantity report with code FDI004. The flag is also passed to the service
    ''' and the report definition, so all three stay in agreement.
    ''' </summary>
    Private Sub GenerateFITypebyType(ByVal OrderBy As Boolean)
        Dim rptDialog As New Common.frmReportDialogWithMonthYear
        Dim rptParam As New WIC.Reporting.ReportParameter
        Dim arrRptParameters As WIC.Reporting.ReportParameter()
        Dim monthNumber As Integer
        Dim yearNumber As Integer
        Dim FITypeRefItemList As New WIC.FoodInstruments.FITypeReferenceReportListItems()
        Dim title As String
        Dim reportCode As String
        rptDialog.LessThanOrEqualPCCurrentYear = True
        ' Dialog caption, report title, help topic and report code are all chosen from the one
        ' flag before the dialog is shown.
        If OrderBy Then
            rptDialog.Text = FITypebyRefDialogText
            title = FITYpeByTypeText
            rptDialog.HelpProvider = "SO\Generate_Food_Instrument_Type_Reference_by_Type_Report_SCREEN.htm"
            reportCode = "FDI003"
        Else
            rptDialog.Text = FITypebyQtyDialogText
            title = FITYpeByQuantityTitle
            reportCode = "FDI004"
            rptDialog.HelpProvider = "SO\Generate_Food_Instrument_Type_Reference_by_Quantity_Report_SCREEN.htm"
        End If
        rptDialog.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.DRALENIA, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)

        Try
            If rptDialog.ShowDialog = DialogResult.OK Then
                With rptDialog
                    Dim FITypeReferenceTrans As New DRALENIA.BPDS.DataAccess.Translator()
                    Dim xmlData As String = ServiceInstance.FoodInstrumentServices().GetFITypeReferenceByType(rptDialog.cboMonth.SelectedValue, rptDialog.nudYear.Value, OrderBy)

                    ' An empty response leaves FITypeRefItemList empty, and the report still
                    ' renders.
                    If xmlData <> "" Then 'got xml and has data
                        FITypeReferenceTrans.fromXML(xmlData, FITypeRefItemList)
                    End If
                    ' Bound 5 gives six parameters, 0 through 5.
                    ReDim arrRptParameters(5)
                    arrRptParameters(0) = New WIC.Reporting.ReportParameter
                    arrRptParameters(0).Name = "RPTHEADING"
                    arrRptParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading
                    arrRptParameters(1) = New WIC.Reporting.ReportParameter
                    arrRptParameters(1).Name = "REPORTPERIOD"
                    monthNumber = rptDialog.Month
                    yearNumber = rptDialog.Year
                    ' The result reads "Month of", the month name, two spaces, then the year. For
                    ' example, month 3 gives "Month of March" followed by two spaces and the year
                    ' digits.
                    arrRptParameters(1).Value = "Month" + " " + "of" + " " + MonthName((monthNumber), False).ToString + "  " + (yearNumber).ToString

                    arrRptParameters(2) = New WIC.Reporting.ReportParameter
                    arrRptParameters(2).Name = "ENDOFLISTING"
                    arrRptParameters(2).Value = ""

                    arrRptParameters(3) = New WIC.Reporting.ReportParameter
                    arrRptParameters(3).Name = "USERNAME"
                    arrRptParameters(3).Value = mUserName

                    arrRptParameters(4) = New WIC.Reporting.ReportParameter
                    arrRptParameters(4).Name = "RptName"
                    arrRptParameters(4).Value = title

                    arrRptParameters(5) = New WIC.Reporting.ReportParameter
                    arrRptParameters(5).Name = "ReportCode"
                    ' ReportCode passes FDI003 or FDI004 to the definition, matching the branch
                    ' chosen at the start.
                    arrRptParameters(5).Value = reportCode


                    If rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.SendToPrinter Then
                        Windows.Reporting.ReportManager.SendReportToPrinter(New FITypeReferenceByTypeReportDefinition(FITypeRefItemList, arrRptParameters, OrderBy), WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Horizontal)
                    ElseIf rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.SaveAsPDF Then
                        Windows.Reporting.ReportManager.SendReportToFile(New FITypeReferenceByTypeReportDefinition(FITypeRefItemList, arrRptParameters, OrderBy), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                    ElseIf rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.DisplayOnScreen Then
                        Windows.Reporting.ReportManager.SendReportToViewer(New FITypeReferenceByTypeReportDefinition(FITypeRefItemList, arrRptParameters, OrderBy), WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                    End If
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            arrRptParameters = Nothing
            FITypeRefItemList = Nothing
            rptDialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' List of items paid without issuance for a month and year, rendered in portrait through
    ''' PaidItemsWithoutIssuanceReportDefinition.
    ''' </summary>
    Private Sub GeneratePaidWithoutIssuance()
        Dim rptDialog As New Common.frmReportDialogWithMonthYear
        Dim rptParam As New WIC.Reporting.ReportParameter
        Dim arrRptParameters As WIC.Reporting.ReportParameter()
        Dim monthNumber As Integer
        Dim yearNumber As Integer
        Dim paidItemsWithoutIssuanceItemList As New WIC.FoodInstruments.PaidWithoutIssuanceListItems()

        rptDialog.Text = PaidWithoutIssuanceDialogText
        ' Uses YearRangeLessThanOrEqualCurrentYear to cap the year, whereas the other month and
        ' year dialogs in this form set LessThanOrEqualPCCurrentYear.
        rptDialog.YearRangeLessThanOrEqualCurrentYear = True
        rptDialog.HelpProvider = "SO\Generate_List_of_Items_Paid_without_Issuance_Report_SCREEN.htm"
        rptDialog.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.DRALENIA, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)

        Try
            If rptDialog.ShowDialog = DialogResult.OK Then
                With rptDialog
                    Dim paidWithoutIssuanceTranslator As New DRALENIA.BPDS.DataAccess.Translator()
                    Dim xmlData As String = ServiceInstance.FoodInstrumentServices().GetListOfPaidItemsWithoutIssuance(rptDialog.cboMonth.SelectedValue, rptDialog.nudYear.Value)

                    ' An empty response keeps the new, empty list, so the report prints with no
                    ' detail rows.
                    If xmlData <> "" Then 'got xml and has data
                        paidWithoutIssuanceTranslator.fromXML(xmlData, paidItemsWithoutIssuanceItemList)
                    End If

                    ReDim arrRptParameters(4)
                    arrRptParameters(0) = New WIC.Reporting.ReportParameter
                    arrRptParameters(0).Name = "RPTHEADING"
                    arrRptParameters(0).Value = Wic.LocalCache.BusinessRules.GetReportHeading
                    arrRptParameters(1) = New WIC.Reporting.ReportParameter
                    arrRptParameters(1).Name = "REPORTPERIOD"
                    monthNumber = rptDialog.Month
                    yearNumber = rptDialog.Year
                    arrRptParameters(1).Value = MonthName((monthNumber), False).ToString + "  " + (yearNumber).ToString
                    arrRptParameters(2) = New WIC.Reporting.ReportParameter
                    arrRptParameters(2).Name = "ENDOFLISTING"
                    arrRptParameters(2).Value = "End Of Listing"
                    arrRptParameters(3) = New WIC.Reporting.ReportParameter
                    arrRptParameters(3).Name = "USERNAME"
                    arrRptParameters(3).Value = mUserName
                    arrRptParameters(4) = New WIC.Reporting.ReportParameter
                    arrRptParameters(4).Name = "ProgramName"
                    ' ProgramName is fixed to "WIC" rather than read from the returned items.
                    arrRptParameters(4).Value = "WIC"

                    ' A single definition object is built once and reused by whichever destination
                    ' branch runs.
                    Dim rptDef As New PaidItemsWithoutIssuanceReportDefinition(paidItemsWithoutIssuanceItemList, arrRptParameters)

                    If rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.SendToPrinter Then
                        ' This is the only report here sent in portrait orientation, both to the
                        ' printer and to the viewer.
                        Windows.Reporting.ReportManager.SendReportToPrinter(rptDef, WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Horizontal)
                    ElseIf rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.SaveAsPDF Then
                        Windows.Reporting.ReportManager.SendReportToFile(rptDef, WIC.Reporting.OutputFileFormat.PDF, Nothing)
                    ElseIf rptDialog.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.DisplayOnScreen Then
                        Windows.Reporting.ReportManager.SendReportToViewer(rptDef, WIC.[Shared].Settings.PrinterType.LETTERHEADPRINTER, 1, WIC.Reporting.PaperOrientation.Portrait, False)
                    End If
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            arrRptParameters = Nothing
            paidItemsWithoutIssuanceItemList = Nothing
            rptDialog.Dispose()
        End Try
    End Sub

#End Region
End Class
