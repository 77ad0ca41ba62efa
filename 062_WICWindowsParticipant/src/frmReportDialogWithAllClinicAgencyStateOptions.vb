' Collects the parameters for a report (a month, a year, a WIC status and a reporting scope of
' clinic, agency or state) and hands them back to the caller through properties. On Load,
' Initialize reads process-control data from the system service. It then fills the month, agency
' and WIC-status combos and defaults the month and year to the current month end. Picking an
' agency reloads the clinic combo with that agency's service sites. OK runs Verify, which throws a
' FormVerificationException holding every failed rule; only when it passes are the selections
' copied into the fields and DialogResult set to OK.
Imports Wic.LocalCache
Imports Wic.Utilities
Imports Wic.Common
Imports System.Windows.Forms
Imports Wic.FinancialManagement.Reporting
Imports Wic.Participant
Imports Wic.Participant.ReportsConsumerQueryAssistant
Imports Wic.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class frmReportDialogWithAllClinicAgencyStateOptions

    ''' <summary>
    ''' Filled by btnOk_Click; "*" means the report is not narrowed to one clinic or agency.
    ''' </summary>
    Private mClinicID As String = ""
    Private mAgencyID As String = ""
    ''' <summary>
    ''' Chooses which year rule Verify applies: False limits the year to the PC clock year, True
    ''' limits the selected month's last day to the process-control current month end.
    ''' </summary>
    Private mLessThanOrEqualPCCurrentYear As Boolean = False

    ''' <summary>
    ''' Scope code set by btnOk_Click: 1 clinic, 2 agency, 3 state, 4 all.
    ''' </summary>
    Private mReportBy As Integer
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
    ''' <summary>
    ''' Assigned by Initialize during Load, so a value set through the property before the form
    ''' loads is replaced.
    ''' </summary>
    Private mProcssControlCurrentDate As DateTime

    ''' <summary>
    ''' Set only by btnOk_Click after Verify passes, from the month combo's value and the year
    ''' spinner.
    ''' </summary>
    Private mSelectedMonth As Integer = 0
    Private mSelectedYear As Integer
    ''' <summary>
    ''' Holds the selected status's WicStatusCode, or "*" when the "(all)" row is chosen.
    ''' </summary>
    Private mWicStatusCode As String = ""
    ''' <summary>
    ''' Text of the extra first row in the WIC status combo; btnOk_Click matches it against the
    ''' combo's Text to return "*".
    ''' </summary>
    Private Const AllText As String = "(all)"

#Region "Public Properties"
    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal value As String)
            mWicStatusCode = value
        End Set
    End Property

    Public Property SelectedMonth() As Integer
        Get
            Return mSelectedMonth
        End Get
        Set(ByVal value As Integer)
            mSelectedMonth = value
        End Set
    End Property

    Public Property SelectedYear() As Integer
        Get
            Return Me.mSelectedYear
        End Get
        Set(ByVal value As Integer)
            Me.mSelectedYear = value
        End Set
    End Property


    Public Property LessThanOrEqualPCCurrentYear() As Boolean
        Get
            Return mLessThanOrEqualPCCurrentYear
        End Get
        Set(ByVal value As Boolean)
            mLessThanOrEqualPCCurrentYear = value
        End Set
    End Property


    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal value As String)
            mAgencyID = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal Value As String)
            mClinicID = Value
        End Set
    End Property

    Public Property ReportBY() As Integer
        Get
            Return Me.mReportBy
        End Get
        Set(ByVal value As Integer)
            Me.mReportBy = value
        End Set
    End Property

    Public Property ProcssControlCurrentDate() As DateTime
        Get
            Return Me.mProcssControlCurrentDate
        End Get
        Set(ByVal value As DateTime)
            Me.mProcssControlCurrentDate = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the help keyword for the whole form on HelpProvider1.
    ''' </summary>
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' Value is appended directly to the application base directory, so it must be a path
            ' relative to that directory.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Value
        End Set
    End Property


#End Region


