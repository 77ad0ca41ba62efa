' Collects an agency, one or more service sites, an optional application date range and an output
' destination, then builds one of three central-admin reports. The caller sets ReportType before
' the form loads. Load then runs Initialize, which titles the form and shows the date group for
' that type. It also binds the agency combo, and through the reattached SelectedIndexChanged
' handler fills the service-site list for the staff member's agency. The radio handlers keep
' mOutputDestination current, and OK (or Enter) runs Verify and then the Generate method for the
' report type, which fetches list items from the participant service agent, packs five named
' report parameters and sends the definition to the printer, a PDF file or the viewer. mAgencyId
' and mStaffMemberName are shared state, filled while loading and read by the Generate methods.
Imports Wic.LocalCache
Imports Wic.Utilities
Imports DRALENIA.BPDS
Imports Wic.Participant

Public Class frmAgencyReportDialog

#Region "Class Level Constants"
    Private Const WicReferralReportTitle As String = "Generate Referrals from WIC to Outside Agencies Report"
    Private Const HowHeardReportTitle As String = "Generate How Clients Heard about WIC Report"
    Private Const IneligibilityReportTitle As String = "Generate Ineligibility Summary Report"
    Private Const SpecialFormulaReportTitle As String = "Generate Special Formula Prescription Expiration Date Report"
    ''' <summary>
    ''' Size of the parameter arrays built by GenerateHowHeardReport and GenerateReferralReport;
    ''' each fills indices 0 to 4, so adding a parameter means raising this count or the new index
    ''' write fails with IndexOutOfRangeException.
    ''' </summary>
    Private Const ReportParameterCount As Integer = 5
    ''' <summary>
    ''' Size of the parameter array in GenerateIneligibilityReport, which also fills indices 0 to 4;
    ''' it must grow with any added parameter.
    ''' </summary>
    Private Const IneligibilityReportParameterCount As Integer = 5
    ''' <summary>
    ''' Character code compared in the form's KeyPress handler; CInt turns it into 13, the carriage
    ''' return that Enter produces.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region
