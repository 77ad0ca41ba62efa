' Each method here runs one state-office report: it sets up a report dialog (caption, help topic,
' year limits), shows it modally, turns the operator's choices into a period and a report scope,
' asks a case-load service for the report as an XML string, fills a ReportData object from that
' XML with a Translator, and passes a report definition built from it to ReportManager for
' printer, file or screen output. The methods share no state; each one creates its own dialog,
' translator and ReportData, and disposes of the dialog in a Finally block. The two yearly
' unduplicated-enrollment methods first read process-control info so the dialog opens on the
' current processing month. Printer output from every method goes to the state printer, one copy,
' landscape with vertical duplex, while screen output opens a landscape viewer.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Shared.Settings
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Report Generators "

    ''' <summary>
    ''' Builds the food instrument package cost report for one month and an agency or state scope.
    ''' Nothing is fetched or sent unless the operator confirms the dialog with OK.
    ''' </summary>
    Private Sub GenerateFoodInstrumentPackageCostReport()

        ' This dialog supplies the month, year, agency list, scope radio buttons and output
        ' destination read below.
        Dim dialogReportByAgency As New frmReportDialogWithReportByAgency()
        Dim selectedMonth As String
        Dim invokedFromType As InvokedFromTypeEnum
        ' Holds a StateOfficeReportEnum value as an Integer. It stays zero if no scope branch
        ' below matches.
        Dim selectedReportType As Integer
        Dim xmlTranslator As New Translator()
        Dim rptData As New ReportData()
        ' Starts empty so the service gets an empty agency ID for state or all-agency scopes.
        Dim agencyValue As String = String.Empty

        Try
            'Set the dialog caption
            dialogReportByAgency.Text = "Generate Food Instrument Package Cost Report"

            'Set the HTML Help keyword
            dialogReportByAgency.HelpProvider = "SO\Generate_Food_Instrument_Package_Cost_Report_SCREEN.htm"
            ' Points the dialog's help at the Windows help path of the main executable so the help
            ' keyword set above can be resolved.
            dialogReportByAgency.HelpNameSpace = HelpIntegration.GetHelpPath( _
                    HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Windows)

            ' Limits the selectable year so it cannot pass the current year.
            dialogReportByAgency.LessThanOrEqualPCCurrentYear = True

            'Ignore the 'All' option ( Radio button and ComboBox option )
            dialogReportByAgency.IngoreAllOption = True
            ' A cancel or close skips the service call and output entirely; only the Finally runs.
            If dialogReportByAgency.ShowDialog() = DialogResult.OK Then

                With dialogReportByAgency
                    ' Builds a period key as the year followed by a two-digit month. Month value 7
                    ' is padded to "07" and month 11 is used as is, so a four-digit year always
                    ' gives six characters.
                    selectedMonth = CStr(.nudYear.Value) & _
                        IIf(.cboMonth.SelectedValue.ToString.Length = 1, "0", "") & _
                        .cboMonth.SelectedValue
                    ' Tells the service the request comes from this program rather than another
                    ' caller of the same service.
                    invokedFromType = InvokedFromTypeEnum.WIC

                    'Set the agency ID
                    If .cboAgency.SelectedIndex > -1 And .rdoAgency.Checked Then
                        ' Both conditions are evaluated, and the ID is taken only when an agency
                        ' is actually selected and the agency radio is on. Otherwise agencyValue
                        ' stays empty.
                        agencyValue = CStr(.cboAgency.SelectedValue)
                        selectedReportType = StateOfficeReportEnum.Agency
                    End If

                    ' The scope checks run in order and each match overwrites the previous one, so
                    ' All beats State and State beats Agency.
                    If .rdoState.Checked = True Then
                        selectedReportType = StateOfficeReportEnum.State
                    End If

                    If .rdoAll.Checked = True Then
                        selectedReportType = StateOfficeReportEnum.All
                    End If
                End With

                ' Get the report data
                Dim xmlStr As String = ServiceInstance.CaseLoadServices.GetFoodInstrumentPackageCostReportData(selectedMonth, invokedFromType, agencyValue, selectedReportType)

                ' Fills rptData from the returned XML. Its data, parameters and report name feed
                ' the definition built below.
                xmlTranslator.fromXML(xmlStr, rptData)

                ' Exactly one branch runs for a known destination. Any other value ends the method
                ' without output.
                If dialogReportByAgency.OutputDestination = OutputDestination.Printer Then
                    ' The definition is rebuilt in each branch from the same rptData, so all three
                    ' destinations get identical content.
                    ReportManager.SendReportToPrinter(New FoodInstrumentPackageCostReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, _
                            PaperOrientation.Landscape, DuplexSetting.Vertical)
                ElseIf dialogReportByAgency.OutputDestination = OutputDestination.File Then
                    ' File output takes only the definition; page layout options are not passed
                    ' here.
                    ReportManager.SendReportToFile(New FoodInstrumentPackageCostReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName))
                ElseIf dialogReportByAgency.OutputDestination = OutputDestination.Screen Then
                    ReportManager.SendReportToViewer(New FoodInstrumentPackageCostReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, _
                            PaperOrientation.Landscape)
                End If
            End If
        Catch ex As Exception
            ' Any failure in setup, the service call or output is passed back to the caller, and
            ' the Finally still disposes of the dialog.
            Throw ex
        Finally
            ' Runs on OK, cancel and error alike, so the modal dialog is released on every path.
            dialogReportByAgency.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as the package cost report, for enrollees by age and
    ''' race/ethnicity. The Finally block clears the local translator reference and disposes of the dialog.
    ''' </summary>
    Private Sub GenerateEnrolleesByAgeRace()
        ' Uses the same agency-scope dialog and the same scope rules as the package cost report,
        ' differing only in caption, help topic, service call and report definition.
        Dim dialogReportByAgency As New frmReportDialogWithReportByAgency()
        Dim selectedMonth As String
        Dim invokedFromType As InvokedFromTypeEnum
        Dim selectedReportType As Integer
        Dim xmlTranslator As New Translator()
        Dim rptData As New ReportData()
        ' Stays empty unless the agency radio is on and an agency is selected.
        Dim agencyValue As String = String.Empty

        Try
            'Set the dialog caption
            dialogReportByAgency.Text = "Generate Enrollees by Age and Race/Ethnicity Report"

            'Set the HTML Help keyword
            dialogReportByAgency.HelpProvider = "SO\Generate_Enrollees_by_Age_and_Race_Ethnicity_Report_SCREEN.htm"
            dialogReportByAgency.HelpNameSpace = HelpIntegration.GetHelpPath( _
                    HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Windows)

            ' Limits the selectable year so it cannot pass the current year, as in the package
            ' cost report.
            dialogReportByAgency.LessThanOrEqualPCCurrentYear = True

            'Ignore the 'All' option ( Radio button and ComboBox option )
            dialogReportByAgency.IngoreAllOption = True
            If dialogReportByAgency.ShowDialog() = DialogResult.OK Then

                With dialogReportByAgency
                    ' Same year-plus-two-digit-month key: month 3 becomes "03" after the year.
                    selectedMonth = CStr(.nudYear.Value) & _
                        IIf(.cboMonth.SelectedValue.ToString.Length = 1, "0", "") & _
                        .cboMonth.SelectedValue
                    invokedFromType = InvokedFromTypeEnum.WIC

                    'Set the agency ID
                    If .cboAgency.SelectedIndex > -1 And .rdoAgency.Checked Then
                        agencyValue = CStr(.cboAgency.SelectedValue)
                        selectedReportType = StateOfficeReportEnum.Agency
                    End If

                    ' A later match overwrites an earlier one, so State replaces an Agency choice
                    ' made above.
                    If .rdoState.Checked = True Then
                        selectedReportType = StateOfficeReportEnum.State
                    End If

                    If .rdoAll.Checked = True Then
                        selectedReportType = StateOfficeReportEnum.All
                    End If
                End With

                ' Get the report data
                Dim xmlStr As String = ServiceInstance.CaseLoadServices.GetEnrolleesByAgeRaceReportData(selectedMonth, invokedFromType, agencyValue, selectedReportType)

                ' The translated parameters and name go unchanged into the
                ' EnrolleesByAgeRaceDefinition below.
                xmlTranslator.fromXML(xmlStr, rptData)

                ' If the destination matches none of the three values, the report is fetched but
                ' not output.
                If dialogReportByAgency.OutputDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(New EnrolleesByAgeRaceDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, _
                            PaperOrientation.Landscape, DuplexSetting.Vertical)
                ElseIf dialogReportByAgency.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New EnrolleesByAgeRaceDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName))
                ElseIf dialogReportByAgency.OutputDestination = OutputDestination.Screen Then
                    ReportManager.SendReportToViewer(New EnrolleesByAgeRaceDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, _
                            PaperOrientation.Landscape)
                End If
            End If
        Catch ex As Exception
            ' Rethrows to the caller after the Finally has disposed of the dialog.
            Throw ex
        Finally
            xmlTranslator = Nothing
            dialogReportByAgency.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the unduplicated enrollment report for a federal fiscal year, keyed by one selected
    ''' month. It needs no agency scope, so it uses the month/year dialog and passes only the period
    ''' and caller type to the service.
    ''' </summary>
    Private Sub GenerateUnduplicatedEnrollmentYearlyFederal()

        Dim dialogReportWithMonthYear As New frmReportDialogWithMonthYear()
        Dim selectedMonth As String
        Dim invokedFromType As InvokedFromTypeEnum
        Dim xmlstring As String
        Dim xmlTranslator As New Translator()
        ' Receives the current process-control record; its month-end date seeds the dialog's
        ' default month and year.
        Dim processControlInfo As New Utilities.ProcessControl
        Dim rptData As New ReportData()

        Try
            ' Sets the dialog caption for this report.
            dialogReportWithMonthYear.Text = "Generate Unduplicated Enrollment-Yearly (Federal Fiscal Year)"

            'Set the HTML Help keyword
            dialogReportWithMonthYear.HelpProvider = "SO\Generate_Unduplicated_Enrollment_-_Yearly_(Federal_Fiscal_Year)_Report_SCREEN.htm"
            ' Points the dialog's help at the Windows help path of the main executable.
            dialogReportWithMonthYear.HelpNameSpace = HelpIntegration.GetHelpPath( _
                    HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Windows)

            ' Get current process control value
            xmlstring = ServiceInstance.SystemServices.GetProcessControlInfo()
            ' Fills processControlInfo from the service's XML. This must come before the two lines
            ' that read CurrentMonthEndDate.
            xmlTranslator.fromXML(xmlstring, processControlInfo)

            ' MonthName turns the month number into its full name, for example 9 into "September",
            ' which is the form SetSelectedMonth takes.
            dialogReportWithMonthYear.SetSelectedMonth = MonthName(processControlInfo.CurrentMonthEndDate.Month)
            dialogReportWithMonthYear.Year = processControlInfo.CurrentMonthEndDate.Year

            ' Set the dialog properties
            dialogReportWithMonthYear.YearRangeLessThanOrEqualCurrentYear = True
            ' Together with the year limit above, this restricts the selection to periods up to
            ' the current month and year.
            dialogReportWithMonthYear.WithInCurrentMonthYear = True

            ' Get report params
            If dialogReportWithMonthYear.ShowDialog = DialogResult.OK Then

                ' Use the date the operator chose for the report
                With dialogReportWithMonthYear
                    ' Same six-character period key as the other reports, here built from the
                    ' dialog's Year and Month properties: month 4 becomes "04" after the year.
                    selectedMonth = CStr(.Year) & _
                        IIf(.Month.ToString.Length = 1, "0", "") & _
                        .Month

                    ' Set the Invoked from type to WIC or CSFP
                    invokedFromType = InvokedFromTypeEnum.WIC
                End With

                ' Only the period and caller type are sent; the fiscal-year range is derived from
                ' the selected month by the service.
                Dim xmlStr As String = ServiceInstance.CaseLoadServices.GetUnduplicatedEnrollmentYearlyFederalReportData(selectedMonth, invokedFromType)

                ' Reuses the translator that already filled processControlInfo, this time to fill
                ' rptData.
                xmlTranslator.fromXML(xmlStr, rptData)

                ' This dialog exposes its choice as ReportDestination rather than
                ' OutputDestination.
                If dialogReportWithMonthYear.ReportDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(New UnduplicatedEnrFederalDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, _
                            PaperOrientation.Landscape, DuplexSetting.Vertical)
                ElseIf dialogReportWithMonthYear.ReportDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New UnduplicatedEnrFederalDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName))
                ElseIf dialogReportWithMonthYear.ReportDestination = OutputDestination.Screen Then
                    ReportManager.SendReportToViewer(New UnduplicatedEnrFederalDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, _
                            PaperOrientation.Landscape)
                End If
            End If
        Catch ex As Exception
            ' Rethrows to the caller; the Finally below still runs.
            Throw ex
        Finally
            xmlTranslator = Nothing
            ' Disposed of on every path, including cancel.
            dialogReportWithMonthYear.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the federal fiscal-year report, but asks the service for calendar-year figures
    ''' and uses the calendar report definition.
    ''' </summary>
    Private Sub GenerateUnduplicatedEnrollmentYearlyCalendar()

        Dim dialogReportWithMonthYear As New frmReportDialogWithMonthYear()
        Dim selectedMonth As String
        Dim invokedFromType As InvokedFromTypeEnum
        Dim xmlstring As String
        Dim xmlTranslator As New Translator()
        ' The process-control month-end date becomes the dialog's default period.
        Dim processControlInfo As New Utilities.ProcessControl
        Dim rptData As New ReportData()

        Try
            'Set the dialog caption
            dialogReportWithMonthYear.Text = "Generate Unduplicated Enrollment-Yearly (Calendar Year)"

            'Set the HTML Help keyword
            dialogReportWithMonthYear.HelpProvider = "SO\Generate_Unduplicated_Enrollment_-_Yearly_(Calendar_Year)_Report_SCREEN.htm"
            dialogReportWithMonthYear.HelpNameSpace = HelpIntegration.GetHelpPath( _
                    HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Windows)

            ' Get current process control value
            xmlstring = ServiceInstance.SystemServices.GetProcessControlInfo()
            ' Must run before CurrentMonthEndDate is read on the next two lines.
            xmlTranslator.fromXML(xmlstring, processControlInfo)

            ' MonthName gives the full month name, for example 12 gives "December", for the
            ' dialog's month selector.
            dialogReportWithMonthYear.SetSelectedMonth = MonthName(processControlInfo.CurrentMonthEndDate.Month)
            dialogReportWithMonthYear.Year = processControlInfo.CurrentMonthEndDate.Year

            ' Set the dialog properties
            dialogReportWithMonthYear.YearRangeLessThanOrEqualCurrentYear = True
            ' Keeps the chosen period within the current month and year.
            dialogReportWithMonthYear.WithInCurrentMonthYear = True

            ' Get report params
            If dialogReportWithMonthYear.ShowDialog = DialogResult.OK Then

                ' Use the date the operator chose for the report
                With dialogReportWithMonthYear
                    ' Year then two-digit month: month 1 becomes "01", month 10 stays "10".
                    selectedMonth = CStr(.Year) & _
                        IIf(.Month.ToString.Length = 1, "0", "") & _
                        .Month

                    ' Set the Invoked from type to WIC or CSFP
                    invokedFromType = InvokedFromTypeEnum.WIC
                End With

                ' Calendar-year data for the selected month, requested as the WIC caller type.
                Dim xmlStr As String = ServiceInstance.CaseLoadServices.GetUnduplicatedEnrollmentYearlyCalendarReportData(selectedMonth, invokedFromType)

                xmlTranslator.fromXML(xmlStr, rptData)

                ' Exactly one of the three outputs runs, chosen by the dialog's ReportDestination.
                If dialogReportWithMonthYear.ReportDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(New UnduplicatedEnrCalendarDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, _
                            PaperOrientation.Landscape, DuplexSetting.Vertical)
                ElseIf dialogReportWithMonthYear.ReportDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New UnduplicatedEnrCalendarDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName))
                ElseIf dialogReportWithMonthYear.ReportDestination = OutputDestination.Screen Then
                    ReportManager.SendReportToViewer(New UnduplicatedEnrCalendarDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, _
                            PaperOrientation.Landscape)
                End If
            End If
        Catch ex As Exception
            ' Rethrows to the caller after the Finally has run.
            Throw ex
        Finally
            xmlTranslator = Nothing
            dialogReportWithMonthYear.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Builds the participation processing statistics report with a clinic, agency, state or all
    ''' scope, so its dialog adds a clinic list on top of the agency list.
    ''' </summary>
    Private Sub GenerateParticpationProcessingStatsReport()
        Dim dlgReportByClinic As New frmReportDialogWithReportByClinic
        ' Typed as the enum here, so with no matching branch it keeps the enum's zero value.
        Dim selectedReportType As StateOfficeReportEnum
        Dim selectedYear As String
        ' Filled for both clinic and agency scopes, because a clinic request also carries its
        ' agency.
        Dim agencyIDvalue As String = String.Empty
        ' Stays empty unless clinic scope is chosen with a clinic selected.
        Dim clinicIDvalue As String = String.Empty
        Dim invokedFromType As InvokedFromTypeEnum
        Dim xmlstring As String
        Dim xmlTranslator As New Translator
        Dim rptData As New ReportData()

        Try
            'Set the dialog caption
            dlgReportByClinic.Text = "Generate Participation Processing Statistics Report"

            'set the HTML Help keyword
            dlgReportByClinic.HelpProvider = "SO\Generate_Participation_Processing_Statistics_Report_SCREEN.htm"
            ' Points the dialog's help at the Windows help path of the main executable.
            dlgReportByClinic.HelpNameSpace = HelpIntegration.GetHelpPath( _
                    HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Windows)

            ' Sets the dialog to year frequency, although the key below is still built from both
            ' the year and the month combo.
            dlgReportByClinic.MonthFrequency = MonthFrequencyEnum.Year
            ' This dialog spells the property IgnoreAllOption, unlike the IngoreAllOption used by
            ' the agency dialog.
            dlgReportByClinic.IgnoreAllOption = True
            ' Limits the selectable year so it cannot pass the current year.
            dlgReportByClinic.LessThanOrEqualPCCurrentYear = True

            'Show the dialog
            If dlgReportByClinic.ShowDialog = DialogResult.OK Then

                With dlgReportByClinic
                    ' Year followed by a two-digit month, for example month 6 gives "06" after the
                    ' year, sent to the service as selectedYear.
                    selectedYear = CStr(.nudYear.Value) & _
                        IIf(.cboMonth.SelectedValue.ToString.Length = 1, "0", "") & _
                        .cboMonth.SelectedValue
                    ' Requests the report as the WIC caller type.
                    invokedFromType = InvokedFromTypeEnum.WIC
                    'Set agency id value
                    If .cboClinic.SelectedIndex > -1 And .rdoClinic.Checked = True Then
                        ' The agency ID is read next to the clinic ID so the service gets both for
                        ' a clinic-scope request.
                        agencyIDvalue = CStr(.cboAgency.SelectedValue)
                        clinicIDvalue = CStr(.cboClinic.SelectedValue)
                        ' Clinic scope is checked first, so any later matching branch below
                        ' overwrites it.
                        selectedReportType = StateOfficeReportEnum.Clinic
                    End If
                    ' With the agency radio on, this replaces any clinic scope set above and
                    ' leaves clinicIDvalue as it was.
                    If .cboAgency.SelectedIndex > -1 And .rdoAgency.Checked = True Then
                        agencyIDvalue = CStr(.cboAgency.SelectedValue)
                        selectedReportType = StateOfficeReportEnum.Agency
                    End If
                    ' State scope overwrites any earlier choice; the agency and clinic IDs are
                    ' still passed unchanged to the service.
                    If .rdoState.Checked = True Then
                        selectedReportType = StateOfficeReportEnum.State
                    End If
                    If .rdoAll.Checked = True Then
                        ' Checked last, so All wins if its radio is on.
                        selectedReportType = StateOfficeReportEnum.All
                    End If
                End With
                ' Get the report data
                xmlstring = ServiceInstance.CaseLoadServices.GetParticipationProcStatsReportData( _
                    selectedYear, invokedFromType, agencyIDvalue, clinicIDvalue, selectedReportType)
                ' Fills rptData from the service XML before a definition is built from it.
                xmlTranslator.fromXML(xmlstring, rptData)

                ' Exactly one destination branch runs. An unknown value produces no output.
                If dlgReportByClinic.OutputDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(New ParticipationProcStatsDefinition( _
                        rptData.GetReportData, _
                        rptData.GetReportParameters, _
                        rptData.ReportName), _
                        PrinterType.State, 1, _
                        PaperOrientation.Landscape, DuplexSetting.Vertical)
                ElseIf dlgReportByClinic.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New ParticipationProcStatsDefinition( _
                        rptData.GetReportData, _
                        rptData.GetReportParameters, _
                        rptData.ReportName))
                ElseIf dlgReportByClinic.OutputDestination = OutputDestination.Screen Then
                    ' Screen output needs no duplex setting, unlike the printer call above.
                    ReportManager.SendReportToViewer(New ParticipationProcStatsDefinition( _
                        rptData.GetReportData, _
                        rptData.GetReportParameters, _
                        rptData.ReportName), _
                        PrinterType.State, 1, _
                        PaperOrientation.Landscape)
                End If
            End If

        Catch ex As Exception
            ' Rethrows to the caller; the dialog is still disposed of in the Finally.
            Throw ex
        Finally
            xmlTranslator = Nothing
            ' Released on every exit path, including cancel.
            dlgReportByClinic.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the monthly unduplicated redemption report. Unlike the earlier agency reports, the
    ''' month, year, agency and scope come straight from dialog properties rather than being
    ''' assembled here.
    ''' </summary>
    Private Sub GenerateMonthlyRedemptionUnduplicated()
        Dim xmlstring As String
        Dim rptReportDialogByAgency As New frmReportDialogWithReportByAgency
        Dim rptData As New ReportData
        Dim xmlTranslator As New Translator()

        Try
            rptReportDialogByAgency.HelpProvider = "SO\Generate_Monthly_Redemption_Unduplicated_Report_SCREEN.htm"
            ' Points the dialog's help at the Windows help path of the main executable.
            rptReportDialogByAgency.HelpNameSpace = HelpIntegration.GetHelpPath(
                    HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Windows)
            ' The caption comes from a member named RedeemedParticipationMonthlyWindowTitle
            ' instead of a literal string.
            rptReportDialogByAgency.Text = RedeemedParticipationMonthlyWindowTitle
            ' Limits the selectable year so it cannot pass the current year.
            rptReportDialogByAgency.LessThanOrEqualPCCurrentYear = True

            If (rptReportDialogByAgency.ShowDialog = DialogResult.OK) Then
                ' Month and year are sent as separate values, along with the report heading held
                ' in the cached business rules.
                xmlstring = ServiceInstance.CaseLoadServices.GetUnduplicatedRedemptionMonthlyReportData( _
                    InvokedFromTypeEnum.WIC, rptReportDialogByAgency.SelectedMonth, rptReportDialogByAgency.SelectedYear, _
                    rptReportDialogByAgency.AgencyId, _
                    rptReportDialogByAgency.ReportType, _
                    LocalCache.BusinessRules.GetReportHeading)

                ' Fills rptData from the returned XML.
                xmlTranslator.fromXML(xmlstring, rptData)

                ' Reads the destination from the dialog's CtlReportDestination control rather than
                ' from the dialog itself.
                With rptReportDialogByAgency.CtlReportDestination
                    If .OutputDestination = OutputDestination.Printer Then
                        ' This definition is built from data and parameters only; no report name
                        ' is passed.
                        ReportManager.SendReportToPrinter(New UndupRedemptionMonthlyReportDefinition( _
                            rptData.GetReportData, rptData.GetReportParameters), _
                            PrinterType.State, 1, PaperOrientation.Landscape, _
                            DuplexSetting.Vertical)
                    ' File output uses the same two-argument definition.
                    ElseIf .OutputDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(New UndupRedemptionMonthlyReportDefinition( _
                            rptData.GetReportData, rptData.GetReportParameters))
                    ' The viewer call passes an extra False argument after the orientation.
                    ElseIf .OutputDestination = OutputDestination.Screen Then
                        ReportManager.SendReportToViewer(New UndupRedemptionMonthlyReportDefinition( _
                            rptData.GetReportData, rptData.GetReportParameters), _
                            PrinterType.State, 1, PaperOrientation.Landscape, _
                            False)
                    End If
                End With
            End If
        Catch ex As Exception
            ' Rethrows to the caller; the Finally still disposes of the dialog.
            Throw ex
        Finally
            xmlTranslator = Nothing
            rptReportDialogByAgency.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the caseload management projection report from the agency dialog's month, year,
    ''' agency and scope properties.
    ''' </summary>
    Private Sub GenerateCaseLoadProjectionReport()
        Dim xmlstring As String
        Dim rptReportDialogByAgency As New frmReportDialogWithReportByAgency
        Dim rptData As New ReportData
        Dim xmlTranslator As New Translator()

        Try
            ' Sets the caption. No year limit is set on this dialog, so its default range applies.
            rptReportDialogByAgency.Text = "Generate Caseload Management Projection System Report"

            rptReportDialogByAgency.HelpProvider = "SO\Generate_Caseload_Management_Projection_System_Report_SCREEN.htm"
            ' Points the dialog's help at the Windows help path of the main executable.
            rptReportDialogByAgency.HelpNameSpace = HelpIntegration.GetHelpPath( _
                    HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Windows)

            If (rptReportDialogByAgency.ShowDialog = DialogResult.OK) Then
                ' Same argument order as the redemption report: caller type, month, year, agency,
                ' scope, then the cached report heading.
                xmlstring = ServiceInstance.CaseLoadServices.GetCaseloadProjectionReportData( _
                    InvokedFromTypeEnum.WIC, rptReportDialogByAgency.SelectedMonth, _
                    rptReportDialogByAgency.SelectedYear, rptReportDialogByAgency.AgencyId, _
                    rptReportDialogByAgency.ReportType, LocalCache.BusinessRules.GetReportHeading)

                ' Fills rptData from the returned XML, including the report name passed to the
                ' definition.
                xmlTranslator.fromXML(xmlstring, rptData)

                ' Here the destination is read from the dialog itself, not from its
                ' CtlReportDestination control.
                With rptReportDialogByAgency
                    If .OutputDestination = OutputDestination.Printer Then
                        ReportManager.SendReportToPrinter(New CaseloadProjectionReportDefinition( _
                            rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, PaperOrientation.Landscape, DuplexSetting.Vertical)
                    ElseIf .OutputDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(New CaseloadProjectionReportDefinition( _
                            rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName))
                    ElseIf .OutputDestination = OutputDestination.Screen Then
                        ' Like the redemption viewer call, this passes a trailing False after the
                        ' orientation.
                        ReportManager.SendReportToViewer(New CaseloadProjectionReportDefinition( _
                            rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                            PrinterType.State, 1, PaperOrientation.Landscape, _
                            False)
                    End If
                End With
            End If
        Catch ex As Exception
            ' Rethrows to the caller after the Finally has run.
            Throw ex
        Finally
            xmlTranslator = Nothing
            rptReportDialogByAgency.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the minority health disparity survey report, a year-based agency report that, unlike
    ''' the others, sets the report name itself after translation.
    ''' </summary>
    Private Sub GenerateMinorityHealthSurveyReport()

        Dim rptReportDialogByAgency As New frmReportDialogWithReportByAgency()
        Dim rptData As New ReportData()
        Dim xmlTranslator As New Translator()

        ' Sets the dialog to year frequency before it is shown.
        rptReportDialogByAgency.ReportFrom = MonthFrequencyEnum.Year
        rptReportDialogByAgency.HelpProvider = "SO\Generate_Minority_Health_Disparity_Survey_Report_SCREEN.htm"
        ' Points the dialog's help at the Windows help path of the main executable.
        rptReportDialogByAgency.HelpNameSpace = HelpIntegration.GetHelpPath( _
                HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Windows)
        ' The caption comes from a member named MinorityHealthSurveyReportDialogTitle.
        rptReportDialogByAgency.Text = MinorityHealthSurveyReportDialogTitle

        ' Dialog setup above sits outside the Try; only showing the dialog, fetching the data and
        ' output are covered here.
        Try
            If rptReportDialogByAgency.ShowDialog = DialogResult.OK Then

                Dim xmlstring As String

                ' Sends the dialog's month, year, agency and scope with the cached report heading.
                xmlstring = ServiceInstance.CaseLoadServices.GetMinorityHealthSurveyReportData( _
                    InvokedFromTypeEnum.WIC, rptReportDialogByAgency.SelectedMonth, rptReportDialogByAgency.SelectedYear, _
                    rptReportDialogByAgency.AgencyId, rptReportDialogByAgency.ReportType, LocalCache.BusinessRules.GetReportHeading)
                ' "MinorityHealth.rpt" This report definition reads the report query name.
                xmlTranslator.fromXML(xmlstring, rptData)
                ' Set after fromXML, so this fixed name is the one the definition receives
                ' whatever the translation stored.
                rptData.ReportName = "MinorityHealth.rpt"

                ' Screen is checked first here, but still only one branch runs for a known
                ' destination.
                If rptReportDialogByAgency.OutputDestination = OutputDestination.Screen Then
                    ReportManager.SendReportToViewer(New MinorityHealthSurveyReportDefinition( _
                        rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                        PrinterType.State, 1, PaperOrientation.Landscape, False)
                ElseIf rptReportDialogByAgency.OutputDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(New MinorityHealthSurveyReportDefinition( _
                        rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName), _
                        PrinterType.State, 1, PaperOrientation.Landscape, DuplexSetting.Vertical)
                ElseIf rptReportDialogByAgency.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New MinorityHealthSurveyReportDefinition( _
                        rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName))
                End If

            End If
        Catch ex As Exception
            ' Rethrows to the caller; the Finally still runs.
            Throw ex
        Finally
            xmlTranslator = Nothing
            ' Disposed of on OK, cancel and error paths.
            rptReportDialogByAgency.Dispose()
        End Try
    End Sub

#End Region

End Class
