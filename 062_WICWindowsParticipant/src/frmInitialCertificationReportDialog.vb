' Dialog that gathers an agency, one or more clinics, WIC categories and a date range, validates
' them, and produces the initial certification report. The caller sets AgencyID and
' StateAgencyMode before the form loads. In state mode, Load fills an agency combo whose selection
' reloads the clinic list; otherwise the clinics of the given agency load directly. OK, or Enter,
' runs Verify first, which throws a FormVerificationException carrying every failed rule.
' GenerateInitialCertificationReport runs only when Verify passes: it fetches the data through the
' calendar service, builds three report parameters and routes the report to printer, file or
' viewer.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Shared.Settings
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports WIC.Calendar
Imports WIC.Windows.Calendar
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports WIC.Common
Imports System.Text

Partial Public Class frmInitialCertificationReportDialog

#Region " Constant values "

    ''' <summary>
    ''' Character code of the Enter key, kept as text and converted with CDbl when the KeyPress
    ''' handler compares it.
    ''' </summary>
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Caption assigned to the form during Load, replacing any designer text.
    ''' </summary>
    Private Const Title As String = "Generate Initial Certification Processing Standards Report"

#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Must be set before the form is shown, because Load uses it to fill the clinic list in local
    ''' mode and to preselect the agency combo in state mode.
    ''' </summary>
    Public WriteOnly Property AgencyID() As String

        Set(ByVal value As String)
            mAgencyID = value
        End Set
    End Property
    ''' <summary>
    ''' Read only during Load and on OK, so it has to be set before the dialog is shown; True
    ''' exposes the agency picker.
    ''' </summary>
    Public WriteOnly Property StateAgencyMode() As Boolean
        Set(ByVal Value As Boolean)
            mStateAgencyMode = Value
        End Set
    End Property
#End Region

#Region "Methods "
    ''' <summary>
    ''' Builds a comma separated list of the status codes for the ticked category boxes, in a fixed
    ''' order.
    ''' </summary>
    Private Function GetWicCategories() As String
        Dim wicCategoryBuilder As StringBuilder = New StringBuilder

        Try
            ' Breastfeeding is appended without a separator, while every later box prepends a
            ' comma, so the list can start with a stray comma.
            If chkBreastfeeding.Checked Then
                wicCategoryBuilder.Append(WIC.Common.Enums.WicStatusCode.BreastFeeding)
            End If
            If chkChild.Checked Then
                wicCategoryBuilder.Append(",")
                wicCategoryBuilder.Append(WIC.Common.Enums.WicStatusCode.Child)
            End If
            If chkInfant.Checked Then
                wicCategoryBuilder.Append(",")
                wicCategoryBuilder.Append(WIC.Common.Enums.WicStatusCode.Infant)
            End If
            If chkNonBreastfeeding.Checked Then
                wicCategoryBuilder.Append(",")
                wicCategoryBuilder.Append(WIC.Common.Enums.WicStatusCode.NonBreastFeeding)
            End If
            If chkPregnant.Checked Then
                wicCategoryBuilder.Append(",")
                wicCategoryBuilder.Append(WIC.Common.Enums.WicStatusCode.Pregnant)
            End If

        Catch ex As Exception
            Throw
        End Try

        ' Trim strips leading and trailing commas, so with only Child and Infant ticked the text
        ' ",Child,Infant" (as codes) becomes "Child,Infant". With no box ticked the result is
        ' empty, which Verify rejects beforehand.
        Return wicCategoryBuilder.ToString.Trim(New Char() {CChar(",")})
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''  Gets clinics under a particular agency.
    ''' </summary>
    ''' <param name="selectedAgencyId"></param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub LoadClinicForSelectedAgency(ByVal selectedAgencyId As String)
        Dim lrd As LocalCache.LocalReferenceData = New LocalCache.LocalReferenceData
        Dim serSites As ServiceSites = New ServiceSites
        Dim fltrs As Filters = New Filters

        Try
            ' Only service sites whose AgencyId equals the given agency are read from the local
            ' reference cache.
            fltrs.Add(New Filter("AgencyId", OperatorType.Equal, selectedAgencyId), ComparerType.And)
            lrd.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, Utilities.Mapping.ServiceSiteMapping.GetMappings(), serSites, fltrs, False)
            If serSites.Count > 0 Then
                With lstServiceSites
                    ' A fresh BindingContext gives the list its own currency manager, so its
                    ' position is not shared with other controls bound to the same collection.
                    .BindingContext = New BindingContext()
                    .DisplayMember = "ServiceSiteNameWithId"
                    .ValueMember = "ServiceSiteId"
                    .DataSource = serSites
                    ' No clinic is preselected, so the user must pick at least one, as Verify
                    ' requires.
                    .SelectedIndex = -1
                End With
            Else
                ' When the agency has no sites, unbinding empties the list left over from a
                ' previously chosen agency.
                lstServiceSites.DataSource = Nothing
            End If
        Catch ex As Exception
            Throw
        Finally
            fltrs = Nothing
            lrd = Nothing
        End Try
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Gets the report for participant's to be contacted for an appointment.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub GenerateInitialCertificationReport()
        ' Runs only after Verify has passed; any exception is rethrown to btnOK_Click, which shows
        ' it and leaves DialogResult unset.
        Dim prReport As New ReportParameter()
        Dim agencyAuth As New WIC.Shared.Security.AuthenticationManager()
        Dim currentUserProfile As Security.UserProfile = New WIC.Security.UserProfile()
        Dim fullUserName As New StringBuilder
        Dim missedItems As New MissedAppointmentListItems
        Dim rm As New WIC.Common.ResourceManager
        Dim prReports() As ReportParameter

        Try
            ' In state mode the agency comes from the combo at the moment OK is pressed,
            ' overriding the value supplied through AgencyID.
            If (mStateAgencyMode = True) Then
                mAgencyID = cboAgency.SelectedValue
            End If

            ' The signed-in user's profile supplies the first and last name printed on the report
            ' as "First Last".
            currentUserProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(agencyAuth.CurrentUser.UserId)

            fullUserName.Append(currentUserProfile.FirstName)
            fullUserName.Append(" ")
            fullUserName.Append(currentUserProfile.LastName)

            'Parameters for Inital Certification Report
            missedItems = ServiceAgents.Instance.CalendarServicesAgent.GetInitialCertifications(mAgencyID, CDate(uccFromDate.Value), CDate(uccToDate.Value), GetWicCategories(), GetSelectedClinics())

            ' Exactly three parameters are created, matching the heading, period and user name
            ' slots filled below.
            prReports = Array.CreateInstance(prReport.GetType, 3)

            prReports(0) = New ReportParameter
            prReports(0).Name = "parReportHeading"
            prReports(0).Value = LocalCache.BusinessRules.GetReportHeading()


            prReports(1) = New ReportParameter
            prReports(1).Name = "parReportPeriod"
            ' The period is both dates in MM/dd/yyyy form joined by " - ".
            prReports(1).Value = CDate(uccFromDate.Value).ToString("MM/dd/yyyy") & " - " & CDate(uccToDate.Value).ToString("MM/dd/yyyy")

            prReports(2) = New ReportParameter
            prReports(2).Name = "parUserName"
            prReports(2).Value = fullUserName.ToString


            ' Each destination builds its own report definition from the same data and parameters.
            ' If none of the three destinations matches, nothing is sent, yet the caller still
            ' sets DialogResult to OK.
            If CtlReportDestination.OutputDestination = OutputDestination.Printer Then
                ReportManager.SendReportToPrinter(New InitialCertificationMissedReportDefinition(missedItems, prReports), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.None)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.Disk Then
                ReportManager.SendReportToFile(New InitialCertificationMissedReportDefinition(missedItems, prReports), OutputFileFormat.PDF, Nothing)
            ElseIf CtlReportDestination.OutputDestination = OutputDestination.ReportViewer Then
                ReportManager.SendReportToViewer(New InitialCertificationMissedReportDefinition(missedItems, prReports), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
            End If
        Catch ex As Exception
            Throw
        Finally
            prReport = Nothing
            fullUserName = Nothing
            rm = Nothing
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Verifies data on the form.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub Verify()
        ' Collects every failed check instead of stopping at the first, so the user sees all
        ' problems at once.
        Dim ruleList As New DRALENIA.BPDS.Rules
        Dim rm As New WIC.Common.ResourceManager
        Try

            ruleList.Clear()
            ' Clears the highlighting left by the previous validation before the new checks run.
            ClearHalo()

            'if agency cbo is visible then
            'State agency is logged in
            If (mStateAgencyMode = True) Then
                ' An agency is required only in state mode, since local mode hides the combo.
                If cboAgency.SelectedIndex = -1 Then
                    ruleList.Add( _
                     Rule.LevelTypeEnum.Error, _
                     rm.GetString(10041).Replace("{Control Label}", cboAgency.Tag), _
                     "", _
                     CStr(cboAgency.Tag))
                End If
            End If
            'local agency - cboagency is hidden and grpagency is invisible
            'Validation for Clinic multiselect combo
            If lstServiceSites.SelectedItems.Count = 0 Then
                ' At least one clinic must be selected; the control's Tag serves as both the label
                ' in the message and the control key of the rule.
                ruleList.Add( _
                 Rule.LevelTypeEnum.Error, _
                 rm.GetString(10041).Replace("{Control Label}", lstServiceSites.Tag), _
                 "", _
                 CStr(lstServiceSites.Tag))
            End If


            'Validation for WicCategory Checkboxes
            If chkBreastfeeding.Checked = False And chkChild.Checked = False And chkInfant.Checked = False And chkNonBreastfeeding.Checked = False And chkPregnant.Checked = False Then
                ' The rule is keyed to "WicCategory" rather than to a single checkbox, because no
                ' one box is at fault.
                ruleList.Add( _
                   Rule.LevelTypeEnum.Error, _
                   rm.GetString(10302), _
                   "", _
                   "WicCategory")
            End If

            ' A date is only required while its picker is enabled.
            If CBool(uccFromDate.Enabled) = True And uccFromDate.Value Is DBNull.Value Then
                ruleList.Add( _
                   Rule.LevelTypeEnum.Error, _
                   rm.GetString(10032).Replace("{Control Label}", "From date"), _
                   "", _
                   CStr(uccFromDate.Tag))
            End If

            ' Neither date may lie after today. The message text replaces "The date" with the
            ' field name.
            If (uccFromDate.Value IsNot DBNull.Value) And CBool(uccFromDate.Enabled = True) Then
                If uccFromDate.Value > Today Then
                    ruleList.Add( _
                        Rule.LevelTypeEnum.Error, _
                        rm.GetString(10126).Replace("The date", "From date"), _
                        "", _
                        CStr(uccFromDate.Tag))
                End If
            End If

            If CBool(uccToDate.Enabled = True) And uccToDate.Value Is DBNull.Value Then
                ruleList.Add( _
                   Rule.LevelTypeEnum.Error, _
                   rm.GetString(10032).Replace("{Control Label}", "To date"), _
                   "", _
                   CStr(uccToDate.Tag))
            End If

            If (uccToDate.Value IsNot DBNull.Value) And CBool(uccToDate.Enabled = True) Then
                If uccToDate.Value > Today Then
                    ruleList.Add( _
                        Rule.LevelTypeEnum.Error, _
                        rm.GetString(10126).Replace("The date", "To date"), _
                        "", _
                        CStr(uccToDate.Tag))
                End If
            End If

            ' The order check runs only when both dates are present and enabled, and reports the
            ' error against the To date.
            If (uccFromDate.Value IsNot DBNull.Value) And (uccToDate.Value IsNot DBNull.Value) And (CBool(uccFromDate.Enabled) = True) And (CBool(uccToDate.Enabled) = True) Then
                If uccToDate.Value < uccFromDate.Value Then
                    ruleList.Add( _
                        Rule.LevelTypeEnum.Error, _
                        rm.GetString(10012), _
                        "", _
                        CStr(uccToDate.Tag))
                End If

            End If

        Catch ex As Exception
            ' Any failure during the checks themselves becomes an error rule, so it reaches the
            ' user through the same exception as the validation messages.
            ruleList.Add( _
                    Rule.LevelTypeEnum.Error, _
                    ex.Message, _
                    "", _
                    "")
        Finally

            rm = Nothing

            ' Throwing from Finally ensures both real validation errors and unexpected failures
            ' stop btnOK_Click before the report is generated.
            If (ruleList.Count > 0) Then
                Throw New FormVerificationException(ruleList)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the selected site IDs joined by commas: sites 12 and 15 give "12,15," and then
    ''' "12,15". With no selection the result is empty.
    ''' </summary>
    Private Function GetSelectedClinics() As String
        Dim selectedItems As String = String.Empty
        Dim sitePtr As ServiceSite
        Try
            'Append the ID of each selected service site
            For Each sitePtr In lstServiceSites.SelectedItems
                selectedItems &= sitePtr.ServiceSiteId & ","
            Next
            ' The guard keeps Substring from receiving a negative length when nothing is selected.
            If selectedItems <> String.Empty Then
                selectedItems = selectedItems.Substring(0, selectedItems.Length - 1)
            End If
            Return selectedItems
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

#Region "Methods: Private Methods"
    ''' <summary>
    ''' Fills the agency combo for state mode. Only agencies whose HIDDENAGENCY flag is "N" are
    ''' listed.
    ''' </summary>
    Private Sub LoadAgencies()
        Dim agencyFilters As Filters
        Dim agencyList As Agencies
        Dim lrd As LocalCache.LocalReferenceData

        Try
            ' The handler is detached while binding, so setting DataSource and SelectedIndex does
            ' not trigger clinic reloads for intermediate selections.
            RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            agencyFilters = New Filters
            agencyList = New Agencies
            lrd = New LocalCache.LocalReferenceData
            'Sets the Agencyname & IDs in the Agency Combo
            agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)
            lrd.GetData(LocalCache.LocalReferenceData.TableEnum.Agency, Utilities.Mapping.AgencyMapping.GetMappings(), agencyList, agencyFilters, False)
            With cboAgency
                .BindingContext = New BindingContext()
                .ValueMember = "AgencyId"
                .DisplayMember = "Name"
                .DataSource = agencyList
                'Default the selected value to "none selected" (or no selection)
                .SelectedIndex = -1
            End With
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            ' Set after the handler is reattached, so preselecting the supplied agency fires
            ' cboAgency_SelectedIndexChanged and loads that agency's clinics.
            cboAgency.SelectedValue = mAgencyID
        Catch ex As Exception
            ' Errors are shown here rather than rethrown, so a failed agency load leaves the
            ' dialog open with an empty combo.
            HandleException(ex, Me.Text)
        Finally
            agencyFilters = Nothing
            agencyList = Nothing
            lrd = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub


#End Region

#Region " Methods: Event Handlers "
    ''' <summary>
    ''' Agency whose clinics and report data are used; set by the caller and then replaced by each
    ''' combo selection in state mode.
    ''' </summary>
    Private mAgencyID As String

    Dim mStateAgencyMode As Boolean = False

    ''' <summary>
    ''' Sets up help, then configures the form for either state or local mode before applying the
    ''' title and icon.
    ''' </summary>
    Private Sub frmInitialCertificationReportDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & _
                                      WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.RemoteWIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.TOC)
        HelpProvider1.SetHelpKeyword(Me, "common/generate_initial_certification_process_report_screen.htm")

        Dim rm As New WIC.Common.ResourceManager
        Try

            If mStateAgencyMode = True Then
                'Make Agency combo visible & load values for state agency
                grpAgency.Enabled = True
                grpAgency.Visible = True
                cboAgency.Enabled = True
                cboAgency.Visible = True
                ' LoadAgencies also causes the clinics to load, through its preselection of
                ' mAgencyID.
                LoadAgencies()

            Else
                'Make Agency combo invisible & load clinics for the my organisation
                grpAgency.Enabled = False
                grpAgency.Visible = False
                cboAgency.Enabled = False
                cboAgency.Visible = False
                ' In local mode the clinics come straight from the agency supplied through
                ' AgencyID.
                LoadClinicForSelectedAgency(mAgencyID)
            End If
            Me.Text = Title
            Me.Icon = rm.GetIcon(4042)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Verify must come before report generation. A verification failure jumps to HandleException,
    ''' so DialogResult is only set to OK after the report has been dispatched.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            GenerateInitialCertificationReport()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Treats Enter on the form like pressing OK, running the same verification and report
    ''' generation.
    ''' </summary>
    Private Sub frmInitialCertificationReportDialog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If Asc(e.KeyChar) = CDbl(EnterKey) Then
            btnOK_Click(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Keeps mAgencyID in step with the combo and reloads the clinic list for each newly chosen
    ''' agency.
    ''' </summary>
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
        Try

            ' A Nothing value, as when the selection is cleared, leaves the previous agency and
            ' clinic list as they are.
            If cboAgency.SelectedValue IsNot Nothing Then
                mAgencyID = cboAgency.SelectedValue
                LoadClinicForSelectedAgency(cboAgency.SelectedValue)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
