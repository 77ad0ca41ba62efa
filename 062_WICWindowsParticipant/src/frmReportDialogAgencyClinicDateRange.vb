' A Windows Forms dialog that collects a report scope (clinic, agency or state), an agency, one or
' more service sites and a from/to date range, checks them, and then produces the prenatal peer
' counselor referral report on a printer, in a file or in a viewer. On load, the clinic scope is
' selected and Initialize runs. Initialize fills the agency list and preselects the staff member's
' own agency, which in turn loads that agency's service sites, and it reads the user's full name
' for the report. On OK, Verify either throws a verification exception listing every broken rule
' or lets report generation go ahead. mAgencyId is shared state between these steps: it is set
' from the staff location, replaced on each agency change, and passed to the report service.
' Callers set ReportNameType and the two date-check flags before showing the dialog, because OK
' only builds a report when ReportNameType is the prenatal referral type.
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.DirectDistribution
Imports WIC.Security
Imports WIC.LocalCache.BusinessRules
Imports WIC.Breastfeeding
Imports WIC.Participant

Public Class frmReportDialogAgencyClinicDateRange
   Inherits DRALENIA.BPDS.Windows.Forms.Form

   ''' <summary>
   ''' Starts as the staff member's agency in Initialize and is overwritten whenever the agency
   ''' combo selection changes; the report service call receives this value rather than reading the
   ''' combo.
   ''' </summary>
   Private mAgencyId As String
   Private mResourceManager As New ResourceManager
   ''' <summary>
   ''' Full name from the user profile, printed in the report as the parUser parameter.
   ''' </summary>
   Private mStaffMemberName As String
   ''' <summary>
   ''' One rule collection reused by every Verify call; Verify clears it first so rules from an
   ''' earlier OK click do not carry over.
   ''' </summary>
   Private mBrokenRules As New DRALENIA.BPDS.Rules
   Private mOutputDestination As OutputDestination
   Private mReportNameType As ClinicReportTypeEnum
   ''' <summary>
   ''' These two flags set which way each date is checked against today. True rejects a date after
   ''' today; False, the default, rejects a date before today.
   ''' </summary>
   Private mCheckFromDateGreaterThanToday As Boolean = False
   Private mCheckToDateGreaterThanToday As Boolean = False

#Region " Public Properties "
   ''' <summary>
   ''' An empty control (DBNull) comes back as Nothing, which for Date is Date.MinValue, so callers
   ''' cannot tell an empty control from that date.
   ''' </summary>
   Public Property StartDate() As Date
      Get
         If uccFrom.Value Is DBNull.Value Then
            Return Nothing
         Else
            Return CType(uccFrom.Value, Date)
         End If
      End Get
      Set(ByVal Value As Date)
         ' The setter stores a short date string, so any time of day is dropped; the EndDate
         ' setter below assigns the Date as is.
         uccFrom.Value = Value.ToShortDateString
      End Set
   End Property
   Public Property EndDate() As Date
      Get
         If uccTo.Value Is DBNull.Value Then
            Return Nothing
         Else
            Return CType(uccTo.Value, Date)
         End If
      End Get
      Set(ByVal Value As Date)
         uccTo.Value = Value
      End Set
   End Property
   Property ReportNameType() As ClinicReportTypeEnum
      Get
         Return mReportNameType
      End Get
      Set(ByVal Value As ClinicReportTypeEnum)
         mReportNameType = Value
      End Set
   End Property
   Property CheckFromDateGreaterThanToday() As Boolean
      Get
         Return mCheckFromDateGreaterThanToday
      End Get
      Set(ByVal Value As Boolean)
         mCheckFromDateGreaterThanToday = Value
      End Set
   End Property
   Property CheckToDateGreaterThanToday() As Boolean
      Get
         Return mCheckToDateGreaterThanToday
      End Get
      Set(ByVal Value As Boolean)
         mCheckToDateGreaterThanToday = Value
      End Set
   End Property
#End Region

   Sub Initialize()
      Try
         ' The icon and every user message in this form come from the resource manager by numeric
         ' id.
         Me.Icon = mResourceManager.GetIcon(4042D)
         mAgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
         grpReportBy.Visible = True
         ' Blank text and a blank null label make an unset date show as an empty field instead of
         ' placeholder text.
         uccFrom.Text = ""
         uccFrom.NullDateLabel = ""
         uccTo.Text = ""
         uccTo.NullDateLabel = ""
         ' Must run after mAgencyId is set, because the agency load ends by selecting that agency,
         ' and the selection loads its clinics.
         LoadAvailableAgencies()
         GetUserProfile()

         ' The help file path is the application base directory joined with the path from the help
         ' integration helper, and F1 on the form opens a topic by id.
         HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath()
         HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
         HelpProvider1.SetHelpKeyword(Me, "500001")
      Catch ex As Exception
         'Throw the exception to the invoking block
         Throw ex
      End Try
   End Sub
