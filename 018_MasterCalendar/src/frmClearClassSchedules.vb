' Lets the user clear group education class schedules for one clinic over a date range, narrowed
' by resource, topic, weeks and days. On load, Initialize fetches the clinic's class schedules
' from today through one year ahead. LoadResource and LoadEducationTopics then fill the two combo
' boxes with only the resources and class types those schedules use. OK and Apply both run Verify,
' which throws when any rule is broken, before ClearGroupClassSchedule calls the calendar service
' and shows the returned log. Apply then calls Reset to reload the lists and clear selections for
' another pass, while OK sets DialogResult.
#Region " NameSpaces "

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Calendar

#End Region

Public Class frmClearClassSchedules
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Implements WIC.Common.IReset

#Region " Constants "

    Private Const FormTitle As String = "Clear Group Education Classes"
    ''' <summary>
    ''' Compared with Asc(e.KeyChar) in the KeyPress handler, so this string is converted to a
    ''' number there; 13 is the carriage-return character code that the Enter key produces.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " properties "

    ''' <summary>
    ''' AgencyId, ClinicId and ClinicName must be set before the form loads, because Initialize and
    ''' Reset pass them straight to the calendar service and the service-site label.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal value As String)
            mClinicId = value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal value As String)
            mClinicName = value
        End Set
    End Property

#End Region

