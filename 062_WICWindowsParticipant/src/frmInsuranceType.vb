' Lets staff choose clinics of their own agency and either one county or every county of the
' state, then fetches participant insurance records and sends an insurance-type report to the
' screen, a printer or a PDF file. On load the form sets help and icon and calls Initialize, which
' fills the clinic list and county combo and stores the agency id, the agency's sites and a
' comma-joined list of all county names in fields. OK, or Enter on the form, runs Verify and then
' GenerateParticipantInsuranceReport, which reads those fields, so Initialize must have run first.
' Verify stops generation by throwing when a required choice is missing.
Imports WIC.Windows.Common.GlobalConstants
Imports Wic.Common
Imports Wic.Utilities.Mapping
Imports WIC.Windows.Reporting
Imports WIC.Windows.Reporting.ReportManager
Imports WIC.Reporting


Partial Public Class frmInsuranceType

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Enumerations"

#End Region         'Enumerations

#Region "Constants"
    'Module Constants
    Private Const WindowTitle As String = "Generate Participant Insurance Type Reports"
    ''' <summary>
    ''' Joins site id and name in each clinic list entry; GetSelectedClinics later cuts the entry at
    ''' its first hyphen to get the id back.
    ''' </summary>
    Private Const HyphenWithSpace As String = " - "
    ''' <summary>
    ''' Sizes the report parameter array, whose upper bound is this count minus one, giving slots 0
    ''' to 2.
    ''' </summary>
    Private Const ReportParameterCount As Integer = 3
    ''' <summary>
    ''' Compared with the character code of the pressed key; 13 is the code Enter produces.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region         'Constants

#Region "Properties"

#End Region

