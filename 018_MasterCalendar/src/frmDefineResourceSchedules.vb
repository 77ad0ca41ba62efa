' Lets a user choose one or more appointment resources of a clinic, an apply-from/apply-to date
' range, weeks, days and a start/end time, and sends that definition to the calendar service to
' create resource schedules. On load, Initialize fills the resource list from the local reference
' cache, builds the grid style and fetches the clinic's existing schedules into
' mResourceSchedules, attaching resource names by id. Selecting resources filters those schedules
' into the grid. OK and Apply both run Save, which calls Verify, then the service, shows the
' returned log and reloads schedules; Apply also resets the inputs. AgencyId, ClinicId and
' ClinicName must be set before the form loads.
Imports WIC.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.Calendar
Imports WIC.Calendar.Mapping
Imports System.Text
Public Class frmDefineResourceSchedules
    Implements IReset

#Region "Variables and constants"
    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    Private mResourcemanager As New ResourceManager
    ''' <summary>
    ''' Agency-filtered, name-sorted resources; they feed the list box and act as the lookup table
    ''' for schedule resource names.
    ''' </summary>
    Private mAppointmentResources As New AppointmentResources
    ''' <summary>
    ''' Every schedule returned for the clinic and date range; the grid shows only the subset that
    ''' matches the selected resources.
    ''' </summary>
    Private mResourceSchedules As New ResourceSchedules
    ''' <summary>
    ''' Collects every failed check from one Verify pass so they can be raised together in a single
    ''' FormVerificationException.
    ''' </summary>
    Private mBrokenrules As New Rules
    Private mTranslator As New Translator
    ''' <summary>
    ''' Backing store for Flag; Save sets it to True once the service call has returned and its log
    ''' has been parsed.
    ''' </summary>
    Private mFlag As Boolean
    Private Const Title As String = "Define Resource Schedules"
    Private Const ResourceColumnName As String = "Resource"
    Private Const DateColumnName As String = "Availability Date"
    Private Const StartTimeColumnName As String = "Start Time"
    Private Const EndTimeColumnName As String = "End Time"
    Private Const ResourceColumn As String = "ResourceName"
    Private Const DateColumn As String = "AvailabilityDate"
    Private Const StartTimeColumn As String = "StartTime"
    Private Const EndTimeColumn As String = "EndTime"
    ''' <summary>
    ''' Character code of the Enter key, compared against Asc of the pressed character in the
    ''' KeyPress handler.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Public Properties"
    ''' <summary>
    ''' Read by Initialize and every service call, so it must be assigned before the form is loaded.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property
    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts False and becomes True only after a Save gets through the service call, letting the
    ''' caller tell whether anything was defined.
    ''' </summary>
    Public Property Flag() As Boolean
        Get
            Return mFlag
        End Get
        Set(ByVal Value As Boolean)
            mFlag = Value
        End Set
    End Property
#End Region

#Region "private methods"
    ''' <summary>
    ''' Runs once from the Load handler; any exception is rethrown so the Load handler can report
    ''' it.
    ''' </summary>
    Private Sub Initialize()
        Try
            Me.Icon = mResourcemanager.GetIcon(CType(4049, Decimal))
            Me.Text = Title
            lblServiceSiteValue.Text = mClinicName
            lblServiceSiteValue.ForeColor = System.Drawing.SystemColors.Highlight
            ctlDateRange.uccFrom.NullDateLabel = ""
            ctlDateRange.uccTo.NullDateLabel = ""

            Dim lRefCache As New LocalReferenceData
            Dim lFilters As New Filters
            ' The two conditions are joined with Or, so the search keeps resources whose AgencyId
            ' is either the blank value or mAgencyId.
            lFilters.Add(New Filter("AgencyId", OperatorType.Equal, ""), ComparerType.Or)
            lFilters.Add(New Filter("AgencyId", OperatorType.Equal, mAgencyId), ComparerType.Or)
            ' Loads the complete appointment resource table into mAppointmentResources; the agency
            ' filter is applied afterwards by the search below.
            lRefCache.GetData(LocalReferenceData.TableEnum.AppointmentResource, _
                               AppointmentResourceMapping.GetMappings, _
                               mAppointmentResources, _
                               Nothing, _
                               True)

            'Because cache load of appointment resource doesn't filter the agency resources
            'this code is needed to extract out the agency resources.  This code is
            'redundant if cache filters the agency resources based on agency Id                                
            mAppointmentResources = CType(mAppointmentResources.Search(lFilters), AppointmentResources)

            ' Sorting by Name fixes the order the user sees in the list box.
            mAppointmentResources.Sort("Name", SortDirection.Ascending)

            ' Setting DataSource and SelectedIndex raises SelectedValueChanged; detaching the
            ' handler keeps the grid refresh from running while the list is still being bound.
            RemoveHandler lstResource.SelectedValueChanged, AddressOf lstResource_SelectedValueChanged
            With Me.lstResource
                ' A fresh BindingContext gives the list its own currency manager, so its position
                ' is not shared with other controls bound to the same collection.
                .BindingContext = New BindingContext()
                .DataSource = mAppointmentResources
                .ValueMember = "AppointmentResourceId"
                .DisplayMember = "Name"
                .SelectedIndex = -1
            End With
            AddHandler lstResource.SelectedValueChanged, AddressOf lstResource_SelectedValueChanged

            ctlDateRange.uccFrom.Text = ""
            ctlDateRange.uccTo.Text = ""

            ' The table style must exist before schedules are bound, otherwise the grid would show
            ' every property of ResourceSchedule with default headers.
            GridTableStyle()
            LoadResoureSchedules()

            lRefCache = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Fetches schedules for the current agency, clinic and date range and fills in each schedule's
    ''' ResourceName from mAppointmentResources. It is called at load and again after every Save,
    ''' replacing the contents of mResourceSchedules; the grid only picks up the new data the next
    ''' time the resource selection changes.
    ''' </summary>
    Private Sub LoadResoureSchedules()
        Dim lResourceSchedule As ResourceSchedule
        Dim lResource As AppointmentResources
        Dim lFilters As Filters
        Try

            mResourceSchedules.Clear()
            Dim lInnerXML As String = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetResourceSchedules(mAgencyId, _
                                                 mClinicId, _
                                                 ctlDateRange.StartDate, _
                                                 ctlDateRange.EndDate)

            ' The service returns XML; the translator turns it into ResourceSchedule objects added
            ' to mResourceSchedules, which was cleared just before.
            mTranslator.fromXML(lInnerXML, mResourceSchedules)

            'manually run a join on AppointmentResource table to get resource name based
            'on resource Id.  Ideally should be done in the middle tier.
            For Each lResourceSchedule In mResourceSchedules
                ' A new single-condition filter per schedule, matching its AppointmentResourceId
                ' against the loaded resources.
                lFilters = New Filters
                lFilters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, _
                                    lResourceSchedule.AppointmentResourceId), ComparerType.Or)

                lResource = CType(mAppointmentResources.Search(lFilters), AppointmentResources)
                ' A schedule whose resource is not among the agency's resources keeps an empty
                ' ResourceName rather than failing.
                If lResource.Count > 0 Then
                    lResourceSchedule.ResourceName = lResource(0).Name
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            lFilters = Nothing
            lResource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Clears the resource selection, days, time range and weeks but leaves the date range, so
    ''' Apply can be repeated for the same period. Clearing the selection fires
    ''' SelectedValueChanged, which empties the grid.
    ''' </summary>
    Private Sub Reset() Implements IReset.Reset
        Try
            lstResource.SelectedIndex = -1
            ctlDaysSelection.ClearAll()
            ctlTimeRange.ClearAll()
            ctlWeeksSelection.ClearAll()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Checks every input and never stops at the first failure, so the user sees all problems at
    ''' once. If any rule was added, including an unexpected exception's message, the Finally block
    ''' throws FormVerificationException, which stops Save before anything reaches the service.
    ''' </summary>
    Private Sub Verify()
        mBrokenrules.Clear()
        Try

            mBrokenrules.Clear()

            ClearHalo()

            ' A SelectedIndex of -1 means no resource is selected; this check also guarantees Save
            ' has at least one id to send.
            If lstResource.SelectedIndex = -1 Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, mResourcemanager.GetString(CType(10502, Decimal)), "", "")
            End If

            Dim lStartTime As String
            Dim lEndTime As String
            Dim lStartTimeValid As DateTime = Nothing
            Dim lEndTimetimeValid As DateTime = Nothing

            lStartTime = ctlTimeRange.StartTime

            ' Removing the colons makes a field holding only its separators count as empty.
            If lStartTime.Replace(":", "").Length > 0 Then
                ' The first five characters hold hours and minutes; if they are blank the time is
                ' treated as missing, not as badly formatted.
                If lStartTime.Substring(0, 5).Replace(":", "").Trim.Length = 0 Then
                    mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                                mResourcemanager.GetString(CType(10032, Decimal)).Replace("{Control Label}", StartTimeColumnName), "", "")
                ElseIf lStartTime.Length <> 8 Then
                    mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                                    mResourcemanager.GetString(CType(10225, Decimal)), "", "")
                Else
                    Try
                        ' Parses the text, then rebuilds it as a two-digit "HH:mm" value, so only
                        ' hour and minute are kept. For example "02:30 PM" gives hour 14 and
                        ' minute 30, so "14:30". Because both times are built the same way, the
                        ' later comparison looks only at time of day.
                        lStartTimeValid = CType(Convert.ToDateTime(lStartTime).Hour.ToString.PadLeft(2, "0"c) + ":" + Convert.ToDateTime(lStartTime).Minute.ToString.PadLeft(2, "0"c), DateTime)
                    Catch ex As Exception
                        mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                                mResourcemanager.GetString(CType(10225, Decimal)), "", "")
                    End Try
                End If
            Else
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                                    mResourcemanager.GetString(CType(10032, Decimal)).Replace("{Control Label}", StartTimeColumnName), "", "")
            End If

            ' Same sequence of checks as for the start time, applied to the end time.
            lEndTime = ctlTimeRange.EndTime
            If lEndTime.Replace(":", "").Length > 0 Then
                If lEndTime.Substring(0, 5).Replace(":", "").Trim.Length = 0 Then
                    mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                                   mResourcemanager.GetString(CType(10032, Decimal)).Replace("{Control Label}", EndTimeColumnName), "", "")
                ElseIf lEndTime.Length <> 8 Then
                    mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                                mResourcemanager.GetString(CType(10225, Decimal)), "", "")
                Else
                    Try
                        lEndTimetimeValid = CType(Convert.ToDateTime(lEndTime).Hour.ToString.PadLeft(2, "0"c) + ":" + Convert.ToDateTime(lEndTime).Minute.ToString.PadLeft(2, "0"c), DateTime)
                    Catch ex As Exception
                        mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                                    mResourcemanager.GetString(CType(10225, Decimal)), "", "")
                    End Try
                End If
            Else
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                                    mResourcemanager.GetString(CType(10032, Decimal)).Replace("{Control Label}", EndTimeColumnName), "", "")
            End If

            'Compare start time and end time
            If lStartTimeValid > lEndTimetimeValid Then
                ' If either time failed to parse, its variable keeps the default DateTime value,
                ' and the comparison is made against that.
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                mResourcemanager.GetString(CType(10226, Decimal)), "", "")
            End If


            ' An empty SelectedWeeks or SelectedDays string means no week or no day was ticked.
            If ctlWeeksSelection.SelectedWeeks = String.Empty Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                mResourcemanager.GetString(CType(10215, Decimal)), "", "")
            End If


            If ctlDaysSelection.SelectedDays = String.Empty Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                mResourcemanager.GetString(CType(10216, Decimal)), "", "")
            End If

            ' A default (Nothing) DateTime is how the date range control reports a date that was
            ' not entered.
            If ctlDateRange.StartDate = CType(Nothing, DateTime) Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                mResourcemanager.GetString(CType(10032, Decimal)).Replace("{Control Label}", "Apply From Date"), "", "")
            End If


            If ctlDateRange.EndDate = CType(Nothing, DateTime) Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                               mResourcemanager.GetString(CType(10032, Decimal)).Replace("{Control Label}", "Apply To Date"), "", "")
            End If

            ' The past-date check only runs once a start date exists, so a missing date yields
            ' just the missing-date message.
            If Not ctlDateRange.StartDate = CType(Nothing, DateTime) AndAlso ctlDateRange.StartDate < DateTime.Today Then
                mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                mResourcemanager.GetString(CType(10155, Decimal)), "", "")
            End If

            If Not ctlDateRange.EndDate = CType(Nothing, DateTime) Then
                ' The end date may be at most one year from today; for example, on 10 March the
                ' latest accepted end date is 10 March of the next year.
                If ctlDateRange.EndDate > CType(DateTime.Today.AddYears(1), Date) Then
                    mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                    mResourcemanager.GetString(CType(10211, Decimal)), "", "")
                End If
            End If


            ' Runs when at least one date is set. With a start date of today and no end date, the
            ' end is the default value, which is below the start, so this rule fires as well as
            ' the missing-date rule.
            If (Not ctlDateRange.StartDate = CType(Nothing, DateTime)) Or (Not ctlDateRange.EndDate = CType(Nothing, DateTime)) Then
                If ctlDateRange.EndDate < ctlDateRange.StartDate Then
                    mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                    mResourcemanager.GetString(CType(10210, Decimal)), "", "")
                End If
            End If

        Catch ex As Exception
            ' Any exception during the checks is turned into one more broken rule using its
            ' message, so it also reaches the user through the verification exception.
            mBrokenrules.Add(Rule.LevelTypeEnum.Mandatory, _
                                        ex.Message, "", "")
        Finally
            ' Throwing from Finally means the exception is raised on both the normal and the
            ' exception path whenever a rule was added.
            If mBrokenrules.Count > 0 Then
                Throw New FormVerificationException(mBrokenrules)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Validates the inputs, sends the definition to the calendar service, shows the log the
    ''' service returns in a modal window, then reloads the schedules. Any exception, including a
    ''' verification failure, is rethrown to the button handler that called it.
    ''' </summary>
    Private Sub Save()
        Dim lResourceIds As New StringBuilder
        Dim lLog As New Log
        Dim lCallingLog As New frmViewLog
        Try

            Verify()

            ' Builds a comma-separated id list; with ids 3 and 7 the builder holds "3,7," and the
            ' trailing comma is removed below, giving "3,7".
            For Each lResource As AppointmentResource In lstResource.SelectedItems
                lResourceIds.Append(lResource.AppointmentResourceId)
                lResourceIds.Append(",")
            Next

            Dim ResourceIds As String = lResourceIds.ToString
            ' Safe to trim one character because Verify has already ensured at least one resource
            ' is selected.
            ResourceIds = ResourceIds.Substring(0, ResourceIds.Length - 1)

            ' A timeout of -1 removes the time limit for this call, which can create many schedule
            ' entries in one request.
            WIC.ServiceAgents.ServiceInstance.CalendarServices.Timeout = -1

            Dim lInnerXML As String = WIC.ServiceAgents.ServiceInstance.CalendarServices.DefineResourceSchedules(mAgencyId, _
                                             mClinicId, _
                                             ctlDateRange.StartDate, _
                                             ctlDateRange.EndDate, _
                                             ctlWeeksSelection.SelectedWeeks, _
                                             ctlDaysSelection.SelectedDays, _
                                             Utilities.ConvertTimeToString(CType(ctlTimeRange.StartTime, Date)), _
                                             Utilities.ConvertTimeToString(CType(ctlTimeRange.EndTime, Date)), _
                                             ResourceIds)


            ' A new translator is created for the log so the parse does not reuse the instance
            ' that filled mResourceSchedules.
            mTranslator = New Translator

            mTranslator.FromXML(lInnerXML, lLog)
            ' Set only after the service has returned and its log has been parsed, so a
            ' verification or service failure leaves Flag unchanged.
            Flag = True
            lCallingLog.TextToDisplay = lLog.ToString
            lCallingLog.Text = "Event Log - " + Me.Text
            lCallingLog.CallingModule = CallingModuleTypeEnum.ResourceSchedule
            lCallingLog.CallingProcess = "H"
            lCallingLog.AgencyId = mAgencyId
            lCallingLog.ClinicId = mClinicId
            ' Modal, so the schedule reload waits until the user closes the log window.
            lCallingLog.ShowDialog()
            ' Reloads so the newly defined schedules appear once the grid is next bound.
            LoadResoureSchedules()
        Catch ex As Exception
            Throw ex
        Finally
            lLog = Nothing
            lCallingLog.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds one read-only table style with four columns, each a quarter of the grid's width,
    ''' mapped to the ResourceSchedule properties named in the column constants.
    ''' </summary>
    Private Sub GridTableStyle()
        Dim lGridTableStyle As New DataGridTableStyle

        Try
            'ResourceSchedules - file generated name of ResourceSchedules.Pluralized
            lGridTableStyle.MappingName = "ResourceSchedules"
            ' Row headers are hidden and the whole style is read-only, so the grid is used for
            ' display only.
            lGridTableStyle.RowHeadersVisible = False
            lGridTableStyle.ReadOnly = True

            GuiUtils.AddColumnToTableStyle(lGridTableStyle, ResourceColumn, _
                                  ResourceColumnName, CInt(dgResSchedules.Width / 4), _
                                  "", HorizontalAlignment.Left, False)

            GuiUtils.AddColumnToTableStyle(lGridTableStyle, DateColumn, _
                                 DateColumnName, CInt(dgResSchedules.Width / 4), _
                                 "", HorizontalAlignment.Left, False)

            GuiUtils.AddColumnToTableStyle(lGridTableStyle, StartTimeColumn, _
                                  StartTimeColumnName, CInt(dgResSchedules.Width / 4), _
                                 "", HorizontalAlignment.Left, False)

            GuiUtils.AddColumnToTableStyle(lGridTableStyle, EndTimeColumn, _
                                 EndTimeColumnName, CInt(dgResSchedules.Width / 4), _
                                    "", HorizontalAlignment.Left, False)


            ' The style is added before AllowSorting is switched off; the change still applies
            ' because the style object is the one the grid holds.
            dgResSchedules.TableStyles.Add(lGridTableStyle)
            dgResSchedules.AllowNavigation = False
            lGridTableStyle.AllowSorting = False
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub frmDefineResourceSchedules_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.AppExe, HelpIntegration.MainExecutableModeEnum.Normal)
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from mResourceSchedules for every selected resource. The handler detaches
    ''' itself while working, because rebinding the list in Finally would raise this event again,
    ''' and reattaches itself at the end whatever happens.
    ''' </summary>
    Private Sub lstResource_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResource.SelectedValueChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            RemoveHandler lstResource.SelectedValueChanged, AddressOf Me.lstResource_SelectedValueChanged
            Dim lResourceSchedulesDisplay As New ResourceSchedules
            Dim lFilters As Filters
            For Each objItem As AppointmentResource In lstResource.SelectedItems

                lFilters = New Filters
                lFilters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, _
                                    objItem.AppointmentResourceId), ComparerType.Or)

                For Each lResourceSchedule As ResourceSchedule In CType(mResourceSchedules.Search(lFilters), BusinessObjectCollection)
                    ' Times that contain neither AM nor PM are converted and written back onto the
                    ' shared schedule object, so a later selection only converts them again if
                    ' they still lack AM or PM.
                    If lResourceSchedule.StartTime.IndexOf("AM") = -1 And lResourceSchedule.StartTime.IndexOf("PM") = -1 Then
                        lResourceSchedule.StartTime = Utilities.ConvertStringToTime(lResourceSchedule.StartTime).ToString
                    End If
                    If lResourceSchedule.EndTime.IndexOf("AM") = -1 And lResourceSchedule.EndTime.IndexOf("PM") = -1 Then
                        lResourceSchedule.EndTime = Utilities.ConvertStringToTime(lResourceSchedule.EndTime).ToString
                    End If
                    lResourceSchedulesDisplay.Add(lResourceSchedule)
                Next
            Next

            ' A new BindingContext and a new collection make the grid show exactly the current
            ' selection, with no position carried over from an earlier binding.
            dgResSchedules.BindingContext = New BindingContext()
            dgResSchedules.DataSource = lResourceSchedulesDisplay

            lResourceSchedulesDisplay = Nothing
            lFilters = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            ' When the selection is empty, the list is rebound and its selection cleared, which
            ' puts it back into its initial state.
            If lstResource.SelectedItems.Count = 0 Then
                'If no item is selected, then properly initialize the listbox and list of resource
                With Me.lstResource
                    .BindingContext = New BindingContext()
                    .DataSource = mAppointmentResources
                    .ValueMember = "AppointmentResourceId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            End If
            ' Always reattached, including after an exception, so later selection changes still
            ' refresh the grid.
            AddHandler lstResource.SelectedValueChanged, AddressOf lstResource_SelectedValueChanged
        End Try

    End Sub

    ''' <summary>
    ''' Saves and closes the dialog with OK on success; a failure is reported and the form stays
    ''' open for correction.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Save()

            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Drops the form's references to its working objects when it closes.
    ''' </summary>
    Private Sub frmDefineResourceSchedules_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mTranslator = Nothing
        mResourcemanager = Nothing
        mAppointmentResources = Nothing
        mResourceSchedules = Nothing
        mBrokenrules = Nothing
    End Sub

    ''' <summary>
    ''' Saves without closing, then clears the inputs apart from the date range so another
    ''' definition can be entered.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Save()
            ' Only reached when Save succeeds, so a failed save keeps the user's inputs.
            Reset()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposes the form without saving; Flag keeps whatever earlier Apply clicks set.
        Dispose()
    End Sub


    Private Sub frmDefineResourceSchedules_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Pressing Enter anywhere on the form behaves like clicking OK.
        If Asc(e.KeyChar) = CType(EnterKey, Double) Then
            btnOK_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' When a from-date is entered and no to-date is set yet, the to-date is filled with the same
    ''' date, giving a one-day range the user can widen.
    ''' </summary>
    Private Sub CtlDateRange_FromDateChanged() Handles ctlDateRange.FromDateChanged
        'assign end with start date if n/a
        If Not CType(ctlDateRange.StartDate, DateTime) = CType(Nothing, DateTime) And CType(ctlDateRange.EndDate, DateTime) = CType(Nothing, DateTime) Then
            ctlDateRange.EndDate = CType(ctlDateRange.StartDate, DateTime)
        End If
    End Sub

#End Region


End Class