#Region "Private Methods"

    ''' <summary>
    ''' Binds the month dictionary list, sorted by SortValue, to cboMonth. Initialize assigns the
    ''' month number as text to SelectedValue, and Verify and btnOk_Click convert the selected
    ''' ExternalID to an integer, so ExternalID must hold the month number.
    ''' </summary>
    Private Sub LoadMonth()

Dim monthcombos As Wic.LocalCache.DictionaryListItems

        Try
            monthcombos = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Month, False, False)
            monthcombos.Sort("SortValue", SortDirection.Ascending)

            With cboMonth
                ' A new BindingContext gives the combo its own currency manager, so its position
                ' is not shared through the form's context.
                .BindingContext = New BindingContext
                .DataSource = monthcombos
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Starts with no month chosen; Initialize then selects the current month-end
                ' month.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            ' Errors go up to Initialize's handler.
            Throw ex
        Finally
            monthcombos = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads WIC statuses from local reference data into cboWicStatus, with the "(all)" row first.
    ''' </summary>
    Private Sub LoadWicStatuses()

        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim wicStatuses As Wic.Common.WicStatuses
        Dim refData As WIC.LocalCache.LocalReferenceData


        Try
            filters = New Filters
            wicStatuses = New Wic.Common.WicStatuses
            refData = New LocalReferenceData

            refData.GetData(LocalCache.LocalReferenceData.TableEnum.WICStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings, wicStatuses, Nothing, False)

            ' Index 0 makes "(all)" the first choice; btnOk_Click turns it into the code "*".
            wicStatuses.Insert(0, AllText)

            With Me.cboWicStatus
                .BindingContext = New BindingContext
                .DataSource = wicStatuses
                .ValueMember = "WicStatusCode"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            wicStatuses = Nothing
            refData = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Loads agencies not flagged hidden, sorted by name, into cboAgency. The SelectedIndexChanged
    ''' handler is detached while binding so the clinic list is not loaded during setup, and it is
    ''' reattached in Finally even when loading fails.
    ''' </summary>
    Private Sub LoadAgency()

        Dim lobjAgencies As New Agencies

        RemoveHandler Me.cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged
        Try
            Dim localReferenceData As New WIC.LocalCache.LocalReferenceData
            Dim agencies As New Agencies
            Dim filters As DRALENIA.BPDS.DataAccess.Filters


            filters = New DRALENIA.BPDS.DataAccess.Filters
            ' Keeps only rows whose HIDDENAGENCY column equals "N".
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.And)
            localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings, agencies, filters, False)

            lobjAgencies = agencies
            localReferenceData = Nothing
            filters = Nothing

            ' With no agencies the combo stays unbound, so Verify reports Agency as missing for
            ' the clinic and agency scopes.
            If lobjAgencies.Count > 0 Then
                lobjAgencies.Sort("Name", SortDirection.Ascending)

                With Me.cboAgency
                    .BindingContext = New BindingContext
                    .DataSource = lobjAgencies
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                End With
                Me.cboAgency.SelectedIndex = -1
            End If

        Catch ex As Exception
            ' Unlike the month and status loaders, errors here are passed to HandleException
            ' instead of being rethrown to Initialize.
            HandleException(ex, Me.Text)
        Finally
            AddHandler Me.cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged
            lobjAgencies = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs every check first, adding a Rule tagged with the offending control's Tag, and throws
    ''' once in Finally. The user therefore sees all errors together. Exceptions raised while
    ''' checking become error rules as well.
    ''' </summary>
    Private Sub Verify()

        Dim objRules As New DRALENIA.BPDS.Rules
        Dim intMonth As Int32
        Dim blnMoveBackOneMonth As Boolean = False

        Me.ClearHalo()

        Dim strReportDateError As String = "Month and Year entered must"

        Try


            If Me.cboMonth.SelectedIndex = -1 Then
                objRules.Add(New Rule(Rule.LevelTypeEnum.Error, _
                   Me.mResourceManager.GetString(10041).Replace("{Control Label}", "Month"), _
                   "", CType(Me.cboMonth.Tag, String)))
            End If

            If nudYear.Text.Trim = String.Empty Then
                objRules.Add(New Rule(Rule.LevelTypeEnum.Error, _
                    Me.mResourceManager.GetString(10041).Replace("{Control Label}", "Year"), _
                    "", CType(Me.nudYear.Tag, String)))
            End If

            ' A clinic is required only for the clinic scope; an agency is required for both the
            ' clinic and agency scopes.
            If rdoClinic.Checked And cboClinic.SelectedIndex = -1 Then
                objRules.Add(New Rule(Rule.LevelTypeEnum.Error, _
                    Me.mResourceManager.GetString(10041).Replace("{Control Label}", "Clinic"), _
                    "", CType(Me.cboClinic.Tag, String)))
            End If

            If (rdoClinic.Checked Or rdoAgency.Checked) AndAlso cboAgency.SelectedIndex = -1 Then
                objRules.Add(New Rule(Rule.LevelTypeEnum.Error, _
                    Me.mResourceManager.GetString(10041).Replace("{Control Label}", "Agency"), _
                    "", CType(Me.cboAgency.Tag, String)))
            End If


            ' The "(all)" row counts as a selection, so this only fires when nothing is chosen.
            If cboWicStatus.SelectedIndex = -1 Then
                objRules.Add(New Rule(Rule.LevelTypeEnum.Error, _
                    Me.mResourceManager.GetString(10041).Replace("{Control Label}", "WIC Status"), _
                    "", CType(Me.cboWicStatus.Tag, String)))
            End If

            ' Compares against the PC clock year, so with the clock in 2025 a year of 2026 fails
            ' and 2025 passes. Resource message 10126 is reworded by string replacement to speak
            ' of the year.
            If Not Me.mLessThanOrEqualPCCurrentYear Then
                If Me.nudYear.Value > Now.Year() Then
                    objRules.Add(Rule.LevelTypeEnum.Error, _
                     Me.mResourceManager.GetString(10126).Replace("date", "year").Replace("today's", "the current").Replace("entered", ""), "", CType(Me.nudYear.Tag, String))
                End If
            End If

            If Me.mLessThanOrEqualPCCurrentYear Then
                If Me.nudYear.Text.Trim <> "" Then
                    ' Builds a date from the month value and the year, e.g. month "2" and year
                    ' 2024 give 1 Feb 2024, whose last day is Feb 29, 2024. With a current month
                    ' end of Mar 31, 2024, March passes and April 2024 (Apr 30) fails. If no month
                    ' is selected, SelectedValue is Nothing and the exception is reported by the
                    ' Catch below.
                    Dim selectedDate As DateTime = Wic.Windows.Common.WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(Me.nudYear.Value), CInt(Me.cboMonth.SelectedValue.ToString.Trim), 1))
                    If selectedDate > Me.ProcssControlCurrentDate Then
                        objRules.Add(New Rule(Rule.LevelTypeEnum.Error, _
                         Me.mResourceManager.GetString(5123), _
                         "", CType(Me.nudYear.Tag, String)))
                    End If
                End If
            End If

        Catch ex As Exception
            ' Reports an exception's message through the same FormVerificationException as the
            ' other rules.
            objRules.Add(Rule.LevelTypeEnum.Error, _
                       ex.Message, "", "")
        Finally
            ' Throwing from Finally means the exception is raised after the Catch has also added
            ' its rule.
            If objRules.Count > 0 Then
                Throw New FormVerificationException(objRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the combos must be loaded before the month and year defaults are assigned,
    ''' and pc must be filled before its CurrentMonthEndDate is read.
    ''' </summary>
    Private Sub Initialize()
        Dim pc As WIC.Utilities.ProcessControl
        Dim translator As DRALENIA.BPDS.DataAccess.Translator

        Try


            Me.mResourceManager = New WIC.Common.ResourceManager
            Me.Icon = Me.mResourceManager.GetIcon(4042)

            ' The clinic scope is the default, which matches cboAgency and cboClinic being
            ' enabled.
            Me.rdoClinic.Checked = True

            pc = New WIC.Utilities.ProcessControl

            translator = New DRALENIA.BPDS.DataAccess.Translator
            ' Fills pc from the XML the system service returns for process control.
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, pc)

            Me.LoadMonth()
            Me.LoadAgency()
            Me.LoadWicStatuses()

            ' For a month end of 31 Mar 2024 this sets the year to 2024 and selects the month
            ' whose value is "3".
            nudYear.Value = pc.CurrentMonthEndDate.Year
            cboMonth.SelectedValue = pc.CurrentMonthEndDate.Month.ToString()

            ' With rdoAll hidden and disabled, ReportBy 4 cannot be chosen in the dialog.
            Me.rdoAll.Enabled = False
            Me.rdoAll.Visible = False

            WindowsFormUtilities.SpaceControlsEvenly(Me.grpReportBy)

            Me.mProcssControlCurrentDate = pc.CurrentMonthEndDate

        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        Finally
        End Try
    End Sub

