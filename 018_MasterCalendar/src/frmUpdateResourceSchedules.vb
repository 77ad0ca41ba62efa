' A dialog for adding or editing one resource's schedule window on a single date, working from the
' ResourceSchedule the caller assigns before showing it. On load, Initialize picks add or edit
' mode and fills the time-range control. On OK, Verify collects broken rules and throws them all
' at once. Only if it passes is the schedule sent to the calendar service as XML. The service's
' reply then replaces mResourceSchedule, so the caller reads the saved record back through the
' ResourceSchedule property.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports Ralrivel
Imports Ralrivel.Calendar
Imports Ralrivel.ServiceAgents

Partial Public Class frmUpdateResourceSchedules
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " properties "
    ''' <summary>
    ''' Must be set before the form loads: Initialize, Verify and btnOk_Click all read its times,
    ''' AgencyId, ClinicId, AvailabilityDate and AppointmentResourceId.
    ''' </summary>
    Private mResourceSchedule As ResourceSchedule
    Public Property ResourceSchedule() As ResourceSchedule
        Get
            Return mResourceSchedule
        End Get
        Set(ByVal Value As ResourceSchedule)
            mResourceSchedule = Value
        End Set
    End Property
#End Region


#Region "Member Functions"

    ''' <summary>
    ''' Every failed check is added to mBrokenRules instead of stopping at the first one. The
    ''' Finally block throws them together, so the user sees every problem in one message.
    ''' </summary>
    Private Sub Verify()
        ' Verifies that all the fields are populated and valid
        ' Throws a Verification Exception if it fails, otherwise returns nothing
        Dim thisResourceManager As New WIC.Common.ResourceManager
        Dim starttime As String
        Dim missingdata As Boolean
        Dim objTranslator As New DataAccess.Translator
        Dim exp As Exception
        Dim bolTimeRangeExists As Boolean
        Try

            ' The rules collection lives for the whole form, so entries from an earlier OK click
            ' are cleared here.
            mBrokenRules.Clear()
            ClearHalo()

            ' With the colons removed, a value that holds only separators counts as empty, not
            ' just a truly blank one.
            starttime = CtlTimeRange.StartTime.Replace(":", "")
            If starttime = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, thisResourceManager.GetString(10032D).Replace("{Control Label}", "Start Time"), CtlTimeRange.Tag, "")
                missingdata = True
            End If
            starttime = CtlTimeRange.EndTime.Replace(":", "")
            If starttime = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, thisResourceManager.GetString(10032D).Replace("{Control Label}", "End Time"), CtlTimeRange.Tag, "")
                missingdata = True
            End If

            ' Ordering is only checked once both times are present, because CDate on a blank value
            ' would throw.
            If Not missingdata Then
                Try
                    If CDate(CtlTimeRange.StartTime.Trim) > CDate(CtlTimeRange.EndTime.Trim) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, thisResourceManager.GetString(10226D), "", CtlTimeRange.Tag)
                        missingdata = True
                    End If
                Catch exp
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, thisResourceManager.GetString(10225D), "", CtlTimeRange.Tag)
                    missingdata = True
                End Try
            End If
            'DO the Cross check of business hours only if all the values are there.
            If Not missingdata Then
                Dim businessHours As New WIC.Calendar.BusinessHours
                ' Business hours are fetched for one day: AvailabilityDate is passed as both the
                ' start and end of the range.
                objTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetBusinessHours(mResourceSchedule.AgencyId, mResourceSchedule.ClinicId, mResourceSchedule.AvailabilityDate, mResourceSchedule.AvailabilityDate), businessHours)

                If CalendarUtils.IsValidBusinessHourRange(businessHours, WIC.Common.Utilities.ConvertTimeToString(CDate(CtlTimeRange.StartTime)), WIC.Common.Utilities.ConvertTimeToString(CDate(CtlTimeRange.EndTime))) = False Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, thisResourceManager.GetString(10504D), "", CtlTimeRange.Tag)
                End If
            End If

            'DO the Cross check for existing Resource Schedules
            If Not missingdata Then
                ' Only an existing schedule has stored times, so for a new schedule there is
                ' nothing to shrink and this check is skipped.
                If CtlTimeRange.StartTime.Trim.Length > 0 AndAlso CtlTimeRange.EndTime.Trim.Length > 0 AndAlso mResourceSchedule.StartTime <> String.Empty AndAlso mResourceSchedule.EndTime <> String.Empty Then
                    Dim intCurrentStartTime As String
                    Dim intCurrentEndTime As String
                    Dim intNewStartTime As String
                    Dim intNewEndTime As String

                    intCurrentStartTime = String.Empty
                    intCurrentEndTime = String.Empty
                    intCurrentStartTime = WIC.Common.Utilities.ConvertTimeToString(CDate(mResourceSchedule.StartTime))
                    intCurrentEndTime = WIC.Common.Utilities.ConvertTimeToString(CDate(mResourceSchedule.EndTime))
                    intNewStartTime = WIC.Common.Utilities.ConvertTimeToString(CDate(CtlTimeRange.StartTime.Trim))
                    intNewEndTime = WIC.Common.Utilities.ConvertTimeToString(CDate(CtlTimeRange.EndTime.Trim))

                    With mResourceSchedule
                        ' These compare the converted time strings as integers to find the parts
                        ' of the old window that the new one drops. For example, old 08:00–17:00
                        ' and new 09:00–16:00 queries 08:00–09:00 here and 16:00–17:00 below.
                        ' Widening the window queries nothing.
                        If Convert.ToInt32(intCurrentStartTime) < Convert.ToInt32(intNewStartTime) Then
                            bolTimeRangeExists = WIC.ServiceAgents.ServiceInstance.CalendarServices.AppointmentsScheduledForResourceDateTime(.AgencyId, .ClinicId, .AvailabilityDate, .AppointmentResourceId, True, intCurrentStartTime, intNewStartTime)
                        End If

                        ' The second query only runs if the first found no appointments, since one
                        ' hit is enough to add the rule.
                        If Convert.ToInt32(intCurrentEndTime) > Convert.ToInt32(intNewEndTime) AndAlso Not bolTimeRangeExists Then
                            bolTimeRangeExists = WIC.ServiceAgents.ServiceInstance.CalendarServices.AppointmentsScheduledForResourceDateTime(.AgencyId, .ClinicId, .AvailabilityDate, .AppointmentResourceId, True, intNewEndTime, intCurrentEndTime)
                        End If

                        If bolTimeRangeExists Then
                            ' The resource text is reworded in place so that it refers to the
                            ' trimmed time period rather than the whole date.
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, thisResourceManager.GetString(20090D).Replace("for this date", "during the adjusted time period"), "", "")
                        End If
                    End With

                End If
            End If
        Catch exp
            ' An unexpected failure, such as a service call throwing, is reported as a broken rule
            ' with its message, so it reaches the user through the same verification exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, exp.Message, "", "")
        Finally
            thisResourceManager = Nothing
            ' Throwing from Finally means any rule, whether validation or caught exception, stops
            ' btnOk_Click before it saves.
            If mBrokenRules.Count > 0 Then Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End Try

    End Sub

    ''' <summary>
    ''' An empty start or end time marks add mode. btnOk_Click makes the same decision, but tests
    ''' the trimmed values.
    ''' </summary>
    Private Sub Initialize()
        ' Initializes the form
        ' Populates it with the initial values from mResourceSchedule

        If mResourceSchedule.StartTime = String.Empty Or mResourceSchedule.EndTime = String.Empty Then
            Me.Text = FormTitleAdd
        Else
            CtlTimeRange.StartTime = mResourceSchedule.StartTime.Trim
            CtlTimeRange.EndTime = mResourceSchedule.EndTime.Trim
            Me.Text = FormTitleUpdate
        End If

    End Sub

