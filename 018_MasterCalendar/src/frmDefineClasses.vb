' Lets staff define recurring group education classes for one clinic and shows that clinic's
' upcoming classes. On Load, Initialize fills the resource, topic and language combo boxes from
' the local reference cache and the calendar service. It then fetches every class schedule for
' AgencyId and ClinicId and shows the future classes of the selected resource in a grid. OK and
' Apply both go through DefineClassSchedule, which runs Verify, sends the definition to the
' calendar service and shows the returned log. AgencyId, ClinicId and ClinicName must be set
' before the form loads, because Initialize reads them.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Common.Constants.EventLogConstants
Imports WIC.Calendar
Imports WIC.Calendar.Mapping
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.ServiceAgents.Proxies
Imports CallingModuleTypeEnum = WIC.Common.CallingModuleTypeEnum
Imports WIC.Common.Mapping
Imports DRALENIA.BPDS
Imports WIC.Shared.Security
Imports WIC.Windows.Reporting
Imports WIC.Common.HelpIntegration
Imports Infragistics.Win.UltraWinMaskedEdit

''' <summary>
''' Implements IReset so the entry fields can be cleared through the shared interface; Apply also
''' calls Reset directly.
''' </summary>
Public Class frmDefineClasses
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Implements WIC.Common.IReset