#Region "VERIFY FUNCTION"
   Private Sub Verify()

      mBrokenRules.Clear()
      '-- Clear any control halos currently visible
      ClearHalo()

      'from date verification block
      Dim BvFromDate As Boolean = True
      ' Nothing for a Date is Date.MinValue, so an empty or disabled date stays at the lowest
      ' possible date through the comparisons below.
      Dim mFromDate As Date = Nothing
      ' A flag is set only when its date is present and passed the today check; the from/to order
      ' check below needs both flags.
      Dim mFromDateFlag As Boolean = False
      Dim mToDate As Date = Nothing
      Dim mToDateFlag As Boolean = False

      Try

         ' Agency and clinic scope both need an agency. State scope skips this check unless the
         ' scope group is hidden.
         If radAgency.Checked = True Or radClinic.Checked = True Then
            '-- Check for at least one agency being selected 
            If cboAgencies.SelectedIndex = -1 Then
               mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                                mResourceManager.GetString(10041D).Replace( _
                                "{Control Label}", CType(cboAgencies.Tag, String)), "", CType(cboAgencies.Tag, String))
            End If
         ElseIf cboAgencies.SelectedIndex = -1 And grpReportBy.Visible = False Then
            ' Reached only when neither the agency nor the clinic radio is checked. The agency is
            ' then required only if the scope group is hidden, since Initialize makes it visible.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                             mResourceManager.GetString(10041D).Replace( _
                             "{Control Label}", CType(cboAgencies.Tag, String)), "", CType(cboAgencies.Tag, String))
         End If

         '-- Check for at least one site being selected 
         '-- if clinic is selected
         'then add rule for selecting a clinic
         If radClinic.Checked = True Then
            '-- Check for at least one site being selected 
            If lstServiceSites.SelectedItems.Count = 0 Then
               ' Clinic scope also needs at least one service site in the multi-select list.
               mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                                mResourceManager.GetString(10041D).Replace( _
                                "{Control Label}", CType(lstServiceSites.Tag, String)), "", CType(lstServiceSites.Tag, String))
            End If
         ElseIf lstServiceSites.SelectedItems.Count = 0 And grpReportBy.Visible = False Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                             mResourceManager.GetString(10041D).Replace( _
                             "{Control Label}", CType(lstServiceSites.Tag, String)), "", CType(lstServiceSites.Tag, String))
         End If
         '-- DATE VERIFICATION
         'check the from date against the current date
         If uccFrom.Enabled Then
            ' The value is read into mFromDate before the emptiness check so the order checks
            ' further down can use it.
            If uccFrom.Value Is DBNull.Value Then
               mFromDate = Nothing
            Else
               mFromDate = CType(uccFrom.Value, Date)
            End If
            If uccFrom.Value Is DBNull.Value Then
               mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                   mResourceManager.GetString(10024D).Replace( _
                   "{Control Label}", "From Date"), "", CType(uccFrom.Tag, String))             'tag was set to label
            Else
               ' The control is not empty
               If Me.CheckFromDateGreaterThanToday Then
                  ' With the flag True, a from date one day after today is rejected. With it
                  ' False, a from date one day before today is rejected. Today itself passes both
                  ' ways.
                  If mFromDate > Date.Today Then
                     mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                     mResourceManager.GetString(10096D).Replace( _
                     "{Control Label}", "From Date"), "", CType(uccFrom.Tag, String))
                  Else
                     mFromDateFlag = True
                  End If
               Else
                  If mFromDate < Date.Today Then
                     mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                     mResourceManager.GetString(10095D).Replace( _
                     "{Control Label}", "From Date"), "", CType(uccFrom.Tag, String))
                  Else
                     mFromDateFlag = True
                  End If
               End If

            End If

         End If

         If uccTo.Enabled Then

            'Set the mToDate from TO DATE
            If uccTo.Value Is DBNull.Value Then
               mToDate = Nothing
            Else
               mToDate = CType(uccTo.Value, Date)
            End If
            'check for to date input
            If uccTo.Value Is DBNull.Value Then            ' The control is empty
               mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                         mResourceManager.GetString(10024D).Replace( _
                         "{Control Label}", "To Date"), "", CType(uccTo.Tag, String))
            Else
               ' The control is not empty
               If Me.CheckToDateGreaterThanToday Then
                  ' Same today rule as for the from date, driven by its own flag so a caller can
                  ' check each end differently.
                  If mToDate > Date.Today Then
                     mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                     mResourceManager.GetString(10096D).Replace( _
                     "{Control Label}", "To Date"), "", CType(uccTo.Tag, String))
                  Else
                     mToDateFlag = True
                  End If
               Else
                  If mToDate < Date.Today Then
                     mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                     mResourceManager.GetString(10095D).Replace( _
                     "{Control Label}", "To Date"), "", CType(uccTo.Tag, String))

                  Else
                     mToDateFlag = True
                  End If
               End If
            End If

         End If


         'Check that from date is less than to date
         If mFromDateFlag And mToDateFlag Then
            ' Only compares dates that both passed their own checks, so a single bad date does not
            ' also produce a misleading range message.
            If mFromDate > mToDate Then
               mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                  mResourceManager.GetString(10269D).Replace( _
                  "{Control Label}", CType(lblFrom.Text, String)), "", CType(uccTo.Tag, String)))
            End If
         End If

         'check that the to date is greater than the from date
         If uccFrom.Enabled And uccTo.Enabled Then
            ' This runs when From has a value and the range check above did not run, even if To
            ' is empty. An empty To is Date.MinValue here and also fails this comparison.
            If (Not uccFrom.Value Is DBNull.Value) And Not (mFromDateFlag And mToDateFlag) Then
               ' Also catches order problems when one date failed its today check. For example, if
               ' From is rejected as being in the past but To is still earlier than From, this
               ' rule is added as well.
               If mToDate < mFromDate Then
                  mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, _
                      mResourceManager.GetString(10012D), "", CType(uccTo.Tag, String))
               End If
            End If
         End If


      Catch ex As Exception
         ' Any exception during the checks becomes a rule carrying its message, so it reaches the
         ' user through the same verification exception as the other rules.
         mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighImportance, ex.Message, "", "")
      End Try

      '-- Condition to test rules for empty collection.
      If mBrokenRules.Count > 0 Then
         'Throw the exception to the invoking block
         Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
      End If
   End Sub