#End Region

#Region "Control Events"

    ''' <summary>
    ''' Key filtering for the year spinner is delegated to the shared utility.
    ''' </summary>
    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        Wic.Windows.Common.WindowsFormUtilities.ValidateNumericUpDownYear(Me.nudYear, e)
    End Sub

    ''' <summary>
    ''' Rebuilds cboClinic from the service sites of the chosen agency. It exits on index -1, so
    ''' clearing the agency from the scope handlers or from LoadAgency does not query sites.
    ''' </summary>
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged


        If Me.cboAgency.SelectedIndex = -1 Then Exit Sub

        Dim filters As Filters
        Dim sites As ServiceSites = New ServiceSites
        filters = New Filters

        Try
            ' Unbinding first leaves the clinic list empty when the agency has no sites or the
            ' load fails.
            Me.cboClinic.DataSource = Nothing

            Dim refData As New LocalReferenceData
            filters.Add(New Filter("AgencyId", OperatorType.Equal, Me.cboAgency.SelectedValue), ComparerType.And)
            refData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, sites, filters, False)
            refData = Nothing
            filters = Nothing

            If sites.Count > 0 Then
                Dim strsites As System.Text.StringBuilder
                Dim pSite As Wic.Utilities.ServiceSite

                For Each pSite In sites
                    'Since there are clinics with the same name, combined the ids and names and added it as below 
                    'to uniquely identify the clinics in the dropdown list 

                    strsites = New System.Text.StringBuilder
                    With strsites
                        ' A site with ID "012" named "Main" is shown as "012 - Main". Only the
                        ' loaded objects' Name changes, and the value is still ServiceSiteId.
                        .Append(pSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(pSite.Name)
                    End With
                    pSite.Name = strsites.ToString
                    strsites = Nothing

                Next
                With Me.cboClinic
                    .BindingContext = New BindingContext
                    .DataSource = sites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                End With
                Me.cboClinic.SelectedIndex = -1

            End If

        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        Finally
            sites = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each scope handler clears both combos and then enables only the ones the scope needs: clinic
    ''' enables both, agency enables only cboAgency, and state and all enable neither. Each handler
    ''' also forces the display-on-screen destination.
    ''' </summary>
    Private Sub rdoALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAll.Click
        Try
            Me.cboClinic.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboClinic.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboAgency.Enabled = False
            Me.cboClinic.Enabled = False

            Me.CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            Me.CtlReportDestination.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        End Try
    End Sub

    Private Sub rdoClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoClinic.Click
        Try

            Me.cboClinic.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboClinic.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboAgency.Enabled = True
            Me.cboClinic.Enabled = True

            Me.CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            Me.CtlReportDestination.rdoDisplayOnScreen.Checked = True
        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        End Try
    End Sub

    Private Sub rdoAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAgency.Click
        Try

            Me.cboClinic.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboClinic.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboAgency.Enabled = True
            Me.cboClinic.Enabled = False

            Me.CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            Me.CtlReportDestination.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        End Try
    End Sub
    Private Sub rdoState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoState.Click
        Try

            Me.cboClinic.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboClinic.SelectedIndex = -1
            Me.cboAgency.SelectedIndex = -1
            Me.cboAgency.Enabled = False
            Me.cboClinic.Enabled = False

            Me.CtlReportDestination.rdoDisplayOnScreen.Enabled = True
            Me.CtlReportDestination.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        End Try
    End Sub

    ''' <summary>
    ''' If Verify throws, control jumps to the Catch, so no field or DialogResult is set and the
    ''' dialog stays open. Setting DialogResult to OK closes a modal dialog.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Me.Verify()

            ' Clinic scope returns both IDs, agency scope returns the agency with clinic "*", and
            ' state scope returns "*" for both.
            If Me.rdoClinic.Checked Then
                Me.mClinicID = CStr(Me.cboClinic.SelectedValue)
                Me.mAgencyID = CStr(Me.cboAgency.SelectedValue)
                Me.mReportBy = 1
            End If
            If Me.rdoAgency.Checked Then
                Me.mAgencyID = CStr(Me.cboAgency.SelectedValue)
                Me.mClinicID = "*"
                Me.mReportBy = 2
            End If

            If Me.rdoState.Checked Then
                Me.mAgencyID = "*"
                Me.mClinicID = "*"
                Me.mReportBy = 3
            End If

            If Me.rdoAll.Checked Then
                Me.mAgencyID = "*"
                Me.mClinicID = "*"
                Me.mReportBy = 4
            End If

            ' CInt turns the month value, e.g. "3", into 3; Verify has already required a month to
            ' be selected.
            mSelectedMonth = CInt(Me.cboMonth.SelectedValue)
            mSelectedYear = Convert.ToInt32(Me.nudYear.Value)

            ' Matching on Text rather than SelectedValue is how the "(all)" row is detected.
            If Me.cboWicStatus.Text = AllText Then
                Me.WicStatusCode = "*"
            Else
                Me.WicStatusCode = CStr(Me.cboWicStatus.SelectedValue())
            End If

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' All setup runs from Load through Initialize.
    ''' </summary>
    Private Sub frmReportDialogWithAllClinicAgencyStateOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Initialize()

        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult, so a modal caller gets Cancel and the result properties
    ''' stay unset. The wait cursor is restored in Finally even if Close fails.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
#End Region

    
End Class
