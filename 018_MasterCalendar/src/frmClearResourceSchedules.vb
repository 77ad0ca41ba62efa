' Clears one resource's schedules through the calendar service and shows the event log the service
' returns. On load, the resource list is built from schedules that run from today to one year
' ahead, matched against the locally cached appointment resources. OK and Apply both run Verify
' before DisplayLog, so the service is called only when no rule is broken. Apply then clears the
' week and day picks and keeps the form open, while OK sets DialogResult to OK. AgencyId, ClinicId
' and ClinicName must be set before the form loads, because Initialize and LoadResource read them.
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Calendar
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Text

Public Class frmClearResourceSchedules
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Implements IReset

#Region "Constants"

    Private Const FormTitle As String = "Clear Resource Schedules"
    Private Const EventLogTitle As String = "Event Log - Clear Resource Schedules"
    ''' <summary>
    ''' Compared in the KeyPress handler with the character code from Asc. 13 is the carriage-return
    ''' code that Enter sends.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region "Private Member Variables"


    ''' <summary>
    ''' Passed to both calendar service calls and to the log viewer.
    ''' </summary>
    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String

    'Collection of the broken rules
    Private mBrokenRules As New DRALENIA.BPDS.Rules

#End Region

#Region "Properties"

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

#End Region

#Region "Methods"

    ''' <summary>
    ''' Sends the current selections to the service, turns the returned XML into a Log, and shows
    ''' its text in a modal viewer. It is called only after Verify has passed.
    ''' </summary>
    Private Sub DisplayLog()

        Dim log As Log
        Dim sXMLStringResult As String
        Dim objTranslator As New Translator
        Dim sb As New StringBuilder
        Dim objViewLog As New WIC.Windows.Common.frmViewLog
        log = New Log
        Dim sSelectedWeeks As String = String.Empty
        Dim sSelectedDays As String = String.Empty

        Try
            ' The last character of each selection string is dropped before sending, so a
            ' five-character selection sends its first four characters. The Length check stops
            ' Substring from getting a length of -1 on an empty selection.
            If CtlWeeksSelection.SelectedWeeks.Length > 0 Then
                sSelectedWeeks = CtlWeeksSelection.SelectedWeeks.Substring(0, CtlWeeksSelection.SelectedWeeks.Length - 1)
            End If

            If CtlDaysSelection.SelectedDays.Length > 0 Then
                sSelectedDays = CtlDaysSelection.SelectedDays.Substring(0, CtlDaysSelection.SelectedDays.Length - 1)
            End If

            ' The resource id is read as text and then converted to Integer. Verify has already
            ' rejected a SelectedIndex of -1, so SelectedValue is set by this point.
            sXMLStringResult = WIC.ServiceAgents.ServiceInstance.CalendarServices.ClearResourceSchedules( _
            AgencyId, _
            ClinicId, _
            CtlDateRange.StartDate, _
            CtlDateRange.EndDate, _
            sSelectedWeeks, _
            sSelectedDays, _
            CType(cboResource.SelectedValue.ToString, Integer))

            ' fromXML fills the existing log object instead of returning a new one.
            objTranslator.fromXML(sXMLStringResult, CType(log, Object))

            objViewLog.TextToDisplay = log.ToString()
            objViewLog.Text = EventLogTitle
            objViewLog.CallingModule = CallingModuleTypeEnum.ClearResourceSchedules
            objViewLog.CallingProcess = "G"
            objViewLog.AgencyId = mAgencyId
            objViewLog.ClinicId = mClinicId

            objViewLog.ShowDialog()

        Catch objException As Exception
            ' The exception goes back to the button handler, where HandleException reports it.
            ' Finally still disposes the viewer, even if ShowDialog was never reached.
            Throw objException
        Finally
            objTranslator = Nothing
            log = Nothing
            objViewLog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Collects every broken rule instead of stopping at the first one. If any rule was added,
    ''' Finally throws a single FormVerificationException that carries all of them. The button
    ''' handlers catch it, so DisplayLog is skipped.
    ''' </summary>
    Private Sub Verify()

        Dim oResourceManager As New ResourceManager

        Try

            ' First starts with clearing the rule collection
            mBrokenRules.Clear()

            ClearHalo()

            If cboResource.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                                   oResourceManager.GetString(10032).Replace( _
                                   "{Control Label}", _
                                   "Resource"), "", "Resource")
            End If
            ' An unset date equals Nothing, which for a Date is its default value.
            If CtlDateRange.StartDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                                   oResourceManager.GetString(10032).Replace( _
                                   "{Control Label}", _
                                   "Apply From Date"), "", "From")
            End If

            If CtlDateRange.StartDate <> Nothing Then
                ' Only dates before today fail, so a start date of today is accepted.
                If CtlDateRange.StartDate < Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                       oResourceManager.GetString(10135), "", "From")
                End If
            End If

            If CtlDateRange.EndDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                                   oResourceManager.GetString(10032).Replace( _
                                   "{Control Label}", _
                                   "Apply To Date"), "", "To")
            End If

            If CtlDateRange.EndDate <> Nothing Then
                ' An end date exactly one year from today still passes. Only a later date fails,
                ' which matches the one-year window LoadResource uses.
                If CtlDateRange.EndDate > Today.AddYears(1) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                        oResourceManager.GetString(10211), "", "To")
                End If
            End If

            If CtlDateRange.EndDate <> Nothing And CtlDateRange.StartDate <> Nothing Then
                If CtlDateRange.EndDate < CtlDateRange.StartDate Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    oResourceManager.GetString(10210), "", "To")
                End If
            End If

            ' The week and day rules carry an empty field name, so they are not tied to a single
            ' control.
            If CtlWeeksSelection.SelectedWeeks = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    oResourceManager.GetString(10215), "", "")
            End If

            If CtlDaysSelection.SelectedDays = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    oResourceManager.GetString(10216), "", "")
            End If

        Catch objException As Exception
            ' Any unexpected error is also turned into a rule. Because of this, Finally reports it
            ' through the same verification exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, objException.Message, "", "")
        Finally
            oResourceManager = Nothing
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Private Sub Initialize()

        Try
            lblServiceSiteValue.Text = ClinicName

            'set the label highlight color for clinic name in accordance with
            'calendar color scheme
            lblServiceSiteValue.ForeColor = SystemColors.Highlight

            ' Fills the resource combo before the date labels are changed.
            LoadResource()

            'Remove the default date of 01012000
            CtlDateRange.uccFrom.NullDateLabel = ""
            CtlDateRange.uccTo.NullDateLabel = ""

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Lists only resources that have a schedule between today and one year from today. Each
    ''' schedule's resource id is looked up in the local cache, and the first match is taken.
    ''' </summary>
    Private Sub LoadResource()

        Dim resource As AppointmentResource
        Dim resourcesNew As New AppointmentResources
        Dim resources As New AppointmentResources
        Dim localReference As New LocalReferenceData
        Dim filters As New Filters
        Dim xmlString As String
        Dim resourcesList As New ResourceSchedules
        Dim resourcesFromSchedule As AppointmentResources
        Dim translator As New Translator

        resource = New AppointmentResource

        Try

            xmlString = _
             WIC.ServiceAgents.ServiceInstance.CalendarServices.GetResourceSchedules(AgencyId, mClinicId, _
             Now.Date, Now.Date.AddYears(1))

            translator.fromXML(xmlString, CType(resourcesList, BusinessObjectCollection))
            translator = Nothing

            ' Loads all appointment resources from the local reference cache into resources. Each
            ' schedule is then searched against this list.
            localReference.GetData( _
                  LocalReferenceData.TableEnum.AppointmentResources, _
                  Mapping.AppointmentResourceMapping.GetMappings, _
                  resources, Nothing, False)


            For Each resourceSchedule As ResourceSchedule In resourcesList
                ' A new filter is built for each schedule, so every search matches only that
                ' schedule's resource id.
                filters = New Filters
                filters.Add(New Filter("AppointmentResourceId", OperatorType.EqualTo, resourceSchedule.AppointmentResourceId), ComparerType.[And])
                resourcesFromSchedule = CType(resources.Search(filters), AppointmentResources)

                If resourcesFromSchedule.Count > 0 Then
                    resource = resourcesFromSchedule.Item(0)
                    ' Before a resource is added, resourcesNew is checked with the same id filter.
                    ' Schedules with no matching cached resource are skipped.
                    If Not resourcesNew.Contains(filters) Then
                        resourcesNew.Add(CType(resource, AppointmentResource))
                    End If
                End If
            Next

            With cboResource
                ' A fresh BindingContext gives the combo its own currency manager, so its position
                ' is not shared with other controls bound through the form's context.
                .BindingContext = New BindingContext
                .DataSource = resourcesNew
                .ValueMember = "AppointmentResourceId"
                .DisplayMember = "Name"
            End With
        Catch ex As Exception
            Throw ex
        Finally
            resourcesList = Nothing
            resource = Nothing
            ' This clears only the local variable. The combo still holds the list as its
            ' DataSource.
            resourcesNew = Nothing
            localReference = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Clears only the week and day selections. The resource and dates are kept, so Apply can be
    ''' repeated for the same resource.
    ''' </summary>
    Private Sub Reset() Implements IReset.Reset
        CtlWeeksSelection.ClearAll()
        CtlDaysSelection.ClearAll()
    End Sub

#End Region

#Region "Handles"

    Private Sub frmClearResourceSchedules_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
                                 WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.BPDESKTOP, _
                                 WIC.Common.HelpIntegration.MainExecutableModeEnum.BrowserNoNav)

        Dim oResourceManager As New ResourceManager

        Try
            Me.Icon = oResourceManager.GetIcon(4050)
            Me.Text = FormTitle
            Initialize()
            ' Both date boxes are blanked after Initialize, so the form opens with no dates
            ' entered.
            CtlDateRange.uccFrom.Text = ""
            CtlDateRange.uccTo.Text = ""
            ' Puts the caret at the start of the combo with no text selected.
            cboResource.Select(0, 0)

        Catch excp As Exception
            HandleException(excp, Me.Text)
        Finally
            oResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' If Verify throws, DisplayLog is skipped and DialogResult is not set, so the form stays open
    ''' for corrections.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            'validate the form
            Verify()
            DisplayLog()
            'close form
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch excp As Exception
            HandleException(excp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same checks as OK, but the form stays open. Only the week and day picks are cleared after a
    ''' successful run.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            'validate the form
            Verify()
            DisplayLog()
            'reset  display
            Reset()

        Catch excp As Exception
            HandleException(excp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub frmClearResourceSchedules_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter follows the same path as clicking OK.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub CtlDateRange_FromDateChanged() Handles CtlDateRange.FromDateChanged
        ' When a from date is entered and the to date is empty, the to date is set to the same
        ' day. This gives a one-day range that passes Verify's end-before-start check.
        If CtlDateRange.StartDate <> Nothing And CtlDateRange.EndDate = Nothing Then
            CtlDateRange.EndDate = CtlDateRange.StartDate
        End If
    End Sub

#End Region

End Class