#End Region

   ''' <summary>
   ''' Reads the profile for the currently authenticated user's id through the system services agent
   ''' and keeps only the full name; failures are rethrown to Initialize.
   ''' </summary>
   Private Sub GetUserProfile()
      Dim authManager As New AuthenticationManager()
      Dim mUserProfile As New Wic.Security.UserProfile
      Try
         mUserProfile = (WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(authManager.CurrentUser.UserId))
         mStaffMemberName = mUserProfile.FullName
      Catch ex As Exception
         Throw ex
      Finally
         mUserProfile = Nothing
      End Try
   End Sub

#Region " Private Functions and Subs "
   ''' <summary>
   ''' Loads the service sites whose AgencyId equals the given id from local reference data. A new
   ''' BindingContext keeps the list's current position separate from the form's other bindings, and
   ''' SelectedIndex -1 leaves no site preselected. An empty result unbinds the list so sites from
   ''' the previous agency do not stay visible.
   ''' </summary>
   Private Sub LoadClinicForSelectedAgency(ByVal agencyId As String)
      Dim mLocalReferenceData As New LocalReferenceData
      Dim mServiceSites As New ServiceSites
      Dim mFilters As New DRALENIA.BPDS.DataAccess.Filters

      Try
         mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, agencyId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
         mLocalReferenceData.GetData( _
             LocalReferenceData.TableEnum.ServiceSite, _
             Mapping.ServiceSiteMapping.GetMappings, _
             mServiceSites, _
             mFilters, _
             False)

         If mServiceSites.Count > 0 Then
            With lstServiceSites
               .BindingContext = New BindingContext
               .DisplayMember = "ServiceSiteNameWithId"
               .ValueMember = "ServiceSiteId"
               .DataSource = mServiceSites
               .SelectedIndex = -1
            End With
         Else
            lstServiceSites.DataSource = Nothing
         End If
      Catch ex As Exception
         Throw ex
      Finally
         mFilters = Nothing
         mLocalReferenceData = Nothing
      End Try
   End Sub
   Private Sub LoadAvailableAgencies()
      Dim mLocalReferenceData As New LocalReferenceData
      Dim mAgencies As New Agencies
      Dim mFilters As DRALENIA.BPDS.DataAccess.Filters
      Try
         ' The handler is detached while the list is bound so that setting DataSource and
         ' SelectedIndex does not trigger clinic loads along the way.
         RemoveHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged


         mFilters = New DRALENIA.BPDS.DataAccess.Filters
         'don't load the hidden agency in the agency list. This is agency is hidden for a reason.
         mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.And_)

         mLocalReferenceData.GetData( _
             LocalReferenceData.TableEnum.Agency, _
             Mapping.AgencyMapping.GetMappings, _
             mAgencies, _
             mFilters, _
             False)

         If mAgencies.Count > 0 Then
            With cboAgencies
               Dim mAgency As Agency
               For Each mAgency In mAgencies
                  'Agency Label  = Agency ID & "-" & Agency Name
                  mAgency.Name = mAgency.AgencyId.ToString & " - " & mAgency.Name.ToString
               Next mAgency
               .BindingContext = New BindingContext
               .DisplayMember = "Name"
               .ValueMember = "AgencyId"
               .DataSource = mAgencies
               .SelectedIndex = -1
            End With
         End If
         ' Reattached before SelectedValue is set, so that assignment fires the handler and loads
         ' the clinics for the staff member's agency.
         AddHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged

         cboAgencies.SelectedValue = mAgencyId
      Catch ex As Exception
         Throw ex
      Finally
         mAgencies = Nothing
         mLocalReferenceData = Nothing
      End Try
   End Sub
   ''' <summary>
   ''' Joins the ids of the selected sites with commas, for example sites 101 and 205 give
   ''' "101,205". It returns an empty string when nothing is selected, and the trailing comma is cut
   ''' only when the string is not empty.
   ''' </summary>
   Private Function GetSelectedClinics() As String
      Dim mServiceSite As WIC.Utilities.ServiceSite
      Dim mClinics As String = String.Empty

      Try
         For Each mServiceSite In lstServiceSites.SelectedItems
            mClinics += mServiceSite.ServiceSiteId & ","
         Next

         If mClinics <> String.Empty Then
            mClinics = mClinics.Substring(0, mClinics.Length - 1)
         End If
      Catch ex As Exception
         Throw ex
      End Try

      Return mClinics
   End Function
   ''' <summary>
   ''' Reads the dates straight from the controls, fetches referral data for the current agency,
   ''' selected sites, date range and scope, then sends one report definition to the chosen
   ''' destination. Errors are shown here and not rethrown, so the OK handler still closes the
   ''' dialog afterwards.
   ''' </summary>
   Private Sub GeneratePeerCounselorPrenatalReferralReport(ByVal ReportBy As StateOfficeReportEnum)
      Dim strAgencyId As String
      Dim mPeerCounselorReferrals As New WIC.Breastfeeding.PeerCounselorReferrals
      Dim mReportParameters As ReportParameter()
      Dim mReportParameter As New ReportParameter

      Try
         Dim mFromDate As Date = CType(uccFrom.Value, Date)
         Dim mToDate As Date = CType(uccTo.Value, Date)
         strAgencyId = mAgencyId



         'Get the peer counselor referral data from the service
         mPeerCounselorReferrals = WIC.ServiceAgents.Instance.BreastfeedingServicesAgent.GetPeerCounselorReferralData(mAgencyId, GetSelectedClinics(), mFromDate.ToShortDateString, mToDate.ToShortDateString, ReportBy, PeerCounselorContactReportTypeEnum.WIC_Participants)

         'Set the report parameters - four in all
         mReportParameters = Array.CreateInstance(mReportParameter.GetType, 4)
         'parameter 1
         mReportParameters(0) = New ReportParameter
         ' Parameter names must match the ones the report definition expects.
         mReportParameters(0).Name = "parUser"
         mReportParameters(0).Value = mStaffMemberName

         'parameter 2
         mReportParameters(1) = New ReportParameter
         mReportParameters(1).Name = "RPTHEADING"
         mReportParameters(1).Value = GetReportHeading()
         mReportParameters(2) = New ReportParameter
         mReportParameters(2).Name = "rptName"
         mReportParameters(2).Value = "Prenatal Women Peer Counselor Referrals Report"

         mReportParameters(3) = New ReportParameter
         mReportParameters(3).Name = "MonthYear"
         ' Shown in the report as two fixed-format dates joined by " - ".
         mReportParameters(3).Value = mFromDate.ToString("MM/dd/yyyy") & " - " & mToDate.ToString("MM/dd/yyyy")

         'Create the report - passing the report dataset and parameter values
         If CtlReportDestination1.OutputDestination = OutputDestination.Printer Then
            Windows.Reporting.ReportManager.SendReportToPrinter(New PWPCReferralsReportDefinition(mPeerCounselorReferrals, mReportParameters), , , , )
         ElseIf CtlReportDestination1.OutputDestination = OutputDestination.File Then
            Windows.Reporting.ReportManager.SendReportToFile(New PWPCReferralsReportDefinition(mPeerCounselorReferrals, mReportParameters), , )
         ElseIf CtlReportDestination1.OutputDestination = OutputDestination.Viewer Then
            Windows.Reporting.ReportManager.SendReportToViewer(New PWPCReferralsReportDefinition(mPeerCounselorReferrals, mReportParameters))
         End If

      Catch ex As Exception
         'Inform the user of the error
         HandleException(ex, Me.Text)
      Finally
         mReportParameter = Nothing
         If Not mPeerCounselorReferrals Is Nothing Then
            mPeerCounselorReferrals = Nothing
         End If
      End Try
   End Sub
   ''' <summary>
   ''' Keeps mAgencyId in step with the combo and reloads the site list for the new agency, which
   ''' clears any sites selected earlier.
   ''' </summary>
   Private Sub cboAgencies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgencies.SelectedIndexChanged
      Try
         mAgencyId = CType(cboAgencies.SelectedValue, String)
         Me.LoadClinicForSelectedAgency(CType(cboAgencies.SelectedValue, String))
      Catch ex As Exception
         Throw ex
      End Try
   End Sub
   Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
      ' Setting DialogResult closes a dialog shown modally.
      Me.DialogResult = DialogResult.Cancel
   End Sub
   Private Sub frmReportDialogAgencyClinicMonthYear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Me.Cursor = Cursors.WaitCursor
      ' Checked before Initialize, so clinic is the starting scope and Verify requires both an
      ' agency and a site.
      radClinic.Checked = True
      Try
         ' Any load failure is shown to the user instead of being thrown, and the cursor is
         ' restored in Finally.
         Initialize()
      Catch ex As Exception
         HandleException(ex, Me.Text)
      Finally
         Me.Cursor = Cursors.Default
      End Try
   End Sub
   Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
      Me.Cursor = Cursors.WaitCursor
      Dim mOfficeReportBy As StateOfficeReportEnum
      Try
         ' Verify throws when any rule is broken. The Catch shows the message and DialogResult
         ' stays unset, so the dialog remains open for corrections.
         Verify()
         If ReportNameType = ClinicReportTypeEnum.PrenatalPeerCounselorReferral Then
            ' Scope follows the radios: clinic, then agency, and state when neither is checked.
            If radClinic.Checked = True Then
               mOfficeReportBy = StateOfficeReportEnum.Clinic
            ElseIf radAgency.Checked = True Then
               mOfficeReportBy = StateOfficeReportEnum.Agency
            Else
               mOfficeReportBy = StateOfficeReportEnum.State
            End If

            'Generate appropriate report based on selected report name
            Select Case mReportNameType
               Case ClinicReportTypeEnum.PrenatalPeerCounselorReferral
                  'Peer counselor prenatal referral
                  GeneratePeerCounselorPrenatalReferralReport(mOfficeReportBy)
            End Select

         End If
         ' Reached once Verify passes, whether or not a report was built for the current
         ' ReportNameType.
         Me.DialogResult = DialogResult.OK
      Catch ex As Exception
         HandleException(ex, Me.Text)
      Finally
         Me.Cursor = Cursors.Default
      End Try
   End Sub
#End Region

#Region " Event-Handling Procedures "

   Private Sub radAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAgency.Click
      ' Agency scope needs an agency but no sites, so the site list is disabled.
      cboAgencies.Enabled = True
      lstServiceSites.Enabled = False
   End Sub

   Private Sub radClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radClinic.Click
      cboAgencies.Enabled = True
      lstServiceSites.Enabled = True
   End Sub

   Private Sub radState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radState.Click
      ' State scope needs neither an agency nor sites.
      cboAgencies.Enabled = False
      lstServiceSites.Enabled = False
   End Sub
#End Region

   Private Sub uccFrom_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccFrom.BeforeDropDown

   End Sub
End Class
