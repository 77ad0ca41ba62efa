' Builds and edits the monthly clinic calendar for the current staff member's agency. At load the
' form fills the month, year and clinic pickers from the dictionary and the local reference cache,
' then calls Initialize, which fetches the appointment masters for the chosen clinic and month
' from the calendar service. ShowMasterCalendar paints business days, resource schedules and
' holidays from those masters, and SetMenuItems enables menu items for the active day. Each menu,
' toolbar and context action opens a modal dialog with the agency, clinic and date, and most of
' them call Initialize afterwards so the view matches the saved data. The combo change handlers
' detach each other while they run, so one user change gives one reload.
Option Explicit On

Imports System.Text
Imports System.Windows.Forms
Imports WIC.Shared.Settings
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Calendar
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Utilities
Imports WIC.LocalCache
Imports Infragistics.Win.UltraWinSchedule
Imports WIC.Shared.Security

Partial Public Class frmBuildMasterCalendar

    ''' <summary>
    ''' Set to umvCalendar during Load; being WithEvents, it lets the month view be reached through
    ''' its base type.
    ''' </summary>
    Private WithEvents UltraControl As UltraMonthViewSingleBase
#Region "Private Member Variables"
    ''' <summary>
    ''' Created in the Load handler before LoadImages runs, because LoadImages and the double-click
    ''' business-rule messages read icons and strings from it.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' Read from the current staff member's location when the form is built, and passed to every
    ''' dialog and every GetAppointmentMasters call, so each view is limited to one agency.
    ''' </summary>
    Private mCurrentAgencyId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mCurrentStaff As String = CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
    ''' <summary>
    ''' Replaced on each Initialize with a fresh copy from the service; ShowMasterCalendar,
    ''' IsBusinessDay, NotesForDay and the double-click handler all read this copy rather than
    ''' asking the service again.
    ''' </summary>
    Private mAppointmentMasters As New WIC.Calendar.AppointmentMasters
    ''' <summary>
    ''' Set only by LoadClinic, when the agency has no clinics; SetMenuItems and the right-click
    ''' handler then disable every menu and toolbar action.
    ''' </summary>
    Private mNoClinics As Boolean
    ''' <summary>
    ''' The note that SetActiveDay highlighted last; the next left click sets its text back to black
    ''' before a new note is picked.
    ''' </summary>
    Private mSelectedNote As Note
#End Region

