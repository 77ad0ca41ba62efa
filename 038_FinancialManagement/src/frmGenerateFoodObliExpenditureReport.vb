' Collects the settings for a report run as a modal dialog: a scope (agency, clinic or state), a
' month from a 13-month list ending at the process-control month-end date, an agency and a clinic,
' and an output destination. The caller reads the choices back through the public properties once
' DialogResult is OK. On Load the process-control date is read, non-hidden agencies are bound from
' the local cache, and the month list is built. Picking an agency rebinds the clinic combo. The
' scope buttons enable or disable the combos, and Verify treats only enabled combos as required.
#Region "Imports"

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports Timer = System.Windows.Forms.Timer
Imports WIC.Reporting
#End Region

Public Class frmGenerateFoodObliExpenditureReport
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Assigned in Load from the process-control month-end date, so any value set earlier through
    ''' ProcssControlCurrentDate is overwritten before LoadMonthYear reads it.
    ''' </summary>
    Private mProcssControlCurrentDate As Date
    ''' <summary>
    ''' Only stored and returned by its property; no code in this form reads it.
    ''' </summary>
    Private mLessThanOrEqualPCCurrentYear As Boolean = False

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Tests the buttons in a fixed order; if none is checked the Get ends without a Return and
    ''' yields the enum's default value.
    ''' </summary>
    Public ReadOnly Property ReportBy() As StateOfficeReportEnum
        Get
            If rdoAgency.Checked Then
                Return StateOfficeReportEnum.Agency
            ElseIf rdoClinic.Checked Then
                Return StateOfficeReportEnum.Clinic
            ElseIf rdoState.Checked Then
                Return StateOfficeReportEnum.State
            ElseIf rdoAll.Checked Then
                Return StateOfficeReportEnum.All
            End If
        End Get
    End Property

    Public Property ProcssControlCurrentDate() As Date
        Get
            Return mProcssControlCurrentDate
        End Get
        Set(ByVal Value As Date)
            mProcssControlCurrentDate = Value
        End Set
    End Property


    ''' <summary>
    ''' Yields the selected text in the "MM/yyyy" form built by LoadMonthYear, or an empty string
    ''' when nothing is chosen.
    ''' </summary>
    Public ReadOnly Property ReportMonthYear() As String
        Get
            Return Convert.ToString(cboMonthOf.Text)
        End Get
    End Property

    ''' <summary>
    ''' Convert.ToString turns a missing selection (Nothing) into an empty string.
    ''' </summary>
    Public ReadOnly Property AgencyId() As String
        Get
            Return Convert.ToString(cboAgency.SelectedValue)
        End Get
    End Property

    Public ReadOnly Property ClinicId() As String
        Get
            Return Convert.ToString(cboServiceSite.SelectedValue)
        End Get
    End Property


    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            Return Me.CtlReportDestination.OutputDestination
        End Get
    End Property

    Public Property LessThanOrEqualPCCurrentYear() As Boolean
        Get
            Return mLessThanOrEqualPCCurrentYear
        End Get
        Set(ByVal value As Boolean)
            mLessThanOrEqualPCCurrentYear = value
        End Set
    End Property

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is appended straight to the application base directory, so it must be a
            ' relative file name with no leading separator.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & Value
        End Set
    End Property

#End Region

#Region "Public Methods"

    Public Sub New()
        MyBase.New()

        'This call is required by the  Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' The caption also titles every error shown through HandleException, since those calls pass
    ''' Me.Text.
    ''' </summary>
    Public Sub New(ByVal caption As String)
        MyBase.New()

        'This call is required by the  Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
        Me.Text = caption
    End Sub

#End Region

#Region "Private methods"