#Region " Variable "

    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    ''' <summary>
    ''' Holds the schedules for today through one year ahead, rebuilt by Initialize and Reset; both
    ''' combo loaders iterate it, so it must be filled before they run.
    ''' </summary>
    Private mClassSchedules As ClassSchedules
    ''' <summary>
    ''' Reused across Verify calls and cleared at the start of each, so rules from an earlier click
    ''' do not carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

#End Region

#Region " Initialize "

    Private Sub Initialize()

        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strSearch As String

        Try
            lblServiceSiteValue.Text = ClinicName
            mClassSchedules = New ClassSchedules

            ' The requested window runs from today to the same date next year, which matches the
            ' limits Verify later enforces on the chosen dates.
            strSearch = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetClassSchedules(AgencyId, ClinicId, 0, Today.Date, Today.Date.AddYears(1))
            objTranslator.fromXML(strSearch, mClassSchedules)

            ' These must run after fromXML, since both build their lists only from the schedules
            ' just loaded.
            LoadResource()
            LoadEducationTopics()

            CtlDateRange.uccFrom.NullDateLabel = ""
            CtlDateRange.uccTo.NullDateLabel = ""


        Catch ex As Exception

            ' Passes the error up to the Load handler, which reports it through HandleException.
            Throw (ex)

        Finally

            objTranslator = Nothing

        End Try

    End Sub

#End Region

#Region " LoadEducationTopics "

    Private Sub LoadEducationTopics()

        Dim objLocalRefData As New WIC.LocalCache.LocalReferenceData
        Dim objFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim objClassTypes As New WIC.Common.ClassTypes

        Try

            ' Reads every class type from the local reference cache; the loop below narrows them
            ' to the ones the loaded schedules use.
            objLocalRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ClassType, WIC.Common.Mapping.ClassTypeMapping.GetMappings, objClassTypes, Nothing, False)

            ' Adds one ClassTypeId equality term per schedule, joined by Or. For example,
            ' schedules with class types 3, 3 and 7 give the filter 3 Or 3 Or 7, so the search
            ' keeps types 3 and 7.
            For Each objClassSchedule As ClassSchedule In mClassSchedules

                objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClassTypeId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, objClassSchedule.ClassTypeId), DRALENIA.BPDS.DataAccess.ComparerType.Or)

            Next


            objClassTypes = objClassTypes.Search(objFilters)

            ' The combo is rebound only when at least one type matches; otherwise it keeps
            ' whatever data source it already had.
            If objClassTypes.Count > 0 Then
                With Me.cboTopic
                    ' Gives the combo its own binding context so its current position is not tied
                    ' to other bindings on the form.
                    .BindingContext = New BindingContext
                    .DataSource = objClassTypes
                    .ValueMember = "ClassTypeId"
                    .DisplayMember = "Topic"
                    ' Starts with no topic chosen; Verify reports index -1 as a missing topic.
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception

            Throw (ex)

        Finally

            objLocalRefData = Nothing
            objFilters = Nothing

        End Try


    End Sub

#End Region

#Region " Load Resource "

    Private Sub LoadResource()

        Dim mResources As New AppointmentResources
        Dim mResourcesVerified As New AppointmentResources
        Dim objResource As AppointmentResource
        Dim objFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim objLocalRefData As New WIC.LocalCache.LocalReferenceData

        Try

            objLocalRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.AppointmentResource, WIC.Calendar.Mapping.AppointmentResourceMapping.GetMappings, mResources, Nothing, False)

            objResource = Nothing

            objFilters = New DRALENIA.BPDS.DataAccess.Filters

            ' Each schedule gets a fresh single-term filter on its resource id, and the first
            ' matching cached resource is taken. objResource is cleared after each pass, so a
            ' schedule whose resource is not in the cache adds nothing.
            For Each obj As ClassSchedule In mClassSchedules

                objFilters = New DRALENIA.BPDS.DataAccess.Filters
                objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AppointmentResourceId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, obj.AppointmentResourceId), DRALENIA.BPDS.DataAccess.ComparerType.And)

                If mResources.Search(objFilters).Count > 0 Then

                    objResource = mResources.Search(objFilters).Item(0)

                End If

                If objResource IsNot Nothing Then
                    If mResourcesVerified.Contains(objFilters) = False Then
                        mResourcesVerified.Add(objResource)
                    End If
                End If

                objResource = Nothing

            Next

            With Me.cboResource
                .BindingContext = New BindingContext
                .DataSource = mResourcesVerified
                .ValueMember = "AppointmentResourceId"
                .DisplayMember = "Name"
            End With

        Catch ex As Exception

            Throw (ex)

        Finally

            objResource = Nothing
            ' Only drops the local variable; cboResource still holds the list as its DataSource.
            mResourcesVerified = Nothing
            objLocalRefData = Nothing

        End Try

    End Sub

#End Region

#Region " Varify "

    ''' <summary>
    ''' Collects every problem before failing so the user sees all of them together. It returns
    ''' normally only when no rule is broken; otherwise it throws a FormVerificationException
    ''' carrying the rules.
    ''' </summary>
    Private Sub Verify()

        Dim objRM As New ResourceManager

        Try

            mBrokenRules.Clear()
            ClearHalo()

            If Me.cboResource.SelectedIndex = -1 Then

                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10032D).Replace("{Control Label}", "Resource"), "", "Resource")


            End If

            If Me.cboTopic.SelectedIndex = -1 Then

                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10032D).Replace("{Control Label}", "Topic"), "", "Topic")


            End If

            If Me.CtlDateRange.StartDate = Nothing Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10032D).Replace("{Control Label}", "Apply From Date"))

            End If

            ' The start date may not be earlier than today. If today is day D, the end check below
            ' allows dates up to D plus one year, which is the same window Initialize loaded.
            If Me.CtlDateRange.StartDate <> Nothing Then

                If Me.CtlDateRange.StartDate < Today.Date Then

                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10155D))

                End If

            End If

            If Me.CtlDateRange.EndDate = Nothing Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10032D).Replace("{Control Label}", "Apply To Date"))

            End If

            If Me.CtlDateRange.EndDate <> Nothing Then

                If Me.CtlDateRange.EndDate > Today.Date.AddYears(1) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10211D))

                End If

            End If

            ' VB's And does not short-circuit, so both comparisons are evaluated; the date order
            ' is checked only when both dates are present.
            If Me.CtlDateRange.EndDate <> Nothing And Me.CtlDateRange.StartDate <> Nothing Then
                If Me.CtlDateRange.EndDate < Me.CtlDateRange.StartDate Then

                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10210D))

                End If

            End If


            ' At least one week and one day must be chosen, or the clear request would have no
            ' pattern to apply.
            If Me.CtlWeeksSelection.SelectedWeeks = String.Empty Then

                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10215D), "", "")


            End If

            If Me.CtlDaysSelection.SelectedDays = String.Empty Then

                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10216D), "", "")


            End If

            ' The server-side check runs only when both dates and both combos have values, so the
            ' service is never asked about an incomplete selection. A True result is recorded as a
            ' broken rule.
            If Me.CtlDateRange.StartDate <> Nothing And Me.CtlDateRange.EndDate <> Nothing And _
                    Not Me.cboResource.SelectedIndex = -1 And Not Me.cboTopic.SelectedIndex = -1 Then
                If WIC.ServiceAgents.ServiceInstance.CalendarServices.CheckClassSchedules(AgencyId, _
                        ClinicId, _
                        Me.CtlDateRange.StartDate, _
                        Me.CtlDateRange.EndDate, _
                        Me.cboResource.SelectedValue, _
                        Me.cboTopic.SelectedValue) = True Then

                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, objRM.GetString(10449D))

                End If

            End If


        Catch ex As Exception

            ' Any exception, including a service failure in the check above, becomes a rule, so it
            ' is reported through the same verification exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Bad, ex.Message)

        Finally

            objRM = Nothing

            ' Runs after both the normal path and the Catch path, so callers can rely on Verify
            ' throwing whenever a rule was added; that skips the clear step.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        End Try

    End Sub

