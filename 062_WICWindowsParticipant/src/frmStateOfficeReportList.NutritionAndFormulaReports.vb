' Builds state-office nutrition, formula and outreach reports for this form. Each report method
' shows a modal parameter dialog and does nothing more unless the dialog returns OK. On OK it
' fetches an XML string from the caseload service, fills a typed collection with
' Translator.fromXML, and builds named ReportParameter values: the heading from the local cache, a
' period text and mUserName. It then hands a report definition to ReportManager, and the dialog's
' output destination decides between printer, PDF file and viewer. The PC file method only shows
' and releases its own dialog.
#Region " Imports "

Imports WIC.Common.HelpIntegration
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.LocalCache.BusinessRules
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents
Imports WIC.[Shared].Settings
Imports Infragistics.Win.UltraWinGrid
Imports DRALENIA.BPDS.DataAccess


#End Region

#Region " Class frmStateOfficeReportList "

Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Form / Global Variables "

#End Region


#Region " Methods "


#Region " Generate Goal Setting Report "

    ' <summary>
    ' Generate Goal Setting Report.
    ' </summary>

    Private Sub GenerateGoalSettingReport()

        ' The clinic-level dialog supplies ClinicId, AgencyId, SelectedMonth, SelectedYear,
        ' ReportType and OutputDestination. Every one of these is read only after ShowDialog
        ' returns OK.
        Dim xObj As New frmReportDialogWithReportByClinic
        Dim strResult As String
        Dim xGoalSettingListItem As CaseloadMgmt.GoalSettingListItem
        Dim xGoalSettingListItems As New CaseloadMgmt.GoalSettingListItems
        xGoalSettingListItem = New CaseloadMgmt.GoalSettingListItem

        Dim xRptParameter As New ReportParameter
        Dim mRparams() As ReportParameter
        Dim xTranslator As New Translator

        xObj.HelpProvider = "SO\Generate_Goal_Setting_Report_SCREEN.htm"
        xObj.HelpNameSpace = GetHelpPath(MainExecutableEnum.PRISM, MainExecutableModeEnum.Wic)
        xObj.Text = GoalSettingsDialogText
        Try
            If xObj.ShowDialog() = DialogResult.OK Then
                ' The service returns the report rows as an XML string, and fromXML fills
                ' xGoalSettingListItems from it in place. The collection was created before the
                ' call.
                strResult = ServiceInstance.CaseLoadServices().GetGoalSettingReportItems(xObj.ClinicId, xObj.AgencyId, xObj.SelectedMonth, xObj.SelectedYear, xObj.ReportType)
                xTranslator.fromXML(strResult, xGoalSettingListItems)
                ' With no rows, the report is skipped and the user sees the resource message for
                ' that numeric key instead.
                If Not xGoalSettingListItems Is Nothing And xGoalSettingListItems.Count > 0 Then
                    ' The array holds ten slots. Slots 0 to 3 are always filled. Slots 4 to 9 are
                    ' filled only when the reference dictionary has a GOALRESULT entry with that
                    ' ExternalId, so a missing entry leaves its slot as Nothing.
                    mRparams = Array.CreateInstance(xRptParameter.GetType(), 10)
                    mRparams(0) = New ReportParameter()
                    mRparams(0).Name = "RPTHEADING"
                    mRparams(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

                    mRparams(1) = New ReportParameter()
                    mRparams(1).Name = "ENDOFLISTING"
                    mRparams(1).Value = "End of listing"

                    mRparams(2) = New ReportParameter()
                    mRparams(2).Name = "REPORTPERIOD"
                    Dim reportMonth As Integer = xObj.SelectedMonth()
                    Dim reportYear As Integer = xObj.SelectedYear()
                    ' MonthName gives the full month name, and two spaces separate it from the
                    ' year. For example, month 3 and year 2024 give "March  2024", while the other
                    ' reports here use a single space.
                    mRparams(2).Value = MonthName(reportMonth, False).ToString() & "  " & reportYear.ToString()


                    mRparams(3) = New ReportParameter()
                    mRparams(3).Name = "USERNAME"
                    mRparams(3).Value = mUserName

                    Dim lGoalSettingListItems As New Utilities.ReferenceDictionaryItems
                    Dim localRefData As New LocalCache.LocalReferenceData
                    Dim xFilters As New Filters
                    Try
                        ' Loads the whole cached reference dictionary into the collection, using
                        ' the item mappings. The next two lines then narrow it to the goal-result
                        ' category.
                        localRefData.GetData(LocalCache.LocalReferenceData.TableEnum.ReferenceDictionary, Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings(), lGoalSettingListItems, Nothing, False)
                        xFilters.Add(New Filter("Category", OperatorType.Equal, "GOALRESULT"), ComparerType.And)

                        ' Search returns a new filtered collection, which replaces the unfiltered
                        ' one. After this line only entries whose Category equals GOALRESULT
                        ' remain.
                        lGoalSettingListItems = lGoalSettingListItems.Search(xFilters)

                        If (lGoalSettingListItems.Count > 0) Then
                            For Each xItem As Utilities.ReferenceDictionaryItem In lGoalSettingListItems
                                ' ExternalId is compared as text against "1" to "6", and each
                                ' value maps to slot ExternalId + 3. Any other id is ignored. If
                                ' two entries share an id, the later one in the collection
                                ' overwrites the earlier slot.
                                Select Case xItem.ExternalId
                                    Case CStr(1)
                                        mRparams(4) = New ReportParameter()
                                        mRparams(4).Name = "GOALNAME1"
                                        mRparams(4).Value = xItem.Description

                                    Case CStr(2)
                                        mRparams(5) = New ReportParameter()
                                        mRparams(5).Name = "GOALNAME2"
                                        mRparams(5).Value = xItem.Description

                                    Case CStr(3)
                                        mRparams(6) = New ReportParameter()
                                        mRparams(6).Name = "GOALNAME3"
                                        mRparams(6).Value = xItem.Description

                                    Case CStr(4)
                                        mRparams(7) = New ReportParameter()
                                        mRparams(7).Name = "GOALNAME4"
                                        mRparams(7).Value = xItem.Description

                                    Case CStr(5)
                                        mRparams(8) = New ReportParameter()
                                        mRparams(8).Name = "GOALNAME5"
                                        mRparams(8).Value = xItem.Description

                                    Case CStr(6)
                                        mRparams(9) = New ReportParameter()
                                        mRparams(9).Name = "GOALNAME6"
                                        mRparams(9).Value = xItem.Description

                                End Select
                            Next

                        End If
                    Catch ex As Exception
                        ' A failure while loading goal names is reported under this form's title
                        ' and not rethrown. The report still goes out, with whichever goal slots
                        ' were filled before the failure.
                        HandleException(ex, Me.Text)
                    Finally
                        ' Cleared in Finally so the dictionary reference is dropped on both the
                        ' success and failure paths of the name lookup.
                        lGoalSettingListItems = Nothing
                    End Try


                    ' The printer branch is taken when the destination equals MaxReportType cast
                    ' to OutputDestination. If the destination matches none of the three branches,
                    ' nothing is sent and no message appears.
                    If xObj.OutputDestination = CType(MaxReportType, OutputDestination) Then
                        ' Each branch builds its own report definition from the same rows and
                        ' parameters. Printing uses one copy, portrait and simplex, and the file
                        ' branch writes PDF.
                        ReportManager.SendReportToPrinter(New GoalSettingReportDefinition(xGoalSettingListItems, mRparams), PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                    ElseIf xObj.OutputDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(New GoalSettingReportDefinition(xGoalSettingListItems, mRparams), OutputFileFormat.PDF, Nothing)
                    ElseIf xObj.OutputDestination = OutputDestination.Viewer Then
                        ReportManager.SendReportToViewer(New GoalSettingReportDefinition(xGoalSettingListItems, mRparams), PrinterType.Report, 1, PaperOrientation.Portrait, False)
                    End If
                Else
                    MsgBox(mResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Text)
                End If

            End If
        Catch ex As Exception
            ' Errors anywhere after the dialog opens are reported under the form title and not
            ' rethrown, so the caller continues normally.
            HandleException(ex, Me.Text)
        Finally
            xRptParameter = Nothing
            xGoalSettingListItems = Nothing
            ' Disposed in Finally, so the dialog is released on OK, on cancel and after a handled
            ' error.
            xObj.Dispose()
        End Try
    End Sub

#End Region

#Region " Generate Formula Compliance Report "

    ' <summary>
    ' Generate Formula Compliance Report.
    ' </summary>

    Private Sub GenerateFormulaComplianceReport()

        Dim strResult As String
        ' The month/year dialog has no clinic or agency choice, so the service is queried by month
        ' and year only.
        Dim xReportDialog As New frmReportDialogWithMonthYear()
        Dim xFormulaListItems As New CaseloadMgmt.FormulaComplianceListItems()
        Dim xRptParameter As New ReportParameter()
        Dim xTranslator As New Translator()
        Dim mRparams() As ReportParameter
        xReportDialog.Text = FormulaComplianceDialogText

        xReportDialog.HelpProvider = "SO\Generate_Formula_Compliance_Report_SCREEN.htm"
        xReportDialog.HelpNameSpace = GetHelpPath(MainExecutableEnum.PRISM, MainExecutableModeEnum.Wic)
        ' This flag is set on the dialog before showing it. The dialog uses it when offering the
        ' year choices.
        xReportDialog.LessThanOrEqualPCCurrentYear = True

        Try
            If xReportDialog.ShowDialog() = DialogResult.OK Then
                ' Unlike the goal setting report, there is no empty-result check here. A month
                ' with no rows still produces a report.
                strResult = ServiceInstance.CaseLoadServices().GetFormulaComplianceReportItems(xReportDialog.Month, xReportDialog.Year)
                xTranslator.fromXML(strResult, xFormulaListItems)
                ' Rows are sorted ascending by WicStatus before they reach the report definition.
                ' The report therefore receives them in that order.
                xFormulaListItems.Sort("WicStatus", SortDirection.Ascending)

                ' Three parameters: heading, the sub-name period text (for example "March 2024"),
                ' and the user name.
                mRparams = Array.CreateInstance(xRptParameter.GetType(), 3)
                mRparams(0) = New ReportParameter()
                mRparams(0).Name = "RPTHEADING"
                mRparams(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

                mRparams(1) = New ReportParameter()
                mRparams(1).Name = "RPTSUBNAME"

                Dim reportMonth As Integer = xReportDialog.Month()
                Dim reportYear As Integer = xReportDialog.Year()
                mRparams(1).Value = MonthName(reportMonth, False).ToString() & " " & reportYear.ToString()

                mRparams(2) = New ReportParameter()
                mRparams(2).Name = "USERNAME"
                mRparams(2).Value = mUserName

                ' The destination is read through the dialog's CtlReportDestination control rather
                ' than a property on the dialog itself.
                If xReportDialog.CtlReportDestination.OutputDestination = CType(MaxReportType, OutputDestination) Then
                    ReportManager.SendReportToPrinter(New FormulaComplianceReportDefinition(xFormulaListItems, mRparams), PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                ElseIf xReportDialog.CtlReportDestination.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New FormulaComplianceReportDefinition(xFormulaListItems, mRparams), OutputFileFormat.PDF, Nothing)
                ElseIf xReportDialog.CtlReportDestination.OutputDestination = OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(New FormulaComplianceReportDefinition(xFormulaListItems, mRparams), PrinterType.Report, 1, PaperOrientation.Portrait, False)
                End If

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xRptParameter = Nothing
            xFormulaListItems = Nothing
            xReportDialog.Dispose()
        End Try
    End Sub

#End Region

#Region " Generate Nutrition Education Report "

    ' <summary>
    ' Generate Nutrition Education Report.
    ' </summary>

    Private Sub GenerateNutritionEducationReport()
        ' Uses the same clinic-level dialog as the goal setting report. Here the dialog's
        ' destination is passed straight to SendReport instead of being branched on.
        Dim xObj As New frmReportDialogWithReportByClinic
        Dim xNutritionContactReportListItems As New CaseloadMgmt.NutritionContactReportListItems
        Dim xRptParameter As New ReportParameter
        Dim xTranslator As New Translator

        xObj.Text = NutritionEdDialogText
        xObj.HelpProvider = "SO\Generate_Nutrition_Education_Contacts_Report_SCREEN.htm"
        xObj.HelpNameSpace = GetHelpPath(MainExecutableEnum.PRISM, MainExecutableModeEnum.Wic)

        Try

            If xObj.ShowDialog() = DialogResult.OK Then

                ' Filters by clinic, agency, month and year. Unlike the goal setting call, no
                ' report type is passed.
                Dim strReport As String = ServiceInstance.CaseLoadServices().GetNutritionContactReportItems(xObj.ClinicId, xObj.AgencyId, xObj.SelectedMonth, xObj.SelectedYear)
                xTranslator.fromXML(strReport, xNutritionContactReportListItems)

                ' Parameters are collected in a list and converted to an array only when the
                ' definition is built. No fixed slot count has to be kept in step with the
                ' parameters added.
                Dim lReportParameters As List(Of ReportParameter) = New List(Of ReportParameter)
                lReportParameters.Add(New ReportParameter("RptHeading", LocalCache.BusinessRules.GetReportHeading()))

                Dim Month As Integer = xObj.SelectedMonth()
                Dim Year As Integer = xObj.SelectedYear()
                ' Day 0 of the following month gives the last day of the selected month. For
                ' example, month 2 and year 2024 give DateSerial(2024, 3, 0), which is 02/29/2024.
                ' Month 12 rolls to day 0 of month 13, which is December 31.
                lReportParameters.Add(New ReportParameter("REPORTPERIOD", DateSerial(Year, Month + 1, 0).ToString("MM/dd/yyyy")))
                lReportParameters.Add(New ReportParameter("USERNAME", mUserName))

                Dim agencyId As String = xObj.AgencyId()
                ' A missing agency id becomes an empty string, so the parameter value is never
                ' Nothing. The clinic id below is handled the same way.
                lReportParameters.Add(New ReportParameter("AgencyId", IIf(agencyId Is Nothing, String.Empty, agencyId)))

                Dim clinicId As String = xObj.ClinicId()
                lReportParameters.Add(New ReportParameter("ClinicId", IIf(clinicId Is Nothing, String.Empty, clinicId)))

                Dim lReportDefinition As IReportDefinition = New NutritionContactReportDefinition(xNutritionContactReportListItems, lReportParameters.ToArray())
                ' A single SendReport call covers every destination, with portrait and simplex
                ' settings. This replaces the three-way branch used by the other reports.
                ReportManager.SendReport(lReportDefinition, xObj.OutputDestination, PrinterType.Report, PaperOrientation.Portrait, DuplexSetting.Simplex)
            End If
        Catch ex As Exception
            ' Handled without rethrowing, so execution continues past the Try block.
            HandleException(ex, Me.Text)
        Finally
            xRptParameter = Nothing
            If Not xNutritionContactReportListItems Is Nothing Then
                xNutritionContactReportListItems = Nothing
            End If
        End Try
        ' Placed after the Try block, so it runs on both the normal path and the handled-exception
        ' path.
        xObj.Dispose()
    End Sub

#End Region

#Region " Generate Formula Contract & Non-Contract Report "

    ' <summary>
    ' Generate Formula Contract and Non-Contract Report.
    ' </summary>

    Private Sub GenerateFormulaContractNContractReport()

        Dim strResult As String
        ' Same month/year dialog as the formula compliance report. It is configured here with the
        ' close-out-date flag instead of the year limit.
        Dim xReportDialog As New frmReportDialogWithMonthYear()
        Dim xFormulaListItems As New CaseloadMgmt.FormulaContNContReportListItems()
        Dim xRptParameter As New ReportParameter()
        Dim xTranslator As New Translator()
        Dim mRparams() As ReportParameter
        xReportDialog.Text = FormulaConNonConDialogText

        xReportDialog.HelpProvider = "SO\Generate_Contract_Non-contract_Formula_Report_SCREEN.htm"
        xReportDialog.HelpNameSpace = GetHelpPath(MainExecutableEnum.PRISM, MainExecutableModeEnum.Wic)
        xReportDialog.IsCloseOutDate = True

        Try
            If xReportDialog.ShowDialog() = DialogResult.OK Then
                ' Queried by the dialog's month and year, and as with formula compliance the
                ' result is not checked for emptiness.
                strResult = ServiceInstance.CaseLoadServices().GetFormulaContNContReportItems(xReportDialog.Month, xReportDialog.Year)
                xTranslator.fromXML(strResult, xFormulaListItems)
                ' Sorted ascending by WicStatus before the definition is built, as in the formula
                ' compliance report.
                xFormulaListItems.Sort("WicStatus", SortDirection.Ascending)

                mRparams = Array.CreateInstance(xRptParameter.GetType(), 3)
                mRparams(0) = New ReportParameter()
                mRparams(0).Name = "RPTHEADING"
                mRparams(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

                mRparams(1) = New ReportParameter()
                mRparams(1).Name = "RPTSUBNAME"

                Dim reportMonth As Integer = xReportDialog.Month()
                Dim reportYear As Integer = xReportDialog.Year()
                mRparams(1).Value = MonthName(reportMonth, False).ToString() & " " & reportYear.ToString()

                mRparams(2) = New ReportParameter()
                mRparams(2).Name = "USERNAME"
                mRparams(2).Value = mUserName

                ' The printer, file and viewer branches mirror the formula compliance report, with
                ' the contract/non-contract definition.
                If xReportDialog.CtlReportDestination.OutputDestination = CType(MaxReportType, OutputDestination) Then
                    ReportManager.SendReportToPrinter(New FormulaContNContReportDefinition(xFormulaListItems, mRparams), PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                ElseIf xReportDialog.CtlReportDestination.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New FormulaContNContReportDefinition(xFormulaListItems, mRparams), OutputFileFormat.PDF, Nothing)
                ElseIf xReportDialog.CtlReportDestination.OutputDestination = OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(New FormulaContNContReportDefinition(xFormulaListItems, mRparams), PrinterType.Report, 1, PaperOrientation.Portrait, False)
                End If

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xRptParameter = Nothing
            If Not xFormulaListItems Is Nothing Then
                xFormulaListItems = Nothing
            End If
        End Try
    End Sub

#End Region

#Region "Generate PC20xx File"

    Private Sub GeneratePC20XXFile()
        Dim objFileGenerationDialog As frmPC20XXFileGenerationDialog = Nothing
        Try
            ' All file generation happens inside this dialog. This method only shows it modally
            ' and releases it afterwards.
            objFileGenerationDialog = New frmPC20XXFileGenerationDialog
            If objFileGenerationDialog.ShowDialog() = DialogResult.OK Or DialogResult.Cancel Then
                objFileGenerationDialog.Dispose()
            End If
        Catch ex As Exception
            ' Exceptions from the dialog propagate to the caller rather than going to
            ' HandleException.
            Throw ex
        Finally
            ' Runs even when the dialog throws, so the dialog is released on every path.
            objFileGenerationDialog.Dispose()
        End Try
    End Sub

#End Region

#Region " Generate High Risk OutReach Report "

    Private Sub GenerateHighRiskOutReach()
        Const mTitle As String = "Generate Reported Participation High-Risk Outreach Report"

        ' The agency-level dialog supplies AgencyId, ReportType, the month combo and year spinner,
        ' and OutputDestination.
        Dim xObj As New frmReportDialogWithReportByAgency
        Dim xRptData As New ReportData

        Dim xRptParameter As New ReportParameter

        xObj.Text = mTitle
        xObj.HelpProvider = "SO\Generate_Reported_Participation_High-Risk_Outreach_Report_SCREEN.htm"
        xObj.HelpNameSpace = GetHelpPath(MainExecutableEnum.PRISM, MainExecutableModeEnum.Wic)
        ' Both the dialog and the service call are set to monthly frequency.
        xObj.ReportFrom = MonthFrequencyEnum.Monthly
        Try
            If xObj.ShowDialog() = DialogResult.OK Then

                With xObj
                    Dim xTranslator As New Translator

                    ' The month comes from the combo's SelectedValue converted to Integer, and the
                    ' year from the spinner. Both clinic-position arguments are empty strings, and
                    ' the call is marked as invoked from a report.
                    Dim result As String = ServiceInstance.CaseLoadServices.GenerateHighRiskOutReach(CInt(xObj.cboMonth.SelectedValue), xObj.nudYear.Value, String.Empty, xObj.AgencyId(), String.Empty, xObj.ReportType, MonthFrequencyEnum.Monthly, WIC.Common.InvokedFromTypeEnum.Report)
                    ' The service result fills a ReportData object that carries the rows, the
                    ' parameters and the report name. No parameter array is built locally.
                    xTranslator.fromXML(result, xRptData)
                End With


                ' The three branches pass the same ReportData pieces to the outreach definition,
                ' and no message is shown when there is no data.
                If xObj.OutputDestination = CType(MaxReportType, OutputDestination) Then
                    ReportManager.SendReportToPrinter(New RPTRdmdRptdOutreachReportDefinition(xRptData.GetReportData, xRptData.GetReportParameters(), xRptData.ReportName), PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                ElseIf xObj.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New RPTRdmdRptdOutreachReportDefinition(xRptData.GetReportData, xRptData.GetReportParameters(), xRptData.ReportName), OutputFileFormat.PDF, Nothing)
                ElseIf xObj.OutputDestination = OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(New RPTRdmdRptdOutreachReportDefinition(xRptData.GetReportData, xRptData.GetReportParameters(), xRptData.ReportName), PrinterType.Report, 1, PaperOrientation.Portrait, False)
                End If

            End If

        Catch ex As Exception
            ' Unlike the goal setting and formula reports, errors are rethrown to the caller. The
            ' dialog is still disposed in Finally.
            Throw ex
        Finally
            xRptParameter = Nothing
            xObj.Dispose()
        End Try
    End Sub

#End Region

#Region " Generate Non-Participation Reason by Category Report "

    ' <summary>
    ' Generate Non-Participation Reason by Category Report.
    ' </summary>

    Private Sub GenerateNonParticiPationReasonReport()
        Const mTitle As String = "Generate Non-participation Reason by Category"
        Dim xObj As New frmReportDialogWithReportByAgency
        Dim strResult As String
        Dim xNonParticipationReasonListItems As New CaseloadMgmt.NonParticipationReasonListItems
        Dim xRptParameter As New ReportParameter
        Dim xTranslator As New Translator
        Dim mRparams() As ReportParameter
        Dim reportMonth As Integer
        Dim reportYear As Integer
        xObj.Text = mTitle
        xObj.ReportFrom = MonthFrequencyEnum.Monthly
        xObj.HelpProvider = "SO\Generate_Non-participation_Reason_by_Category_Report_SCREEN.htm"
        xObj.HelpNameSpace = GetHelpPath(MainExecutableEnum.PRISM, MainExecutableModeEnum.Wic)
        ' Two flags configure the agency dialog before it is shown. The dialog applies them to its
        ' year choices and to its all-agencies option.
        xObj.LessThanOrEqualPCCurrentYear = True
        xObj.IngoreAllOption = True

        Try
            If xObj.ShowDialog() = DialogResult.OK Then
                'Generate Report Data
                xTranslator = New Translator()
                With xObj
                    ' The service receives the combo's raw SelectedValue as the month, along with
                    ' the spinner's year and the selected report type.
                    strResult = ServiceInstance.CaseLoadServices().GetNonParticipationReasonItems(xObj.AgencyId(), xObj.cboMonth.SelectedValue, xObj.nudYear.Value, xObj.ReportType)
                    xTranslator.fromXML(strResult, xNonParticipationReasonListItems)

                End With

                ' An empty result shows the resource message for that numeric key instead of
                ' producing a report, as in the goal setting report.
                If Not xNonParticipationReasonListItems Is Nothing And xNonParticipationReasonListItems.Count > 0 Then
                    ' Five parameters: heading, period, the selected report type as REPORTBY, user
                    ' name, and the end-of-listing text.
                    mRparams = Array.CreateInstance(xRptParameter.GetType(), 5)
                    mRparams(0) = New ReportParameter()
                    mRparams(0).Name = "RPTHEADING"
                    mRparams(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

                    mRparams(1) = New ReportParameter()
                    mRparams(1).Name = "REPORTPERIOD"
                    reportMonth = xObj.SelectedMonth()
                    reportYear = xObj.SelectedYear()
                    ' The period is built from SelectedMonth and SelectedYear, giving a value such
                    ' as "March 2024".
                    mRparams(1).Value = MonthName(reportMonth, False).ToString() & " " & reportYear.ToString()

                    mRparams(2) = New ReportParameter()
                    mRparams(2).Name = "REPORTBY"
                    mRparams(2).Value = xObj.ReportType

                    mRparams(3) = New ReportParameter()
                    mRparams(3).Name = "USERNAME"
                    mRparams(3).Value = mUserName

                    mRparams(4) = New ReportParameter()
                    mRparams(4).Name = "ENDOFLISTING"
                    mRparams(4).Value = "End Of Listing"

                    ' Printer, file and viewer each build a fresh definition from the same rows
                    ' and parameters. An unmatched destination sends nothing.
                    If xObj.OutputDestination = CType(MaxReportType, OutputDestination) Then
                        ReportManager.SendReportToPrinter(New NonParticipationReasonReportDefinition(xNonParticipationReasonListItems, mRparams), PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                    ElseIf xObj.OutputDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(New NonParticipationReasonReportDefinition(xNonParticipationReasonListItems, mRparams), OutputFileFormat.PDF, Nothing)
                    ElseIf xObj.OutputDestination = OutputDestination.Viewer Then
                        ReportManager.SendReportToViewer(New NonParticipationReasonReportDefinition(xNonParticipationReasonListItems, mRparams), PrinterType.Report, 1, PaperOrientation.Portrait, False)
                    End If
                Else
                    MsgBox(mResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Text)
                End If

            End If
        Catch ex As Exception
            ' Failures propagate to the caller; the dialog is still disposed in Finally.
            Throw ex
        Finally
            xRptParameter = Nothing
            xNonParticipationReasonListItems = Nothing
            xObj.Dispose()
        End Try
    End Sub

#End Region


#End Region


End Class

#End Region
