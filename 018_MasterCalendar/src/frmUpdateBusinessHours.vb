' Edits one business hour (a start and end time for one agency, clinic and business date) in a
' dialog that the caller fills through the BusinessHour and BusinessHours properties before
' showing it. On load, the form picks add or edit mode from whether the stored start and end times
' are both empty, then copies them into the two masked time boxes. Pressing OK runs Verify, which
' gathers every broken rule it finds and throws them together. These include bad times, overlap
' with the other business hours, and conflicts with resource schedules, classes and appointments
' fetched from the calendar service. Only when Verify passes does SaveBusinessHour send the
' changed object to the service and the dialog return OK.
#Region " Imports "

Imports WIC.Common
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms

#End Region

#Region " Namespace "

#End Region
#Region " Form Class "

Public Class frmUpdateBusinessHours
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region " Private Constants "
    Private Const FormTitleAdd As String = "Add Business Hours"
    Private Const FormTitleEdit As String = "Edit Business Hours"
#End Region

#Region " Private Class Level Variables - Information "

    ''' <summary>
    ''' Must be set by the caller before the form loads; StartTime and EndTime both empty marks an
    ''' add, and SaveBusinessHour overwrites both times with the entered ones.
    ''' </summary>
    Private mBusinessHour As WIC.Calendar.BusinessHour
    ''' <summary>
    ''' The intervals an added business hour is checked against for overlap; Verify walks it only
    ''' when adding.
    ''' </summary>
    Private mBusinessHours As WIC.Calendar.BusinessHours

#End Region

