' Asks the calendar services to reschedule the appointments in a time window on one clinic's date
' to another clinic's date, after checking the request locally and against those services.
' AgencyId must be set before the form loads, because Load calls Initialize, which fills both
' clinic lists for that agency and sets the notice printing options from the user's printer
' settings. Pressing OK, or Enter, runs Verify, which throws a FormVerificationException carrying
' every collected rule when anything fails. Only if Verify returns does btnOK_Click call the
' reschedule service, optionally show the appointment notice dialog, and hand the result to
' DisplayLog.
Imports WIC.Common
Imports WIC.Calendar
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.Windows.Common

Namespace WIC.Windows.Calendar
''' <summary>
''' Shown modally; the caller can read DialogResult, which is set to OK only after a reschedule call
''' has returned and its log has been displayed.
''' </summary>
Public Class frmRescheduleBlockOfAppointments

#Region "Fields"
    ''' <summary>
    ''' Nothing until the AgencyId property is set, so it must be assigned before the form is shown
    ''' and Load runs.
    ''' </summary>
    Private mAgencyId As String
    ''' <summary>
    ''' Business days and hours for the from and to clinic on their chosen dates, overwritten by
    ''' each Verify run that gets past the local checks.
    ''' </summary>
    Private mFromBusinessDays As BusinessDays
    Private mToBusinessDays As BusinessDays
    Private mFromClinicBusinessHours As BusinessHours
    Private mToClinicBusinessHours As BusinessHours
    Private mResourcemanager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
    Private Const WindowTitle As String = "Reschedule Block of Appointments"
    ''' <summary>
    ''' Compared with Asc(e.KeyChar) in the KeyPress handler; VB converts the string, so character
    ''' code 13, the carriage return sent by Enter, matches.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Public Properties"

    ''' <summary>
    ''' LoadClinics filters sites by this value, and every service call in Verify and btnOK_Click
    ''' passes it.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Called once from Load. With no standard printer configured, the Later option is forced and
    ''' both timing choices are locked; Load then disables both radios anyway until the notice box
    ''' is checked.
    ''' </summary>
    Private Sub Initialize()

        LoadClinics()
        If DefaultPrinterSet() = False Then
            rdoLater.Checked = True
            rdoLater.Enabled = False
            rdoNow.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Reads all service sites from the local reference cache, keeps those whose AgencyId equals
    ''' mAgencyId, and binds the result to both clinic combos. If none match, the combos stay
    ''' unbound and empty.
    ''' </summary>
    Private Sub LoadClinics()
        Dim mStringBuilderSiteName As System.Text.StringBuilder
        Dim mServiceSite As ServiceSite
        Dim mServiceSites As ServiceSites
        Dim mFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim mLocalReferenceData As WIC.LocalCache.LocalReferenceData

        Try
            mServiceSites = New ServiceSites
            mLocalReferenceData = New WIC.LocalCache.LocalReferenceData
            mFilters = New DRALENIA.BPDS.DataAccess.Filters

            mLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, mServiceSites, Nothing, False)
            mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mAgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            mServiceSites = mServiceSites.Search(mFilters)

            If mServiceSites.Count > 0 Then
                For Each mServiceSite In mServiceSites
                    ' Each site's Name becomes "Id - Name", e.g. id A12 and name Main give "A12 -
                    ' Main"; btnOK_Click relies on the " - " separator to recover the id from the
                    ' to-clinic text.
                    mStringBuilderSiteName = New System.Text.StringBuilder
                    With mStringBuilderSiteName
                        .Append(mServiceSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(mServiceSite.Name)
                    End With
                    mServiceSite.Name = mStringBuilderSiteName.ToString
                Next
                mStringBuilderSiteName = Nothing

                With cboFromClinic
                    ' Each combo gets its own BindingContext, so although both share one list,
                    ' choosing a clinic in one does not move the selection in the other.
                    .BindingContext = New BindingContext
                    .DataSource = mServiceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                End With

                With cboToClinic
                    .BindingContext = New BindingContext
                    .DataSource = mServiceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Validates in stages and reports all failures at once by throwing from Finally. Local checks
    ''' on times, clinics and dates run first; calendar service checks run only when no earlier rule
    ''' was added, then business hours only when both days are business days, then conflicts and
    ''' resources only when the hours passed, so each stage can assume the inputs the previous one
    ''' accepted. Returning normally means the reschedule may proceed.
    ''' </summary>
    Private Sub Verify()
        Dim mRules As Rules = New Rules
        Dim mResManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
        Dim mFromClinic As String = Convert.ToString(cboFromClinic.SelectedValue)
        Dim mToClinic As String = Convert.ToString(cboToClinic.SelectedValue)
        Dim mCurrentDate As Date = Date.Today
        Dim mStartTextTime As String = umeStart.Text
        Dim mEndTextTime As String = umeEnd.Text
        Dim mStartTime As Integer = 0
        Dim mEndTime As Integer = 0
        Dim mFromDate As System.DateTime
        Dim mToDate As System.DateTime
        Dim mRValue As Integer
        Try
            mRules.Clear()
            ClearHalo()

            ' The same clinic gives one id, e.g. "C1"; different ones give "C1,C2". When the
            ' service does not confirm them online, every other check is skipped and a single rule
            ' is raised.
            Dim mClinicList As String = IIf(mFromClinic = mToClinic, mFromClinic, mFromClinic & "," & mToClinic)

            If WIC.ServiceAgents.Instance.SystemServicesAgent().AreClinicsOnline(Me.mAgencyId, mClinicList) = True Then
                ' A DBNull or unconvertible value leaves the date at DateTime.MinValue, a Date
                ' variable's default, which the later checks treat as missing.
                If Not (uccFromDate.Value Is System.DBNull.Value) Then
                    Try
                        mFromDate = CDate(uccFromDate.Value)
                    Catch ex As Exception
                        mFromDate = System.DateTime.MinValue
                    End Try
                End If

                mRValue = 0
                If Not (uccToDate.Value Is System.DBNull.Value) Then
                    Try
                        mToDate = CDate(uccToDate.Value)
                    Catch ex As Exception
                        mToDate = System.DateTime.MinValue
                    End Try
                End If
                Dim mChangeTime As Boolean

                mChangeTime = False
                ' Times become HHMM integers. For example, "1:30 PM" loses its suffix, is padded
                ' to "01:30", becomes 130 and then 1330. A PM time in the 12 o'clock hour is not
                ' shifted, and an AM time in that hour drops to 00xx.
                If mStartTextTime.IndexOf("PM") > -1 Then
                    mChangeTime = True
                End If
                mStartTextTime = mStartTextTime.Replace("AM", "")
                mStartTextTime = mStartTextTime.Replace("PM", "")
                ' A single-digit hour such as "9:15" gets a leading zero, so removing the colon
                ' gives "0915", parsed as 915.
                If mStartTextTime.IndexOf(":") = 1 Then
                    mStartTextTime = "0" & mStartTextTime
                End If
                mStartTextTime = mStartTextTime.Replace(":", "").Trim
                mStartTextTime = mStartTextTime.Trim
                If mStartTextTime <> String.Empty Then
                    Try

                        mStartTime = Integer.Parse(mStartTextTime)

                        If mChangeTime AndAlso mStartTime < 1200 Then
                            mStartTime = mStartTime + 1200
                        ElseIf Not mChangeTime AndAlso mStartTime >= 1200 AndAlso mStartTime < 1300 AndAlso umeStart.Text.IndexOf("AM") > -1 Then
                            mStartTime = mStartTime - 1200
                        End If
                        mChangeTime = False
                    Catch ex As Exception
                        ' Unparsable text adds a rule tagged to the start control and leaves
                        ' mStartTime at 0.
                        mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10225D), "", CStr(umeStart.Tag))
                    End Try
                End If

                If mEndTextTime.IndexOf("PM") > -1 Then
                    mChangeTime = True
                End If
                mEndTextTime = mEndTextTime.Replace("AM", "")
                mEndTextTime = mEndTextTime.Replace("PM", "")
                If mEndTextTime.IndexOf(":") = 1 Then
                    mEndTextTime = "0" & mEndTextTime
                End If
                mEndTextTime = mEndTextTime.Replace(":", "").Trim
                mEndTextTime = mEndTextTime.Trim

                If mEndTextTime <> String.Empty Then
                    Try

                        mEndTime = Integer.Parse(mEndTextTime)

                        If mChangeTime AndAlso mEndTime < 1200 Then
                            mEndTime = mEndTime + 1200
                        ElseIf Not mChangeTime AndAlso mEndTime >= 1200 AndAlso mEndTime < 1300 AndAlso umeEnd.Text.IndexOf("AM") > -1 Then
                            mEndTime = mEndTime - 1200
                        End If
                    Catch ex As Exception
                        mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10225D), "", CStr(umeEnd.Tag))
                    End Try
                End If

                ' True only if time parsing added no rule; any required-field or ordering check
                ' below clears it, and it gates every calendar service call further down.
                Dim mChangeControlBackColor As Boolean = (mRules.Count = 0)
                If cboFromClinic.Text.Trim = String.Empty Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10032D).Replace("{Control Label}", "Reschedule From Clinic"), "", CType(cboFromClinic.Tag, String))
                    mChangeControlBackColor = False

                End If
                If cboToClinic.Text.Trim = String.Empty Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10032D).Replace("{Control Label}", "Reschedule To Clinic"), "", CType(cboToClinic.Tag, String))
                    mChangeControlBackColor = False

                End If
                ' A missing date and a date before today are separate rules, so a past date is not
                ' also reported as missing.
                If mFromDate = System.DateTime.MinValue Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10032D).Replace("{Control Label}", "Reschedule From Date"), "", CType(uccFromDate.Tag, String))
                    mChangeControlBackColor = False

                ElseIf mFromDate < System.DateTime.Today Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10549D), "", CType(uccFromDate.Tag, String))
                    mChangeControlBackColor = False

                End If
                If mToDate = System.DateTime.MinValue Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10032D).Replace("{Control Label}", "Reschedule To Date"), "", CType(uccToDate.Tag, String))
                    mChangeControlBackColor = False

                ElseIf mToDate < System.DateTime.Today Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10549D), "", CType(uccToDate.Tag, String))
                    mChangeControlBackColor = False

                End If
                ' Ordering is judged only when both dates passed their own checks, so one bad date
                ' is not reported twice. Example: from the 10th of a month and to the 8th adds
                ' this rule.
                If mFromDate <> System.DateTime.MinValue AndAlso mFromDate >= System.DateTime.Today AndAlso mToDate <> System.DateTime.MinValue And mToDate >= System.DateTime.Today AndAlso mFromDate > mToDate Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10584D), "", CType(uccFromDate.Tag, String))
                    mChangeControlBackColor = False

                End If
                ' Tested after the suffix, colon and spaces were removed, so a mask holding only
                ' separators counts as empty.
                If mStartTextTime = String.Empty Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10032D).Replace("{Control Label}", "From Time"), "", CStr(umeStart.Tag))
                    mChangeControlBackColor = False

                End If
                If mEndTextTime = String.Empty Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10032D).Replace("{Control Label}", "To Time"), "", CStr(umeEnd.Tag))
                    mChangeControlBackColor = False

                End If
                ' HHMM integers compare in clock order: a start of 1330 and an end of 900 fail
                ' because 1330 > 900.
                If mStartTextTime <> String.Empty AndAlso mEndTextTime <> String.Empty AndAlso mStartTime > mEndTime Then
                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10226D), "", CType(umeStart.Tag, String))
                    mChangeControlBackColor = False
                End If

                If mChangeControlBackColor = True Then
                    If mStartTextTime <> String.Empty AndAlso mEndTextTime <> String.Empty AndAlso mFromDate <> System.DateTime.MinValue AndAlso mToDate <> System.DateTime.MinValue Then
                        Dim mValidDays As Boolean = True
                        Dim mValidHours As Boolean = True
                        Dim mScheduleListItemsFrom As ScheduleListItems
                        Dim mScheduleListItemsTo As ScheduleListItems
                        Dim mFilterType As DRALENIA.BPDS.DataAccess.Filters

                        ' Each query covers a single day; a zero count means that date is not a
                        ' business day for that clinic.
                        mFromBusinessDays = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetBusinessDays(Me.mAgencyId, mFromClinic, mFromDate, mFromDate)
                        mToBusinessDays = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetBusinessDays(Me.mAgencyId, mToClinic, mToDate, mToDate)

                        If mFromBusinessDays.Count <= 0 Then
                            mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10273D), "", CType(uccFromDate.Tag, String))
                            mValidDays = False

                        End If
                        If mToBusinessDays.Count <= 0 Then
                            mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10278D), "", CType(uccToDate.Tag, String))
                            mValidDays = False

                        End If

                        If mValidDays = True Then
                            mValidHours = True
                            ' The one time window is checked against both clinics' hours for their
                            ' own dates; failures for the from clinic are tagged to grpOldSchedule
                            ' and those for the to clinic to grpNewSchedule.
                            mFromClinicBusinessHours = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetBusinessHours(Me.mAgencyId, mFromClinic, mFromDate, mFromDate)
                            mToClinicBusinessHours = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetBusinessHours(Me.mAgencyId, mToClinic, mToDate, mToDate)
                            If mFromClinicBusinessHours.Count = 0 Then
                                mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10274D), "", CType(grpOldSchedule.Tag, String))
                                mValidHours = False

                            ElseIf mFromClinicBusinessHours.Count > 0 Then
                                If mFromClinicBusinessHours.IsValidBusinessHour(mStartTime) = False Then
                                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10275D), "", CType(grpOldSchedule.Tag, String))
                                    mValidHours = False

                                End If
                                If mFromClinicBusinessHours.IsValidBusinessHour(mEndTime) = False Then
                                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10276D), "", CType(grpOldSchedule.Tag, String))
                                    mValidHours = False

                                End If
                            End If

                            If mToClinicBusinessHours.Count = 0 Then
                                mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10277D), "", CType(grpNewSchedule.Tag, String))
                                mValidHours = False

                            Else
                                If mToClinicBusinessHours.IsValidBusinessHour(mStartTime) = False Then
                                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10279D), "", CType(grpNewSchedule.Tag, String))
                                    mValidHours = False

                                End If

                                If mToClinicBusinessHours.IsValidBusinessHour(mEndTime) = False Then
                                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10280D), "", CType(grpNewSchedule.Tag, String))
                                    mValidHours = False

                                End If
                            End If

                            If mValidHours = True Then
                                mFilterType = New DRALENIA.BPDS.DataAccess.Filters
                                ' Schedule items for each clinic on its own date only.
                                mScheduleListItemsFrom = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetScheduleListItems(Me.mAgencyId, mFromClinic, mFromDate, mFromDate)
                                mScheduleListItemsTo = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetScheduleListItems(Me.mAgencyId, mToClinic, mToDate, mToDate)

                                ' Keeps destination items lying wholly inside the window with an
                                ' empty GroupTopic; if any remain, verification fails with that
                                ' single rule and the resource check below is skipped.
                                mFilterType.Add(New DRALENIA.BPDS.DataAccess.Filter("StartTime", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqualTo, mStartTime), DRALENIA.BPDS.DataAccess.ComparerType.And)
                                mFilterType.Add(New DRALENIA.BPDS.DataAccess.Filter("EndTime", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqualTo, mEndTime), DRALENIA.BPDS.DataAccess.ComparerType.And)
                                mFilterType.Add(New DRALENIA.BPDS.DataAccess.Filter("GroupTopic", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ""), DRALENIA.BPDS.DataAccess.ComparerType.And)

                                mScheduleListItemsTo = mScheduleListItemsTo.Search(mFilterType)

                                If mScheduleListItemsTo.Count > 0 Then
                                    mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10564D), "", Me.cboToClinic.Tag.ToString().Trim)

                                Else
                                    Dim mValidDate As Boolean = False
                                    Dim mResourceSchedules As ResourceSchedules
                                    Dim mResourceFilters As DRALENIA.BPDS.DataAccess.Filters
                                    Dim mResourceId As String
                                    Dim mScheduleListItem As ScheduleListItem

                                    ' Resource schedules of the destination clinic over the whole
                                    ' from-to date range.
                                    mResourceSchedules = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetResourceSchedules(Me.mAgencyId, mToClinic, mFromDate, mToDate)

                                    ' Only schedule items on the from date that lie within the
                                    ' time window, the ones that are moved, are checked here.
                                    Dim mWindowFilters As New DRALENIA.BPDS.DataAccess.Filters
                                    mWindowFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StartTime", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqualTo, mStartTime), DRALENIA.BPDS.DataAccess.ComparerType.And)
                                    mWindowFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("EndTime", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqualTo, mEndTime), DRALENIA.BPDS.DataAccess.ComparerType.And)
                                    mScheduleListItemsFrom = mScheduleListItemsFrom.Search(mWindowFilters)
                                    ' Each item moved needs a destination resource schedule with
                                    ' the same AppointmentResourceId whose span covers it: an item
                                    ' 900 to 930 passes against a schedule 800 to 1200 but fails
                                    ' against 1000 to 1200. The loop stops at the first uncovered
                                    ' item, so at most one such rule is added.
                                    For Each mScheduleListItem In mScheduleListItemsFrom
                                        mResourceId = mScheduleListItem.AppointmentResourceId.ToString

                                        mResourceFilters = New DRALENIA.BPDS.DataAccess.Filters
                                        mResourceFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AppointmentResourceId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mResourceId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                                        mResourceFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StartTimeAsInt", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqualTo, mScheduleListItem.StartTime), DRALENIA.BPDS.DataAccess.ComparerType.And)
                                        mResourceFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("EndTimeAsInt", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqualTo, mScheduleListItem.EndTime), DRALENIA.BPDS.DataAccess.ComparerType.And)
                                        If Not mResourceSchedules.Contains(mResourceFilters) Then
                                            mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The resource is not defined in the clinic to which the appointment are being rescheduled", "", Me.cboToClinic.Tag.ToString().Trim)
                                            Exit For
                                        End If

                                    Next

                                End If
                            End If

                        End If
                    End If
                End If

            Else
                mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResManager.GetString(10563D), "", Me.cboToClinic.Tag.ToString().Trim)
            End If

        Catch ex As System.Net.WebException
            Throw
        Catch ex As Exception
            mRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Finally runs on every path, so collected rules always surface as one exception;
            ' btnOK_Click depends on this to stop before rescheduling.
            If mRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRules)
            End If
            mRules = Nothing
            mResManager = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the event log text and shows it modally in frmViewLog. The appointmentLog argument
    ''' only decides whether the completion line is added; its own text is not written. A completed
    ''' run reads like "Reschedule Block of Appointments to &lt;month name&gt; &lt;day&gt;,
    ''' &lt;year&gt; from 9:00 AM to 11:30 AM has Completed." with the times upper-cased.
    ''' </summary>
    Private Sub DisplayLog(ByVal appointmentLog As String)
        Dim mStringBuilder As System.Text.StringBuilder = New System.Text.StringBuilder
        Dim mfrmViewLog As WIC.Windows.Common.frmViewLog = New WIC.Windows.Common.frmViewLog
        Dim tempSTRBuilder As System.Text.StringBuilder = New System.Text.StringBuilder
        Try
            With mStringBuilder
                .Append("Reschedule Block of Appointments Event Log")
                .Append(ControlChars.NewLine)
                .Append("---------------------------------------------------------------------")
                .Append(ControlChars.NewLine)
                .Append(ControlChars.NewLine)
                If appointmentLog <> "" Then
                    .Append("Reschedule Block of Appointments to")
                    .Append(" ")
                    With tempSTRBuilder
                        ' The month number, 1 to 12, is passed as text to the local dictionary's
                        ' month-name list rather than formatted by the culture.
                        .Append(WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.MonthName, CDate(uccToDate.Value).Month.ToString, False))
                        .Append(" ")
                        .Append(CDate(uccToDate.Value).Day.ToString)
                        .Append(", ")
                        .Append(CDate(uccToDate.Value).Year.ToString)
                    End With

                    .Append(tempSTRBuilder.ToString)
                    .Append(" ")
                    .Append("from")
                    .Append(" ")
                    .Append(UCase(umeStart.Text.Trim))
                    .Append(" ")
                    .Append("to")
                    .Append(" ")
                    .Append(UCase(umeEnd.Text.Trim))
                    .Append(" ")
                    .Append("has Completed. ")
                    .Append(ControlChars.NewLine)
                End If

                mfrmViewLog.TextToDisplay = .ToString
                mfrmViewLog.Text = "Event Log – Reschedule Block of Appointments"
                mfrmViewLog.CallingModule = CallingModuleTypeEnum.ScheduleMaintenance
                mfrmViewLog.CallingProcess = "B"
                mfrmViewLog.AgencyId = Me.mAgencyId
                ' The viewer is given the from clinic's id, not the destination's.
                mfrmViewLog.ClinicId = cboFromClinic.SelectedValue.ToString
                mfrmViewLog.ShowDialog()
            End With
        Catch ex As Exception
            Throw ex
        Finally
            mStringBuilder = Nothing
            ' The viewer is disposed whether ShowDialog returned or threw.
            mfrmViewLog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' True when the current user's default settings hold a StandardPrinter entry with a non-empty
    ''' name; the first match ends the loop. If reading settings throws, HandleException reports it
    ''' and the function ends without a Return, giving VB's default False, so callers behave as if
    ''' no printer exists.
    ''' </summary>
    Private Function DefaultPrinterSet() As Boolean
        Dim securityManager As AuthenticationManager = New AuthenticationManager
        Dim mSettingsManager As SettingsManager = New SettingsManager
        Dim mUserSettings As UserSettings
        Dim mPrinterSetting As PrinterSetting
        Dim printerFound As Boolean

        Try
            'get user information from settings
            mUserSettings = mSettingsManager.GetSettings(securityManager.CurrentUser.UserId)
            For Each mPrinterSetting In mUserSettings.DefaultSettings.PrinterSettings
                If mPrinterSetting.PrinterType = PrinterType.StandardPrinter And mPrinterSetting.PrinterName <> "" Then
                    printerFound = True
                    Exit For
                End If
            Next
            Return printerFound
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            securityManager = Nothing
            mSettingsManager = Nothing
        End Try
    End Function

#End Region

#Region "Event Procedures"

    ''' <summary>
    ''' Loads clinics and printer state, then disables both notice-timing radios so they become
    ''' usable only through chkGenApptNotice. Errors go through HandleException and the form still
    ''' opens.
    ''' </summary>
    Private Sub frmRescheduleBlockOfAppointments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        ' The help file is resolved from the application base directory, one folder up.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
        Dim mIconResourceManager = New WIC.Common.ResourceManager()

        Try
            Me.Text = WindowTitle
            Me.Icon = mIconResourceManager.GetIcon(4109D)
            Initialize()
            rdoNow.Enabled = False
            rdoLater.Enabled = False
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
        mIconResourceManager = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checking the box selects Now and enables both radios only when a standard printer exists;
    ''' otherwise Later is forced and both stay locked. Unchecking disables both but keeps the last
    ''' choice, which btnOK_Click ignores because it tests the box first.
    ''' </summary>
    Private Sub chkGenApptNotice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGenApptNotice.CheckedChanged
        If chkGenApptNotice.Checked = True Then
            If DefaultPrinterSet() = True Then
                rdoNow.Checked = True
                rdoNow.Enabled = True
                rdoLater.Enabled = True
            Else
                rdoLater.Checked = True
                rdoNow.Enabled = False
                rdoLater.Enabled = False
            End If
        Else
            rdoNow.Enabled = False
            rdoLater.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Verify throws on any failure, which lands in HandleException, so no reschedule happens and
    ''' DialogResult stays unset, leaving the dialog open for corrections.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim mAppointment As Appointment
        Dim mAppointmentListItem As AppointmentListItem
        Dim mAppointmentListItems As AppointmentListItems
        Dim mLog As WIC.Common.Log

        Try
            Verify()

            ' All three branches make the same service call with the raw mask texts of the times,
            ' not the HHMM values Verify computed; only the Now branch passes True as the last
            ' argument and then opens the notice dialog.
            If chkGenApptNotice.Checked = True Then
                If rdoNow.Checked = True Then
                    mAppointmentListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent().RescheduleBlockOfAppointments(mAgencyId, cboFromClinic.SelectedValue.ToString(), cboToClinic.SelectedValue.ToString(), CDate(uccFromDate.Value), umeStart.Text, umeEnd.Text, CDate(uccToDate.Value), True)
                    Using mfrmGenerateAppointmentNotice = New frmGenerateAppointmentNotice
                        mfrmGenerateAppointmentNotice.AppointmentListItems = mAppointmentListItems
                        mfrmGenerateAppointmentNotice.AppointmentNoticeReportType = WIC.Windows.Calendar.AppointmentNoticeReportTypeEnum.anrNotice
                        mfrmGenerateAppointmentNotice.Mode = WIC.Windows.Calendar.FormModeEnum.fmReschedule
                        mfrmGenerateAppointmentNotice.ShowDialog()
                        ' On OK the notice form receives the destination clinic id and the list
                        ' again before the report is built.
                        If mfrmGenerateAppointmentNotice.DialogResult = DialogResult.OK Then
                            ' The text before the first " - " is the ServiceSiteId prepended in
                            ' LoadClinics, so "A12 - Main" yields "A12"; every combo entry carries
                            ' that separator.
                            mfrmGenerateAppointmentNotice.AppointmentRescheduleToClinic = Mid(cboToClinic.Text, 1, InStr(cboToClinic.Text, " - ", CompareMethod.Text) - 1)
                            mfrmGenerateAppointmentNotice.AppointmentListItems = mAppointmentListItems
                            mfrmGenerateAppointmentNotice.GenerateNoticeReport()
                        End If
                    End Using
                Else
                    mAppointmentListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent().RescheduleBlockOfAppointments(mAgencyId, cboFromClinic.SelectedValue.ToString(), cboToClinic.SelectedValue.ToString(), CDate(uccFromDate.Value), umeStart.Text, umeEnd.Text, CDate(uccToDate.Value), False)
                End If
            Else
                mAppointmentListItems = WIC.ServiceAgents.Instance.CalendarServicesAgent().RescheduleBlockOfAppointments(mAgencyId, cboFromClinic.SelectedValue.ToString(), cboToClinic.SelectedValue.ToString(), CDate(uccFromDate.Value), umeStart.Text, umeEnd.Text, CDate(uccToDate.Value), False)
            End If

            mLog = New WIC.Common.Log


            Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator

            Dim mlogResult As String = String.Empty
            Dim mXMLResquestDoc As String = String.Empty
            Dim mXMLResponseDoc As String = String.Empty
            ' mlogResult starts empty; DisplayLog adds its completion line only if
            ' WriteXMLResponse leaves it non-empty.
            mTranslator.WriteXMLResponse(mAppointmentListItems, mlogResult, mXMLResponseDoc, mXMLResquestDoc)

            DisplayLog(mlogResult)
            ' Reached only after the log viewer closes; this closes the modal form with OK.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            mAppointmentListItems = Nothing
            mAppointmentListItem = Nothing
            mAppointment = Nothing
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Enter pressed on the form acts as clicking OK, running the same Verify and reschedule path.
    ''' </summary>
    Private Sub frmRescheduleBlockOfAppointments_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = EnterKey Then
            Me.btnOK_Click(sender, e)
        End If
    End Sub
#End Region
End Class
End Namespace