#End Region

#Region " class member declarations "
    ''' <summary>
    ''' Reused across OK clicks and released when the form closes.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
#End Region

#Region " Form Constants "
    Private Const FormTitleAdd As String = "Add Resource Schedules"
    Private Const FormTitleUpdate As String = "Edit Resource Schedules"
#End Region

#Region " Form Events "
    Private Sub frmUpdateResourceSchedules_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is built from the application's base directory.
        HelpProvider1.HelpNamespace = (System.AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.HhsCalendar, WIC.Common.HelpIntegration.MainExecutableModeEnum.Help))
        Dim thisResourceManager As New WIC.Common.ResourceManager
        Try
            Me.Icon = thisResourceManager.GetIcon(4049D)
            ' If mResourceSchedule was never assigned, the failure is handled and shown here, and
            ' the form stays open with a blank title.
            Initialize()

        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            thisResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor

        Dim newrs As ResourceSchedule
        Dim strResults As String = String.Empty
        Dim strBizHourStartTime As String
        Dim strBizHourEndTime As String

        Dim objTranslator As New DataAccess.Translator
        Try
            ' Throws FormVerificationException when any rule is broken. The Catch below shows it
            ' and leaves the dialog open, with DialogResult unset.
            Verify()
            'Save The Resource schedule for the current Clinic
            Dim strExistingStartTime As String = String.Empty
            If mResourceSchedule.StartTime.Trim = String.Empty Or mResourceSchedule.EndTime.Trim = String.Empty Then
                ' if the start and end time are empty then we are adding a new record for the clinic
                newrs = New ResourceSchedule
                newrs.StartTime = WIC.Common.Utilities.ConvertTimeToString(CDate(CtlTimeRange.StartTime))
                newrs.EndTime = WIC.Common.Utilities.ConvertTimeToString(CDate(CtlTimeRange.EndTime))
                newrs.ClinicId = mResourceSchedule.ClinicId
                newrs.AgencyId = mResourceSchedule.AgencyId
                newrs.AppointmentResourceId = mResourceSchedule.AppointmentResourceId
                newrs.AvailabilityDate = mResourceSchedule.AvailabilityDate
                ' Both branches send AvailabilityColumns as 1 whatever value was held before.
                newrs.AvailabilityColumns = 1
                objTranslator.toXML(newrs, strResults)
                strResults = WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveResourceSchedule(strResults, strExistingStartTime)
                ' The reply from the service is parsed into a fresh object, so the property
                ' returns what the service saved rather than what was sent.
                mResourceSchedule = New ResourceSchedule
                objTranslator.fromXML(strResults, mResourceSchedule)

            Else
                'When the times were updated do the Update
                If mResourceSchedule.StartTime <> String.Empty Then
                    ' Taken from the old start time before it is overwritten two lines down; after
                    ' that the previous value is lost.
                    strExistingStartTime = WIC.Common.Utilities.ConvertTimeToString(CDate(mResourceSchedule.StartTime))
                End If
                strBizHourStartTime = WIC.Common.Utilities.ConvertTimeToString(CDate(CtlTimeRange.StartTime))
                strBizHourEndTime = WIC.Common.Utilities.ConvertTimeToString(CDate(CtlTimeRange.EndTime))
                mResourceSchedule.StartTime = strBizHourStartTime.Trim
                mResourceSchedule.EndTime = strBizHourEndTime.Trim
                mResourceSchedule.AvailabilityColumns = 1
                objTranslator.toXML(mResourceSchedule, strResults)
                strResults = WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveResourceSchedule(strResults, strExistingStartTime)
                mResourceSchedule = New ResourceSchedule
                objTranslator.fromXML(strResults, mResourceSchedule)

            End If

            ' Setting DialogResult closes a modal dialog and tells the caller the save succeeded.
            Me.DialogResult = DialogResult.OK
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            objTranslator = Nothing
            newrs = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves mResourceSchedule exactly as the caller passed it, since nothing is
        ' changed before Verify and the save.
        Me.DialogResult = DialogResult.Cancel
        Me.Dispose()
    End Sub

    Private Sub frmUpdateResourceSchedules_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Drops the rules collection as the form closes.
        mBrokenRules = Nothing
    End Sub
#End Region

End Class