#Region "Property Procedures"

    Private Sub LoadAgencies()
        Dim agencies As New Agencies
        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim lrd As New LocalReferenceData

        'only retrieve non-hidden agencies from the cache
        filters = New DRALENIA.BPDS.DataAccess.Filters
        Try
            ' Detached while the combo is rebound so that setting DataSource and SelectedIndex
            ' does not fire LoadClinics mid-load; it is reattached below.
            RemoveHandler cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("HiddenAgency", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "N"), DRALENIA.BPDS.DataAccess.ComparerType.[And])

            ' Fills the agencies collection from the locally cached Agency table using the filter
            ' above, which keeps only rows whose HiddenAgency is "N".
            lrd.GetData(LocalReferenceData.TableEnum.Agency, Mapping.AgencyMapping.GetMappings(), agencies, filters, False)
            lrd = Nothing

            ' With no agencies the combo is left unbound and stays empty.
            If agencies.Count > 0 Then
                agencies.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With Me.cboAgency
                    ' A fresh BindingContext gives the combo its own position on the collection
                    ' rather than sharing one with other bound controls.
                    .BindingContext = New BindingContext
                    .DataSource = CType(agencies, DRALENIA.BPDS.BusinessObjectCollection)
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                    ' Starts with no agency chosen, so Verify reports the combo as missing until
                    ' the user picks one while it is enabled.
                    .SelectedIndex = -1
                End With
            End If
            AddHandler cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            agencies = Nothing
        End Try
    End Sub


    Private Sub LoadClinics(ByVal agencyId As String)

        Dim serviceSites As New ServiceSites
        Dim searchServiceSites As New ServiceSites
        Dim lrd As New LocalReferenceData
        Dim filters As DRALENIA.BPDS.DataAccess.Filters

        Dim serviceSite As ServiceSite
        Dim nameString As System.Text.StringBuilder

        Try
            ' Reads every cached service site and then narrows the list in memory to the given
            ' agency id.
            lrd.GetData(LocalReferenceData.TableEnum.ServiceSite, Mapping.ServiceSiteMapping.GetMappings(), serviceSites, Nothing, False)

            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, agencyId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            searchServiceSites = CType(serviceSites.Search(filters), ServiceSites)
            filters = Nothing
            If searchServiceSites.Count > 0 Then
                For Each serviceSite In searchServiceSites
                    nameString = New System.Text.StringBuilder
                    With nameString
                        .Append(serviceSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(serviceSite.Name)
                    End With
                    ' Rewrites the display name as id, dash, name; a site "12" named "North" shows
                    ' as "12 - North".
                    serviceSite.Name = nameString.ToString
                    nameString = Nothing
                Next
                With Me.cboServiceSite
                    .BindingContext = New BindingContext
                    .DataSource = CType(searchServiceSites, DRALENIA.BPDS.BusinessObjectCollection)
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            Else
                ' When the agency has no sites the combo is cleared. If it is enabled, Verify then
                ' reports it as unselected.
                Me.cboServiceSite.DataSource = Nothing
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lrd = Nothing
        End Try

    End Sub

    Private Sub LoadMonthYear()
        Dim indx As Int32
        Dim tempDate As Date
        tempDate = ProcssControlCurrentDate.Date

        ' Adds 13 entries, newest first: the process-control month and the 12 before it. A March
        ' month-end gives 03 of that year down to 03 of the prior year. Items are appended without
        ' clearing, so this runs only once, from Load.
        For indx = 1 To 13
            cboMonthOf.Items.Add(tempDate.Month.ToString().PadLeft(2, "0"c) & "/" & tempDate.Year.ToString())
            ' AddMonths clamps the day to the month's end, which is harmless here because only
            ' month and year are shown.
            tempDate = tempDate.AddMonths(-1)
        Next

    End Sub

#End Region

#Region "Validations"

    ''' <summary>
    ''' Shadows the base Verify. It gathers every failing check into one rule set and throws a
    ''' FormVerificationException from Finally if the set is non-empty, so the caller gets one
    ''' exception listing all problems.
    ''' </summary>
    Private Shadows Sub Verify()

        Dim rules As New DRALENIA.BPDS.Rules

        Try
            ' Clears markers left by an earlier failed attempt before the checks run again.
            ClearHalo()

            'Month Of
            If Me.cboMonthOf.SelectedIndex = -1 Then
                ' Message 10041 is a template whose "{Control Label}" placeholder is replaced by
                ' the label text; the control's Tag identifies which control the rule refers to.
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.[Error], mResourceManager.GetString(10041).Replace("{Control Label}", lblMonthOf.Text), "", CType(cboMonthOf.Tag, String)))
            End If


            'agency
            If cboAgency.SelectedIndex = -1 And cboAgency.Enabled = True Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.[Error], mResourceManager.GetString(10041).Replace("{Control Label}", lblAgency.Text), "", CType(cboAgency.Tag, String)))
            End If


            If cboServiceSite.SelectedIndex = -1 And cboServiceSite.Enabled = True Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.[Error], mResourceManager.GetString(10041).Replace("{Control Label}", lblServiceSite.Text), "", CType(cboServiceSite.Tag, String)))
            End If


        Catch ex As Exception
            ' An unexpected error during checking becomes one more error rule, so it still reaches
            ' the caller as a verification failure.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.[Error], ex.Message, "", "")
        Finally
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        End Try

    End Sub

#End Region

#Region "Event Procedures"

    Private Sub frmGenerateFoodObliExpenditureReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim processControl As New WIC.Utilities.ProcessControl
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            ' The process-control info arrives as XML and is translated into the ProcessControl
            ' object. Its month-end date must be in place before LoadMonthYear runs.
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, processControl)
            Call LoadAgencies()
            mProcssControlCurrentDate = processControl.CurrentMonthEndDate
            LoadMonthYear()
            ' The "All" scope is hidden and disabled, so users can choose only Agency, Clinic or
            ' State.
            rdoAll.Enabled = False
            rdoAll.Visible = False

            ' Re-spaces the scope buttons after the hidden one has been removed from view.
            WindowsFormUtilities.SpaceControlsEvenly(Me.grpReportBy)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub


    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged

        Try
            If rdoAgency.Checked = False Or rdoState.Checked = False Then
                ' Rebinds the clinic list for the current agency, so the clinic combo lists only
                ' that agency's sites.
                Call LoadClinics(Convert.ToString(Me.cboAgency.SelectedValue))
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws on any failure, so DialogResult is set to OK only when every check
            ' passes; otherwise the error is handled here and DialogResult is not set.
            Call Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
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
    ''' Acts on both checking and unchecking because it does not test Checked; it disables both
    ''' combos and defaults the output to the screen.
    ''' </summary>
    Private Sub rdoAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAll.CheckedChanged
        Try
            Me.cboAgency.Enabled = False
            Me.cboServiceSite.Enabled = False
            Me.CtlReportDestination.rdoDisplayOnScreen.Checked = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clinic scope makes both agency and clinic required by Verify.
    ''' </summary>
    Private Sub rdoClinic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoClinic.CheckedChanged
        Try
            Me.cboAgency.Enabled = True
            Me.cboServiceSite.Enabled = True
            Me.CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            Me.CtlReportDestination.rdoDisplayOnScreen.Checked = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub rdoAgency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAgency.CheckedChanged
        Try
            ' Clearing the agency fires SelectedIndexChanged, which reloads clinics for an empty
            ' agency id before the clinic selection is cleared.
            Me.cboAgency.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboServiceSite.SelectedIndex = -1
            Me.cboServiceSite.SelectedIndex = -1
            Me.cboAgency.Enabled = True
            ' Agency scope needs only the agency; the disabled clinic combo is skipped by Verify.
            Me.cboServiceSite.Enabled = False
            Me.CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            Me.CtlReportDestination.rdoDisplayOnScreen.Checked = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub rdoState_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoState.CheckedChanged
        Try
            ' Acts only when this button becomes checked, not when it is unchecked.
            If rdoState.Checked Then
                Me.cboAgency.SelectedIndex = -1
                Me.cboAgency.SelectedIndex = -1
                Me.cboServiceSite.SelectedIndex = -1
                Me.cboServiceSite.SelectedIndex = -1
                Me.cboAgency.Enabled = False
                Me.cboServiceSite.Enabled = False
                ' Each scope change re-enables the on-screen option and makes it the default
                ' destination.
                Me.CtlReportDestination.rdoDisplayOnScreen.Enabled = True
                Me.CtlReportDestination.rdoDisplayOnScreen.Checked = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#End Region



End Class
