' Collects a report month, year and scope (one agency, the state office, or all), and hands the
' choices back through its properties after OK is pressed. On load, Initialize reads the
' process-control month-end date from the system service, binds a month list whose contents depend
' on ReportFrom, binds the visible agencies, and preselects the year and usually the month from
' that date. The caller's flags must be set before the form loads or OK is pressed, because
' Initialize and Verify read them at those points. Pressing OK runs Verify, which throws when any
' rule fails. Only a pass with no rules copies the combo and year values into the backing fields
' and sets DialogResult to OK. The radio-button click handlers keep the agency combo and the
' output-destination control in step with the chosen scope.
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Utilities

Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

Public Class frmReportDialogWithReportByAgency
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region "Field Accessors"
    Private mStaffMemberName As New StringBuilder
    ''' <summary>
    ''' Supplies the form icon and the validation message texts, looked up by numeric ID.
    ''' </summary>
    Private mResource As New ResourceManager
    Private mReportManager As New ReportManager
    ''' <summary>
    ''' Written by btnOK_Click only after Verify passes, so until then it holds whatever the caller
    ''' set.
    ''' </summary>
    Private mSelectedMonth As Integer
    Private mSelectedYear As Integer
    ''' <summary>
    ''' Set both by the radio click handlers and, on OK, from whichever radio button is checked.
    ''' </summary>
    Private mReportType As StateOfficeReportEnum
    ''' <summary>
    ''' Left empty when OK is pressed with no agency selected; otherwise it holds the combo's
    ''' AgencyId value.
    ''' </summary>
    Private mAgencyId As String
    Private mOutputDestination As OutputDestination
    Private mReportFrom As MonthFrequencyEnum
    Private mIsInvokedForStatewideSummary As Boolean
    Private mIsMonthYearCheck As Boolean
    Private mIngoreAllOption As Boolean
    Private mUseProcesscontrolMonthYear As Boolean
    ''' <summary>
    ''' When True, Verify checks the chosen month against the process-control date instead of
    ''' today's date.
    ''' </summary>
    Private mLessThanOrEqualPCCurrentYear As Boolean = False

    ''' <summary>
    ''' Filled by Initialize from the process-control month-end date, so Verify's process-control
    ''' check only has a real bound once the form has loaded.
    ''' </summary>
    Private mProcssControlCurrentDate As Date
#End Region

#Region "Constructor"

#End Region

#Region "Class Property Declarations"
    Public Property IsInvokedForStatewideSummary() As Boolean
        Get
            Return mIsInvokedForStatewideSummary
        End Get
        Set(ByVal Value As Boolean)
            mIsInvokedForStatewideSummary = Value
        End Set
    End Property

    Public Property SelectedYear() As Integer
        Get
            Return mSelectedYear
        End Get
        Set(ByVal Value As Integer)
            mSelectedYear = Value
        End Set
    End Property

    Public Property SelectedMonth() As Integer
        Get
            Return mSelectedMonth
        End Get
        Set(ByVal Value As Integer)
            mSelectedMonth = Value
        End Set
    End Property

    Public Property ReportType() As StateOfficeReportEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As StateOfficeReportEnum)
            mReportType = Value
        End Set
    End Property

    ''' <summary>
    ''' Not backed by a field: each call reads the destination control's current choice, so it
    ''' reflects the radio handlers' last change.
    ''' </summary>
    Public ReadOnly Property OutputDestination() As OutputDestination
        Get
            Return CtlReportDestination.OutputDestination
        End Get
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property ReportFrom() As MonthFrequencyEnum
        Get
            Return mReportFrom
        End Get
        Set(ByVal Value As MonthFrequencyEnum)
            mReportFrom = Value
        End Set
    End Property

    'LE-309 - provides Help ID of Topic
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    'LE-309 - provides namespace of Help file
    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is appended to the application's base directory, so callers pass a path
            ' relative to it.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & Value
        End Set
    End Property

    Public Property IsMonthYearCheck() As Boolean
        Get
            Return mIsMonthYearCheck
        End Get
        Set(ByVal Value As Boolean)
            ' Only takes effect in Verify while LessThanOrEqualPCCurrentYear is False.
            mIsMonthYearCheck = Value
        End Set
    End Property
    'LE-339
    Public Property IngoreAllOption() As Boolean
        Get
            Return mIngoreAllOption
        End Get
        Set(ByVal Value As Boolean)
            mIngoreAllOption = Value
        End Set
    End Property
    'Work Item 104200 START
    Public Property UseProcesscontrolMonthYear() As Boolean
        Get
            Return mUseProcesscontrolMonthYear
        End Get
        Set(ByVal Value As Boolean)
            mUseProcesscontrolMonthYear = Value
        End Set
    End Property
    'Work Item 104200 End
    'Work Item 106503 start
    Public Property LessThanOrEqualPCCurrentYear() As Boolean
        Get
            Return mLessThanOrEqualPCCurrentYear
        End Get
        Set(ByVal Value As Boolean)
            mLessThanOrEqualPCCurrentYear = Value
        End Set
    End Property
    'Work Item 106503 End

    Public Property ProcssControlCurrentDate() As Date
        Get
            Return mProcssControlCurrentDate
        End Get
        Set(ByVal Value As Date)
            mProcssControlCurrentDate = Value
        End Set
    End Property

