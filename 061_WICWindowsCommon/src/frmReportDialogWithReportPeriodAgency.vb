' Gathers the settings for a state-office report: the period (quarterly or yearly), the month that
' ends it, the year, the scope (statewide, one agency or all agencies) and where the output goes.
' The Load handler calls Initialize, which fills the agency and month lists, reads the
' process-control record and sets the defaults. The radio handlers rebind the month list and
' record the chosen period and scope in fields. OK runs verify, which throws if any rule fails,
' and only then copies the choices into the fields the caller reads once the dialog returns OK.
Imports WIC.Reporting
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.ServiceAgents
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class frmReportDialogWithReportPeriodAgency
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Set to quarterly by Initialize and rdoQuarterly_Click, and to yearly by rdoYearly_Click; the
    ''' radio buttons alone do not change it.
    ''' </summary>
    Private mReportPeriod As ReportPeriodEnum
    Private mReportType As WIC.Common.StateOfficeReportEnum
    Private mAgencyId As String
    Private mSelectedMonth As Integer
    Private mSelectedYear As Integer
    Private mDictionaryListItems As DictionaryListItems
    ''' <summary>
    ''' Filled from XML in Initialize. Its CurrentMonthEndDate supplies the default year, the
    ''' preselected month and the limit used when LessThanOrEqualPCCurrentYear is on.
    ''' </summary>
    Private mProcessControl As New ProcessControl
    ''' <summary>
    ''' Picks which year rule verify applies. When False, the year may not be later than the system
    ''' year. When True, the end of the chosen month may not be later than ProcssControlCurrentDate.
    ''' </summary>
    Private mLessThanOrEqualPCCurrentYear As Boolean = False
    Private mProcssControlCurrentDate As DateTime

    Private Const NewlyEnrolledTrimesterDetailDialogTitle As String = "Generate Newly Enrolled Pregnant Women by Trimester Detail Report"
    Private Const NewlyEnrolledTrimesterSummaryDialogTitle As String = "Generate Newly Enrolled Pregnant Women by Trimester Summary Report"

    Public Property LessThanOrEqualPCCurrentYear() As Boolean
        Get
            ' Callers set this before OK is pressed; verify reads it there, and nothing in the
            ' form itself sets it.
            LessThanOrEqualPCCurrentYear = mLessThanOrEqualPCCurrentYear
        End Get
        Set(ByVal Value As Boolean)
            mLessThanOrEqualPCCurrentYear = Value
        End Set
    End Property

    Public Property ProcssControlCurrentDate() As DateTime
        Get
            ProcssControlCurrentDate = mProcssControlCurrentDate
        End Get
        Set(ByVal Value As DateTime)
            mProcssControlCurrentDate = Value
        End Set
    End Property

    Public Property ReportPeriod() As ReportPeriodEnum
        Get
            ReportPeriod = mReportPeriod
        End Get
        Set(ByVal Value As ReportPeriodEnum)
            mReportPeriod = Value
        End Set
    End Property

    Public Property ReportType() As WIC.Common.StateOfficeReportEnum
        Get
            ReportType = mReportType
        End Get
        Set(ByVal Value As WIC.Common.StateOfficeReportEnum)
            mReportType = Value
        End Set
    End Property

    Public ReadOnly Property OutputDestination() As WIC.Reporting.OutputDestination
        Get

            OutputDestination = CtlReportDestination.OutputDestination

        End Get

    End Property

    Public Property AgencyId() As String
        Get

            AgencyId = mAgencyId

        End Get
        Set(ByVal Value As String)

            mAgencyId = Value

        End Set

    End Property

    Public Property SelectedMonth() As Integer
        Get

            SelectedMonth = mSelectedMonth

        End Get
        Set(ByVal Value As Integer)

            mSelectedMonth = Value

        End Set

    End Property

    Public Property SelectedYear() As Integer
        Get

            SelectedYear = mSelectedYear

        End Get
        Set(ByVal Value As Integer)

            mSelectedYear = Value

        End Set

    End Property

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is appended to the application base directory, so it must be a path
            ' relative to that folder.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & Value
        End Set
    End Property

    Private Sub Initialize()

        ' Reads the process-control XML into mProcessControl below.
        Dim sox As New Translator

        Try

            'Loads Agency combo 
            Me.LoadAgency()

            ' Must run before the month combo is bound further down, because it builds
            ' mDictionaryListItems.
            Me.LoadMonths()

            'Loads process control
            sox.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, CType(mProcessControl, Object))

            'Sets the current date
            nudYear.Value = mProcessControl.CurrentMonthEndDate.Year

            mProcssControlCurrentDate = mProcessControl.CurrentMonthEndDate

            'sets report period
            rdoQuarterly.Checked = True
            mReportPeriod = ReportPeriodEnum.quarterly
            rdoYearly.Checked = False

            'Sets the report type
            mReportType = WIC.Common.StateOfficeReportEnum.ByAgency

            'set report by agency
            rdoAgency.Checked = True

            ' A fresh BindingContext gives this combo its own currency manager, so its position
            ' does not follow other controls bound to the same list.
            cboMonth.BindingContext = New BindingContext
            cboMonth.DataSource = mDictionaryListItems
            cboMonth.ValueMember = "ExternalID"
            cboMonth.DisplayMember = "Description"

            ' Only quarter-end months are in the list, so the month is preselected only when it
            ' ends a quarter. Example: June gives 6 Mod 3 = 0 and selects "6"; May gives 2, so
            ' nothing is selected and verify will reject until the user picks a month.
            If mProcessControl.CurrentMonthEndDate.Month Mod 3 = 0 Then

                cboMonth.SelectedValue = mProcessControl.CurrentMonthEndDate.Month.ToString

            Else

                cboMonth.SelectedIndex = -1

            End If

        Catch ex As Exception

            ' Any failure while loading, including one rethrown by LoadAgency, is reported here
            ' and the dialog stays open with whatever did load.
            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub LoadAgency()

        Dim lstAgencies As New WIC.Utilities.Agencies
        Dim agencyFilters As Filters

        Dim localData As New WIC.LocalCache.LocalReferenceData

        'Loads Agency combo 
        agencyFilters = New Filters
        Try
            ' Keeps only agencies whose HIDDENAGENCY column equals "N".
            agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)

            localData.GetData(LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings, lstAgencies, agencyFilters, False)

            ' An empty result leaves the combo unbound; the By Agency option then cannot pass
            ' verify.
            If lstAgencies.Count > 0 Then

                lstAgencies.Sort("Name", SortDirection.Ascending)

                cboAgency.BindingContext = New BindingContext
                cboAgency.DataSource = lstAgencies
                cboAgency.DisplayMember = "Name"
                cboAgency.ValueMember = "AgencyId"
                ' Starts with no agency chosen, so the user has to pick one explicitly.
                cboAgency.SelectedIndex = -1

            End If

        Catch ex As Exception

            ' Passes the failure up to Initialize, which reports it.
            Throw ex

        Finally

            agencyFilters = Nothing
            localData = Nothing

        End Try

    End Sub

    Private Sub LoadMonths()

        'Loads Month Dictionary Category,then sort it by sort value
        Try
            Dim newMonthfilters As New Filters

            ' Loads the month dictionary and sorts it by SortValue, so the combo lists months in
            ' that order.
            mDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Month, False, False)
            mDictionaryListItems.Sort("SortValue", SortDirection.Ascending)

            'Fix for 1702
            newMonthfilters.Add(New Filter("ExternalID", OperatorType.Equal, "3"), ComparerType.Or)
            newMonthfilters.Add(New Filter("ExternalID", OperatorType.Equal, "6"), ComparerType.Or)
            newMonthfilters.Add(New Filter("ExternalID", OperatorType.Equal, "9"), ComparerType.Or)
            newMonthfilters.Add(New Filter("ExternalID", OperatorType.Equal, "12"), ComparerType.Or)
            mDictionaryListItems = mDictionaryListItems.Search(newMonthfilters)
            'End Fix for 1702

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Collects every failed check as a rejection Rule and throws one FormVerificationException
    ''' that holds them all; it returns normally only when no rule was added.
    ''' </summary>
    Private Sub verify()

        Dim rules As New Rules
        Dim resourceMgr As New WIC.Common.ResourceManager

        Try

            ' Clears the highlights left by an earlier failed check before checking again.
            Me.ClearHalo()
            rules.Clear()

            If cboMonth.SelectedIndex = -1 Then

                rules.Add(New Rule(Rule.LevelTypeEnum.Rejection, resourceMgr.GetString(10041).Replace("{Control Label}", lblMonth.Text), "", CStr(cboMonth.Tag)))

            End If

            If nudYear.Text = "" Then

                rules.Add(New Rule(Rule.LevelTypeEnum.Rejection, resourceMgr.GetString(10041).Replace("{Control Label}", lblYear.Text), "", CStr(nudYear.Tag)))

            Else

                ' check if selected year is less than or equal to process control current date
                If nudYear.Value > Today.Date.Year And LessThanOrEqualPCCurrentYear = False Then

                    rules.Add(New Rule(Rule.LevelTypeEnum.Rejection, resourceMgr.GetString(10443).Replace("{Control Label}", lblYear.Text), "", CStr(nudYear.Tag)))

                End If

                ' check if selected month and year is less than or equal to process control current date
                If mLessThanOrEqualPCCurrentYear Then

                    If nudYear.Text.Trim() <> "" Then

                        'checking if system date is less than the selected year and month
                        If (WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(nudYear.Value), CInt(cboMonth.SelectedValue.ToString.Trim), 1)) > ProcssControlCurrentDate) Then

                            rules.Add(New Rule(Rule.LevelTypeEnum.Rejection, resourceMgr.GetString(5123), "", CStr(nudYear.Tag)))

                        End If

                    End If

                End If

            End If

            'State rad button should not be verified. Should be checked no matter what
            If rdoState.Checked = False Then

                'All rad button should not be verified. Should be checked no matter what
                If rdoAll.Checked = False Then

                    If rdoAgency.Checked = True Then

                        If cboAgency.SelectedIndex = -1 Then

                            rules.Add(New Rule(Rule.LevelTypeEnum.Rejection, resourceMgr.GetString(10041).Replace("{Control Label}", lblAgency.Text), "", CStr(cboAgency.Tag)))

                        End If

                    End If

                End If

            End If

        Catch ex As Exception

            ' Any exception raised while checking becomes a rejection too, so the caller always
            ' gets a FormVerificationException.
            rules.Add(Rule.LevelTypeEnum.Rejection, ex.Message, "", "")

        Finally

            ' Runs after the Catch, so rules added there are included in the exception.
            If rules.Count > 0 Then

                Throw New FormVerificationException(rules)

            End If

        End Try

    End Sub

    Private Sub frmReportDialogWithReportPeriodAgency_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize Form
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.Initialize()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            'Verify
            Me.verify()

            'Set properties
            mAgencyId = cboAgency.SelectedValue
            ' The ExternalID string of the chosen month, for example "3", is converted to its
            ' Integer value. When State or All is chosen, the agency combo has no selection and
            ' AgencyId gets no agency.
            mSelectedMonth = cboMonth.SelectedValue
            mSelectedYear = nudYear.Value
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try

            ' Closes the form without setting DialogResult to OK, so the caller gets none of the
            ' selections.
            Me.Dispose()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Wired to CheckedChanged rather than Click, so it runs both when State becomes checked and
    ''' when it becomes unchecked.
    ''' </summary>
    Private Sub rdoState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoState.CheckedChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            cboAgency.Enabled = False

            cboAgency.SelectedIndex = -1

            cboAgency.SelectedIndex = -1

            CtlReportDestination.rdoDisplayOnScreen.Enabled = True

            ' Statewide output defaults to the screen.
            CtlReportDestination.rdoDisplayOnScreen.Checked = True

            mReportType = WIC.Common.StateOfficeReportEnum.Statewide

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub rdoAgency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAgency.Click

        Try

            cboAgency.Enabled = True

            CtlReportDestination.rdoDisplayOnScreen.Enabled = True

            ' Choosing one agency switches the default destination to the printer.
            CtlReportDestination.rdoSendToPrinter.Checked = True

            mReportType = WIC.Common.StateOfficeReportEnum.ByAgency

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub rdoAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAll.Click
        Try
            '***2327
            CtlReportDestination.rdoDisplayOnScreen.Enabled = False
            CtlReportDestination.rdoSendToPrinter.Checked = False
            CtlReportDestination.rdoSaveAsPDF.Checked = True

            cboAgency.SelectedIndex = -1
            cboAgency.Enabled = False

            cboAgency.SelectedIndex = -1

            mReportType = WIC.Common.StateOfficeReportEnum.All

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub rdoQuarterly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoQuarterly.Click

        Dim sox As New Translator
        Dim newfilters As New Filters

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Rebinds the full list of quarter-end months, replacing the single-month list that
            ' Yearly may have bound.
            cboMonth.BindingContext = New BindingContext
            cboMonth.DataSource = mDictionaryListItems
            cboMonth.ValueMember = "ExternalID"
            cboMonth.DisplayMember = "Description"
            mReportPeriod = ReportPeriodEnum.quarterly

            If mProcessControl.CurrentMonthEndDate.Month Mod 3 = 0 Then

                cboMonth.SelectedValue = mProcessControl.CurrentMonthEndDate.Month.ToString

            Else

                cboMonth.SelectedIndex = -1

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            sox = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub rdoYearly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoYearly.Click

        Me.Cursor = Cursors.WaitCursor

        Dim newMonthDictionaryListItems As New DictionaryListItems

        Try

            ' Yearly keeps only the month whose ExternalID is 9, so the yearly period always ends
            ' in that month. It filters mDictionaryListItems, so LoadMonths must already have run.
            Dim newfilters As New Filters
            newfilters.Add(New Filter("ExternalID", OperatorType.Equal, "9"), ComparerType.And)
            newMonthDictionaryListItems = mDictionaryListItems.Search(newfilters)

            cboMonth.BindingContext = New BindingContext
            cboMonth.DataSource = newMonthDictionaryListItems
            cboMonth.ValueMember = "ExternalID"
            cboMonth.DisplayMember = "Description"
            mReportPeriod = ReportPeriodEnum.yearly


            ' The month is preselected only when the process-control month is 9; otherwise nothing
            ' is selected until the user picks one.
            If mProcessControl.CurrentMonthEndDate.Month = 9 Then

                cboMonth.SelectedValue = mProcessControl.CurrentMonthEndDate.Month.ToString

            Else

                cboMonth.SelectedIndex = -1

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub
    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress

        Try

            ' Passes each key press to the shared year check for this NumericUpDown.
            WindowsFormUtilities.ValidateNumericUpDownYear(nudYear, e)

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

End Class