#Region "Class Level Variables"
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()
    ''' <summary>
    ''' Reused by each Verify call and cleared first, so rules from an earlier failed attempt are
    ''' not reported again.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules()
    ''' <summary>
    ''' Starts as the logged-in staff member's agency in Initialize, then follows the agency combo;
    ''' the Generate methods pass it to the service agent.
    ''' </summary>
    Private mAgencyId As String
    ''' <summary>
    ''' Set only by the three radio CheckedChanged handlers; the Generate methods compare it to
    ''' choose printer, PDF file or viewer.
    ''' </summary>
    Private mOutputDestination As WIC.Reporting.OutputDestination
    ''' <summary>
    ''' Filled by GetUserProfile during Initialize and used as a staff or user name parameter in
    ''' every report.
    ''' </summary>
    Private mStaffMemberName As String
    Private mReportType As WIC.Participant.CentralAdminReportTypeEnum
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Must be set before the form loads: AdjustAppearance reads it on Load, and btnOK_Click reads
    ''' it to choose which report to build.
    ''' </summary>
    Public Property ReportType() As CentralAdminReportTypeEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As CentralAdminReportTypeEnum)
            mReportType = Value
        End Set
    End Property
#End Region

#Region "Form Event Procedures"
    Private Sub cboAgencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgencies.SelectedIndexChanged
    Try
        ' SelectedValue is the bound AgencyId, because LoadAvailableAgencies sets ValueMember to
        ' "AgencyId"; the service sites are reloaded for that agency each time the selection
        ' changes.
        mAgencyId = CType(Me.cboAgencies.SelectedValue, String)
        LoadClinicForSelectedAgency(CType(Me.cboAgencies.SelectedValue, String))
    Catch ex As Exception
        Throw ex
    End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Setting DialogResult on a modally shown form closes it and returns Cancel to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub
    Private Sub radSaveAsPDF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSaveAsPDF.CheckedChanged
        ' Each radio handler acts only when its button becomes checked, so the button being
        ' unchecked at the same moment leaves the destination alone.
        If radSaveAsPDF.Checked = True Then
            mOutputDestination = WIC.Reporting.OutputDestination.odReportFile
        End If
    End Sub

    Private Sub radSendToPrinter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSendToPrinter.CheckedChanged
        If radSendToPrinter.Checked = True Then
            mOutputDestination = WIC.Reporting.OutputDestination.odDefaultPrinter
        End If
    End Sub

    Private Sub radSendToScreen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSendToScreen.CheckedChanged
        If radSendToScreen.Checked = True Then
            mOutputDestination = WIC.Reporting.OutputDestination.odViewer
        End If
    End Sub

    Private Sub frmClinicReportDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor covers the local-cache reads and service calls in Initialize; Finally
        ' restores it even when loading fails.
        Cursor = Cursors.WaitCursor
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub uccFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' When the date control is empty, Up and Down are marked handled, so the arrow keys are
        ' swallowed instead of acting on a missing value.
        If uccFrom.Value Is DBNull.Value And _
                (e.KeyData = Keys.Up Or _
                e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub uccTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If uccTo.Value Is DBNull.Value And _
                (e.KeyData = Keys.Up Or _
                e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Verify throws FormVerificationException when any rule is broken. The Catch handles it and
    ''' DialogResult is never set, so the dialog stays open. The Generate methods pass their
    ''' exceptions on, so a failure inside one is handled here too and the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Get the report data and display it to the screen.
        Cursor = Cursors.WaitCursor

        Try
            ' Verify.
            Verify()
            ' Only three types are dispatched; for any other mReportType value no report is
            ' produced, yet DialogResult is still set to OK.
            If mReportType = CentralAdminReportTypeEnum.ctHowClientHeardAboutWic Then
                GenerateHowHeardReport()
            ElseIf mReportType = CentralAdminReportTypeEnum.ctIneligibilities Then
                GenerateIneligibilityReport()
            ElseIf mReportType = CentralAdminReportTypeEnum.ctWicReferral Then
                GenerateReferralReport()
            End If
            ' Reached only when Verify and the Generate method finish without throwing; this
            ' closes the modal dialog with OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub frmClinicReportDialog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter, whenever it raises the form's KeyPress, runs the same path as clicking OK,
        ' validation included.
        If Asc(e.KeyChar) = CInt(EnterKey) Then
            btnOK_Click(sender, e)
        End If
    End Sub
#End Region

#Region "Class Methods"
    ''' <summary>
    ''' Checks every rule before throwing, so the user sees all problems at once: no agency, no
    ''' site, and, while the date group is visible, missing, future or reversed dates.
    ''' </summary>
    Private Sub Verify()
        ' Clear any broken rules.
        mBrokenRules.Clear()
        ClearHalo()
        Dim IsValid As Boolean = True

        Try
            If cboAgencies.SelectedIndex = -1 Then
                ' Resource 10041 contains a "{Control Label}" placeholder, which is replaced with
                ' the control's Tag; the Tag is also passed as the rule's last argument.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, mResourceManager.GetString(10041).Replace("{Control Label}", Me.cboAgencies.Tag), "", Me.cboAgencies.Tag())
            End If

            If Me.lstServiceSites.SelectedItems.Count = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, mResourceManager.GetString(10041).Replace("{Control Label}", Me.lstServiceSites.Tag), "", Me.lstServiceSites.Tag())
            End If

            ' Date rules apply only while the group is visible; AdjustAppearance shows it for the
            ' how-heard and ineligibility reports.
            If Me.grpAppDateRange.Visible = True Then
                If uccFrom.Value Is DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, mResourceManager.GetString(10011).Replace("{Control Label}", Me.uccFrom.Tag), "", Me.uccFrom.Tag())
                Else
                    ' From is compared with Date.Today, whose time part is midnight, while To is
                    ' compared below with Now, which includes the current time.
                    If uccFrom.Value > Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, mResourceManager.GetString(10005), "", Me.uccFrom.Tag())
                    End If
                End If

                If uccTo.Value Is DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, mResourceManager.GetString(10010).Replace("{Control Label}", Me.uccTo.Tag), "", Me.uccTo.Tag())
                Else
                    If uccTo.Value > Now Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, mResourceManager.GetString(10005), "", Me.uccTo.Tag())
                    End If
                End If

                ' The order check runs only when both dates are present, so a missing date
                ' produces only its own rule and not a range error as well.
                If Not uccTo.Value Is DBNull.Value And _
                    Not uccFrom.Value Is DBNull.Value Then
                    If uccFrom.Value > uccTo.Value Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, mResourceManager.GetString(10012), "", Me.uccTo.Tag())
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any exception raised while checking becomes one more broken rule carrying its
            ' message, so it reaches the user through the same verification exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, ex.Message, "", "")
        End Try

        If mBrokenRules.Count > 0 Then
            ' Throwing here stops btnOK_Click before any report is generated; its Catch receives
            ' the collected rules.
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

#Region " Report Generation "
    ' This function will return a set of selected clinics with a "," (comma) as a separator. 
    Private Function GetSelectedClinics() As String
        ' Example: sites 12 and 40 selected give "12,40,", which is trimmed to "12,40"; with
        ' nothing selected the empty string is returned unchanged.
        Dim selectedClinics As String = String.Empty
            Try
                Dim clinic As WIC.Utilities.ServiceSite
                ' Each selected item is treated as a ServiceSite, which matches the ServiceSites
                ' collection bound to the list in LoadClinicForSelectedAgency.
                For Each clinic In Me.lstServiceSites.SelectedItems
                    selectedClinics = selectedClinics & clinic.ServiceSiteId & ","
                Next
                If selectedClinics <> String.Empty Then
                    selectedClinics = selectedClinics.Substring(0, selectedClinics.Length - 1) 'removing last ","
                End If
            Catch ex As Exception
                Throw ex
            End Try

        Return selectedClinics
    End Function

    Private Sub GenerateIneligibilityReport()

        Dim reportList As WIC.Participant.IneligibleMemberListItems
        ' Create an instance of the report parameter array.
        Dim reportParameters As New WIC.Reporting.ReportParameter
        Dim dateFrom As Date
        Dim dateTo As Date

        Try

            ' Get the data from the business component and store as list items.
            reportList = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetIneligibleMembers(mAgencyId, Me.GetSelectedClinics().ToString, Me.uccFrom.Value, Me.uccTo.Value)

            ' A Nothing result shows resource message 10204 instead of a report; the method still
            ' returns normally, so btnOK_Click closes the dialog with OK.
            If Not reportList Is Nothing Then

                ' Define the report parameters.
                Dim rptParameters() As WIC.Reporting.ReportParameter = _
                    CType(Array.CreateInstance(reportParameters.GetType, IneligibilityReportParameterCount), WIC.Reporting.ReportParameter())


                ' Set the report name parameter
                rptParameters(0) = New WIC.Reporting.ReportParameter
                ' Array.CreateInstance made IneligibilityReportParameterCount empty slots, so each
                ' slot gets a new ReportParameter before its Name and Value are set.
                rptParameters(0).Name = "parReportName"
                rptParameters(0).Value = "Ineligibility Summary Report"

                ' Set the staff member parameter
                rptParameters(1) = New WIC.Reporting.ReportParameter
                rptParameters(1).Name = "parStaffMember"
                rptParameters(1).Value = mStaffMemberName

                ' Set the Report Heading parameter
                rptParameters(2) = New WIC.Reporting.ReportParameter
                rptParameters(2).Name = "parReportHeading"
                rptParameters(2).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

                ' Set the report Invoked From parameter
                rptParameters(3) = New WIC.Reporting.ReportParameter
                rptParameters(3).Name = "parInvokedFrom"
                rptParameters(3).Value = "SO"

                ' Set the Date Range parameter
                rptParameters(4) = New WIC.Reporting.ReportParameter
                rptParameters(4).Name = "parDateRange"
                dateFrom = Me.uccFrom.Value
                dateTo = Me.uccTo.Value
                ' Both dates are formatted as month/day/four-digit year and joined with " - ";
                ' Verify has already required both dates while the date group is visible.
                rptParameters(4).Value = dateFrom.ToString("MM/dd/yyyy") & " - " & dateTo.ToString("MM/dd/yyyy")

                ' The report definition is created inside the branch chosen by mOutputDestination:
                ' printed portrait and simplex on the laser printer type, saved as PDF, or shown
                ' in the viewer.
                If mOutputDestination = WIC.Reporting.OutputDestination.odDefaultPrinter Then
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New IneligibilityReportDefinition(reportList, rptParameters), Wic.Shared.Settings.PrinterType.ptLaserPrinter, 1, WIC.Reporting.PaperOrientation.poPortrait, WIC.Reporting.DuplexSetting.dsSimplex)
                ElseIf mOutputDestination = WIC.Reporting.OutputDestination.odReportFile Then
                    WIC.Windows.Reporting.ReportManager.SendReportToFile(New IneligibilityReportDefinition(reportList, rptParameters), WIC.Reporting.OutputFileFormat.PDF, Nothing)
                ElseIf mOutputDestination = WIC.Reporting.OutputDestination.odViewer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(New IneligibilityReportDefinition(reportList, rptParameters), WIC.Shared.Settings.PrinterType.Unknown, 1, WIC.Reporting.PaperOrientation.poPortrait, False)
                End If
            Else
                MsgBox(mResourceManager.GetString(10204), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            ' A bare Throw keeps the original stack trace and passes the error to btnOK_Click,
            ' which handles it and leaves the dialog open.
            Throw
        Finally
            reportParameters = Nothing
            reportList = Nothing
        End Try

    End Sub

    Private Sub GenerateHowHeardReport()
        ' Sets its own wait cursor, which the Finally below restores; btnOK_Click also sets and
        ' restores the cursor around this call.
        Me.Cursor = Cursors.WaitCursor
        Dim reportList As WIC.Participant.ReferringAgencyListItems = Nothing
        ' Create an instance of the report parameter array.
        Dim reportParameters As New WIC.Reporting.ReportParameter
        Dim dateFrom As Date
        Dim dateTo As Date

        Try

            ' Get the data from the business component and store as list items.
            reportList = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetReferringAgencies(mAgencyId, Me.GetSelectedClinics().ToString, Me.uccFrom.Value, Me.uccTo.Value)

            ' Define the report parameters.
            Dim rptParameters() As WIC.Reporting.ReportParameter = _
                CType(Array.CreateInstance(reportParameters.GetType, ReportParameterCount), WIC.Reporting.ReportParameter())

            ' Set the report name parameter 
            rptParameters(0) = New WIC.Reporting.ReportParameter
            ' Parameter order differs from the ineligibility report: date range is index 1, staff
            ' member 2, heading 3 and invoked-from 4.
            rptParameters(0).Name = "parReportName"
            rptParameters(0).Value = "How Clients Heard About WIC"

            ' Set the Date Range parameter
            rptParameters(1) = New WIC.Reporting.ReportParameter
            rptParameters(1).Name = "parDateRange"
            dateFrom = Me.uccFrom.Value
            dateTo = Me.uccTo.Value
            rptParameters(1).Value = dateFrom.ToString("MM/dd/yyyy") & " - " & dateTo.ToString("MM/dd/yyyy")

            ' Set the staff member parameter
            rptParameters(2) = New WIC.Reporting.ReportParameter
            rptParameters(2).Name = "parStaffMember"
            rptParameters(2).Value = mStaffMemberName

            ' Set the report heading parameter
            rptParameters(3) = New WIC.Reporting.ReportParameter
            rptParameters(3).Name = "parReportHeading"
            rptParameters(3).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

            ' Set the report Invoked From parameter
            rptParameters(4) = New WIC.Reporting.ReportParameter
            rptParameters(4).Name = "parInvokedFrom"
            rptParameters(4).Value = "SO"


            If mOutputDestination = WIC.Reporting.OutputDestination.odDefaultPrinter Then
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New HowClientHeardReportDefinition(reportList, rptParameters), Wic.Shared.Settings.PrinterType.ptLaserPrinter, 1, WIC.Reporting.PaperOrientation.poPortrait, WIC.Reporting.DuplexSetting.dsSimplex)
            ElseIf mOutputDestination = WIC.Reporting.OutputDestination.odReportFile Then
                WIC.Windows.Reporting.ReportManager.SendReportToFile(New HowClientHeardReportDefinition(reportList, rptParameters), WIC.Reporting.OutputFileFormat.PDF, Nothing)
            ElseIf mOutputDestination = WIC.Reporting.OutputDestination.odViewer Then
                ' The viewer branch passes the laser printer type, where the ineligibility report
                ' passes Unknown.
                WIC.Windows.Reporting.ReportManager.SendReportToViewer(New HowClientHeardReportDefinition(reportList, rptParameters), WIC.Shared.Settings.PrinterType.ptLaserPrinter, 1, WIC.Reporting.PaperOrientation.poPortrait, False)
            End If

        Catch ex As Exception
            Throw
        Finally
            reportParameters = Nothing
            If Not reportList Is Nothing Then
                reportList = Nothing
            End If
            ' Restores the default cursor even when the report call throws.
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub GenerateReferralReport()

        Dim reportList As WIC.Participant.ReferralContactReportListItems
        ' Create an instance of the report parameter array.
        Dim reportParameters As New WIC.Reporting.ReportParameter
        Dim printSettings As New WIC.Windows.Reporting.PrintSettings
        Dim selectedClinicList As String
        Dim arrServiceSites As String()
        Dim userprofile As WIC.Security.UserProfile
        Try
            ' Looks up the profile by the current staff member's identity name through the
            ' security agent; its StaffMember value becomes parSystemName, while parUserName uses
            ' mStaffMemberName.
            userprofile = WIC.ServiceAgents.Instance.SecurityServicesAgent.GetUserProfile(CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name)
            selectedClinicList = Me.GetSelectedClinics()
            ' GetSelectedClinics joins ids with commas, so splitting on commas gives one id per
            ' element, e.g. "12,40" becomes {"12","40"}; this agent call takes an array, while the
            ' other two reports pass the joined string.
            arrServiceSites = selectedClinicList.Split(",") 'assuming comma as separator
            ' Get the data from the business component and store as list items.
            reportList = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetReferrals(mAgencyId, arrServiceSites, Me.uccFrom.Value, Me.uccTo.Value)

            ' Define the report parameters.
            Dim rptParameters() As WIC.Reporting.ReportParameter = _
                CType(Array.CreateInstance(reportParameters.GetType, ReportParameterCount), WIC.Reporting.ReportParameter())

            'Set the report name parameter 
            rptParameters(0) = New WIC.Reporting.ReportParameter
            rptParameters(0).Name = "parReportName"
            rptParameters(0).Value = "Referrals from WIC to Outside Agencies"

            'Set the report sub heading parameter
            rptParameters(1) = New WIC.Reporting.ReportParameter
            rptParameters(1).Name = "parReportSubHeading"
            ' CDate converts each control value to Date for formatting; this report names its
            ' range parameter parReportSubHeading rather than parDateRange.
            rptParameters(1).Value = CDate(Me.uccFrom.Value).ToString("MM/dd/yyyy") & " - " & CDate(Me.uccTo.Value).ToString("MM/dd/yyyy")

            'Set the report system name parameter
            rptParameters(2) = New WIC.Reporting.ReportParameter
            rptParameters(2).Name = "parSystemName"
            rptParameters(2).Value = userprofile.StaffMember

            'Set the user name parameter
            rptParameters(3) = New WIC.Reporting.ReportParameter
            rptParameters(3).Name = "parUserName"
            rptParameters(3).Value = mStaffMemberName.ToString()

            ' Set the Report Heading parameter
            rptParameters(4) = New WIC.Reporting.ReportParameter
            rptParameters(4).Name = "parReportHeading"
            rptParameters(4).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

            If mOutputDestination = WIC.Reporting.OutputDestination.odDefaultPrinter Then
                ' Every destination builds ReferralReportDefinition with
                ' ApplicationMode.amStateOffice as well as the list and the parameters.
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New ReferralReportDefinition(reportList, rptParameters, ApplicationMode.amStateOffice), Wic.Shared.Settings.PrinterType.ptLaserPrinter, 1, WIC.Reporting.PaperOrientation.poPortrait, WIC.Reporting.DuplexSetting.dsSimplex)
            ElseIf mOutputDestination = WIC.Reporting.OutputDestination.odReportFile Then
                WIC.Windows.Reporting.ReportManager.SendReportToFile(New ReferralReportDefinition(reportList, rptParameters, ApplicationMode.amStateOffice), WIC.Reporting.OutputFileFormat.PDF, Nothing)
            ElseIf mOutputDestination = WIC.Reporting.OutputDestination.odViewer Then
                WIC.Windows.Reporting.ReportManager.SendReportToViewer(New ReferralReportDefinition(reportList, rptParameters, ApplicationMode.amStateOffice), WIC.Shared.Settings.PrinterType.ptLaserPrinter, 1, WIC.Reporting.PaperOrientation.poPortrait, False)
            End If

        Catch ex As Exception
            Throw
        Finally
            printSettings = Nothing
            reportParameters = Nothing
            reportList = Nothing
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Called from the Load handler, and the order of steps matters: AdjustAppearance needs
    ''' ReportType already set, and mAgencyId must hold the staff member's agency before
    ''' LoadAvailableAgencies selects it.
    ''' </summary>
    Public Sub Initialize()
        Try
            ' Set the icon.
            Me.Icon = mResourceManager.GetIcon(4042)
            mAgencyId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId()

            AdjustAppearance()
            LoadAvailableAgencies()
            GetUserProfile()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub AdjustAppearance()

        Try
            ' Display the appropriate components based on the report type.
            Select Case mReportType

                ' Both dated report types show the date group with the same caption; the referral
                ' case changes only the title and leaves the group's visibility as it was.
                Case CentralAdminReportTypeEnum.ctHowClientHeardAboutWic

                    ' Change the title of the form.
                    Me.Text = HowHeardReportTitle
                    grpAppDateRange.Visible = True
                    grpAppDateRange.Text = "Application Date Range"

                Case CentralAdminReportTypeEnum.ctIneligibilities

                    Me.Text = IneligibilityReportTitle
                    grpAppDateRange.Visible = True
                    grpAppDateRange.Text = "Application Date Range"

                Case CentralAdminReportTypeEnum.ctWicReferral

                    Me.Text = WicReferralReportTitle

            End Select

        Catch ex As Exception
            Throw ex
        Finally
        End Try

    End Sub

    Private Sub LoadAvailableAgencies()
        ' Load local data.
        Dim referenceData As New WIC.LocalCache.LocalReferenceData()
        ' Instantiate 'Agencies' object.
        Dim agencies As New WIC.Utilities.Agencies()
        Dim filters As DRALENIA.BPDS.DataAccess.Filters

        Try
            'prevent firing of cboAgencies_SelectedIndexChanged event when resetting data source
            RemoveHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged

            ' Only agencies whose HIDDENAGENCY column equals "N" are read from the local reference
            ' cache.
            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equals, "N"), DRALENIA.BPDS.DataAccess.ComparerType.AndWith)
            ' Load referral agency objects.
            referenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings, agencies, filters, False)
            ' Set agency data.
            If agencies.Count > 0 Then
                ' A new BindingContext gives the combo its own currency manager, so its position
                ' is not shared with other controls bound to the same collection.
                With Me.cboAgencies
                    ' Bind data elements to the data.
                    .BindingContext = New BindingContext
                    ' Set the display member and value member.
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                    .DataSource = agencies
                    ' The selection is cleared while the handler is detached, so no sites are
                    ' loaded for whichever agency comes first; the handler is then reattached and
                    ' SelectedValue set to mAgencyId, which raises SelectedIndexChanged and loads
                    ' the sites for the staff member's agency.
                    .SelectedIndex = -1
                End With
            End If
            'reattach the handler once the data source is set
            AddHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged

            'this is to fire the cboAgencies_SelectedIndexChanged so that ServiceSite are loaded for the selected Agency.
            Me.cboAgencies.SelectedValue = mAgencyId

        Catch ex As Exception
            Throw ex
        Finally
            agencies = Nothing
            referenceData = Nothing
        End Try
    End Sub

    Private Sub LoadClinicForSelectedAgency(ByVal agencyId As String)

        ' Instantiate data object.
        Dim referenceData As New WIC.LocalCache.LocalReferenceData()

        ' Define collection object.
        Dim serviceSites As New WIC.Utilities.ServiceSites()

        Dim filters As DRALENIA.BPDS.DataAccess.Filters

        Try
            filters = New DRALENIA.BPDS.DataAccess.Filters
            ' Only sites whose AgencyId equals the argument are read from the local reference
            ' cache.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, agencyId), DRALENIA.BPDS.DataAccess.ComparerType.AndWith)
            ' Get the data.
            referenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, serviceSites, filters, False)
            If serviceSites.Count > 0 Then
                With Me.lstServiceSites
                    ' Bind data elements to the data.
                    .BindingContext = New BindingContext
                    ' Set the display member and value member.
                    .DisplayMember = "ServiceSiteNameWithId"
                    .ValueMember = "ServiceSiteId"
                    .DataSource = serviceSites
                    ' No site starts selected, so the user must pick at least one before Verify
                    ' passes.
                    .SelectedIndex = -1
                End With
            Else
                ' When the agency has no sites, the list is unbound and emptied, and Verify will
                ' then report the missing selection.
                Me.lstServiceSites.DataSource = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            referenceData = Nothing
        End Try

    End Sub

    Private Sub GetUserProfile()
        Dim authManager As New WIC.Shared.Security.AuthenticationManager
        Dim userProfile As New WIC.Security.UserProfile

        Try

            ' Get the profile data.
            userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(authManager.CurrentUser.UserId)
            ' The full name comes from the system agent's profile, keyed by the authenticated
            ' user's id.
            mStaffMemberName = userProfile.FullName()
        Catch ex As Exception
            Throw ex
        Finally
            userProfile = Nothing
        End Try

    End Sub

    Private Sub uccFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uccFrom.KeyPress
        ' Characters for which IsNumericCharacter returns False are marked handled, so the date
        ' control ignores them; uccTo_KeyPress applies the same filter.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
    End Sub

    Private Sub uccTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uccTo.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
    End Sub

#End Region

End Class