#End Region

#Region "Methods"

    Private Sub Initialize()
        Try
            Dim procControl As ProcessControl = New ProcessControl
            Dim dataTranslator As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator

            ' Agency is the preselected scope, so Verify requires an agency unless the user
            ' switches to State or All.
            rdoAgency.Checked = True

            ' Fills procControl from the XML returned by the system service; every date used later
            ' in this method comes from its CurrentMonthEndDate.
            dataTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo, procControl)
            ' TwoMonth binds months 3 and 9, SixMonth goes through LoadFourMonth for 3, 6, 9 and
            ' 12, and any other value binds every month. The list must be bound before
            ' SelectedValue is set below, because selection matches the ExternalID strings.
            If (ReportFrom = MonthFrequencyEnum.TwoMonth) Then
                LoadTwoMonth()
            ElseIf (ReportFrom = MonthFrequencyEnum.SixMonth) Then
                LoadFourMonth()
            Else
                LoadAllMonth()
            End If

            LoadAgency()
            nudYear.Value = procControl.CurrentMonthEndDate.Year
            'Work Item 106503 start
            ProcssControlCurrentDate = procControl.CurrentMonthEndDate
            'Work Item 106503 end
            If Me.Text <> "Generate Caseload Management Projection System Report" Then
                ' Skipped when the window title is the projection-system report title, which
                ' leaves that report's month unselected unless UseProcesscontrolMonthYear is set.
                ' For example, a month-end date in September selects "9".
                cboMonth.SelectedValue = procControl.CurrentMonthEndDate.Month.ToString
            End If
            'Work Item 104200 START
            'set the year as process control year and month as process control date
            If UseProcesscontrolMonthYear Then
                ' Runs after the title check, so for this flag the month is set even under the
                ' projection-system title.
                nudYear.Value = procControl.CurrentMonthEndDate.Year
                cboMonth.SelectedValue = procControl.CurrentMonthEndDate.Month.ToString
            End If
            'Work Item 104200 End
            'LE-339
            If IngoreAllOption Then
                ' With rdoAll hidden, Verify's agency rule applies unless State is picked.
                rdoAll.Enabled = False
                rdoAll.Visible = False
            End If

            ' Runs last so that the spacing accounts for rdoAll being hidden.
            WindowsFormUtilities.SpaceControlsEvenly(grpReportBy)
        Catch ex As Exception
            ' Errors go back to the Load handler, which reports them through HandleException.
            Throw ex
        End Try
    End Sub

    Private Sub LoadAllMonth()
        Dim monthsCollection As DictionaryListItems
        Try
            ' Months are sorted by SortValue. ExternalID becomes the combo value, and Verify and
            ' btnOK_Click read it as the month number.
            monthsCollection = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Months, False, False)
            monthsCollection.Sort("SortValue", SortDirection.Ascending)
            With cboMonth
                ' A fresh BindingContext gives the combo its own currency manager, so its position
                ' is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = monthsCollection
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Starts with no month chosen, so Verify flags the month unless Initialize selects
                ' one.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            monthsCollection = Nothing
        End Try
    End Sub

    Private Sub LoadTwoMonth()
        Dim tmpcol As New DictionaryListItems
        Dim monthsCollection As DictionaryListItems
        Dim lFilters As New Filters
        Try
            monthsCollection = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Months, False, False)
            monthsCollection.Sort("SortValue", SortDirection.Ascending)

            ' The Filters object accumulates conditions. The first search uses only ExternalID 3,
            ' and the second runs with 3 and 9 joined by Or. Only the last result is bound, so the
            ' earlier search result is discarded.
            lFilters.Add(New Filter("ExternalID", OperatorType.Equal, "3"), ComparerType.And)
            tmpcol = CType(monthsCollection.Search(lFilters), DictionaryListItems)
            lFilters.Add(New Filter("ExternalID", OperatorType.Equal, "9"), ComparerType.Or)
            tmpcol = CType(monthsCollection.Search(lFilters), DictionaryListItems)

            With cboMonth
                .BindingContext = New BindingContext
                .DataSource = tmpcol
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With
            cboMonth.Refresh()
        Catch ex As Exception
            Throw ex
        Finally
            monthsCollection = Nothing
        End Try
    End Sub

    Private Sub LoadFourMonth()
        Dim tmpcol As New DictionaryListItems
        Dim monthsCollection As DictionaryListItems
        Dim lFilters As New Filters
        Try
            monthsCollection = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Months, False, False)
            monthsCollection.Sort("SortValue", SortDirection.Ascending)

            ' Uses the same accumulating filter as LoadTwoMonth, ending with ExternalID 3, 6, 9
            ' and 12 joined by Or. Only the final search result reaches the combo.
            lFilters.Add(New Filter("ExternalID", OperatorType.Equal, "3"), ComparerType.And)
            tmpcol = CType(monthsCollection.Search(lFilters), DictionaryListItems)
            lFilters.Add(New Filter("ExternalID", OperatorType.Equal, "6"), ComparerType.Or)
            tmpcol = CType(monthsCollection.Search(lFilters), DictionaryListItems)
            lFilters.Add(New Filter("ExternalID", OperatorType.Equal, "9"), ComparerType.Or)
            tmpcol = CType(monthsCollection.Search(lFilters), DictionaryListItems)
            lFilters.Add(New Filter("ExternalID", OperatorType.Equal, "12"), ComparerType.Or)
            tmpcol = CType(monthsCollection.Search(lFilters), DictionaryListItems)
            With cboMonth
                .BindingContext = New BindingContext
                .DataSource = tmpcol
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
            cboMonth.Refresh()
        Catch ex As Exception
            Throw ex
        Finally
            monthsCollection = Nothing
        End Try

    End Sub

    Private Sub LoadAgency()
        Dim agencyList As New Agencies
        Try

            Dim tmpAgencies As Agencies
            Dim agencyFilters As Filters
            Dim local As LocalReferenceData
            local = New LocalReferenceData
            tmpAgencies = New Agencies
            agencyFilters = New Filters
            ' Only agencies whose HIDDENAGENCY column is "N" are read from the local reference
            ' data.
            agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)
            local.GetData( _
                LocalReferenceData.TableEnum.AgencyTable, _
                Mapping.AgencyMapping.GetMappings, _
                tmpAgencies, _
                agencyFilters, _
                False)
            agencyList = tmpAgencies
            local = Nothing
            agencyFilters = Nothing

            ' When no agencies are returned, the combo is left unbound.
            If agencyList.Count > 0 Then
                agencyList.Sort("Name", SortDirection.Ascending)
                With cboAgency
                    .BindingContext = New BindingContext
                    .DataSource = agencyList
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            ' Failures here are reported and not rethrown, so Initialize still goes on to set the
            ' year and month.
            HandleException(ex, Me.Text)
        Finally
            agencyList = Nothing
        End Try

    End Sub

    Public Sub Verify()
        Dim ruleList As Rules
        Dim ProcessControlCurrentDateMessage As String
        ruleList = New Rules
        ProcessControlCurrentDateMessage = "Month and year entered must be less than or equal to current month and year"
        Try
            ' Clears markings left by an earlier failed attempt. Every failing check is then
            ' gathered into one list, so the user sees all problems together.
            ClearHalo()
            ruleList.Clear()
            If cboMonth.SelectedIndex = -1 Then
                ' Resource 10041D carries a "{Control Label}" placeholder, which is replaced by
                ' the control's label text.
                ruleList.Add(New Rule(Rule.LevelTypeEnum.Error, _
                    mResource.GetString(10041D).Replace("{Control Label}", lblMonth.Text), "", _
                    cboMonth.Tag))
            End If

            If nudYear.Text.Trim.Equals(String.Empty) Then
                ruleList.Add(New Rule(Rule.LevelTypeEnum.Error, _
                    mResource.GetString(10041D).Replace("{Control Label}", lblYear.Text), "", _
                    nudYear.Tag))
            Else
                ' The today-based checks run only while the process-control check is off. For
                ' example, a year one greater than the current year fails here.
                If Not mLessThanOrEqualPCCurrentYear Then
                    If CType(nudYear.Value, Integer) > Today.Year Then
                        ruleList.Add(Rule.LevelTypeEnum.Error, mResource.GetString(10469D), "", nudYear.Tag)
                    End If
                End If
                If Not mLessThanOrEqualPCCurrentYear AndAlso IsMonthYearCheck Then
                    ' With IsMonthYearCheck on, a later month in the current year fails; for
                    ' example, month 7 fails when Today.Month is 6. And evaluates both sides, and
                    ' an empty month converts to 0, so it never fails here and is left to the
                    ' first rule.
                    If CType(nudYear.Value, Integer) = Today.Year And CInt(cboMonth.SelectedValue) > Today.Month Then
                        ' Swaps one sentence of resource 10469D for the month/year message; the
                        ' replacement changes nothing if the resource text lacks that sentence.
                        ruleList.Add(Rule.LevelTypeEnum.Error, mResource.GetString(10469D).Replace("The Year must be less than or equal to the current year", ProcessControlCurrentDateMessage), "", cboMonth.Tag)
                    End If
                End If
                'Work Item 106503
                If mLessThanOrEqualPCCurrentYear AndAlso Not nudYear.Text.Trim = "" Then
                    ' The selected month and year form a date, for example 1 Mar 2024. GetLastDayofMonth
                    ' turns it into 31 Mar 2024, which must not be later than
                    ' ProcssControlCurrentDate. With no month selected, the ToString call throws,
                    ' and the Catch records that as an error rule.
                    If WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(nudYear.Value), CInt(cboMonth.SelectedValue.ToString.Trim), 1)) > ProcssControlCurrentDate Then
                        ' Uses the same resource, with the sentence swapped for the
                        ' month-end-process wording and a carriage return to break the line.
                        ruleList.Add(Rule.LevelTypeEnum.Error, mResource.GetString(10469D).Replace("The Year must be less than or equal to the current year", "The Month/Year selected must be less than or equal to " & ChrW(13) & "the current month/year value used by the month-end process"), "", cboMonth.Tag)
                    End If
                End If
            End If
            ' An agency is required only in Agency mode, that is, when neither State nor All is
            ' checked.
            If Not rdoState.Checked AndAlso Not rdoAll.Checked AndAlso cboAgency.SelectedIndex = -1 Then
                ruleList.Add(New Rule(Rule.LevelTypeEnum.Error, _
                    mResource.GetString(10041D).Replace("{Control Label}", lblAgency.Text), "", _
                    cboAgency.Tag))
            End If
        Catch ex As Exception
            ' Any exception, such as a failed date construction, becomes an error rule with no
            ' target control.
            ruleList.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Runs even after a caught exception, so failures leave this method only as a
            ' FormVerificationException holding all the rules.
            If ruleList.Count > 0 Then
                Throw New FormVerificationException(ruleList)
            End If
        End Try
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmReportDialogWithReportByAgency_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResource.GetIcon(4042D)
            Initialize()
        Catch ex As Exception
            ' Load errors are reported and not thrown, leaving the dialog open with whatever was
            ' bound before the failure.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' On any failed rule, Verify throws, which skips the copies below and DialogResult.
            ' The dialog then stays open after HandleException reports the problem.
            Verify()
            If cboAgency.SelectedIndex > -1 Then
                mAgencyId = CType(cboAgency.SelectedValue, String)
            Else
                mAgencyId = String.Empty
            End If
            ' The selected ExternalID string converts to the month number, so "9" becomes 9.
            mSelectedMonth = CType(cboMonth.SelectedValue, Integer)
            mSelectedYear = CType(nudYear.Value, Integer)
            ' If no radio button is checked, ReportType keeps the value last set by the click
            ' handlers or by the caller.
            If rdoAgency.Checked = True Then
                ReportType = StateOfficeReportEnum.AgencyOffice
            ElseIf rdoState.Checked = True Then
                ReportType = StateOfficeReportEnum.StateOffice
            ElseIf rdoAll.Checked = True Then
                ReportType = StateOfficeReportEnum.AllOffice
            End If

            ' Setting DialogResult closes the modal dialog and returns OK to the caller.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            ' These fields are cleared on every click, whether or not verification passed.
            mReportManager = Nothing
            mStaffMemberName = Nothing
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Closes without setting DialogResult, so a modal ShowDialog returns Cancel.
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mReportManager = Nothing
            mStaffMemberName = Nothing
        End Try
    End Sub

    Private Sub rdoAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAll.Click
        ' The printer is chosen first, and the statewide-summary case then switches to on-screen
        ' display. The agency selection is cleared and locked because All covers every agency.
        CtlReportDestination.rdoSendToPrinter.Checked = True
        mReportType = StateOfficeReportEnum.AllOffice
        cboAgency.SelectedIndex = -1
        cboAgency.Enabled = False
        If IsInvokedForStatewideSummary Then
            CtlReportDestination.rdoDisplayOnScreen.Checked = True
        End If
    End Sub

    Private Sub rdoAgency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAgency.Click
        ' Both Agency and State re-enable and select on-screen display, replacing whatever rdoAll
        ' chose.
        CtlReportDestination.rdoDisplayOnScreen.Enabled = True
        CtlReportDestination.rdoDisplayOnScreen.Checked = True
        cboAgency.Enabled = True
        mReportType = StateOfficeReportEnum.AgencyOffice
    End Sub

    Private Sub rdoState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoState.Click
        CtlReportDestination.rdoDisplayOnScreen.Enabled = True
        CtlReportDestination.rdoDisplayOnScreen.Checked = True
        ' Clearing the agency makes btnOK_Click store an empty AgencyId for state-office reports.
        cboAgency.SelectedIndex = -1
        cboAgency.Enabled = False
        mReportType = StateOfficeReportEnum.StateOffice
    End Sub

#End Region

End Class