#Region "Fields"

    Private mResource As WIC.Common.ResourceManager
    ''' <summary>
    ''' Cleared and refilled on each Verify call, and handed to the verification exception when not
    ''' empty.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Set in Initialize from the current staff member's location; filters the site list and is
    ''' passed to the insurance query.
    ''' </summary>
    Private mAgencyId As String
    ''' <summary>
    ''' After Initialize holds only the agency's sites; GetSelectedClinics returns an empty string
    ''' while this is Nothing.
    ''' </summary>
    Private mServiceSites As WIC.Utilities.ServiceSites = New WIC.Utilities.ServiceSites
    Private mUtils As WIC.Common.Utilities   'Utilities
    ''' <summary>
    ''' Comma-separated names of the state's counties, used as the county argument when the
    ''' single-county option is not chosen.
    ''' </summary>
    Private mAllCounty As String

#End Region

#Region "Event Handlers"

    Private Sub frmInsuranceType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
                                            WIC.Common.HelpIntegration.GetHelpPath( _
                                            WIC.Common.HelpIntegration.MainExecutableEnum.Desktop, _
                                            WIC.Common.HelpIntegration.MainExecutableModeEnum.Desktop)

        mResource = New WIC.Common.ResourceManager

        Try
            Text = WindowTitle
            ' MultiSimple lets the user toggle several clinics by clicking each one, with no
            ' modifier keys needed.
            lstClinic.SelectionMode = SelectionMode.MultiSimple
            Icon = mResource.GetIcon(4042D)
            Call Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Verify throws when a rule is broken, so the report is skipped and the exception goes
            ' to HandleException.
            Call Verify()
            Call GenerateParticipantInsuranceReport()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmInsuranceType_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        mBrokenRules = Nothing
        If (mResource IsNot Nothing) Then mResource = Nothing
        If (mServiceSites IsNot Nothing) Then mServiceSites = Nothing

    End Sub

    Private Sub rdoSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSingle.Click
        ' The combo is only checked by Verify when this option is chosen, so enabling it here
        ' matches that rule.
        cboSingleCounty.Enabled = True
    End Sub

    Private Sub rdoAllQuadrants_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAllQuadrants.Click
        cboSingleCounty.Enabled = False
    End Sub

    Private Sub frmInsuranceType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = EnterKey Then
            ' Reuses the OK handler so Enter both verifies and generates the report.
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Methods"

    Public Sub Initialize()

        Dim mSystemManager As WIC.Utilities.SystemManager = New WIC.Utilities.SystemManager
        Dim profile As WIC.Common.StateProfile = Nothing
        Dim mCounties As WIC.Utilities.Counties = Nothing
        Dim mAllCounties = New WIC.Utilities.Counties

        Try
            'disabled combobox 

            cboSingleCounty.Enabled = False

            ' Get the agency for this definition
            mAgencyId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId

            'load the service sites
            Dim localData As WIC.LocalCache.LocalReferenceData
            Dim mallServices As WIC.Utilities.ServiceSites
            localData = New WIC.LocalCache.LocalReferenceData
            mallServices = New WIC.Utilities.ServiceSites
            ' Fills mallServices from the locally cached service site table using the site column
            ' mappings.
            localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, _
                     WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), mallServices, Nothing, False)

            Dim mFilter As DRALENIA.BPDS.DataAccess.Filters
            mFilter = New DRALENIA.BPDS.DataAccess.Filters

            mFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, mAgencyId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            ' Keeps only sites whose AgencyId equals the current staff member's agency.
            mServiceSites = mallServices.Search(mFilter)

            mFilter = Nothing

            Dim mServiceSite As WIC.Utilities.ServiceSite
            For Each mServiceSite In mServiceSites
                lstClinic.Items.Add(mServiceSite.ServiceSiteId.ToString() + _
                    HyphenWithSpace + mServiceSite.Name.ToString())
            Next

            'Get the county
            profile = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile()
            If profile IsNot Nothing Then
                localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.County, _
                                     WIC.Utilities.Mapping.CountyMapping.GetMappings(), mAllCounties, Nothing, False)

                mFilter = New DRALENIA.BPDS.DataAccess.Filters
                ' Restricts counties to the state code of the state profile.
                mFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, profile.StateCode), DRALENIA.BPDS.DataAccess.ComparerType.[And])

                mCounties = mAllCounties.Search(mFilter)
            End If


            Dim mCounty As WIC.Utilities.County
            ' Each name is added with a leading comma and the first character is dropped
            ' afterwards; for counties A and B this gives ",A,B" then "A,B", while no counties
            ' leave the empty string.
            mAllCounty = ""
            For Each mCounty In mCounties

                mAllCounty = mAllCounty & "," & mCounty.Name

            Next mCounty

            If mAllCounty.Length > 0 Then
                mAllCounty = mAllCounty.Substring(1, mAllCounty.Length - 1)

            End If

            With cboSingleCounty
                ' Clearing the source first drops the previous binding before the filtered
                ' counties are bound.
                .DataSource = Nothing

                .DataSource = mCounties
                .ValueMember = "CountyCode"
                .DisplayMember = "Name"

                ' Leaves no county chosen, so Verify reports the combo as required until the user
                ' picks one.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mSystemManager = Nothing
            If (profile IsNot Nothing) Then profile = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Collects required-field rules whose resource messages get the control's Tag put in place of
    ''' "{Control Label}"; when both checks fail the clinic list gets focus last.
    ''' </summary>
    Private Sub Verify()

        Call mBrokenRules.Clear()
        Call ClearHalo()

        Dim mOK As Boolean = True
        Try
            'Select Counties
            If rdoSingle.Checked AndAlso cboSingleCounty.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                 mResource.GetString(10203D).Replace _
                                 ("{Control Label}", CStr(cboSingleCounty.Tag)), String.Empty, CStr(cboSingleCounty.Tag))
                Call cboSingleCounty.Focus()
            End If

            'select sites
            If lstClinic.SelectedItems.Count <= 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                                  mResource.GetString(10041D).Replace _
                                   ("{Control Label}", CStr(lstClinic.Tag)), String.Empty, CStr(lstClinic.Tag))

                Call lstClinic.Focus()
            End If
        Catch ex As Exception
            ' Any error during the checks is turned into a rule so it is reported through the same
            ' exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, ex.Message, String.Empty, String.Empty)
        End Try

        'Throw any broken rules
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' Builds the county argument, queries participant insurances with agency id, clinic ids and
    ''' counties, fills the three report parameters and sends the report to the chosen output.
    ''' </summary>
    Private Sub GenerateParticipantInsuranceReport()
        Dim mReportEngine As ReportEngine = New ReportEngine
        Dim mPrintSettings As PrintSettings = New PrintSettings
        Dim mReportParameter As ReportParameter = New ReportParameter

        Try

            Dim mParticipantInsur As WIC.Participant.ParticipantInsuranceListItems
            Dim mCounty As String

            If rdoSingle.Checked = True Then
                ' Uses the displayed county name, so both paths pass county names rather than
                ' codes.
                mCounty = cboSingleCounty.Text
            Else
                mCounty = mAllCounty
            End If


            mParticipantInsur = _
                  WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipantInsurances( _
                  mAgencyId, GetSelectedClinics(), mCounty.ToString)

            ' Parameters are matched to the report by their names: heading, report name and the
            ' staff member's full name.
            Dim mParameters(ReportParameterCount - 1) As ReportParameter

            mParameters(0) = New ReportParameter
            mParameters(0).Name = "parReportHeading"
            mParameters(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

            mParameters(1) = New ReportParameter
            mParameters(1).Name = "parReportName"
            mParameters(1).Value = "Participant Insurance Type Report"


            mParameters(2) = New ReportParameter
            mParameters(2).Name = "parStaffMember"
            mParameters(2).Value = GetName()


            'can be sent to Screen/ Printer/ File
            If radDisplayOnScreen.Checked = True Then
                ' Screen output is portrait, printer output is landscape and single-sided, and any
                ' other choice writes a PDF file.
                SendReportToViewer(New ParticipantInsuranceByCntReportDefinition(mParticipantInsur, mParameters), WIC.Shared.Settings.PrinterType.Report, 1, PaperOrientation.Portrait, False)
            ElseIf radSendToPrinter.Checked = True Then
                SendReportToPrinter(New ParticipantInsuranceByCntReportDefinition(mParticipantInsur, mParameters), WIC.Shared.Settings.PrinterType.Epson, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
            Else
                SendReportToFile(New ParticipantInsuranceByCntReportDefinition(mParticipantInsur, mParameters), OutputFileFormat.Pdf, Nothing)
            End If

            ' Reached only when sending the report did not throw.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mReportEngine = Nothing
            mPrintSettings = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Turns selected entries into a comma-separated id list; for "12 - Main" and "7 - East" it
    ''' returns "12,7".
    ''' </summary>
    Private Function GetSelectedClinics() As String
        Dim mSelectedClinics As String = ""
        Dim count As Integer
        Dim clinicId As String = ""
        Dim mstrClinic As String = ""
        Try


            If mServiceSites IsNot Nothing Then

                For count = 0 To lstClinic.SelectedItems.Count - 1
                    clinicId = CStr(lstClinic.SelectedItems(count)).Trim()

                    ' Takes the text before the first hyphen, trimmed, which is the site id
                    ' written by Initialize.
                    mstrClinic = clinicId.Substring(0, clinicId.IndexOf("-")).Trim()

                    mSelectedClinics = mSelectedClinics & "," & mstrClinic
                Next count

                If mSelectedClinics.Length > 0 Then

                    mSelectedClinics = mSelectedClinics.Substring(1, mSelectedClinics.Length - 1)
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            ' Assigned in Finally, so after an exception the ids gathered so far are still
            ' returned.
            GetSelectedClinics = mSelectedClinics

        End Try

    End Function

    ''' <summary>
    ''' Returns the current user's first and last name joined by a space, or an empty string when
    ''' fetching the profile fails.
    ''' </summary>
    Private Function GetName() As String
        Dim AuthenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim builder As New System.Text.StringBuilder
        Dim userProfile As New WIC.Security.UserProfile
        Dim name As String = String.Empty

        Try
            userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(AuthenticationManager.CurrentUser.UserId)

            builder.Append(userProfile.FirstName)
            builder.Append(" ")
            builder.Append(userProfile.LastName)
            userProfile = Nothing
            name = builder.ToString()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AuthenticationManager = Nothing
            userProfile = Nothing
            GetName = name
        End Try
    End Function

#End Region

End Class
