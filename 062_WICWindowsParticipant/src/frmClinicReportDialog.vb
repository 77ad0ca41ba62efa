' Collects the inputs for a clinic report and produces it. Load calls Initialize, which uses
' ReportType and ClinicReportType to pick the title and visible groups, fills the clinic list with
' the current staff member's agency sites and reads the staff name. These properties must
' therefore be set before the form loads. OK, or Enter, runs Verify, which throws when inputs are
' bad. Otherwise the matching generator fetches rows for the agency, the comma-joined clinic ids
' and the date range. It builds five named parameters and sends the report to the printer, a file
' or the viewer, as ctlReportDestination selects.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Participant
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.[Shared].Security
Imports WIC.Security


Public Class frmClinicReportDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private Const WicReferralReportTitle As String = "Generate Referrals from WIC to Outside Agencies Report"
    Private Const HowHeardReportTitle As String = "Generate How Clients Heard about WIC Report"
    Private Const IneligibilityReportTitle As String = "Generate Ineligibility Summary Report"
    Private Const SpecialFormulaReportTitle As String = "Generate Special Formula RX Expiration Date Report"
    Private Const HyphenWithSpace As String = " - "
    ''' <summary>
    ''' Sizes the parms array in both generators, and each of them fills exactly indexes 0 to 4; a
    ''' sixth parameter needs this raised first.
    ''' </summary>
    Private Const ReportParameterCount As Integer = 5
    Private Const IneligibilityReportParameterCount As Integer = 5
    ''' <summary>
    ''' Compared with Asc(e.KeyChar) in the KeyPress handler, where the string is converted to a
    ''' number; character code 13 is the carriage return that Enter produces.
    ''' </summary>
    Private Const EnterKey As String = "13"
    Private Const BreastfeedingCounselorContactReportTitle As String = "Breastfeeding Peer Counselor Contact Summary Report"
    Private Const BreastfeedingPeerCounselorContactsReportTitle As String = "Generate Breastfeeding Peer Counselor Contacts Report"

    Private mResource As WIC.Common.ResourceManager
    ''' <summary>
    ''' Reused by every Verify call, which clears it first so rules from an earlier attempt are not
    ''' reported again.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mReportType As CentralAdminReportTypeEnum
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' Holds the sites of the current agency after Initialize; GetSelectedClinics returns an empty
    ''' string while this is Nothing.
    ''' </summary>
    Private mServiceSites As ServiceSites
    Private mAgencyId As String
    Private mOutputDestination As OutputDestination
    Private mReportmanager As New WIC.Windows.Reporting.ReportManager
    ''' <summary>
    ''' Set from the user profile in Initialize and sent as parStaffMember; the generators call
    ''' ToString on it, so Initialize must have reached that step.
    ''' </summary>
    Private mStaffMemberName As String
    ''' <summary>
    ''' Checked in Initialize after mReportType, so a breastfeeding value replaces the title and
    ''' group text chosen by the report type.
    ''' </summary>
    Private mClinicReportType As ClinicReportTypeEnum

#End Region

#Region "Properties"
    ''' <summary>
    ''' Read during Load for the help keyword and in Initialize for the title, and by the OK handler
    ''' to pick a generator, so it must be set before the form is shown.
    ''' </summary>
    Public Property ReportType() As CentralAdminReportTypeEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As CentralAdminReportTypeEnum)
            mReportType = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only in Initialize, so a value set after Load changes neither the title nor the layout.
    ''' </summary>
    Public Property ClinicReportType() As ClinicReportTypeEnum
        Get
            Return mClinicReportType
        End Get
        Set(ByVal Value As ClinicReportTypeEnum)
            mClinicReportType = Value
        End Set
    End Property

#End Region