#Region "Constants"
    Private Const Title As String = "Build Clinic Calendar"
    ''' <summary>
    ''' Tag put on holiday notes so SetActiveDay can leave their red look alone.
    ''' </summary>
    Private Const NOTE_HOLIDAY As String = "Holiday"
    ''' <summary>
    ''' Printer name that IsPrinterSet treats as no printer chosen.
    ''' </summary>
    Const NoPrinterValue As String = "[None]"

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Private Procedures"
    ''' <summary>
    ''' Builds the 16x16 toolbar image list from the resource manager and gives each toolbar button
    ''' its image; mResourceManager must already exist.
    ''' </summary>
    Private Sub LoadImages()
        ' Creates instance of ImageList class
        Dim mImageList As New ImageList

        Try
            ' Gets reference to toolbar
            With mImageList
                'Sets ImageSize Property to 16 pixels
                .ImageSize = New System.Drawing.Size(16, 16)

                ' Adds form's icon to list
                Icon = mResourceManager.GetIcon(ResourceIdentifiersEnum.pageImage)

                ' Adds toolbar button images to list
                With .Images
                    ' List positions follow the order of these Adds: 0 black, 1 blue, 2 green, 3
                    ' yellow, 4 orange, 5 purple, 6 red, 7 white; the ImageIndex values below
                    ' refer to these positions.
                    .Add(mResourceManager.GetIcon(ResourceIdentifiersEnum.blackBall))
                    .Add(mResourceManager.GetIcon(ResourceIdentifiersEnum.blueBall))
                    .Add(mResourceManager.GetIcon(ResourceIdentifiersEnum.greenBall))
                    .Add(mResourceManager.GetIcon(ResourceIdentifiersEnum.yellowBall))
                    .Add(mResourceManager.GetIcon(ResourceIdentifiersEnum.orangeBall))
                    .Add(mResourceManager.GetIcon(ResourceIdentifiersEnum.purpleBall))
                    .Add(mResourceManager.GetIcon(ResourceIdentifiersEnum.redBall))
                    .Add(mResourceManager.GetIcon(ResourceIdentifiersEnum.whiteBall))
                End With
            End With

            ' Assigns ImageList control to ToolBar control
            tbSystem.ImageList = mImageList

            ' Each button is picked by name, so its image does not depend on where the button sits
            ' on the toolbar.
            tbbUnBook.ImageIndex = 7
            tbbClock.ImageIndex = 3
            tbbUndefineGrpEdn.ImageIndex = 5
            tbbWreath.ImageIndex = 0
            tbbDefineGrpEducation.ImageIndex = 4
            tbbDefineBusinessDays.ImageIndex = 1
            tbbBook.ImageIndex = 6
            tbbUndefineBusinessDays.ImageIndex = 2

        Catch exc As Exception
            Throw exc
        Finally
            ' Ensures garbage collection
            mImageList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Moves the calendar info's earliest date to the first of the chosen month, built as text, so
    ''' with month "3" and year "2024" the string is "3/01/2024".
    ''' </summary>
    Public Sub LoadCalendarDetails()
        Dim activeDate As StringBuilder = New StringBuilder

        Try
            activeDate.Append(cboMonth.SelectedValue)
            activeDate.Append("/01/")
            activeDate.Append(cboYear.SelectedValue)

            With uciCalendarInfo
                ' CDate parses the string with the current culture, so the month-first order only
                ' holds where that culture reads dates month first.
                .MinDate = CDate(activeDate.ToString)
            End With

            With umvCalendar
                .DayDisplayStyle = Infragistics.Win.UltraWinSchedule.DayDisplayStyleEnum.Default
            End With

        Catch exc As Exception
            Throw exc
        Finally

            ' Ensures garbage collection of StringBuilder object
            activeDate = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the year and month pickers and selects today's month and year; the change handlers are
    ''' detached first so that filling the combos does not run Initialize before the clinic list
    ''' exists.
    ''' </summary>
    Private Sub LoadCombos()
        RemoveHandler cboMonth.SelectedValueChanged, AddressOf cboMonth_SelectedIndexChanged
        RemoveHandler cboYear.SelectedIndexChanged, AddressOf cboYear_SelectedIndexChanged

        'local declarations
        Dim items As DictionaryListItems
        Try
            With cboYear
                ' Only the current year and the next one are offered, for example 2024 and 2025.
                .Items.Add((Now.Year).ToString)
                .Items.Add((Now.Year + 1).ToString)
                .Text = (Now.Year).ToString
            End With

            ' Month entries come from the dictionary, sorted by their sort value; ExternalID is
            ' the bound value, so today's month is selected only if its ExternalID equals the
            ' month number as text, such as "3".
            items = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.MONTHS, False, False)
            items.Sort("SortValue", SortDirection.Ascending)

            With cboMonth
                ' A new BindingContext keeps this combo's current position apart from other
                ' controls bound through the form's context.
                .BindingContext = New BindingContext
                .DataSource = items
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .Refresh()
                .SelectedValue = (Now.Month).ToString
            End With

        Catch exc As Exception
            Throw exc
        Finally
            items = Nothing
            ' Re-attached in Finally so the handlers come back even if loading throws.
            AddHandler cboMonth.SelectedValueChanged, AddressOf cboMonth_SelectedIndexChanged
            AddHandler cboYear.SelectedIndexChanged, AddressOf cboYear_SelectedIndexChanged
        End Try
    End Sub


    ''' <summary>
    ''' Loads the service sites from the local reference cache, keeps those of the current agency
    ''' and binds them to the clinic picker; if none match, only mNoClinics is set and the picker
    ''' stays unbound.
    ''' </summary>
    Private Sub LoadClinic()
        Dim builder As StringBuilder

        ' Defines Clinic collection object
        Dim serviceSites As ServiceSites

        ' Defines reference list object
        Dim referenceData As LocalReferenceData

        ' Defines Clinic object
        Dim serviceSites_obj As ServiceSite

        ' Defines collection of Filter objects
        Dim filters As Filters

        ' Detached while binding so that setting the DataSource does not start a calendar reload
        ' before the first Initialize.
        RemoveHandler cboClinic.SelectedValueChanged, AddressOf cboClinic_SelectedIndexChanged
        Try

            ' Instantiates Clinics object
            serviceSites = New ServiceSites

            'Retrieves Clinic list
            referenceData = New LocalReferenceData
            ' Fills serviceSites from the cached ServiceSites table using the shared service-site
            ' column mapping.
            referenceData.GetData(LocalReferenceData.TableEnum.ServiceSites, _
               WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), serviceSites, Nothing, False)

            ' Retrive Clinic list for current user
            filters = New Filters
            ' Only the agency filter is applied, so every site of the agency is listed for any
            ' staff member.
            filters.Add(New Filter("AgencyId", OperatorType.Equal, mCurrentAgencyId), ComparerType.[And])
            serviceSites = serviceSites.Search(filters)

            If serviceSites.Count > 0 Then
                For Each serviceSites_obj In serviceSites

                    ' Formats Clinic Id and Service site name for display in UI
                    builder = New StringBuilder
                    With builder
                        ' Replaces each site's Name with "Id - Name", for example site 12 named
                        ' Main becomes "12 - Main"; the combo shows this Name while ServiceSiteId
                        ' remains the value passed to the dialogs.
                        .Append(serviceSites_obj.ServiceSiteId)
                        .Append(" - ")
                        .Append(serviceSites_obj.Name)
                    End With

                    serviceSites_obj.Name = builder.ToString

                Next
                builder = Nothing

                With cboClinic
                    .BindingContext = New BindingContext
                    .DataSource = serviceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                End With
            Else
                mNoClinics = True
            End If
            serviceSites = Nothing
            referenceData = Nothing
            filters = Nothing
        Catch exc As Exception
            Throw exc
        Finally
            AddHandler cboClinic.SelectedValueChanged, AddressOf cboClinic_SelectedIndexChanged
        End Try
    End Sub

    ''' <summary>
    ''' Paints the loaded mAppointmentMasters onto the month view: business days turn white with a
    ''' locked note listing their hours, resource-schedule days turn yellow, and holidays get a red
    ''' locked note; it reads only memory, so Initialize or another reload must fill
    ''' mAppointmentMasters first.
    ''' </summary>
    Private Sub ShowMasterCalendar()
        Dim startTime As String = ""
        Dim endTime As String = ""
        Dim businessHours As BusinessHours
        Dim businessHour As BusinessHour
        Dim businessDate As BusinessDay
        Dim holiday As Holiday
        Dim resourceSchedule As ResourceSchedule
        Dim filters As Filters = New Filters()
        ' The first day of the chosen month, for example 3/01/2024.
        Dim start As DateTime = New Date(CInt(cboYear.Text), CInt(cboMonth.SelectedValue), 1)
        Dim dayNote As Note
        Dim notes As String


        Try
            'add notes to daily calendar instead of calendar
            uciCalendarInfo.Notes.Clear()

            With mAppointmentMasters
                'set active appointment look 
                uclCalendarLook.ActiveDayAppearance.BackColor = System.Drawing.Color.Navy
                uclCalendarLook.TodayAppearance.BackColor = System.Drawing.Color.Green
                uclCalendarLook.DayAppearance.BackColor = SystemColors.Control


                'Add Business Day as Available
                For Each businessDate In .BusinessDays
                    ' Colours the day white through the look for that date, so the colour follows
                    ' the date whatever month is shown.
                    uclCalendarLook.DaysOfYearLook(businessDate.BusinessDate).Appearance.BackColor = System.Drawing.Color.White
                    filters = New Filters
                    filters.Add(New Filter("BusinessDate", OperatorType.Equal, businessDate.BusinessDate), ComparerType.[And])
                    ' Gets this date's business hour rows from the loaded masters.
                    businessHours = mAppointmentMasters.BusinessHours.Search(filters)
                    If businessHours.Count > 1 Then
                        ' Expects StartTime and EndTime as four-character HHMM text; a shorter
                        ' value makes Substring throw, and the exception goes to the caller.
                        startTime = businessHours.Item(0).StartTime.Substring(0, 2) & ":" & businessHours.Item(0).StartTime.Substring(2, 2)
                        endTime = businessHours.Item(businessHours.Count - 1).EndTime.Substring(0, 2) & ":" & businessHours.Item(businessHours.Count - 1).EndTime.Substring(2, 2)
                    ElseIf businessHours.Count = 1 Then
                        startTime = businessHours.Item(0).StartTime.Substring(0, 2) & ":" & businessHours.Item(0).StartTime.Substring(2, 2)
                        endTime = businessHours.Item(0).EndTime.Substring(0, 2) & ":" & businessHours.Item(0).EndTime.Substring(2, 2)
                    End If
                    If Not businessHours Is Nothing Then
                        dayNote = New Note(businessDate.BusinessDate)
                        notes = ""
                        ' Each hour row becomes one line: StartTime "0830" and EndTime "1700"
                        ' become "08:30" and "17:00" through Insert, and format as
                        ' "08:30AM-05:00PM".
                        For Each hourItem As BusinessHour In businessHours
                            startTime = hourItem.StartTime.Insert(2, ":")
                            endTime = hourItem.EndTime.Insert(2, ":")
                            If startTime.Length > 0 And endTime.Length > 0 Then
                                ' A line break goes in only before the second and later lines, so
                                ' the note never starts with an empty line.
                                If notes.Trim.Length > 0 Then
                                    notes += ControlChars.NewLine
                                End If
                                notes += Format(CDate(startTime), "hh:mmtt") & "-" & Format(CDate(endTime), "hh:mmtt")
                            End If
                            startTime = ""
                            endTime = ""
                        Next
                        If notes <> "" Then
                            dayNote.Description = notes.Trim
                            ' A non-blank NoteText gives a length above zero, which counts as
                            ' True, so days that carry a text note also show the note picture at
                            ' the top right.
                            If businessDate.NoteText.Trim.Length Then
                                dayNote.Appearance.Image = picNote.Image
                                dayNote.Appearance.ImageHAlign = Infragistics.Win.HAlign.Right
                                dayNote.Appearance.ImageVAlign = Infragistics.Win.VAlign.Top
                            End If
                            dayNote.Appearance.FontData.SizeInPoints = 7
                            dayNote.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                            ' Locked notes cannot be edited in place on the calendar; notes are
                            ' changed only through the Notes for Day dialog.
                            dayNote.Locked = True
                            uciCalendarInfo.Notes.Add(dayNote)
                        End If
                    End If
                Next

                ' Display resource schedule
                For Each resourceSchedule In .ResourceSchedules
                    ' Runs after the business-day loop, so a business day that also has a resource
                    ' schedule ends up yellow rather than white.
                    uclCalendarLook.DaysOfYearLook(resourceSchedule.AvailabilityDate).Appearance.BackColor = System.Drawing.Color.Yellow
                Next

                'display holidays as notes
                For Each holiday In .Holidays
                    dayNote = New Note(holiday.HolidayDate)
                    dayNote.Description = holiday.Description
                    dayNote.Appearance.FontData.SizeInPoints = 7
                    dayNote.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    dayNote.Appearance.BackColor = System.Drawing.Color.Red
                    ' The tag marks holiday notes so SetActiveDay skips them when it restyles the
                    ' selected note.
                    dayNote.Tag = NOTE_HOLIDAY
                    dayNote.Locked = True
                    uciCalendarInfo.Notes.Add(dayNote)
                Next
            End With
        Catch exc As Exception
            Throw exc
        Finally
            filters = Nothing
            businessHours = Nothing
            businessHour = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole view for the chosen clinic, month and year: it clears notes and looks,
    ''' updates the labels, shows six weeks from the first of the month, reloads the masters from
    ''' the service and repaints.
    ''' </summary>
    Public Sub Initialize()

        Dim firstDay As Infragistics.Win.UltraWinSchedule.Day
        Dim lastDay As Infragistics.Win.UltraWinSchedule.Day
        Dim selectedDate As DateTime
        Dim translator As Translator

        Try
            translator = New Translator

            Me.Text = Title
            ' Always the first of the month, for example year 2024 and month 3 give 3/1/2024; the
            ' combos must hold numeric values or CInt throws.
            selectedDate = New Date(CInt(cboYear.Text), CInt(cboMonth.SelectedValue), 1)
            firstDay = uciCalendarInfo.GetDay(selectedDate, True)
            lastDay = uciCalendarInfo.GetDay(selectedDate.AddDays(30), True)

            uciCalendarInfo.Notes.Clear()
            ' Resetting the calendar info and the look, and clearing the appearances, removes the
            ' colours and notes of the previous clinic or month before the repaint.
            uciCalendarInfo.Reset()
            uclCalendarLook.Reset()
            uclCalendarLook.Appearances.Clear()
            lblMonth.Text = cboMonth.Text
            lblYear.Text = cboYear.Text

            ' Six weeks are enough to show every day of any month, whatever weekday it starts on.
            umvCalendar.VisibleWeeks = 6
            umvCalendar.ScrollDayIntoView(selectedDate, True)

            mAppointmentMasters = New AppointmentMasters

            ' Asks for the range from the first of the month to the same day one month later, such
            ' as 3/1/2024 to 4/1/2024, and translates the returned XML into the fresh masters
            ' object.
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetAppointmentMasters(mCurrentAgencyId, cboClinic.SelectedValue, 0, selectedDate, DateAdd(DateInterval.Month, 1, selectedDate)), mAppointmentMasters)

            ' Painting must come after the load, and the menu state after painting, since
            ' SetMenuItems calls IsBusinessDay on the new masters.
            ShowMasterCalendar()
            SetMenuItems()

            translator = Nothing
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Every context item goes to ContextMenu_Click, which picks the action by the item's text, so
    ''' these strings must match the Case labels there; the right-click handler also treats item 0
    ''' as the holiday toggle.
    ''' </summary>
    Private Sub LoadContextMenu()
        Try
            cmnuCalendar.MenuItems.Add("Toggle Day as Holiday", New EventHandler(AddressOf ContextMenu_Click))
            cmnuCalendar.MenuItems.Add("Adjust Business Hours for Day", New EventHandler(AddressOf ContextMenu_Click))
            cmnuCalendar.MenuItems.Add("Adjust Resource Schedule for Day", New EventHandler(AddressOf ContextMenu_Click))
            cmnuCalendar.MenuItems.Add("Adjust Group Education Classes for Day", New EventHandler(AddressOf ContextMenu_Click))
            cmnuCalendar.MenuItems.Add("Notes for Day", New EventHandler(AddressOf ContextMenu_Click))
            cmnuCalendar.MenuItems.Add("Replicate Day to New Days", New EventHandler(AddressOf ContextMenu_Click))
        Catch exc As Exception
            Throw exc
        End Try

    End Sub

    ''' <summary>
    ''' Opens the holiday toggle dialog for the active day and reloads the calendar only when it
    ''' closes with OK.
    ''' </summary>
    Private Sub ToggleHoliday()
        'local declaration
        Dim toggleDayAsHolidayDialogBox As frmToggleDayAsHoliday
        toggleDayAsHolidayDialogBox = New frmToggleDayAsHoliday

        Try
            toggleDayAsHolidayDialogBox.AgencyId = mCurrentAgencyId
            toggleDayAsHolidayDialogBox.ClinicId = cboClinic.SelectedValue
            toggleDayAsHolidayDialogBox.SelectedDate = umvCalendar.CalendarInfo.ActiveDay.Date
            If toggleDayAsHolidayDialogBox.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Initialize()
            End If

        Catch exc As Exception
            Throw exc
        Finally
            toggleDayAsHolidayDialogBox.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike most helpers this one reports its own errors, and Finally always reloads the
    ''' calendar, whether the dialog saved or was cancelled.
    ''' </summary>
    Private Sub AdjustBusinessHours()
        Dim frmAdjustBusinessHours As frmAdjustBusinessHours
        Me.Cursor = Cursors.WaitCursor
        frmAdjustBusinessHours = New frmAdjustBusinessHours

        Try
            frmAdjustBusinessHours.AgencyId = mCurrentAgencyId
            frmAdjustBusinessHours.ClinicId = cboClinic.SelectedValue
            frmAdjustBusinessHours.ClinicName = cboClinic.Text
            frmAdjustBusinessHours.BusinessDate = umvCalendar.CalendarInfo.ActiveDay.Date
            frmAdjustBusinessHours.ShowDialog()

        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            frmAdjustBusinessHours.Dispose()
            Initialize()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Does not reload afterwards; both callers run Initialize themselves once it returns.
    ''' </summary>
    Private Sub AdjustResourceSchedule()
        Dim frmAdjustResourceSchedules As frmAdjustResourceSchedules
        frmAdjustResourceSchedules = New frmAdjustResourceSchedules

        Try
            frmAdjustResourceSchedules.AgencyId = mCurrentAgencyId
            frmAdjustResourceSchedules.ClinicId = cboClinic.SelectedValue
            frmAdjustResourceSchedules.ClinicName = cboClinic.Text
            frmAdjustResourceSchedules.AvailabilityDate = umvCalendar.CalendarInfo.ActiveDay.Date
            frmAdjustResourceSchedules.ShowDialog()

        Catch exc As Exception
            Throw exc
        Finally
            frmAdjustResourceSchedules.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reports its own errors and does not reload the calendar, since class changes are not painted
    ''' by ShowMasterCalendar.
    ''' </summary>
    Private Sub AdjustClass()
        Dim frmAdjustClassSchedules As frmAdjustClassSchedules
        frmAdjustClassSchedules = New frmAdjustClassSchedules

        Try
            frmAdjustClassSchedules.AgencyId = mCurrentAgencyId
            frmAdjustClassSchedules.ClinicId = cboClinic.SelectedValue
            frmAdjustClassSchedules.ClinicName = cboClinic.Text
            frmAdjustClassSchedules.AvailabilityDate = umvCalendar.CalendarInfo.ActiveDay.Date
            frmAdjustClassSchedules.ShowDialog()

        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            frmAdjustClassSchedules.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user edit the note of the active day when that day is a business day; on OK the
    ''' edited day goes to the service as XML and the saved copy returned by the service is
    ''' translated back.
    ''' </summary>
    Private Sub NotesForDay()
        Dim data As String
        Dim frmNotesForTheDay As WIC.Windows.Calendar.frmNotesForTheDay
        frmNotesForTheDay = New WIC.Windows.Calendar.frmNotesForTheDay
        data = String.Empty
        Dim mNewBusinessDay As BusinessDay = New BusinessDay
        Dim mFilters As Filters = New Filters
        Dim mTranslator As Translator = New Translator

        Try
            ' The filter matches the active day's date exactly, so only a business day stored at
            ' midnight of that date is found.
            mFilters.Add(New Filter("Businessdate", OperatorType.Equal, umvCalendar.CalendarInfo.ActiveDay.Date), ComparerType.[And])
            If mAppointmentMasters.BusinessDays.Search(mFilters).Count > 0 Then
                frmNotesForTheDay.BusinessDay = mAppointmentMasters.BusinessDays.Search(mFilters).Item(0)
                frmNotesForTheDay.Mode = WIC.Windows.Calendar.frmNotesForTheDay.FormTypeEnum.Calendar
                If frmNotesForTheDay.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    mTranslator.toXML(frmNotesForTheDay.BusinessDay, data)
                    ' The service returns the saved business day as XML, which replaces the
                    ' request text in data.
                    data = WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveBusinessDay(data)
                    mTranslator.fromXML(data, mNewBusinessDay)
                    mAppointmentMasters.BusinessDays.Search(mFilters).Item(0) = mNewBusinessDay
                End If
            End If
            ' Repaints from memory without a service call, and runs even when the day was not a
            ' business day or the dialog was cancelled.
            ShowMasterCalendar()
        Catch exc As Exception
            Throw exc
        Finally
            frmNotesForTheDay.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the replicate dialog for the active day and always reloads afterwards, since the
    ''' dialog gives no flag telling whether anything was copied.
    ''' </summary>
    Private Sub ReplicateDay()
        Dim frmReplicateDay As frmReplicateDay
        frmReplicateDay = New frmReplicateDay


        Try
            frmReplicateDay.AgencyId = mCurrentAgencyId
            frmReplicateDay.ClinicId = cboClinic.SelectedValue
            frmReplicateDay.ClinicName = cboClinic.Text
            frmReplicateDay.SourceDate = umvCalendar.CalendarInfo.ActiveDay.Date
            frmReplicateDay.ShowDialog()
            Initialize()

        Catch exc As Exception
            Throw exc
        Finally
            frmReplicateDay.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the clear-business-days dialog for the chosen clinic and reloads only when the dialog
    ''' sets its Flag, which the shown code reads as the sign that days were removed.
    ''' </summary>
    Private Sub ClearBusinessDay()
        Dim frmClearBusinessDays As frmClearBusinessDays
        Dim mTranslator As Translator
        Dim selectedDate As DateTime
        frmClearBusinessDays = New frmClearBusinessDays
        mTranslator = New Translator

        Try
            selectedDate = New Date(CInt(cboYear.Text), CInt(cboMonth.SelectedValue), 1)
            frmClearBusinessDays.AgencyId = mCurrentAgencyId
            frmClearBusinessDays.ClinicId = cboClinic.SelectedValue
            frmClearBusinessDays.ClinicName = cboClinic.Text
            frmClearBusinessDays.ShowDialog()
            If frmClearBusinessDays.Flag = True Then
                Initialize()
            End If

        Catch exc As Exception
            Throw exc
        Finally
            mTranslator = Nothing
            frmClearBusinessDays.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads only when the dialog sets Flag, so a cancelled dialog leaves the current view as it
    ''' is.
    ''' </summary>
    Private Sub DefineBusinessDay()
        Dim frmDefineBusinessDays As frmDefineBusinessDays
        frmDefineBusinessDays = New frmDefineBusinessDays

        Try
            frmDefineBusinessDays.AgencyId = mCurrentAgencyId
            frmDefineBusinessDays.ClinicId = cboClinic.SelectedValue
            frmDefineBusinessDays.ClinicName = cboClinic.Text
            frmDefineBusinessDays.ShowDialog()
            If frmDefineBusinessDays.Flag = True Then
                Initialize()
            End If
        Catch exc As Exception
            Throw exc
        Finally
            frmDefineBusinessDays.Dispose()
        End Try
    End Sub

    Private Sub DefineBusinessHour()
        Dim frmDefineBusinessHours As frmDefineBusinessHours
        frmDefineBusinessHours = New frmDefineBusinessHours
        Try
            frmDefineBusinessHours.AgencyId = mCurrentAgencyId
            frmDefineBusinessHours.ClinicId = cboClinic.SelectedValue
            frmDefineBusinessHours.ClinicName = cboClinic.Text
            ' Shown with this form as owner, so the dialog stays in front of it.
            frmDefineBusinessHours.ShowDialog(Me)
            If frmDefineBusinessHours.Flag = True Then
                Initialize()
            End If
        Catch exc As Exception
            Throw exc
        Finally
            frmDefineBusinessHours.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Class definitions are not painted on this calendar, so no reload follows.
    ''' </summary>
    Private Sub DefineClass()
        Dim frmDefineClasses As frmDefineClasses
        frmDefineClasses = New frmDefineClasses

        Try
            frmDefineClasses.AgencyId = mCurrentAgencyId
            frmDefineClasses.ClinicId = cboClinic.SelectedValue
            frmDefineClasses.ClinicName = cboClinic.Text
            frmDefineClasses.ShowDialog()
        Catch exc As Exception
            Throw exc
        Finally
            frmDefineClasses.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' After an OK the masters are fetched again for the chosen month and repainted through
    ''' ShowMasterCalendar, without the look reset that Initialize performs.
    ''' </summary>
    Private Sub ClearClass()
        Dim frmClearClassSchedules As frmClearClassSchedules
        Dim mTranslator As Translator
        Dim selectedDate As DateTime
        frmClearClassSchedules = New frmClearClassSchedules
        mTranslator = New Translator

        Try
            frmClearClassSchedules.AgencyId = mCurrentAgencyId
            frmClearClassSchedules.ClinicId = cboClinic.SelectedValue
            frmClearClassSchedules.ClinicName = cboClinic.Text
            selectedDate = New Date(CInt(cboYear.Text), CInt(cboMonth.SelectedValue), 1)
            If frmClearClassSchedules.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                mAppointmentMasters = Nothing
                mAppointmentMasters = New AppointmentMasters
                ' Same month window as Initialize, for example 3/1/2024 to 4/1/2024.
                mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetAppointmentMasters(mCurrentAgencyId, cboClinic.SelectedValue, 0, selectedDate, DateAdd(DateInterval.Month, 1, selectedDate)), mAppointmentMasters)
                ShowMasterCalendar()
            End If
        Catch exc As Exception
            Throw exc
        Finally
            mTranslator = Nothing
            frmClearClassSchedules.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads when the dialog sets Flag, so the new yellow schedule days appear.
    ''' </summary>
    Private Sub DefineResourceSchedule()
        Dim frmDefineResourceSchedules As frmDefineResourceSchedules
        frmDefineResourceSchedules = New frmDefineResourceSchedules

        Try
            frmDefineResourceSchedules.AgencyId = mCurrentAgencyId
            frmDefineResourceSchedules.ClinicId = cboClinic.SelectedValue
            frmDefineResourceSchedules.ClinicName = cboClinic.Text
            frmDefineResourceSchedules.ShowDialog()
            If frmDefineResourceSchedules.Flag = True Then
                Initialize()
            End If

        Catch exc As Exception
            Throw exc
        Finally
            frmDefineResourceSchedules.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' After an OK the masters are fetched into the current object and then Initialize loads and
    ''' paints a fresh copy.
    ''' </summary>
    Private Sub ClearResourceSchedule()
        Dim frmClearResourceSchedules As frmClearResourceSchedules
        Dim mTranslator As Translator
        Dim selectedDate As DateTime
        frmClearResourceSchedules = New frmClearResourceSchedules
        mTranslator = New Translator

        Try
            frmClearResourceSchedules.AgencyId = mCurrentAgencyId
            frmClearResourceSchedules.ClinicId = cboClinic.SelectedValue
            frmClearResourceSchedules.ClinicName = cboClinic.Text
            selectedDate = New Date(CInt(cboYear.Text), CInt(cboMonth.SelectedValue), 1)
            If frmClearResourceSchedules.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetAppointmentMasters(mCurrentAgencyId, cboClinic.SelectedValue, 0, selectedDate, DateAdd(DateInterval.Month, 1, selectedDate)), mAppointmentMasters)
                Initialize()
            End If
        Catch exc As Exception
            Throw exc
        Finally
            mTranslator = Nothing
            frmClearResourceSchedules.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Scans the loaded business days for an exact DateTime match; with no match the loop ends and
    ''' the function returns the Boolean default, False.
    ''' </summary>
    Private Function IsBusinessDay(ByVal businessDate As DateTime) As Boolean

        For Each mBDay As BusinessDay In mAppointmentMasters.BusinessDays

            If businessDate = mBDay.BusinessDate Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Only disables items; umvCalendar_Click enables items 3 to 23 and the wreath button first,
    ''' and this method then turns off what the active day does not allow.
    ''' </summary>
    Private Sub SetMenuItems()
        'Not set any clinic, no menu & tool bar
        If mNoClinics Then
            ' With no clinics every one of the 24 main-menu items from 0 to 23 and the whole
            ' toolbar are disabled.
            For i As Int32 = 0 To 23
                mnuCalendar.MenuItems(i).Enabled = False
            Next
            tbSystem.Enabled = False

        ElseIf umvCalendar.CalendarInfo.ActiveDay.Date >= DateAndTime.Today.Date And IsBusinessDay(umvCalendar.CalendarInfo.ActiveDay.Date) Then
            ' A business day today or later cannot be toggled as a holiday, but the day-level
            ' adjust items stay on.
            miToggle.Enabled = False
            tbbWreath.Enabled = False
        Else
            'Past Date
            If umvCalendar.CalendarInfo.ActiveDay.Date < DateAndTime.Today.Date Then
                miToggle.Enabled = False
                tbbWreath.Enabled = False
            End If
            'Adjust Business
            miAdjustBusinessHours.Enabled = False
            miAdjustGroupEducationClassesforDay.Enabled = False
            miAdjustResourceSchedule.Enabled = False
            miNotesforDay.Enabled = False
            miReplicateDaytoNewDays.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as a user printer setting of the given type names a real printer,
    ''' meaning any name other than "[None]"; with no settings it returns False.
    ''' </summary>
    Private Function IsPrinterSet(ByVal printerType As PrinterType) As Boolean
        Dim authManager As WIC.Shared.Security.AuthenticationManager = New WIC.Shared.Security.AuthenticationManager
        Dim settingsManager As WIC.Shared.Settings.SettingsManager = New WIC.Shared.Settings.SettingsManager
        Dim userSetting As WIC.Shared.Settings.UserSettings
        Dim printerSettings As PrinterSettings

        Try
            Dim isSet As Boolean = False
            ' Settings are looked up by the id of the currently signed-in user.
            userSetting = settingsManager.GetSettings(authManager.CurrentUser.UserId)
            printerSettings = userSetting.DefaultSettings.PrinterSettings
            For Each printerSetting As PrinterSetting In printerSettings
                If printerSetting.PrinterType = printerType And printerSetting.PrinterName <> NoPrinterValue Then
                    isSet = True
                    Exit For
                End If
            Next
            Return isSet
        Catch exc As Exception
            Throw exc
        Finally
            userSetting = Nothing
            authManager = Nothing
            settingsManager = Nothing
            authManager = Nothing
        End Try
    End Function

