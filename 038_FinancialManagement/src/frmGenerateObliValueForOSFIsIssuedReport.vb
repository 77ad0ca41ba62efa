' A parameter dialog that collects a federal fiscal year, a report scope (agency, service site or
' state) and an output destination, and closes with OK only after validation passes. On load it
' fills the agency list and a two-year fiscal range. Choosing an agency fills the service site
' list with that agency's sites. The scope radio buttons enable or disable the two combo boxes,
' and Verify requires a selection only in enabled combos, so the enabled state decides which
' fields are mandatory. The results are exposed through read-only properties.
#Region " Imports "
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC.Reporting
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Windows.Common
Imports WIC.LocalCache
#End Region

Public Class frmGenerateObliValueForOSFIsIssuedReport

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    ''' <summary>
    ''' Same setup as the default constructor, but the caption becomes the window title, which is
    ''' also passed to HandleException as the error caption.
    ''' </summary>
    Public Sub New(ByVal caption As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Text = caption
    End Sub

#Region " MemberVariables - Mapping, ResourceManager, Const"

    ''' <summary>
    ''' Message 10041 is the required-field template; its "{Control Label}" placeholder is replaced
    ''' with the label text of the empty control.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager

#End Region

#Region "Properties"

    Public ReadOnly Property FiscalYear() As Integer
        Get
            ' Convert.ToInt16 throws a FormatException on blank or non-numeric text, so read this
            ' only after Verify has passed.
            Return Convert.ToInt16(nudFederalFiscalYear.Text)
        End Get
    End Property

    Public ReadOnly Property AgencyId() As String
        Get
            ' With no selection, SelectedValue is Nothing and Convert.ToString returns an empty
            ' string, which is what state-scope reports get.
            Return Convert.ToString(cboAgency.SelectedValue)
        End Get
    End Property

    Public ReadOnly Property ClinicId() As String
        Get
            Return Convert.ToString(cboServiceSite.SelectedValue)
        End Get
    End Property

    ''' <summary>
    ''' If none of the four buttons is checked, no branch returns, and the property yields the
    ''' enum's default value.
    ''' </summary>
    Public ReadOnly Property ReportBy() As StateOfficeReportEnum
        Get
            If rdoAgency.Checked Then
                Return StateOfficeReportEnum.AGENCY
            ElseIf rdoClinic.Checked Then
                Return StateOfficeReportEnum.SERVICE_SITE
            ElseIf rdoState.Checked Then
                Return StateOfficeReportEnum.STATE
            ElseIf rdoAll.Checked Then
                Return StateOfficeReportEnum.ALL_AGENCIES
            End If
        End Get
    End Property

    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            Return CtlReportDestination.OutputDestination
        End Get
    End Property

#End Region

#Region "CustomFunctions"
    ''' <summary>
    ''' Agencies are read from local reference data, sorted by name and bound with nothing selected,
    ''' so the user must choose one.
    ''' </summary>
    Private Sub LoadAgencies()
        Dim Agencies As New Agencies
        Dim Criteria As Filters
        Dim Reference As New LocalReferenceData
        Criteria = New Filters
        Try
            'do not want to fire event (selectedIndexChanged) which select
            ' the first Agency , in the drop down or will cause getting clinics twice
            RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged

            ' Only agencies whose HiddenAgency flag equals "N" are kept.
            Criteria.Add(New Filter("HiddenAgency", OperatorType.Equal, "N"), ComparerType.And)
            Reference.GetData(LocalReferenceData.TableEnum.AGENCY, AgencyMapping.GetMappings, Agencies, Criteria, False)
            Reference = Nothing
            If Agencies.Count > 0 Then
                Agencies.Sort("Name", SortDirection.Ascending)
                With cboAgency
                    ' A fresh BindingContext gives the combo its own currency manager, so its
                    ' position is not tied to other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = Agencies
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                    .SelectedIndex = -1
                End With
            End If
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Agencies = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Loads every service site and then filters the list in memory to the given agency, because
    ''' GetData is called without criteria.
    ''' </summary>
    Private Sub LoadClinics(ByVal agencyId As String)

        Dim ServiceSites As New ServiceSites
        Dim ServiceSitesOut As New ServiceSites
        Dim Reference As New LocalReferenceData
        Dim Criteria As Filters
        Dim ServiceSiteOut As ServiceSite
        Dim NameList As System.Text.StringBuilder

        Try
            Reference.GetData(LocalReferenceData.TableEnum.SERVICE_SITE, ServiceSiteMapping.GetMappings, ServiceSites, Nothing, False)

            Criteria = New Filters               ' get service sites of the selected agency
            Criteria.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
            ServiceSitesOut = CType(ServiceSites.Search(Criteria), ServiceSites)
            Criteria = Nothing

            If ServiceSitesOut.Count > 0 Then
                ' Each display name is rewritten to "Id - Name"; a site with id "012" named "Main"
                ' shows as "012 - Main".
                For Each ServiceSiteOut In ServiceSitesOut
                    NameList = New System.Text.StringBuilder
                    With NameList
                        .Append(ServiceSiteOut.ServiceSiteId)
                        .Append(" - ")
                        .Append(ServiceSiteOut.Name)
                    End With
                    ServiceSiteOut.Name = NameList.ToString
                    NameList = Nothing
                Next
                With cboServiceSite
                    .BindingContext = New BindingContext
                    .DataSource = ServiceSitesOut
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            Else
                ' An agency with no sites clears the list, so the previous agency's sites do not
                ' stay selectable.
                cboServiceSite.DataSource = Nothing
            End If


        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Reference = Nothing
        End Try


    End Sub
    ''' <summary>
    ''' If the current fiscal year is N, the spinner allows only N-1 and N and starts at N.
    ''' </summary>
    Private Sub LoadFiscalYears()
        Dim CurrentFiscalYear As Integer = 0
        Try
            'Load the prior fiscal year such that when populating the lookup, the current 
            'federal fiscal year should be furthest down in the list.
            CurrentFiscalYear = Utilities.GetCurrentFiscalYear
            ' On 0 the spinner keeps its designer limits and text.
            If CurrentFiscalYear > 0 Then 'GetCurrentFiscalYear could return 0 if the required data is missing.
                nudFederalFiscalYear.Minimum = CurrentFiscalYear - 1
                nudFederalFiscalYear.Maximum = CurrentFiscalYear
                nudFederalFiscalYear.Text = CurrentFiscalYear.ToString
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub
    ''' <summary>
    ''' Collects a rule for each missing input and throws one FormVerificationException with all of
    ''' them; btnOK_Click catches it, so the dialog stays open.
    ''' </summary>
    Private Sub Verify()
        'validate the data
        Dim Rules As New Rules
        Try
            ClearHalo()

            'Validate FFY
            If nudFederalFiscalYear.Text.Trim() = String.Empty Then
                Rules.Add(New Rule(Rule.LevelTypeEnum.Input, mResourceManager.GetString(10041).Replace("{Control Label}", lblFederalFiscalYear.Text), "", CStr(nudFederalFiscalYear.Tag)))
            End If

            ' A disabled combo is never required, so the scope radio buttons decide whether agency
            ' and site must be chosen.
            If cboAgency.SelectedIndex = -1 And cboAgency.Enabled Then
                Rules.Add(New Rule(Rule.LevelTypeEnum.Input, mResourceManager.GetString(10041).Replace("{Control Label}", lblAgency.Text), "", CStr(cboAgency.Tag)))
            End If

            If cboServiceSite.SelectedIndex = -1 And cboServiceSite.Enabled Then
                Rules.Add(New Rule(Rule.LevelTypeEnum.Input, mResourceManager.GetString(10041).Replace("{Control Label}", lblServiceSite.Text), "", CStr(cboServiceSite.Tag)))
            End If

        Catch ex As Exception
            ' An unexpected error is turned into a rule, so it also reaches the caller as a
            ' verification exception from the Finally block.
            Rules.Add(Rule.LevelTypeEnum.Input, ex.Message, "", "")
        Finally
            If Rules.Count > 0 Then
                Throw New FormVerificationException(Rules)
            End If
        End Try

    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Agencies load before fiscal years; a failure in either is reported but does not stop the
    ''' form from opening.
    ''' </summary>
    Private Sub frmGenerateObliValueForOSFIsIssuedReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadAgencies()
            LoadFiscalYears()
            HelpProvider1.HelpNamespace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.BPDS_WINDOWS_MANAGER, HelpIntegration.MainExecutableModeEnum.NORMAL)

            ' The all-agencies option is hidden and disabled, and the remaining radio buttons are
            ' spaced evenly to fill the gap.
            rdoAll.Enabled = False
            rdoAll.Visible = False
            WindowsFormUtilities.SpaceControlsEvenly(grpReportBy)
        Catch ex As Exception
            HandleException(ex, Text)
        Finally

        End Try

    End Sub

    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged

        Try
            ' Index -1 is ignored; the radio handlers set it when they clear the selection, and no
            ' site reload is wanted then.
            If cboAgency.SelectedIndex <> -1 Then
                LoadClinics(Convert.ToString(cboAgency.SelectedValue))
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor
        Try
            Verify()
            ' Setting DialogResult closes the modal dialog; this runs only when Verify did not
            ' throw.
            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            HandleException(ex, Text)
        Finally

        End Try

    End Sub

    Private Sub nudFederalFiscalYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudFederalFiscalYear.KeyPress
        Try
            ' Keystroke filtering for the year is left to the shared helper.
            WindowsFormUtilities.ValidateNumericUpDownYear(nudFederalFiscalYear, e)
        Catch ex As Exception
            HandleException(ex, Text)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Service site scope needs both an agency and a site, so both combos are enabled and cleared.
    ''' </summary>
    Private Sub rdoClinic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoClinic.Click
        Try
            cboServiceSite.SelectedIndex = -1
            ' Clearing the agency leaves the site list holding the previous agency's sites, though
            ' none is selected, until a new agency is chosen.
            cboAgency.SelectedIndex = -1
            cboAgency.Enabled = True
            cboServiceSite.Enabled = True
            ' Each scope change resets the output destination to on-screen display.
            CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            CtlReportDestination.rdoDisplayOnScreen.Checked = True
        Catch ex As Exception
            HandleException(ex, Text)
        Finally

        End Try
    End Sub

    Private Sub rdoAgency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAgency.Click
        Try
            cboServiceSite.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboServiceSite.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboAgency.Enabled = True
            ' Agency scope disables the site combo, so Verify does not ask for a site.
            cboServiceSite.Enabled = False
            CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            CtlReportDestination.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            HandleException(ex, Text)
        Finally

        End Try
    End Sub

    Private Sub rdoState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoState.Click
        Try
            cboAgency.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboServiceSite.SelectedIndex = -1
            cboServiceSite.SelectedIndex = -1
            ' State scope needs neither selection, so both combos are disabled and Verify skips
            ' them.
            cboAgency.Enabled = False
            cboServiceSite.Enabled = False
            CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            CtlReportDestination.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            HandleException(ex, Text)
        Finally

        End Try
    End Sub
#End Region

End Class