#Region "Methods"
    Private Sub frmClinicReportDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file path is rooted at the application's base directory, so it follows wherever
        ' the executable is installed.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
                                                    WIC.Common.HelpIntegration.GetHelpPath( _
                                                    WIC.Common.HelpIntegration.MainExecutableEnum.WicWin, _
                                                    WIC.Common.HelpIntegration.MainExecutableModeEnum.Help)
        ' Only these three report types get a help keyword; any other type gets the namespace
        ' alone.
        If (mReportType = CentralAdminReportTypeEnum.ReferralByOutsideAgencyReport) Then
            HelpProvider1.SetHelpKeyword(Me, "Common\Generate_Referrals_from_WIC_to_Outside_Agencies_Report_SCREEN.htm")
        ElseIf (mReportType = CentralAdminReportTypeEnum.HowClientsHeardAboutWICReport) Then
            HelpProvider1.SetHelpKeyword(Me, "Common\Generate_How_Clients_Heard_about_WIC_Report_SCREEN.htm")
        ElseIf (mReportType = CentralAdminReportTypeEnum.IneligibilitySummaryReport) Then
            HelpProvider1.SetHelpKeyword(Me, "Common\Generate_Ineligibility_Summary_Report_SCREEN.htm")
        End If

        Try
            mResource = New WIC.Common.ResourceManager
            ' MultiSimple lets each click toggle a clinic without modifier keys, so several sites
            ' can be chosen for the comma-separated list.
            lstClinic.SelectionMode = SelectionMode.MultiSimple
            Me.Icon = mResource.GetIcon(4042)
            Initialize()
            ' Viewer is the default destination; the user can change it before pressing OK.
            Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        Finally
            ' Resetting the cursor in Finally keeps a failed Initialize from leaving the wait
            ' cursor on screen.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Up and Down are marked handled only while the control holds DBNull, so the arrow keys do
    ''' nothing on an empty date and pass through once a date is present.
    ''' </summary>
    Private Sub uccFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccFrom.KeyDown
        If uccFrom.Value Is DBNull.Value And (e.KeyData = System.Windows.Forms.Keys.Up Or e.KeyData = System.Windows.Forms.Keys.Down) Then e.Handled = True
    End Sub

    Private Sub uccTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccTo.KeyDown
        If uccTo.Value Is DBNull.Value And (e.KeyData = System.Windows.Forms.Keys.Up Or e.KeyData = System.Windows.Forms.Keys.Down) Then e.Handled = True
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws a FormVerificationException that carries every broken rule, so bad
            ' input jumps to the Catch below before any data is fetched.
            Verify()

            ' Only these two report types produce output here. Any other ReportType leaves the
            ' dialog open without the OK result, as no report is generated for it.
            If (mReportType = CentralAdminReportTypeEnum.HowClientsHeardAboutWICReport) Then
                GenerateHowHeardReport()
            Else
                If (mReportType = CentralAdminReportTypeEnum.IneligibilitySummaryReport) Then
                    GenerateIneligibilityReport()
                Else
                    Exit Sub
                End If
            End If

            ' Both generators pass their exceptions on, so a failed report never reaches this
            ' line and the dialog stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' Verification failures and exceptions passed on by the generators both end here,
            ' passed along with the window title.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub frmClinicReportDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Drops the form's references on close; Initialize runs again only if a new instance is
        ' loaded.
        mBrokenRules = Nothing
        mReportmanager = Nothing
        mStaffMemberName = Nothing

        If (Not mResource Is Nothing) Then
            mResource = Nothing
        End If

        If (Not mServiceSites Is Nothing) Then
            mServiceSites = Nothing
        End If
    End Sub

    Private Sub frmClinicReportDialog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter on the form takes the same verify-and-generate path as clicking OK, including the
        ' checks and the DialogResult.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Collects every failure instead of stopping at the first, and each failed check moves focus
    ''' to its control, so the last failing control ends with focus.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        Dim NoError As Boolean
        NoError = True

        Try
            ' The clinic check applies only while the site group is visible; Initialize hides it
            ' for peer counselor contacts, so that report needs no clinic.
            If (grpServiceSite.Visible = True) Then
                If (lstClinic.SelectedItems.Count <= 0) Then
                    ' The resource text has a {Control Label} placeholder that is replaced by the
                    ' control's Tag, and the same Tag names the control in the rule.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Rule, Me.mResource.GetString(10041).Replace("{Control Label}", CType(lstClinic.Tag, String)), "", CType(lstClinic.Tag, String))
                    lstClinic.Focus()
                End If
            End If

            If grpAppDateRange.Visible Then

                If (uccFrom.Value Is DBNull.Value) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Rule, Me.mResource.GetString(10011).Replace("{Control Label}", uccFrom.Tag), "", CType(uccFrom.Tag, String))
                    uccFrom.Focus()
                ElseIf (Not uccFrom.Value Is DBNull.Value) Then
                    ' From is compared with today's date, so any later day fails, while today
                    ' passes.
                    If (uccFrom.Value > Date.Today) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Rule, Me.mResource.GetString(10005), "", CType(uccFrom.Tag, String))
                        uccFrom.Focus()
                    End If
                End If

                If (uccTo.Value Is DBNull.Value) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Rule, Me.mResource.GetString(10010).Replace("{Control Label}", uccTo.Tag), "", CType(uccTo.Tag, String))
                    uccTo.Focus()
                ElseIf (Not uccTo.Value Is DBNull.Value) Then
                    ' To is compared with the current date and time rather than today's date.
                    If (uccTo.Value > Now) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Rule, Me.mResource.GetString(10005), "", CType(uccTo.Tag, String))
                        uccTo.Focus()
                    End If
                End If

                ' The order check needs both dates; for example, From on the 10th of a month and
                ' To on the 1st adds rule 10012 and focuses From.
                If (Not uccTo.Value Is DBNull.Value) And (Not uccFrom.Value Is DBNull.Value) Then
                    If (uccFrom.Value > uccTo.Value) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Rule, Me.mResource.GetString(10012), "", CType(uccTo.Tag, String))
                        NoError = False
                        uccFrom.Focus()
                    End If
                End If

            End If

        Catch ex As Exception
            ' An unexpected error becomes one more rule, so it reaches the user through the same
            ' exception as the failed checks.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Rule, ex.Message, "", "")
        End Try

        ' Throwing only after all checks lets the user see every problem together.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub
    ''' <summary>
    ''' Builds a comma-separated list of ids from the selected items; for example, "12 - North" and
    ''' "15 - South" yield ",12,15" in the loop and "12,15" after the leading comma is removed.
    ''' </summary>
    Private Function GetSelectedClinics() As String
        Dim n As Integer = 0
        Dim serviceSiteId As String
        Dim selectedSite As String
        Dim strClinics As String = String.Empty

        Try
            ' With nothing selected, the loop does not run and the result is an empty string.
            If Not mServiceSites Is Nothing Then

                For n = 0 To lstClinic.SelectedItems.Count - 1
                    selectedSite = CType(lstClinic.SelectedItems.Item(n), String).Trim
                    ' The id is the text before the first hyphen, which matches the "id - name"
                    ' format that Initialize writes into the list.
                    serviceSiteId = selectedSite.Substring(0, selectedSite.IndexOf("-")).Trim
                    strClinics = strClinics + "," + serviceSiteId
                Next n

                If strClinics.Length > 0 Then
                    ' Each id is added with a comma in front, so only the first character has to
                    ' be removed.
                    strClinics = strClinics.Substring(1, strClinics.Length - 1)
                End If
            End If

        Catch ex As Exception
            ' An error is reported here rather than passed on, and the string built so far is
            ' still returned to the caller.
            HandleException(ex, Me.Text)
        End Try

        Return strClinics

    End Function
    Private Sub GenerateIneligibilityReport()

        Dim ineligibleMembers As IneligibleMemberListItems = Nothing
        Dim lblFromDate As Date
        Dim lblToDate As Date
        Dim re As New WIC.Windows.Reporting.ReportEngine
        Dim ps As New WIC.Windows.Reporting.PrintSettings
        Dim rp As ReportParameter = New ReportParameter

        Try
            ' CDate on both controls relies on Verify having rejected empty dates while the date
            ' group is visible.
            ineligibleMembers = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetIneligibleMembers(mAgencyId, GetSelectedClinics.ToString, CDate(uccFrom.Value), CDate(uccTo.Value))

            ' Add the parameters, if any, that the report needs
            Dim parms(ReportParameterCount - 1) As ReportParameter
            ' The index order here differs from GenerateHowHeardReport, where the date range is
            ' second rather than last; each entry carries its own name.
            parms(0) = New ReportParameter
            parms(0).Name = "parReportName"
            parms(0).Value = "Ineligibility Summary Report"
            parms(1) = New ReportParameter
            parms(1).Name = "parStaffMember"
            parms(1).Value = mStaffMemberName.ToString
            parms(2) = New ReportParameter
            parms(2).Name = "parReportHeading"
            parms(2).Value = WIC.LocalCache.BusinessRules.GetReportHeading()
            parms(3) = New ReportParameter
            parms(3).Name = "parInvokedFrom"
            parms(3).Value = "CAS"
            parms(4) = New ReportParameter
            parms(4).Name = "parDateRange"
            lblFromDate = CDate(uccFrom.Value)
            lblToDate = CDate(uccTo.Value)
            ' The range label is two MM/dd/yyyy values joined by HyphenWithSpace, built from the
            ' same dates sent to the service.
            parms(4).Value = lblFromDate.ToString("MM/dd/yyyy") & HyphenWithSpace & lblToDate.ToString("MM/dd/yyyy")

            ' Each destination builds its own report definition from the same rows and parameters.
            If Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                ' Printing goes to the clerk report printer, one copy, landscape, with horizontal
                ' tumble duplex.
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter( _
                    New IneligibilityReportDefinition(ineligibleMembers, parms), _
                        WIC.[Shared].Settings.PrinterType.ClerkReportPrinter, 1, _
                            PaperOrientation.Landscape, DuplexSetting.TumbleHorizontally)

            ElseIf Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File Then
                ' File output is always Excel.
                WIC.Windows.Reporting.ReportManager.SendReportToFile( _
                    New IneligibilityReportDefinition(ineligibleMembers, parms), _
                        WIC.Reporting.OutputFileFormat.Excel, Nothing)

            ElseIf Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer Then
                WIC.Windows.Reporting.ReportManager.SendReportToViewer( _
                    New IneligibilityReportDefinition(ineligibleMembers, parms), _
                    CType(-1, WIC.[Shared].Settings.PrinterType), _
                    1, _
                    PaperOrientation.Landscape, _
                    False)
            End If
        Catch ex As Exception
            ' Rethrowing sends the error to btnOK_Click's Catch, so no OK result is set.
            Throw
        Finally
            re = Nothing
            ps = Nothing
            rp = Nothing

            If (Not ineligibleMembers Is Nothing) Then
                ineligibleMembers = Nothing
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Sets its own wait cursor and restores it in Finally, which runs before btnOK_Click resets
    ''' the cursor again.
    ''' </summary>
    Private Sub GenerateHowHeardReport()

        Me.Cursor = Cursors.WaitCursor
        Dim referredAgency As ReferringAgencyListItems = Nothing
        Dim lblFromDate As Date
        Dim lblToDate As Date
        Dim re As New WIC.Windows.Reporting.ReportEngine
        Dim ps As New WIC.Windows.Reporting.PrintSettings
        Dim rp As ReportParameter = New ReportParameter

        Try

            ' Uses the same agency, clinic list and dates as the ineligibility report, but fetches
            ' referring agency rows.
            referredAgency = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetReferringAgencies(mAgencyId, GetSelectedClinics.ToString, CDate(uccFrom.Value), CDate(uccTo.Value))

            ' Add the parameters, if any, that the report needs
            Dim parms(ReportParameterCount - 1) As ReportParameter
            parms(0) = New ReportParameter
            parms(0).Name = "parReportName"
            parms(0).Value = "How Clients Heard About WIC"
            parms(1) = New ReportParameter
            parms(1).Name = "parDateRange"
            lblFromDate = CDate(uccFrom.Value)
            lblToDate = CDate(uccTo.Value)
            parms(1).Value = lblFromDate.ToString("MM/dd/yyyy") & HyphenWithSpace & lblToDate.ToString("MM/dd/yyyy")
            parms(2) = New ReportParameter
            parms(2).Name = "parStaffMember"
            parms(2).Value = mStaffMemberName.ToString
            parms(3) = New ReportParameter
            parms(3).Name = "parReportHeading"
            parms(3).Value = WIC.LocalCache.BusinessRules.GetReportHeading()
            parms(4) = New ReportParameter
            parms(4).Name = "parInvokedFrom"
            parms(4).Value = "CAS"

            If Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter( _
                    New HowClientHeardReportDefinition(referredAgency, parms), _
                        WIC.[Shared].Settings.PrinterType.ClerkReportPrinter, 1, _
                            PaperOrientation.Landscape, DuplexSetting.TumbleHorizontally)

            ElseIf Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File Then

                WIC.Windows.Reporting.ReportManager.SendReportToFile( _
                    New HowClientHeardReportDefinition(referredAgency, parms), _
                        WIC.Reporting.OutputFileFormat.Excel, Nothing)

            ElseIf Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer Then
                ' Unlike the ineligibility viewer call, this passes ClerkReportPrinter as the
                ' printer type.
                WIC.Windows.Reporting.ReportManager.SendReportToViewer( _
                    New HowClientHeardReportDefinition(referredAgency, parms), _
                    WIC.[Shared].Settings.PrinterType.ClerkReportPrinter, _
                    1, _
                    PaperOrientation.Landscape, _
                    False)

            End If

        Catch ex As Exception
            Throw
        Finally
            rp = Nothing
            ps = Nothing
            re = Nothing

            If (Not referredAgency Is Nothing) Then
                referredAgency = Nothing
            End If

            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Public, so a caller could run it again, but each run adds the sites to lstClinic without
    ''' clearing it first.
    ''' </summary>
    Public Sub Initialize()

        Dim systemMgr As New WIC.Utilities.SystemManager
        Dim userMgr As New WIC.[Shared].Security.AuthenticationManager
        Dim userProf As New WIC.Security.UserProfile

        Try

            ' Starts as an empty collection so it is not Nothing if loading fails; step 409
            ' replaces it with the filtered sites.
            mServiceSites = New ServiceSites
            ' The agency of the signed-in staff member limits both the clinic list and the data
            ' the generators request.
            mAgencyId = WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId

            'Set the Window Title, and Other Requirements by Report Type
            If (mReportType = CentralAdminReportTypeEnum.ReferralByOutsideAgencyReport) Then
                Me.Text = WicReferralReportTitle
                grpAppDateRange.Visible = True
                grpAppDateRange.Text = "Date Range of Referral Conatct"

            ElseIf (mReportType = CentralAdminReportTypeEnum.HowClientsHeardAboutWICReport) Then
                Me.Text = HowHeardReportTitle
                grpAppDateRange.Visible = True
                grpAppDateRange.Text = "Application Date Range"

            ElseIf (mReportType = CentralAdminReportTypeEnum.IneligibilitySummaryReport) Then
                Me.Text = IneligibilityReportTitle
                ' No group text is set here, so the ineligibility report keeps the designer's
                ' caption.
                grpAppDateRange.Visible = True
            End If

            If mClinicReportType = ClinicReportTypeEnum.BreastFeedingCounselorContactSummary Then
                Me.Text = BreastfeedingCounselorContactReportTitle
                grpAppDateRange.Visible = True
                grpAppDateRange.Text = "Date Range"

            ElseIf mClinicReportType = ClinicReportTypeEnum.BreastFeedingPeerCounselorContacts Then
                Me.Text = BreastfeedingPeerCounselorContactsReportTitle
                grpAppDateRange.Visible = True
                grpAppDateRange.Text = "Date Range"

                ' Hiding the site group also removes the clinic check in Verify and lets
                ' GetSelectedClinics return an empty list.
                grpServiceSite.Visible = False
                ' Shrinks the form to fit the remaining parts: the date group, the destination
                ' control and the OK button, plus 60 pixels of margin.
                Me.Height = grpAppDateRange.Height + ctlReportDestination.Height + btnOK.Height + 60
            End If

            'Populate the Clinic(s) List Box
            Dim clinicData As New WIC.LocalCache.LocalReferenceData
            Dim siteList As New ServiceSites
            ' Loads the locally cached service-site table into siteList through the standard
            ' mapping, and the filter below then narrows it.
            clinicData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, siteList, Nothing, False)
            Dim clinicList As New DRALENIA.BPDS.DataAccess.Filters
            ' Keeps only the sites whose AgencyId equals the current staff member's agency.
            clinicList.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mAgencyId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            mServiceSites = CType(siteList.Search(clinicList), ServiceSites)
            clinicData = Nothing
            clinicList = Nothing

            For Each site As ServiceSite In mServiceSites
                ' The "id - name" format written here is what GetSelectedClinics splits on the
                ' first hyphen.
                lstClinic.Items.Add(site.ServiceSiteId.ToString & HyphenWithSpace & site.Name.ToString())
            Next site

            ' The full name from the current user's profile becomes the staff member shown on
            ' every report from this dialog.
            userProf = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(userMgr.CurrentUser.UserId)
            mStaffMemberName = userProf.FullName

        Catch ex As Exception
            ' Errors are reported and not passed on, so the form can still open with a partly
            ' filled clinic list.
            HandleException(ex, Me.Text)
        Finally
            userMgr = Nothing
            userProf = Nothing
        End Try

    End Sub
#End Region

End Class
