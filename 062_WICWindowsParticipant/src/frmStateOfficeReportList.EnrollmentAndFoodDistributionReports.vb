' Generates State Office reports on redeemed food instruments, unduplicated enrollment, estimated
' eligible comparison, monthly enrollment, dual enrollment, dual participation and state food
' distribution. The four ReportData-based methods follow one path: set the dialog's title and
' help, show it modally, build a period key from the chosen year and a two-digit month, read the
' report scope from its option buttons, fetch XML from CaseLoadServices, deserialize it with a
' Translator into ReportData, and hand a report definition to ReportManager. The dual enrollment
' and dual participation reports fetch list objects instead and build their report parameters
' locally. The food distribution report must pass a permission check and then goes through a
' report invoker, while the dual participation file only shows its own dialog.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.BusinessCatalog
Imports WIC.CaseloadMgmt
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.ServiceAgents
Imports WIC.ServiceAgents.CaseLoadServices
Imports WIC.Shared.Settings
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Reporting

Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region "-Declarations-"
#End Region

#Region "-Constants-"
#End Region

#Region "-Redeemed FI/Expenditures-"
    ''' <summary>
    ''' Runs the redeemed food instrument expenditures report for one month at agency, state or all
    ''' scope. Exceptions are rethrown to the caller rather than shown here, so the caller's handler
    ''' decides what the user sees.
    ''' </summary>
    Private Sub GenerateRedeemedFIExpenditures()
        Dim dlg As New frmReportDialogWithReportByAgency

        Dim selectedInvokedFrom As InvokedFromTypeEnum
        Dim selectedReportType As Integer
        Dim selectedAgencyIDtoPass As String
        Dim klinicDate As String

        Dim trans As New Translator()
        Dim reportData As New ReportData
        Dim xmlReportData As String
        ' Starts empty so state and all scopes send an empty agency ID to the service; only the
        ' agency option fills it.
        selectedAgencyIDtoPass = String.Empty

        'Set dialog title
        dlg.Text = RdmdFIExpendituresReportDialogTitle
        'Setting below properties for Help
        dlg.HelpProvider = "SO\Generate_Redeemed_Food_Instruments_Expenditures_Report_SCREEN.htm"
        dlg.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.IWIC, HelpIntegration.MainExecutableModeEnum.StateOffice)
        dlg.ReportFrom = MonthFrequencyEnum.Monthly

        Try
            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                With dlg
                    selectedInvokedFrom = InvokedFromTypeEnum.StateOffice
                    ' Builds the period key as the year followed by a two-digit month: year 2023
                    ' and month 7 give "2023" & "0" & "7" = "202307", while month 12 gives
                    ' "202312" with no padding.
                    klinicDate = dlg.SelectedYear & CStr(IIf(dlg.SelectedMonth.ToString.Length = 1, "0", "")) & dlg.SelectedMonth
                    ' The dialog's own ReportType is the fallback; each checked scope option below
                    ' overwrites it, and if none is checked this value is sent unchanged.
                    selectedReportType = dlg.ReportType
                    ' The agency ID is read only for agency scope; the checks run in order, so if
                    ' more than one option were checked the last one would set the report type.
                    If .rdoAgency.Checked Then
                        selectedAgencyIDtoPass = .cboAgency.SelectedValue
                        selectedReportType = StateOfficeReportEnum.byAgency
                    End If

                    If .rdoState.Checked Then
                        selectedReportType = StateOfficeReportEnum.byState
                    End If

                    If .rdoAll.Checked Then
                        selectedReportType = StateOfficeReportEnum.byAll
                    End If

                End With
                ' Sends the period key, invoker, agency ID and scope to the service; the XML reply
                ' is deserialized into reportData, whose data, parameters and name feed the report
                ' definition.
                xmlReportData = ServiceInstance.CaseLoadServices().GetRdmdFIExpendituresReportData(klinicDate, selectedInvokedFrom, selectedAgencyIDtoPass, selectedReportType)
                trans.fromXML(xmlReportData, reportData)
                ' The destination picks one of three outputs: a value equal to MaxReportType
                ' prints one landscape simplex copy on the laser printer, File writes a PDF with
                ' no path given, and Monitor opens the viewer in landscape. Any other value
                ' produces no output and no message.
                If dlg.OutputDestination = MaxReportType Then
                    ReportManager.SendReportToPrinter(New RdmdFIExpendituresDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                ElseIf dlg.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New RdmdFIExpendituresDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), OutputFileFormat.PortableDocFormat, Nothing)
                ElseIf dlg.OutputDestination = OutputDestination.Monitor Then
                    ReportManager.SendReportToViewer(New RdmdFIExpendituresDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        dlg.Dispose()

    End Sub
#End Region

#Region "-Unduplicated Enrollment Monthly-State Report-"

    ''' <summary>
    ''' Runs the yearly unduplicated enrollment state report, with the dialog preset to the current
    ''' process month. Exceptions are rethrown to the caller as in the other report methods.
    ''' </summary>
    Private Sub GenerateUnduplicatedEnrollmentYearlyState()

        Dim dlg As New frmReportDialogWithMonthYear()
        'it will be used to pass it as arguments in service calls
        Dim selectedInvokedFrom As InvokedFromTypeEnum

        Dim processControll As New ProcessControl

        Dim processControlInfo As String

        Dim trans As New Translator()
        Dim reportData As New ReportData
        Dim xmlReportData As String

        Try
            'Set dialog title
            dlg.Text = "Generate Unduplicated Enrollment-Yearly (State Fiscal Year)"
            dlg.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.IWIC, HelpIntegration.MainExecutableModeEnum.StateOffice)
            dlg.HelpProvider = "SO\Generate_Unduplicated_Enrollment_-_Yearly_(State_Fiscal_Year)_Report_SCREEN.htm"
            ' Process control info is fetched before the dialog opens, so a service failure here
            ' is rethrown before the user sees the dialog.
            processControlInfo = ServiceInstance.SystemServices.GetProcessControlInfo()

            trans.fromXML(processControlInfo, processControll)

            ' Presets the dialog from the process control month end date: a CurrentMonthEndDate of
            ' 30 June 2024 gives month "June" (the full name, since the abbreviate flag is False)
            ' and year 2024.
            dlg.SetSelectedMonth = MonthName(CInt((processControll.CurrentMonthEndDate.Month)), False)
            dlg.Year = processControll.CurrentMonthEndDate.Year

            ' To add Year Range restriction for Unduplicated Enrollment Yearly reports.
            dlg.IncludeCheckForYearRange = True
            ' Both flags are set before ShowDialog so they are already in place while the dialog
            ' is open.
            dlg.WithInCurrentMonthYear = True

            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim klinicDate As String
                With dlg
                    ' Same year-plus-two-digit-month key as the other reports, here read from the
                    ' dialog's Month and Year properties: year 2024 and month 6 give "202406".
                    klinicDate = .Year & CStr(IIf(.Month.ToString.Length = 1, "0", "")) & .Month
                    selectedInvokedFrom = InvokedFromTypeEnum.StateOffice
                End With
                ' No agency or scope is sent; this report is requested with only the period key
                ' and the State Office invoker.
                xmlReportData = ServiceInstance.CaseLoadServices().GetUnduplicatedEnrollmentYearlyStateReportData(klinicDate, selectedInvokedFrom)
                trans.fromXML(xmlReportData, reportData)

                ' Output routing matches the other reports but reads ReportDestination instead of
                ' OutputDestination.
                If dlg.ReportDestination = MaxReportType Then
                    ReportManager.SendReportToPrinter(New UnduplicatedEnrStateDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                ElseIf dlg.ReportDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New UnduplicatedEnrStateDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), OutputFileFormat.PortableDocFormat, Nothing)
                ElseIf dlg.ReportDestination = OutputDestination.Monitor Then
                    ReportManager.SendReportToViewer(New UnduplicatedEnrStateDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

        dlg.Dispose()

    End Sub
#End Region

#Region "-Estimated Eligible Comparison Reported Part Report"

    ''' <summary>
    ''' Runs the estimated eligible comparison reported participation report at agency, state or all
    ''' scope; agency scope needs both the agency option and a selected agency. Exceptions are
    ''' rethrown.
    ''' </summary>
    Private Sub GenerateEstimatedEligibleComparisonReport()
        Dim dlg As New frmReportDialogWithReportByAgency()
        Dim selectedInvokedFrom As InvokedFromTypeEnum
        Dim selectedReportType As Integer
        Dim selectedAgencyID As String = String.Empty
        Dim klinicDate As String

        Dim trans As New Translator()
        Dim reportData As New ReportData
        Dim xmlReportData As String

        Try
            'Set dialog title
            dlg.Text = EstimatedEligibleRptdPartReportDialogTitle
            dlg.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.IWIC, HelpIntegration.MainExecutableModeEnum.StateOffice)
            dlg.HelpProvider = "SO\Generate_Estimated_Eligible_Comparison_Reported_Participation_Report_SCREEN.htm"
            dlg.LessThanOrEqualPCCurrentYear = True
            dlg.IngoreAllOption = True
            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                With dlg
                    ' Reads year and month straight from the dialog controls: nudYear 2023 and a
                    ' month value of 11 give "202311".
                    klinicDate = .nudYear.Value & CStr(IIf(.cboMonth.SelectedValue.ToString.Length = 1, "0", "")) & .cboMonth.SelectedValue
                    selectedInvokedFrom = InvokedFromTypeEnum.StateOffice

                    ' An agency is taken only when one is selected (SelectedIndex above -1) and
                    ' the agency option is checked. If the agency option is checked with nothing
                    ' selected, selectedReportType keeps its Integer default of 0 and the agency
                    ' ID stays empty when the service is called.
                    If Not (.cboAgency.SelectedIndex <= -1) And .rdoAgency.Checked Then
                        selectedAgencyID = .cboAgency.SelectedValue
                        selectedReportType = StateOfficeReportEnum.byAgency
                    End If

                    If .rdoState.Checked Then
                        selectedReportType = StateOfficeReportEnum.byState
                    End If

                    If .rdoAll.Checked Then
                        selectedReportType = StateOfficeReportEnum.byAll
                    End If
                End With
                ' The XML reply fills reportData, which then feeds
                ' EstimatedEligCompRptdPartDefinition for whichever destination was chosen.
                xmlReportData = ServiceInstance.CaseLoadServices().GetEstimatedEligCompRptdPartReportData(klinicDate, selectedInvokedFrom, selectedAgencyID, selectedReportType)
                trans.fromXML(xmlReportData, reportData)
                If dlg.OutputDestination = MaxReportType Then
                    ReportManager.SendReportToPrinter(New EstimatedEligCompRptdPartDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                ElseIf dlg.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New EstimatedEligCompRptdPartDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), OutputFileFormat.PortableDocFormat, Nothing)
                ElseIf dlg.OutputDestination = OutputDestination.Monitor Then
                    ReportManager.SendReportToViewer(New EstimatedEligCompRptdPartDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        dlg.Dispose()
    End Sub
#End Region

#Region "-Food Distribution Reports-"


    ''' <summary>
    ''' Entry point for the state food distribution report; it checks the current staff member's
    ''' access levels before any report is built.
    ''' </summary>
    Private Sub GenerateFoodDistributionReportState()

        ' Defect 10877
        ' Add feature permissions check to access Reports. 
        ' If any permission exists (Other then Key and Add Permission), then Access to the Reports is allowed

        If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.View, Security.FeatureTypeEnum.MaintainVariousTypesOfReports) _
          Or WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Edit, Security.FeatureTypeEnum.MaintainVariousTypesOfReports) _
          Or WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Restricted, Security.FeatureTypeEnum.MaintainVariousTypesOfReports) Then
            GenerateStateFoodDistributionReport()
        Else
            ' Without any of the three access levels the user gets resource message 5109D, filled
            ' with the window title and "Reports", and no report is built.
            MsgBox(ResourceManager.GetString(5109D, New String() {WindowTitle, "Reports"}), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds the state food distribution report through a FoodCenterUPCReportInvoker given the
    ''' report type and this form's icon. Unlike the other report methods, this one shows no dialog
    ''' and does no output routing itself; it is reached here only after the permission check above.
    ''' </summary>
    Private Sub GenerateStateFoodDistributionReport()

        Dim reportData As FoodCenterUPCReportInvoker

        reportData = New FoodCenterUPCReportInvoker(CrystalReportTypeEnum.StateFoodDistributionReport, Me.Icon)
        reportData.CreateReport()

    End Sub
#End Region

#Region "-Enrollment Monthly-"

    ''' <summary>
    ''' Returns the current user's full name from a new AuthenticationManager, or an empty string if
    ''' any exception is raised while reading it.
    ''' </summary>
    Private Shared Function GetUserName() As String
        Try
            Dim objAuthenticationCache As New WIC.[Shared].Security.AuthenticationManager()
            Return objAuthenticationCache.CurrentUser.FullName
        Catch exp As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Runs the enrollment monthly report, which adds a clinic scope to the agency, state and all
    ''' scopes. Exceptions are rethrown.
    ''' </summary>
    Private Sub GenerateEnrollmentMonthlyReport()
        Dim dlg As New frmReportDialogWithReportByClinic

        Dim selectedInvokedFrom As InvokedFromTypeEnum
        Dim selectedReportType As Integer

        ' Both IDs start empty so scopes that do not fill them send empty strings to the service.
        Dim selectedAgencyID As String = String.Empty
        Dim selectedClinicID As String = String.Empty

        Dim KlinicDate As String

        Dim trans As New Translator()
        Dim reportData As New ReportData
        Dim xmlReportData As String

        Try
            'Set dialog title
            dlg.Text = dlgEnrollmentMonthlyTitle

            dlg.HelpProvider = "SO\Generate_Enrollment_Monthly_Report_SCREEN.htm"
            dlg.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.IWIC, HelpIntegration.MainExecutableModeEnum.StateOffice)
            dlg.MonthFrequency = MonthFrequencyEnum.Monthly
            'IR ID 1563 09/21/2008 limit the years for Benefit Issuance Rpt and Enroll Monthly Report to the Current Year or One Prior
            dlg.LessThanOrEqualPCCurrentYear = True

            dlg.IgnoreAllOption = True

            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                With dlg
                    ' Period key from nudYear and cboMonth: 2024 and 3 give "202403".
                    KlinicDate = .nudYear.Value & CStr(IIf(.cboMonth.SelectedValue.ToString.Length = 1, "0", "")) & .cboMonth.SelectedValue
                    selectedInvokedFrom = InvokedFromTypeEnum.StateOffice

                    ' The agency ID is taken for either the agency or the clinic option, so a
                    ' clinic request also carries its agency.
                    If Not (.cboAgency.SelectedIndex <= -1) And (.rdoAgency.Checked Or .rdoClinic.Checked) Then
                        selectedAgencyID = .cboAgency.SelectedValue
                        selectedReportType = StateOfficeReportEnum.byAgency
                    End If

                    ' Clinic scope overrides the agency type set above only when a clinic is
                    ' selected: with the clinic option checked, agency index 2 and clinic index 0
                    ' send both IDs with type byClinic, but with no clinic selected (index -1) the
                    ' request falls back to byAgency with only the agency ID.
                    If Not (.cboClinic.SelectedIndex <= -1) And .rdoClinic.Checked Then
                        selectedClinicID = .cboClinic.SelectedValue
                        selectedReportType = StateOfficeReportEnum.byClinic
                    End If

                    If .rdoState.Checked Then
                        selectedReportType = StateOfficeReportEnum.byState
                    End If

                    If .rdoAll.Checked Then
                        selectedReportType = StateOfficeReportEnum.byAll
                    End If

                End With
                ' Both IDs and the scope go to the service, and the XML reply fills reportData for
                ' EnrollmentMonthlyDefinition.
                xmlReportData = ServiceInstance.CaseLoadServices().GetEnrollmentMonthlyReportReportData(KlinicDate, selectedInvokedFrom, selectedAgencyID, selectedClinicID, selectedReportType)
                trans.fromXML(xmlReportData, reportData)
                If dlg.OutputDestination = MaxReportType Then
                    ReportManager.SendReportToPrinter(New EnrollmentMonthlyDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                ElseIf dlg.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New EnrollmentMonthlyDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), OutputFileFormat.PortableDocFormat, Nothing)
                ElseIf dlg.OutputDestination = OutputDestination.Monitor Then
                    ReportManager.SendReportToViewer(New EnrollmentMonthlyDefinition(reportData.GetReportData, reportData.GetReportParameters, reportData.ReportName), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        dlg.Dispose()
    End Sub
#End Region

#Region "-CM162-"
    ''' <summary>
    ''' Runs the dual enrollment report for a chosen month and year. Unlike the ReportData-based
    ''' reports, it builds its report parameters itself and shows any exception through
    ''' HandleException instead of rethrowing.
    ''' </summary>
    Private Sub GenerateDualEnrollment()
        Dim DualEnrollmentListData As New DualEnrollmentListItems
        Dim strXMLListData As String
        Dim dlgDualEnrollment As frmReportDialogWithMonthYear
        Dim lintMonth As Integer
        Dim lintYear As Integer
        Dim param As New ReportParameter
        Dim aryReportParams() As ReportParameter

        Dim trans As New Translator

        dlgDualEnrollment = New frmReportDialogWithMonthYear

        'Set dialog title
        dlgDualEnrollment.Text = DualEnrollmentDialogText
        dlgDualEnrollment.HelpProvider = "SO\Generate_Dual_Enrollment_Report_SCREEN.htm"

        dlgDualEnrollment.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.IWIC, HelpIntegration.MainExecutableModeEnum.StateOffice)

        dlgDualEnrollment.LessThanOrEqualPCCurrentYear = True

        Try

            If dlgDualEnrollment.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                ' Month and year go to the service as separate values rather than a combined key,
                ' and the reply is deserialized into DualEnrollmentListData.
                strXMLListData = ServiceInstance.CaseLoadServices.GetDualEnrollmentItems(dlgDualEnrollment.Month, dlgDualEnrollment.Year)
                trans.fromXML(strXMLListData, DualEnrollmentListData)

                ' Creates a three-slot ReportParameter array typed from param; each slot is filled
                ' by name below and passed with the list to DualEnrollmentReportDefinition.
                aryReportParams = CType(System.Array.CreateInstance(param.GetType, 3), ReportParameter())

                aryReportParams(0) = New ReportParameter
                aryReportParams(0).Name = "parReportName"
                aryReportParams(0).Value = LocalCache.BusinessRules.GetReportHeading

                aryReportParams(1) = New ReportParameter
                aryReportParams(1).Name = "parMonthYear"
                lintMonth = dlgDualEnrollment.Month
                lintYear = dlgDualEnrollment.Year
                ' Formats the period as the full month name and year: month 3 and year 2024 give
                ' "March 2024".
                aryReportParams(1).Value = MonthName(lintMonth, False).ToString & " " & lintYear.ToString

                aryReportParams(2) = New ReportParameter
                aryReportParams(2).Name = "parUserName"
                ' The user name comes from the mUserName field rather than from GetUserName.
                aryReportParams(2).Value = mUserName

                ' Reads the destination through the dialog's CtlReportDestination control; routing
                ' otherwise matches the other reports.
                If dlgDualEnrollment.CtlReportDestination.OutputDestination = MaxReportType Then
                    ReportManager.SendReportToPrinter(New DualEnrollmentReportDefinition(DualEnrollmentListData, aryReportParams), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                ElseIf dlgDualEnrollment.CtlReportDestination.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New DualEnrollmentReportDefinition(DualEnrollmentListData, aryReportParams), OutputFileFormat.PortableDocFormat, Nothing)
                ElseIf dlgDualEnrollment.CtlReportDestination.OutputDestination = OutputDestination.Monitor Then
                    ReportManager.SendReportToViewer(New DualEnrollmentReportDefinition(DualEnrollmentListData, aryReportParams), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Finally clears the local references whether or not the report succeeded.
            param = Nothing
            DualEnrollmentListData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs the list of dual participation cases. There is no period input; the dialog offers only
    ''' the destination, and an empty result shows a message instead of a report.
    ''' </summary>
    Private Sub GenerateDualParticipation()
        Dim ReportObject As New frmReportDialogWithDestination
        Dim DualParticipationListItems As New DualParticipationCasesListItems
        Dim DualParticipationListItem As New DualParticipationCasesListItem
        Dim strXMLListData As String
        Dim param As New ReportParameter
        Dim aryReportParams() As ReportParameter
        Dim trans As New Translator


        'Set dialog title
        ReportObject.Text = DualParticipationDialogText

        'Set help key
        ReportObject.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.IWIC, HelpIntegration.MainExecutableModeEnum.StateOffice)
        ReportObject.HelpProvider = "SO\Generate_List_of_Dual_Participation_Cases_Report_SCREEN.htm"

        Try

            ' Hidden before the dialog is shown, so it opens without its notice type control.
            ReportObject.CtlNoticeType.Visible = False
            ' Defect 5148 - set the report's icon image to the same as the screen icon image.
            Me.Icon = mResourceManager.GetIcon(4042D)

            If ReportObject.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' The service call takes no arguments, so the report covers whatever cases it
                ' returns.
                strXMLListData = ServiceInstance.CaseLoadServices.GetDualPartcipationCasesItems
                trans.fromXML(strXMLListData, DualParticipationListItems)

                ' A null or empty list shows resource message 10204D instead of producing a blank
                ' report.
                If Not DualParticipationListItems Is Nothing AndAlso DualParticipationListItems.Count > 0 Then
                    aryReportParams = CType(System.Array.CreateInstance(param.GetType, 2), ReportParameter())

                    aryReportParams(0) = New ReportParameter
                    aryReportParams(0).Name = "parReportName"
                    aryReportParams(0).Value = LocalCache.BusinessRules.GetReportHeading

                    aryReportParams(1) = New ReportParameter
                    ' The user name parameter here is named "USERNAME", whereas the dual
                    ' enrollment report uses "parUserName", so the two definitions are fed
                    ' different names for the same value.
                    aryReportParams(1).Name = "USERNAME"
                    aryReportParams(1).Value = mUserName

                    'Print Report
                    If ReportObject.ReportDestination = MaxReportType Then
                        ReportManager.SendReportToPrinter(New DualParticipationReportDefinition(DualParticipationListItems, aryReportParams), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                    ElseIf ReportObject.ReportDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(New DualParticipationReportDefinition(DualParticipationListItems, aryReportParams), OutputFileFormat.PortableDocFormat, Nothing)
                    ElseIf ReportObject.ReportDestination = OutputDestination.Monitor Then
                        ReportManager.SendReportToViewer(New DualParticipationReportDefinition(DualParticipationListItems, aryReportParams), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
                    End If
                Else
                    MsgBox(mResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            param = Nothing
            ' The Finally block drops the list reference whether the report was produced, skipped
            ' for no data, or failed.
            If Not DualParticipationListItems Is Nothing Then
                DualParticipationListItems = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the dual participation file dialog and leaves all generation to it; this method
    ''' fetches no data and routes no output itself. Errors raised while showing the dialog go to
    ''' HandleException.
    ''' </summary>
    Private Sub GenerateDualParticipationFile()

        Dim dlgDualParticipationFile As New frmGenerateDualParticipationFile
        Dim DualParticipationFileListItems As New DualParticipationFileListItems
        Dim DualParticipationFileListItem As New DualParticipationFileListItem
        Dim param As New ReportParameter
        Dim trans As New Translator

        'Label the dialog.
        dlgDualParticipationFile.Text = "Generate Dual Participation File"

        'set the month frequency to yearly.
        dlgDualParticipationFile.MonthFrequency = MonthFrequencyEnum.Yearly

        'set the help
        dlgDualParticipationFile.HelpNameSpace = GetHelpPath(HelpIntegration.MainExecutableEnum.IWIC, HelpIntegration.MainExecutableModeEnum.StateOffice)
        dlgDualParticipationFile.HelpProvider = "SO\Generate_List_of_Dual_Participation_File_SCREEN.htm"

        Try

            ' Defect 5148 - set the report's icon image to the same as the screen icon image.
            Me.Icon = mResourceManager.GetIcon(4042D)

            ' The dialog result is not checked, since nothing in this method follows the dialog.
            dlgDualParticipationFile.ShowDialog()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            param = Nothing
            If Not DualParticipationFileListItems Is Nothing Then
                DualParticipationFileListItems = Nothing
            End If
        End Try

    End Sub
#End Region

End Class