#Region "Control Events"
    ''' <summary>
    ''' Sets up help and the resource manager, then loads combos, clinics, images and the context
    ''' menu before the first Initialize; Initialize reads the month, year and clinic combos, so
    ''' this order is needed.
    ''' </summary>
    Private Sub frmBuildMasterCalendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The help file path is the application folder plus the online help path for the
            ' masters program.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + _
                WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Masters, _
                    WIC.Common.HelpIntegration.MainExecutableModeEnum.Online)

            mResourceManager = New WIC.Common.ResourceManager
            Me.UltraControl = umvCalendar

            LoadCombos()
            LoadClinic()
            LoadImages()
            LoadContextMenu()
            Initialize()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A new clinic reloads the whole view for that clinic; errors are shown rather than thrown
    ''' since this runs from the UI.
    ''' </summary>
    Private Sub cboClinic_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClinic.SelectedValueChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            Initialize()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The month handler is detached while reloading and re-attached in Finally, so it
            ' cannot start a second reload during this one.
            RemoveHandler cboMonth.SelectedValueChanged, AddressOf cboMonth_SelectedIndexChanged
            Initialize()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            AddHandler cboMonth.SelectedValueChanged, AddressOf cboMonth_SelectedIndexChanged
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a month before the current one is read as that month next year: in May, picking
    ''' March sets the year combo to next year; otherwise the year is left as it is.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedValueChanged
        Me.Cursor = Cursors.WaitCursor
        Dim originalMonth As Int32 = Now.Month

        Try
            ' The year handler is detached first because setting cboYear.Text would otherwise
            ' start a second reload.
            RemoveHandler cboYear.SelectedIndexChanged, AddressOf cboYear_SelectedIndexChanged
            If CInt(cboMonth.SelectedValue) < originalMonth Then
                cboYear.Text = (DateAdd(DateInterval.Year, 1, Now).Year).ToString
            End If
            Initialize()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            AddHandler cboYear.SelectedIndexChanged, AddressOf cboYear_SelectedIndexChanged
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuCopySchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCopySchedule.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmCopySchedule As frmCopySchedule
        frmCopySchedule = New frmCopySchedule

        Try
            frmCopySchedule.AgencyId = mCurrentAgencyId
            frmCopySchedule.SourceClinicId = cboClinic.SelectedValue
            frmCopySchedule.ShowDialog()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            frmCopySchedule.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuReplicateResource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miReplicateResource.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmReplicateresource As frmReplicateresource
        frmReplicateresource = New frmReplicateresource

        Try
            frmReplicateresource.AgencyId = mCurrentAgencyId
            frmReplicateresource.ClinicId = cboClinic.SelectedValue
            frmReplicateresource.ClinicName = cboClinic.Text
            frmReplicateresource.ShowDialog()

        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            frmReplicateresource.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' DefineResourceSchedule rethrows its errors, so they are reported here.
    ''' </summary>
    Private Sub mnuDefineResourceSchedules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDefineResourceSchedules.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            DefineResourceSchedule()
        Catch exc As Exception
            HandleException(exc, Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Dispatches a context-menu click by the item's text, which must match the strings added in
    ''' LoadContextMenu; errors rethrown by the helpers are reported here.
    ''' </summary>
    Private Sub ContextMenu_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try
        Select Case DirectCast(sender, MenuItem).Text
            Case "Toggle Day as Holiday"
                ToggleHoliday()
            Case "Adjust Business Hours for Day"
                AdjustBusinessHours()
            Case "Adjust Resource Schedule for Day"
                AdjustResourceSchedule()
                ' AdjustResourceSchedule does not reload by itself, so the view is refreshed here.
                Initialize()
            Case "Adjust Group Education Classes for Day"
                AdjustClass()
            Case "Notes for Day"
                NotesForDay()
            Case "Replicate Day to New Days"
                ReplicateDay()
        End Select
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a day today or later opens resource schedule adjustment, but only on a
    ''' business day that is not a holiday; holidays, other days and past dates each get their own
    ''' business-rule message.
    ''' </summary>
    Private Sub umvCalendar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles umvCalendar.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Dim mFilters As Filters = New Filters
        Dim mBDFilters As Filters = New Filters
        Dim frmAdjustResourceSchedules As frmAdjustResourceSchedules
        frmAdjustResourceSchedules = New frmAdjustResourceSchedules
        Try
            If umvCalendar.CalendarInfo.ActiveDay.Date >= DateAndTime.Today.Date Then
                mFilters.Add(New Filter("HolidayDate", OperatorType.Equal, uciCalendarInfo.ActiveDay.Date), ComparerType.[And])
                mBDFilters.Add(New Filter("BusinessDate", OperatorType.Equal, uciCalendarInfo.ActiveDay.Date), ComparerType.[And])
                ' Holidays are checked before business days, so a date present in both lists gets
                ' the holiday message.
                If mAppointmentMasters.Holidays.Contains(mFilters) Then
                    MsgBox(mResourceManager.GetString(MessageIdentifiersEnum.bizRuleDoNotAllowManualScheduleChanges))
                ElseIf mAppointmentMasters.BusinessDays.Contains(mBDFilters) Then
                    frmAdjustResourceSchedules.ClinicId = cboClinic.SelectedValue
                    frmAdjustResourceSchedules.ClinicName = cboClinic.Text
                    frmAdjustResourceSchedules.AvailabilityDate = uciCalendarInfo.ActiveDay.Date
                    frmAdjustResourceSchedules.AgencyId = mCurrentAgencyId
                    frmAdjustResourceSchedules.ShowDialog()
                    ' Reloads so the yellow resource-schedule colouring follows the change.
                    Initialize()
                Else
                    MsgBox(mResourceManager.GetString(MessageIdentifiersEnum.bizRuleEdnClassesDefinedOnBusinessDaysOnly))
                End If
            Else
                MsgBox(mResourceManager.GetString(MessageIdentifiersEnum.bizRuleCannotEditOrDefinePreviousDates))
            End If
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            mFilters = Nothing
            frmAdjustResourceSchedules.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' ClearResourceSchedule reloads on OK itself; errors it rethrows are reported here.
    ''' </summary>
    Private Sub mnuUndefineResourceSchedules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUndefineResourceSchedules.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ClearResourceSchedule()
        Catch exc As Exception
            HandleException(exc, Text)
            Me.Cursor = Cursors.Default
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reload after the dialog because AdjustResourceSchedule does not refresh the view.
    ''' </summary>
    Private Sub miAdjustResourceSchedule_CLick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAdjustResourceSchedule.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            AdjustResourceSchedule()
            Initialize()
        Catch exc As Exception
            HandleException(exc, Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuDefineBusinessDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDefineBusinessDays.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            DefineBusinessDay()
        Catch exc As Exception
            HandleException(exc, Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Errors here are titled with the Title constant rather than the form's current text.
    ''' </summary>
    Private Sub mnuReplicateDaytoNewDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miReplicateDaytoNewDays.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ReplicateDay()
        Catch exc As Exception
            HandleException(exc, Title)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuAppointmentTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAppointmentTypes.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmViewAppointmentTypes As frmViewAppointmentTypes
        frmViewAppointmentTypes = New frmViewAppointmentTypes

        Try
            frmViewAppointmentTypes.AgencyId = mCurrentAgencyId
            frmViewAppointmentTypes.ShowDialog()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            frmViewAppointmentTypes.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuResources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miResources.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmDefineAppointmentResources As frmDefineAppointmentResources
        frmDefineAppointmentResources = New frmDefineAppointmentResources

        Try
            frmDefineAppointmentResources.AgencyId = mCurrentAgencyId
            frmDefineAppointmentResources.ShowDialog()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
            frmDefineAppointmentResources.Dispose()
        End Try
    End Sub

    Private Sub mnuToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miToggle.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ToggleHoliday()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuPrintServiceSiteGroupClassCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrintServiceSiteGroupClassCalendar.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmPrintClinicClassCalendar As frmPrintClinicClassCalendar
        frmPrintClinicClassCalendar = New frmPrintClinicClassCalendar

        Try
            frmPrintClinicClassCalendar.AgencyId = mCurrentAgencyId
            ' Finally disposes the dialog in every case, so this OK branch disposes it a first
            ' time and Finally a second time.
            If frmPrintClinicClassCalendar.ShowDialog = DialogResult.OK Then
                frmPrintClinicClassCalendar.Dispose()
            End If
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            frmPrintClinicClassCalendar.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuDefineBusinessHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDefineBusinessHours.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            DefineBusinessHour()
        Catch exc As Exception
            HandleException(exc, Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuDefineGroupEducationClasses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDefineGroupEducationClasses.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            DefineClass()
        Catch exc As Exception
            HandleException(exc, Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuAdjustGroupEducationClassesforDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAdjustGroupEducationClassesforDay.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            AdjustClass()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuPrintMasterCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrintMasterCalendar.Click
        Dim printMasterCalendar As frmPrintMasterCalendar
        printMasterCalendar = New frmPrintMasterCalendar
        Me.Cursor = Cursors.WaitCursor

        Try
            printMasterCalendar.AgencyId = mCurrentAgencyId
            printMasterCalendar.ShowDialog()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            printMasterCalendar.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miUndefineGroupEducationClasses_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miUndefineGroupEducationClasses.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ClearClass()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miUndefineBusinessDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUndefineBusinessDays.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ClearBusinessDay()
        Catch exc As Exception
            HandleException(exc, Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same steps as AdjustBusinessHours: the calendar is always reloaded in Finally, whether the
    ''' dialog saved or was cancelled.
    ''' </summary>
    Private Sub miAdjustBusinessHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAdjustBusinessHours.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmAdjustBusinessHours As frmAdjustBusinessHours
        frmAdjustBusinessHours = New frmAdjustBusinessHours

        Try
            frmAdjustBusinessHours.AgencyId = mCurrentAgencyId
            frmAdjustBusinessHours.ClinicId = cboClinic.SelectedValue
            frmAdjustBusinessHours.ClinicName = cboClinic.Text
            frmAdjustBusinessHours.BusinessDate = umvCalendar.CalendarInfo.ActiveDay.Date
            frmAdjustBusinessHours.ShowDialog()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            frmAdjustBusinessHours.Dispose()
            Initialize()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miNotesforDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miNotesforDay.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            NotesForDay()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The action is picked by the button's position on the toolbar, 0 to 7, so reordering the
    ''' buttons changes which action each one runs, while LoadImages assigns images by button name.
    ''' </summary>
    Private Sub tbSystem_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbSystem.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tbSystem.Buttons.IndexOf(e.Button)
                Case 0 : ToggleHoliday()
                Case 1 : DefineBusinessDay()
                Case 2 : ClearBusinessDay()
                Case 3 : DefineBusinessHour()
                Case 4 : DefineClass()
                Case 5 : ClearClass()
                Case 6 : DefineResourceSchedule()
                Case 7 : ClearResourceSchedule()
            End Select
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miPrintServiceSiteCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrintServiceSiteCalendar.Click
        Dim printClinicCalendar As frmPrintClinicCalendar
        printClinicCalendar = New frmPrintClinicCalendar
        Me.Cursor = Cursors.WaitCursor

        Try
            printClinicCalendar.AgencyId = mCurrentAgencyId
            printClinicCalendar.ShowDialog()
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            printClinicCalendar.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Drops the references to the resource manager and the loaded masters when the form closes.
    ''' </summary>
    Private Sub frmBuildMasterCalendar_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mResourceManager = Nothing
        mAppointmentMasters = Nothing

    End Sub

    Private Sub miClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A left click first enables main-menu items 3 to 23 and the holiday button, then SetMenuItems
    ''' disables what the new active day does not allow; items 0 to 2 are left as they are.
    ''' </summary>
    Private Sub umvCalendar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umvCalendar.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            For i As Int32 = 3 To 23
                mnuCalendar.MenuItems(i).Enabled = True
            Next
            tbbWreath.Enabled = True
            SetMenuItems()

        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A right click sets which context items are on for the active day before the menu shows; any
    ''' other button selects the clicked day's note through SetActiveDay.
    ''' </summary>
    Private Sub umvCalendar_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles umvCalendar.MouseDown
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                ' if the calendar has no clinics then no context menus
                If mNoClinics Then
                    For Each mMenuItem As MenuItem In cmnuCalendar.MenuItems
                        mMenuItem.Enabled = False
                    Next
                Else
                    For Each mMenuItem As MenuItem In cmnuCalendar.MenuItems
                        ' Every item starts enabled only for today or a later date.
                        mMenuItem.Enabled = (umvCalendar.CalendarInfo.ActiveDay.Date >= DateAndTime.Today.Date)
                    Next

                    If IsBusinessDay(umvCalendar.CalendarInfo.ActiveDay.Date) Then
                        ' A business day cannot be toggled as a holiday; the other items keep the
                        ' date-based state set above.
                        cmnuCalendar.MenuItems(0).Enabled = False
                    Else

                        ' For a day that is not a business day only the holiday toggle can be on,
                        ' and only inside the displayed month: for March 2024 the range is 3/1 to
                        ' 3/31, since DaysInMonth gives 31 and AddDays adds 30; this also
                        ' overrides the date check above for item 0.
                        Dim selectedDate As DateTime = New Date(CInt(cboYear.Text), CInt(cboMonth.SelectedValue), 1)
                        Dim daysInMonth As Integer = DateTime.DaysInMonth(selectedDate.Year, selectedDate.Month)
                        Dim maxDate As DateTime = selectedDate.AddDays(daysInMonth - 1)
                        ' if date within dropdown value, then enable toggle day as holiday menu item
                        If umvCalendar.CalendarInfo.ActiveDay.Date >= selectedDate And umvCalendar.CalendarInfo.ActiveDay.Date <= maxDate Then
                            cmnuCalendar.MenuItems(0).Enabled = True
                        Else
                            cmnuCalendar.MenuItems(0).Enabled = False
                        End If
                        For i As Int32 = 1 To cmnuCalendar.MenuItems.Count - 1
                            cmnuCalendar.MenuItems(i).Enabled = False
                        Next
                    End If
                End If
            Else
                ' The note highlighted on the previous click goes back to black text before
                ' another is picked.
                If Not mSelectedNote Is Nothing Then
                    mSelectedNote.Appearance.ForeColor = Color.Black
                    mSelectedNote = Nothing
                End If
                SetActiveDay()
                ' Return inside Try still runs Finally, so the cursor is restored.
                Return
            End If
        Catch exc As Exception
            HandleException(exc, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub miAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAbout.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim aboutWIC As New WIC.Windows.Common.frmAbout
            aboutWIC.ShowDialog()
            aboutWIC = Nothing
        Catch exc As Exception
            HandleException(exc, Title)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub uciCalendarInfo_AfterActiveDayChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterActiveDayChangedEventArgs) Handles uciCalendarInfo.AfterActiveDayChanged
    End Sub

    Private Sub miHelpOnScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHelpOnScreen.Click
        ' Sending F1 lets the form's HelpProvider open the help page set up in Load.
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    ''' <summary>
    ''' Picks the note to highlight: a selected note wins and its date becomes the active day;
    ''' otherwise the first note on the active day is used.
    ''' </summary>
    Private Sub SetActiveDay()
        If umvCalendar.CalendarInfo.SelectedNotes.Count > 0 Then
            mSelectedNote = umvCalendar.CalendarInfo.SelectedNotes.Item(0)
            umvCalendar.CalendarInfo.ActiveDay = uciCalendarInfo.GetDay(mSelectedNote.Date, True)
        ElseIf umvCalendar.CalendarInfo.ActiveDay.Notes.Count > 0 Then
            mSelectedNote = umvCalendar.CalendarInfo.ActiveDay.Notes.Item(0)
        End If

        ' Business-hour notes get white text on a transparent background so they read on the navy
        ' active-day colour; holiday notes keep their red look.
        If mSelectedNote IsNot Nothing AndAlso mSelectedNote.Tag <> NOTE_HOLIDAY Then
            mSelectedNote.Appearance.ForeColor = Color.White
            mSelectedNote.Appearance.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        End If

    End Sub

#End Region

End Class