#End Region

#Region " Reset "

    ''' <summary>
    ''' Repeats Initialize's load and then clears the topic, week and day selections. The date range
    ''' is left as entered. There is no Try block, so failures surface in the Apply handler.
    ''' </summary>
    Private Sub Reset() Implements WIC.Common.IReset.Reset

        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Dim strSearch As String


        mClassSchedules = New ClassSchedules

        strSearch = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetClassSchedules(AgencyId, ClinicId, 0, Today.Date, Today.Date.AddYears(1))

        objTranslator.fromXML(strSearch, mClassSchedules)

        LoadResource()
        LoadEducationTopics()
        ' LoadEducationTopics rebinds only when topics are found, so the selection is cleared here
        ' in every case.
        With Me.cboTopic
            .BindingContext = New BindingContext
            .SelectedIndex = -1
        End With

        Me.CtlWeeksSelection.ClearAll()
        Me.CtlDaysSelection.ClearAll()

    End Sub

#End Region

    Private Sub ClearGroupClassSchedule()
        Dim strSearch As String
        Dim objLog As New Log

        Dim frmViewLog As New WIC.Windows.Common.frmViewLog

        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Try

            ' Sends all chosen criteria in one call; the service returns XML that is translated
            ' into a Log for display.
            strSearch = WIC.ServiceAgents.ServiceInstance.CalendarServices.ClearGroupClassSchedules(Me.mAgencyId, Me.mClinicId, Me.CtlDateRange.StartDate, Me.CtlDateRange.EndDate, Me.CtlWeeksSelection.SelectedWeeks, Me.CtlDaysSelection.SelectedDays, Me.cboResource.SelectedValue, Me.cboTopic.SelectedValue)
            objTranslator.fromXML(strSearch, objLog)

            frmViewLog.TextToDisplay = objLog.ToString()

            frmViewLog.Text = "Event Log - " & Me.Text

            With frmViewLog

                .CallingModule = WIC.Common.CallingModuleTypeEnum.Education
                .CallingProcess = "F"
                .AgencyId = Me.mAgencyId
                .ClinicId = Me.mClinicId
                .ShowDialog()

            End With

        Catch ex As Exception

            Throw (ex)

        Finally

            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' whether or not the call failed.
            frmViewLog.Dispose()

            objLog = Nothing
            objTranslator = Nothing

        End Try

    End Sub

#Region " Form Event "

    ''' <summary>
    ''' The wait cursor is restored in Finally, and any load failure is reported through
    ''' HandleException, so the form still opens.
    ''' </summary>
    Private Sub frmDefineClasses_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objRM As New ResourceManager


        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Cws, WIC.Common.HelpIntegration.MainExecutableModeEnum.AllReleases)
        Try

            Me.Icon = objRM.GetIcon(4047D)
            Me.Text = FormTitle

            Initialize()

            ' Cleared after Initialize so both date boxes start empty, and Verify reports missing
            ' dates until the user picks them.
            Me.CtlDateRange.uccFrom.Text = ""
            Me.CtlDateRange.uccTo.Text = ""

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            objRM = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' If Verify throws, the clear and the DialogResult assignment are skipped and the error is
    ''' shown instead.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Verify()
            ClearGroupClassSchedule()
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Works like OK, but Reset reloads the lists and clears selections so the form stays open for
    ''' further clears.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Verify()
            ClearGroupClassSchedule()
            Reset()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub frmClearClassSchedules_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        mClassSchedules = Nothing

    End Sub

    Private Sub frmClearClassSchedules_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If Asc(e.KeyChar) = EnterKey Then
            ' Enter runs the same path as the OK button, including verification.
            btnOK_Click(sender, e)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' When only the From date has a value, the To date is copied from it, giving a one-day range
    ''' that passes the end-before-start check in Verify.
    ''' </summary>
    Private Sub CtlDateRange_FromDateChanged() Handles CtlDateRange.FromDateChanged

        If Me.CtlDateRange.StartDate <> Nothing And Me.CtlDateRange.EndDate = Nothing Then

            Me.CtlDateRange.EndDate = Me.CtlDateRange.StartDate

        End If

    End Sub
End Class