#Region "      Data elements           "

    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    ''' <summary>
    ''' Holds every class schedule of the clinic as fetched from the service;
    ''' PopulateScheduleClassesGrid filters it, and Apply replaces it with a fresh copy after each
    ''' definition.
    ''' </summary>
    Private mClassSchedules As New ClassSchedules
    ''' <summary>
    ''' Topic list shared by cboTopic and by the grid's topic lookup, so both show the same
    ''' ClassType items.
    ''' </summary>
    Private mClassTypes As New ClassTypes
    ''' <summary>
    ''' Refilled on every Verify call; a non-empty list is what makes Verify throw.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mClassSchedule As New ClassSchedule
    ''' <summary>
    ''' These two initializers run once, when the form is constructed, and read the current staff
    ''' member at that moment.
    ''' </summary>
    Private mCurrentAgencyId As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mCurrentStaff As String = ApplicationManager.CurrentStaffMember.Identity.Name
    Private mScheduleMasters As New ScheduleMasters

    Private Const FormTitle As String = "Define Group Education Classes"
    ''' <summary>
    ''' Must equal the list name the DataGrid sees for the bound ClassSchedules collection,
    ''' otherwise the column styles built in AddScheduleClasses are not applied.
    ''' </summary>
    Private Const TableMappingName As String = "ClassSchedules"
    Private Const ClassDateColumnWidth As Integer = 110
    ''' <summary>
    ''' The column names below are property names of ClassSchedule; the grid binds each column by
    ''' this exact text.
    ''' </summary>
    Private Const ClassDateColumnName As String = "ClassDateDisplay"
    Private Const ClassDateDisplayName As String = "Class Date"
    Private Const ClassTimeColumnWidth As Integer = 70
    Private Const ClassTimeColumnName As String = "ClassTime"
    Private Const ClassTimeDisplayName As String = "Time"
    Private Const TopicColumnWidth As Integer = 200
    ''' <summary>
    ''' Bound to ClassTypeIdDisplay, which PopulateScheduleClassesGrid fills with the topic text;
    ''' the raw ClassTypeId is not shown.
    ''' </summary>
    Private Const TopicColumnName As String = "ClassTypeIdDisplay"
    ''' <summary>
    ''' Also used as cboTopic's DisplayMember and as a rule key in Verify, so it must stay equal to
    ''' the Topic property name of ClassType.
    ''' </summary>
    Private Const TopicDisplayName As String = "Topic"
    Private Const SeatsColumnWidth As Integer = 50
    Private Const SeatsColumnName As String = "SeatAvailable"
    Private Const SeatsDisplayName As String = "Seats |"
    Private Const DurationColumnWidth As Integer = 60
    Private Const DurationColumnName As String = "Duration"
    Private Const DurationDisplayName As String = "Duration |"
    Private Const LanguageColumnWidth As Integer = 90
    Private Const LanguageColumnName As String = "Language"
    Private Const LanguageDisplayName As String = "Language"
    ''' <summary>
    ''' Compared with Asc(e.KeyChar) in the KeyPress handler; character code 13 is the carriage
    ''' return sent by the Enter key.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "      Properties       "
    ''' <summary>
    ''' Read by Initialize, LoadResource and the service calls, so the caller must assign it before
    ''' the form is shown.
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
    ''' <summary>
    ''' Only shown in lblServiceSiteValue during Initialize; changing it later does not update the
    ''' label.
    ''' </summary>
    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

#End Region

#Region "      Methods         "
    ''' <summary>
    ''' The order matters: LoadResource must run before PopulateScheduleClassesGrid because the grid
    ''' filter uses cboResource.SelectedValue. ClearDataGrid must run before AddScheduleClasses so
    ''' that exactly one table style is attached.
    ''' </summary>
    Private Sub Initialize()
        Dim aTranslator As New Translator
        Try
            lblServiceSiteValue.Text = ClinicName
            LoadResource()
            LoadEducationTopics()
            LoadLanguage()

            ' Fills mClassSchedules from the service's XML; the grid shows nothing until this list
            ' holds data.
            aTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetClassSchedules(AgencyId, ClinicId), mClassSchedules)
            ClearDataGrid()
            AddScheduleClasses()
            PopulateScheduleClassesGrid()

        Catch ex As Exception
            Throw ex
        Finally
            aTranslator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loads the ClassTypes table from the local cache into mClassTypes and binds it to the topic
    ''' combo box.
    ''' </summary>
    Private Sub LoadEducationTopics()
        Dim resourceTypes As LocalReferenceData = New LocalReferenceData
        Dim filters As New Filters

        Try
            ' Load all training Topics
            resourceTypes.GetData(LocalReferenceData.TableEnum.ClassTypes, ClassTypeMapping.GetMappings, mClassTypes, Nothing, False)
            With Me.cboTopic
                ' A fresh BindingContext gives this combo box its own currency manager, so its
                ' position is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = mClassTypes
                .ValueMember = "ClassTypeId"
                .DisplayMember = TopicDisplayName
                ' Starts with no topic chosen; Verify treats index -1 as a missing topic.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            resourceTypes = Nothing
            filters = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Offers only resources that still have availability. Resource schedules from the service are
    ''' kept when AvailabilityDate is today or later. All appointment resources are then loaded from
    ''' the cache, and only those whose id appears in a kept schedule remain.
    ''' </summary>
    Private Sub LoadResource()
        Dim aResources As New AppointmentResources
        Dim resource As LocalReferenceData = New LocalReferenceData
        Dim filters As New Filters
        Dim atranslator As New Translator
        Dim aResourceSchedules As New ResourceSchedules
        Dim aResourceSchedule As ResourceSchedule

        Try
            atranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetResourceSchedules(mAgencyId, mClinicId), aResourceSchedules)
            'Get appointment resources that have a future availability date.
            filters.Add(New Filter("AvailabilityDate", OperatorType.GreaterThanOrEqualTo, Today.Date), ComparerType.And)
            aResourceSchedules = CType(aResourceSchedules.Search(filters), ResourceSchedules)

            ' If no schedule is still available, or no resource matches, cboResource stays unbound
            ' and its SelectedValue is Nothing for the grid filter and the service call.
            If aResourceSchedules.Count > 0 Then
                ' Load all resources
                resource.GetData(LocalReferenceData.TableEnum.AppointmentResources, AppointmentResourceMapping.GetMappings, aResources, Nothing, False)
                filters = New Filters

                For Each aResourceSchedule In aResourceSchedules
                    ' Builds one equality filter per kept schedule, joined with Or; for schedules
                    ' on resources A, B and A, any resource whose id is A or B passes.
                    filters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, aResourceSchedule.AppointmentResourceId), ComparerType.Or)
                Next
                aResources = CType(aResources.Search(filters), AppointmentResources)

                If aResources.Count > 0 Then
                    With cboResource
                        .BindingContext = New BindingContext()
                        .DataSource = aResources
                        .ValueMember = "AppointmentResourceId"
                        .DisplayMember = "Name"
                        ' Preselects the first resource so the grid and DefineClassSchedule have a
                        ' value to work with.
                        .SelectedIndex = 0
                    End With
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            atranslator = Nothing
            filters = Nothing
            resource = Nothing
            aResources = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Binds the language codes dictionary; the ExternalID value member is what DefineClassSchedule
    ''' sends to the service.
    ''' </summary>
    Private Sub LoadLanguage()
        Dim languages As DictionaryListItems
        Try
            languages = WIC.LocalCache.Dictionary.GetList(Dictionary.DictionaryCategoryEnum.LanguageCodes, False, False)
            With cboLanguage
                .BindingContext = New BindingContext()
                .DataSource = languages
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With

            ' Set default value.
            cboLanguage.Text = "English"
        Catch ex As Exception
            Throw ex
        Finally
            languages = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Drops the old data source and table styles so that AddScheduleClasses starts from an empty
    ''' grid.
    ''' </summary>
    Private Sub ClearDataGrid()
        Try
            With dgScheduledClasses
                .DataSource = Nothing
                .TableStyles.Clear()
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Builds the single table style for dgScheduledClasses; the call order of
    ''' AddColumnToTableStyle sets the left-to-right column order.
    ''' </summary>
    Private Sub AddScheduleClasses()
        Dim dataGridTableStyle As New DataGridTableStyle

        Try
            dataGridTableStyle.RowHeadersVisible = False
            dataGridTableStyle.MappingName = TableMappingName

            GuiUtils.AddColumnToTableStyle(dataGridTableStyle, ClassDateColumnName, ClassDateDisplayName, ClassDateColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(dataGridTableStyle, ClassTimeColumnName, ClassTimeDisplayName, ClassTimeColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(dataGridTableStyle, TopicColumnName, TopicDisplayName, TopicColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(dataGridTableStyle, SeatsColumnName, SeatsDisplayName, SeatsColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(dataGridTableStyle, DurationColumnName, DurationDisplayName, DurationColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(dataGridTableStyle, LanguageColumnName, LanguageDisplayName, LanguageColumnWidth, "", HorizontalAlignment.Left, False)
            dgScheduledClasses.TableStyles.Add(dataGridTableStyle)
            ' Stops the DataGrid from navigating into child relations of a row.
            dgScheduledClasses.AllowNavigation = False
            dataGridTableStyle = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Shows future classes of the selected resource. mClassSchedules is filtered to matching
    ''' AppointmentResourceId with ClassDate on or after today. Each match gets its display fields
    ''' filled, and the result is sorted by date and bound to the grid.
    ''' </summary>
    Private Sub PopulateScheduleClassesGrid()
        Dim filters As New Filters
        Dim topics As New ClassTypes
        Dim scheduledClasses As New ClassSchedules

        Try
            filters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, Me.cboResource.SelectedValue), ComparerType.And)
            filters.Add(New Filter("ClassDate", OperatorType.GreaterThanOrEqualTo, Now.Date), ComparerType.And)
            scheduledClasses = CType(mClassSchedules.Search(filters), ClassSchedules)

            For Each aScheduledClass As ClassSchedule In scheduledClasses
                filters = New Filters

                ' Produces the weekday abbreviation, a dash, then the date as MM/dd/yyyy, for
                ' example a weekday abbreviation followed by " - " and a two-digit month,
                ' two-digit day and four-digit year.
                aScheduledClass.ClassDateDisplay = Format(aScheduledClass.ClassDate, "ddd") & " - " & Format(aScheduledClass.ClassDate, "MM/dd/yyyy")

                ' Only times lacking both AM and PM are converted; the converted text is
                ' left-padded with "0" to 8 characters, so a 7-character result gains one leading
                ' zero. Times already holding AM or PM are left as they are.
                If aScheduledClass.ClassTime.IndexOf("AM") = -1 And aScheduledClass.ClassTime.IndexOf("PM") = -1 Then
                    aScheduledClass.ClassTime = Utilities.ConvertStringToTime(aScheduledClass.ClassTime).ToString.PadLeft(8, "0"c)
                End If
                filters.Add(New Filter("ClassTypeId", OperatorType.Equal, aScheduledClass.ClassTypeId), ComparerType.And)
                ' Looks the topic up by ClassTypeId in mClassTypes; when no topic matches,
                ' ClassTypeIdDisplay keeps whatever it held.
                topics = CType(mClassTypes.Search(filters), ClassTypes)
                If topics.Count > 0 Then
                    aScheduledClass.ClassTypeIdDisplay = topics(0).Topic
                End If
                ' A numeric language value is taken as a code and replaced by its dictionary
                ' description; non-numeric text is left unchanged.
                If IsNumeric(aScheduledClass.Language) Then
                    aScheduledClass.Language = WIC.LocalCache.Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.LanguageCodes, aScheduledClass.Language, False)
                End If
                filters = Nothing
            Next
            scheduledClasses.Sort("ClassDate", SortDirection.Ascending)

            With dgScheduledClasses
                .BindingContext = New BindingContext()
                .DataSource = scheduledClasses
                ' Selects the first row only when there is one.
                If scheduledClasses.Count > 0 Then
                    .Select(0)
                End If
                .Refresh()
            End With

        Catch ex As Exception
            Throw ex
        Finally
            scheduledClasses = Nothing
            topics = Nothing
            filters = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Runs every check and collects all failures instead of stopping at the first. Any exception
    ''' raised during the checks becomes a rule too. The Finally block then throws a single
    ''' FormVerificationException whenever at least one rule was recorded.
    ''' </summary>
    Private Sub Verify()
        Dim aResourceMgr As New ResourceManager

        ' Defaults to nothing unless initialized with a value
        Dim lastClassDate As DateTime = Nothing

        Try
            mBrokenRules.Clear()

            ' Clear required highlighting
            ClearHalo()

            ' Class Time (Data Control)
            If umeClassTime.GetText(MaskMode.Raw).Trim = String.Empty And umeClassTime.Enabled Then
                ' Resource message 10032D is a template whose "{Control Label}" placeholder is
                ' replaced with the field name.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10032D).Replace("{Control Label}", "Class Time"), "", "")
            Else
                ' Make sure that edit box is not empty before checking value
                Dim classTime As String
                ' Reached when the raw text is non-empty or the control is disabled; the stored
                ' value must then be exactly 8 characters long.
                classTime = CStr(umeClassTime.Value)
                If classTime.Length <> 8 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10225D), "", "")

                End If
            End If

            ' Duration (Data Control)
            If Val(nudDuration.Text) = 0 And nudDuration.Enabled Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10032D).Replace("{Control Label}", DurationColumnName), "", DurationColumnName)
            End If

            ' Seats (Data Control)
            If umeSeats.Value Is DBNull.Value And umeSeats.Enabled Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10032D).Replace("{Control Label}", "Seats"), "", "Seats")
            ElseIf Not umeSeats.Value Is DBNull.Value And umeSeats.Enabled Then
                If Val(umeSeats.Value) = 0 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10214D), "", "Seats")
                End If
            End If

            ' Topic (Data Control)
            If cboTopic.SelectedIndex = -1 And nudDuration.Enabled Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10032D).Replace("{Control Label}", TopicDisplayName), "", TopicDisplayName)
            End If

            ' Weeks 
            If Me.CtlWeeksSelection.SelectedWeeks = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10215D), "", "")
            End If

            ' Days
            If Me.CtlDaysSelection.SelectedDays = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10216D), "", "")
            End If

            ' Apply from date
            If CtlDateRange.StartDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10032D).Replace("{Control Label}", "Apply From Date"), "", "")

            ElseIf CtlDateRange.StartDate < Today Then
                ' Values should not be in the past
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10155D), "", "")
            End If

            ' Apply to date
            If CtlDateRange.EndDate = Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10032D).Replace("{Control Label}", "Apply To Date"), "", "")
            Else
                ' The comparison is strict, so an end date exactly one year from today still
                ' passes.
                If CtlDateRange.EndDate > Today.AddYears(1) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10211D), "", "")
                End If
            End If

            ' The order check runs only when both dates are set, which avoids a duplicate error
            ' beside the required-field messages.
            If CtlDateRange.EndDate <> Nothing And CtlDateRange.StartDate <> Nothing Then
                If CtlDateRange.EndDate < CtlDateRange.StartDate Then
                    ' When the apply to date is before the apply from date, then show error.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, aResourceMgr.GetString(10210D), "", "")
                End If
            End If

        Catch ex As Exception
            ' Turns an unexpected failure into a rule, so the caller still receives one
            ' FormVerificationException.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")

        Finally
            aResourceMgr = Nothing

            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Clears the per-class inputs and restores the English default. The resource selection and the
    ''' date range are left untouched, so several classes can be entered for the same resource and
    ''' period.
    ''' </summary>
    Private Sub Reset() Implements IReset.Reset
        CtlDaysSelection.ClearAll()
        CtlWeeksSelection.ClearAll()
        umeClassTime.Text = ""
        nudDuration.Text = 0
        umeSeats.Text = ""
        cboTopic.SelectedIndex = -1
        cboLanguage.Text = "English"
    End Sub
    ''' <summary>
    ''' Verify runs first, so the service is only called once every check passes. The service
    ''' returns an XML log that is translated into a Log and shown modally in frmViewLog. Any
    ''' exception is passed up to the button handlers, which display it.
    ''' </summary>
    Private Sub DefineClassSchedule()
        Dim aLog As New Log
        Dim docViewer As New frmViewLog
        Dim aResult As String
        Dim aTranslator As New Translator
        Try
            Verify()

            aResult = WIC.ServiceAgents.ServiceInstance.CalendarServices().DefineGroupClassSchedule(AgencyId, ClinicId, cboResource.SelectedValue, CtlDateRange.StartDate, CtlDateRange.EndDate, CStr(umeClassTime.Value), nudDuration.Value, cboTopic.SelectedValue, umeSeats.Value, cboLanguage.SelectedValue, CtlWeeksSelection.SelectedWeeks, CtlDaysSelection.SelectedDays)

            aTranslator.fromXML(aResult, aLog)
            ' Display errors on the viewer
            docViewer.TextToDisplay = aLog.ToString
            docViewer.Text = "Event Log - " & Text
            docViewer.CallingModule = CallingModuleTypeEnum.CalendarResources
            docViewer.CallingProcess = "7"
            docViewer.AgencyId = mAgencyId
            docViewer.ClinicId = mClinicId
            docViewer.ShowDialog()

        Catch ex As Exception
            Throw ex
        Finally
            aLog = Nothing
            aTranslator = Nothing
            ' docViewer is created before the Try block, so it is disposed here even when Verify
            ' throws.
            docViewer.Dispose()
        End Try
    End Sub
#End Region

#Region "      EventHandlers       "

    ''' <summary>
    ''' Sets up help and the icon, then runs Initialize. Any failure is shown through
    ''' HandleException and the form stays open.
    ''' </summary>
    Private Sub frmDefineClasses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Wait Cursor 
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        'Setup the help file
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.CMH, WIC.Common.HelpIntegration.MainExecutableModeEnum.Client)

        ' Instantiate and load resource manager
        Dim resourceMgr As New ResourceManager

        Try
            ' Set Icon 
            Icon = resourceMgr.GetIcon(4047D)
            ' Set form text 
            Text = FormTitle
            Initialize()

            ' Clear the date range (the date range control has bugs related to setting
            ' dates in the user control initialization)
            Me.CtlDateRange.uccFrom.Text = ""
            Me.CtlDateRange.uccTo.Text = ""

            ' Puts focus on first control
            btnApply.Focus()

        Catch ex As Exception
            ' Show Error
            HandleException(ex, Text)

        Finally
            resourceMgr = Nothing
            ' Default Cursor 
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Dispose is only reached when DefineClassSchedule succeeds. A verification or service error
    ''' leaves the form open with its inputs intact.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Wait Cursor 
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            DefineClassSchedule()
            ' Close Screen
            Me.Dispose()
        Catch ex As Exception
            ' Show Error
            HandleException(ex, Text)
        Finally
            ' Default Cursor 
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' After a successful definition, the full schedule list is fetched into a new collection so
    ''' the grid includes the newly created classes. The inputs are then reset and the grid rebuilt.
    ''' On failure, the list and inputs are kept.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Wait Cursor 
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim aTranslator As New Translator

        Try
            DefineClassSchedule()
            mClassSchedules = New ClassSchedules
            aTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetClassSchedules(AgencyId, ClinicId), mClassSchedules)

            Reset()
            PopulateScheduleClassesGrid()
        Catch ex As Exception
            ' Show Error
            HandleException(ex, Text)
        Finally
            aTranslator = Nothing
            ' Default Cursor 
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the cached mClassSchedules for the newly selected resource, without
    ''' calling the service again.
    ''' </summary>
    Private Sub cboResource_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboResource.SelectedValueChanged
        ' Wait Cursor 
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            PopulateScheduleClassesGrid()
        Catch ex As Exception
            ' Show Error
            HandleException(ex, Text)
        Finally
            ' Default Cursor 
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Releases the form's collections when it closes.
    ''' </summary>
    Private Sub frmDefineClasses_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Clean up memory when leaving.
        mScheduleMasters = Nothing
        mClassSchedule = Nothing
        mClassTypes = Nothing
        mBrokenRules = Nothing
        mClassSchedules = Nothing
    End Sub
    Private Sub frmDefineClasses_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Pressing Enter takes the same path as the OK button, including closing the form when the
        ' definition succeeds.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Fills an empty end date with the new start date; an end date already chosen is never
    ''' overwritten.
    ''' </summary>
    Private Sub CtlDateRange_FromDateChanged() Handles CtlDateRange.FromDateChanged
        'The client wants the end date to be set to the start date.

        ' Copy the start date to the end date because the error "Apply through Date cannot 
        ' be earlier than the Forward Date" is always displayed 

        If CtlDateRange.StartDate <> Nothing And CtlDateRange.EndDate = Nothing Then

            CtlDateRange.EndDate = CtlDateRange.StartDate

        End If

    End Sub
End Class