#Region " Private Class Level Variables - Other "

    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Collects every rule failure from one Verify pass; it is cleared at the start of each pass,
    ''' so messages never carry over between OK clicks.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules()

#End Region

#Region " Properties "

    Public Property BusinessHour() As WIC.Calendar.BusinessHour
        Get
            Return mBusinessHour
        End Get
        Set(ByVal Value As WIC.Calendar.BusinessHour)
            mBusinessHour = Value
        End Set
    End Property

    Public Property BusinessHours() As WIC.Calendar.BusinessHours
        Get
            Return mBusinessHours
        End Get
        Set(ByVal Value As WIC.Calendar.BusinessHours)
            mBusinessHours = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    '**********************************************************************************
    '* Private procedure which will be called when the form loads.                    *
    '**********************************************************************************
    Private Sub InitializeInterface()

        ' Created here and released again in the Load handler's Finally, which is why Verify
        ' builds its own.
        mResourceManager = New WIC.Common.ResourceManager
        Me.Icon = mResourceManager.GetIcon(4046D)

        ' Both stored times must be empty for an add; if only one is empty the form opens in edit
        ' mode with one box blank.
        If mBusinessHour.StartTime.Length = 0 And _
            mBusinessHour.EndTime.Length = 0 Then
            'This is an add action, since we don't have a start or end time.
            'We should load the empty form.
            Me.Text = FormTitleAdd
            Me.umeStartTime.Text = ""
            Me.umeEndTime.Text = ""
        Else
            Me.Text = FormTitleEdit
            Me.umeStartTime.Text = mBusinessHour.StartTime
            Me.umeEndTime.Text = mBusinessHour.EndTime
        End If

    End Sub

    '**********************************************************************************
    '* Private procedure to save information entered via the interface controls.      *
    '**********************************************************************************
    Private Sub SaveBusinessHour()

        Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim mXMLRequest As String
            Dim mOriginalBusinessHourStartTime As String
            mXMLRequest = String.Empty
            mOriginalBusinessHourStartTime = String.Empty

            'Get original start time and store it for later
            If Not mBusinessHour.StartTime = String.Empty Then
                ' Captured before the times are overwritten below, because the service call
                ' receives the stored start time alongside the new values; on an add it stays
                ' empty.
                mOriginalBusinessHourStartTime = Utilities.ConvertTimeToString(CDate(mBusinessHour.StartTime))
            End If
            'Get new start and end time set in BH object
            mBusinessHour.StartTime = Utilities.ConvertTimeToString(CDate(umeStartTime.Text.Trim))
            mBusinessHour.EndTime = Utilities.ConvertTimeToString(CDate(umeEndTime.Text.Trim))

            ' An existing record whose values are unchanged is not sent at all.
            If mBusinessHour.IsNew() Or mBusinessHour.PropertyValuesHaveChanged() Then
                mTranslator.toXML(mBusinessHour, mXMLRequest)
                mTranslator = New DRALENIA.BPDS.DataAccess.Translator
                ' The service reply is read back into mBusinessHour, so values it returns replace
                ' the ones just set.
                mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveBusinessHour(mXMLRequest, mOriginalBusinessHourStartTime), mBusinessHour)
            End If


        Catch ex As Exception
            Throw ex
        Finally
            mTranslator = Nothing
        End Try

    End Sub

    '**********************************************************************************
    '* Determine if a scheduled time lies inside the new hours or the stored hours.
    '**********************************************************************************
    Private Function IsWithinCheckedHours(ByVal pTime As Date) As Boolean
        ' Inclusive on both ends against the typed times; CDate throws on unparsable text, which
        ' Verify's Catch turns into a broken rule.
        If pTime >= CDate(umeStartTime.Text) And pTime <= CDate(umeEndTime.Text) Then
            Return True
        End If
        ' Falls back to the stored hours only when both stored times exist. Example: stored
        ' 08:00–17:00, new 09:00–17:00, a time of 08:30 fails the first test but passes this one.
        If mBusinessHour.StartTime.Length > 0 And mBusinessHour.EndTime.Length > 0 Then
            Return pTime >= CDate(mBusinessHour.StartTime) And pTime <= CDate(mBusinessHour.EndTime)
        End If
        Return False
    End Function

    '**********************************************************************************
    '* Determine if any resources are scheduled within the time being changed.
    '**********************************************************************************
    Private Function ResourcesSchedulesExist() As Boolean

        Dim mResourceSchedules As WIC.Calendar.ResourceSchedules = New WIC.Calendar.ResourceSchedules
        Dim mResult As Boolean
        Dim mXMLRequest As String
        Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim mToday As DateTime = DateTime.Today
            Dim mNextYear As DateTime = DateAdd(DateInterval.Year, 1, mToday)
            ' Schedules are fetched for the single business date, passed as both ends of the
            ' range.
            mXMLRequest = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetResourceSchedules(mBusinessHour.AgencyId, mBusinessHour.ClinicId, mBusinessHour.BusinessDate, mBusinessHour.BusinessDate)
            mTranslator.fromXML(mXMLRequest, mResourceSchedules)

            For Each mResourceSchedule As WIC.Calendar.ResourceSchedule In mResourceSchedules
                ' Only schedules whose start lies inside the new hours or the stored hours, both
                ' ends included, are examined.
                If IsWithinCheckedHours(CDate(Utilities.ConvertStringToTime(mResourceSchedule.StartTime))) Then
                    If Len(umeStartTime.Text) = 0 Then
                        mResult = True
                        Return mResult
                    End If
                    ' A schedule conflicts when it starts before the new start or ends later than
                    ' five minutes before the new end. Example: with a new end of 17:00, a
                    ' schedule ending 16:55 gives 17:00 and passes, while one ending 16:56 gives
                    ' 17:01 and is flagged. Likewise a schedule at 08:30 inside stored hours
                    ' 08:00–17:00 is flagged when the new start is 09:00.
                    If CDate(Utilities.ConvertStringToTime(mResourceSchedule.StartTime)) < CDate(umeStartTime.Text) Or DateAdd("n", 5, CDate(Utilities.ConvertStringToTime(mResourceSchedule.EndTime))) > CDate(umeEndTime.Text) Then
                        mResult = True
                        Return mResult
                    End If
                End If
            Next

            mResult = False
        Catch ex As Exception
            Throw ex
        Finally
            mTranslator = Nothing
        End Try
        Return mResult
    End Function

    '**********************************************************************************
    '* Determine if any classes are scheduled within the time being changed.
    '**********************************************************************************
    Private Function ClassSchedulesExist() As Boolean

        Dim mClassScheduleListItems As WIC.Calendar.ClassScheduleListItems = New WIC.Calendar.ClassScheduleListItems
        Dim mResult As Boolean
        Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            ' Each item's ClassTime is its start, and its Duration is added in minutes below to
            ' get its end.
            mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetClassSchedules(mBusinessHour.AgencyId, mBusinessHour.ClinicId, 0, mBusinessHour.BusinessDate), mClassScheduleListItems)

            For Each mClassScheduleListItem As WIC.Calendar.ClassScheduleListItem In mClassScheduleListItems
                ' Same rule as for resources: only classes starting inside the new hours or the
                ' stored hours, both ends included, are examined.
                If IsWithinCheckedHours(CDate(Utilities.ConvertStringToTime(mClassScheduleListItem.ClassTime))) Then
                    If Len(umeStartTime.Text) = 0 Then
                        mResult = True
                        Return mResult
                    End If
                    ' Unlike resources there is no five-minute margin: a class at 16:00 lasting 60
                    ' minutes ends at 17:00, so it is flagged when the new end is 16:30 but passes
                    ' when it is 17:00.
                    If CDate(Utilities.ConvertStringToTime(mClassScheduleListItem.ClassTime)) < CDate(umeStartTime.Text) Or DateAdd("n", mClassScheduleListItem.Duration, CDate(Utilities.ConvertStringToTime(mClassScheduleListItem.ClassTime))) > CDate(umeEndTime.Text) Then
                        mResult = True
                        Return mResult
                    End If
                End If
            Next

            mResult = False
        Catch ex As Exception
            Throw ex
        Finally
            mTranslator = Nothing
        End Try
        Return mResult
    End Function

    '**********************************************************************************
    '* Verify the information on the form.  Then prepare for save.                    *
    '**********************************************************************************
    Private Sub Verify()

        Try
            'Clear brokenrules collection
            mBrokenRules.Clear()

            ClearHalo()

            Dim mEnforceTimeChangeRules As Boolean
            Dim mAppointmentsExist As Boolean
            Dim mStartTimeIsGood As DateTime = Nothing
            Dim mEndTimeIsGood As DateTime = Nothing
            Dim mBHStartTime, mBHEndTime, mAdjustedStartTime, mAdjustedEndTime As String

            mResourceManager = New WIC.Common.ResourceManager

            ' Raw mode leaves out the mask's literal characters, so an untouched box counts as
            ' empty and gets the required-field message; otherwise the formatted Text must be
            ' exactly 8 characters before it is parsed.
            If Me.umeStartTime.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Start Time"), "", "StartTime")
            ElseIf Me.umeStartTime.Text.Trim.Length <> 8 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10225D), "", "StartTime")
            Else
                Try
                    mStartTimeIsGood = CDate(Me.umeStartTime.Value)
                Catch ex2 As Exception
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10225D), "", "StartTime")
                End Try
            End If
            If Me.umeEndTime.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "End Time"), "", "EndTime")
            ElseIf Me.umeEndTime.Text.Trim.Length <> 8 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10225D), "", "EndTime")
            Else
                Try
                    mEndTimeIsGood = CDate(Me.umeEndTime.Value)
                Catch ex2 As Exception
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10225D), "", "EndTime")
                End Try
            End If

            ' A DateTime still equal to Nothing, that is DateTime.MinValue, marks a box that
            ' failed a check above, so the cross-field rules below skip it.
            If mStartTimeIsGood <> Nothing And mEndTimeIsGood <> Nothing Then
                'Invalid business hours (Start Time is greater than End Time). Cannot continue processing.
                If Val(Utilities.ConvertTimeToString(CDate(Me.umeStartTime.Text.Trim))) > Val(Utilities.ConvertTimeToString(CDate(Me.umeEndTime.Text.Trim))) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10251D), "", "")
                    Exit Try
                End If
            End If

            mEnforceTimeChangeRules = True
            ' Only an edit whose entered times both equal the stored times skips the overlap and
            ' schedule checks; any add, or a change to either time, runs them.
            If mStartTimeIsGood <> Nothing And mEndTimeIsGood <> Nothing And mBusinessHour.StartTime.Length > 0 And mBusinessHour.EndTime.Length > 0 Then
                If CDate(Me.umeStartTime.Text.Trim) = CDate(mBusinessHour.StartTime) And _
                    CDate(Me.umeEndTime.Text.Trim) = CDate(mBusinessHour.EndTime) Then

                    'Exit the rule check for updating time because there is no change.
                    mEnforceTimeChangeRules = False
                End If
            End If

            'Only if the time has changed
            If mEnforceTimeChangeRules Then

                ' And binds tighter than Or, so the four pairs below read as four cases: new start
                ' strictly inside, new end strictly inside, new hours within the existing ones, or
                ' new hours enclosing them. Example: existing 08:00–12:00 rejects 11:00–13:00 but
                ' accepts 12:00–13:00, since a shared end point matches none of the cases.
                For Each mExistingBusinessHour As WIC.Calendar.BusinessHour In mBusinessHours
                    If mStartTimeIsGood <> Nothing And mEndTimeIsGood <> Nothing Then
                        ' Only an add is tested for overlap; in edit mode every item is skipped.
                        If mBusinessHour.StartTime.Length = 0 And mBusinessHour.EndTime.Length = 0 Then

                            'ADD ACTION
                            'Business Hours can not overlap other existing Business hours. Meaning, the start and end times can't be part of another Business Hours Interval.
                            If CDate(Me.umeStartTime.Text.Trim) > CDate(mExistingBusinessHour.StartTime) And CDate(Me.umeStartTime.Text.Trim) < CDate(mExistingBusinessHour.EndTime) Or _
                                CDate(Me.umeEndTime.Text.Trim) > CDate(mExistingBusinessHour.StartTime) And CDate(Me.umeEndTime.Text.Trim) < CDate(mExistingBusinessHour.EndTime) Or _
                                CDate(Me.umeStartTime.Text.Trim) >= CDate(mExistingBusinessHour.StartTime) And CDate(Me.umeEndTime.Text.Trim) <= CDate(mExistingBusinessHour.EndTime) Or _
                                CDate(Me.umeStartTime.Text.Trim) <= CDate(mExistingBusinessHour.StartTime) And CDate(Me.umeEndTime.Text.Trim) >= CDate(mExistingBusinessHour.EndTime) Then
                                'Invalid business hours (Overlap with another Business hours). Cannot continue processing.
                                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10250D), "", "")
                                ' One overlap is enough, so the message is added once however many
                                ' intervals collide.
                                Exit For
                            End If
                        End If
                    End If
                Next


                ' Both schedule checks run for adds and changed edits, and each adds its own
                ' message.
                If mStartTimeIsGood <> Nothing And mEndTimeIsGood <> Nothing Then

                    'Time change validations
                    'Determine if Resources are scheduled in the time being added.
                    If ResourcesSchedulesExist() Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10248D), "", "")
                    End If

                    'Determine if classs are scheduled in the time being added.
                    If ClassSchedulesExist() Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10249D), "", "")
                    End If
                End If
            End If

            'Check for appointments scheduled before the beginning and/or after the end of the day
            If Me.umeStartTime.Text.Trim.Length > 0 AndAlso Me.umeEndTime.Text.Trim.Length > 0 Then
                ' Runs in edit mode whether or not the times changed; an unchanged pair passes
                ' neither comparison below, so no service call is made.
                If mBusinessHour.StartTime <> String.Empty AndAlso mBusinessHour.EndTime <> String.Empty Then

                    'Determine which has changed.  If no pre-existing start and end exist then skip the whole check
                    mBHStartTime = Utilities.ConvertTimeToString(CDate(mBusinessHour.StartTime))
                    mBHEndTime = Utilities.ConvertTimeToString(CDate(mBusinessHour.EndTime))
                    mAdjustedStartTime = Utilities.ConvertTimeToString(CDate(Me.umeStartTime.Text.Trim))
                    mAdjustedEndTime = Utilities.ConvertTimeToString(CDate(Me.umeEndTime.Text.Trim))

                    ' Convert.ToInt32 throws if a converted string is not purely numeric, and the
                    ' Catch then records that message.
                    If Convert.ToInt32(mBHStartTime) < Convert.ToInt32(mAdjustedStartTime) Then
                        'if the start time is changed and moves up, and if there is an "orphaned" appointment scheduled between the old and the new hour, 
                        'notify before saving
                        mAppointmentsExist = WIC.ServiceAgents.ServiceInstance.CalendarServices.AppointmentsScheduledForDateTime(mBusinessHour.AgencyId, mBusinessHour.ClinicId, mBusinessHour.BusinessDate, mBHStartTime, mAdjustedStartTime)
                    End If

                    ' An end moved earlier is queried only when the start check found nothing, so
                    ' both moves together yield at most one message.
                    If Convert.ToInt32(mBHEndTime) > Convert.ToInt32(mAdjustedEndTime) Then
                        'if endtime is changed and moves down and orphaned appointments exist, notify
                        If Not mAppointmentsExist Then
                            mAppointmentsExist = WIC.ServiceAgents.ServiceInstance.CalendarServices.AppointmentsScheduledForDateTime(mBusinessHour.AgencyId, mBusinessHour.ClinicId, mBusinessHour.BusinessDate, mAdjustedEndTime, mBHEndTime)
                        End If
                    End If

                    If mAppointmentsExist Then
                        ' Replace only rewords the message if the resource string contains that
                        ' exact phrase; otherwise the stock text is shown.
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(20090D).Replace("for this date", "during the adjusted time period"), "", "")
                    End If

                End If
            End If


        Catch ex As Exception
            ' Any exception during the checks, such as a CDate failure on a box, becomes an error
            ' rule carrying its message instead of escaping.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Verify therefore either returns with no rules or raises one
            ' FormVerificationException holding all of them, which stops btnOk_Click before the
            ' save.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

#End Region

#Region " Event Handlers "

    '**********************************************************************************
    '* Event procedure for the forms load event.  Calls initializeInterface.          *
    '**********************************************************************************
    Private Sub frmUpdateBusinessHours_Load( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) _
    Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        ' The help file path joins the application's base directory to the path HelpIntegration
        ' returns for this program.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.MasterCalendar, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            ' Any failure, including a BusinessHour property left unset, goes to HandleException
            ' and the form stays open.
            InitializeInterface()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Released after setup in every case; Verify creates its own when OK is pressed.
            mResourceManager = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click

        Cursor = Cursors.WaitCursor

        Try
            ' Verify throws on any broken rule, so the save and the OK result happen only for
            ' input that passed every check.
            Verify()
            SaveBusinessHour()
            ' Setting DialogResult closes a modal dialog; after any exception it stays unset and
            ' the user can correct the times.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Closes the form without setting DialogResult, so nothing is saved.
        Me.Dispose()
    End Sub

    Private Sub frmUpdateBusinessHours_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        mResourceManager = Nothing
        mBrokenRules = Nothing

    End Sub

#End Region

End Class

#End Region
