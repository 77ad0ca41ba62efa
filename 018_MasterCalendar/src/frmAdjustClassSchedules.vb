Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Windows.Common
Imports WIC.Calendar
Imports WIC.ServiceAgents
Imports System.ComponentModel
Imports System.Text


Partial Public Class frmAdjustClassSchedules
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Class Members "

    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    Private mClassSchedules As WIC.Calendar.ClassSchedules
    Private mResourceSchedules As WIC.Calendar.ResourceSchedules
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mAvailabilityDate As Date

    Private Const FormTitle As String = "Adjust Group Education Classes - {Month}"
    Private Const TableMappingName As String = "ClassSchedules"

    ' column width in data grid
    Private Const TopicColumnWidth As Integer = 150
    Private Const TopicColumnName As String = "ClassTypeIdDisplay"
    Private Const TopicDisplayName As String = "Topic"
    Private Const ClassTimeColumnWidth As Integer = 60
    Private Const ClassTimeColumnName As String = "ClassTime"
    Private Const ClassTimeDisplayName = "Time"
    Private Const DurationColumnWidth As Integer = 50
    Private Const DurationColumnName As String = "Duration"
    Private Const DurationDisplayName As String = "Duration " & ChrW(&H3)
    Private Const SeatsColumnWidth As Integer = 40
    Private Const SeatsColumnName As String = "SeatAvailable"
    Private Const SeatsDisplayName As String = "Seats " & ChrW(&H3)
    Private Const LanguageColumnWidth As Integer = 70
    Private Const LanguageColumnName As String = "Language"
    Private Const LanguageDisplayName As String = "Language"

#End Region
#Region " Class Properties "

    ''' <summary>
    ''' The caller sets AgencyId, ClinicId, ClinicName and AvailabilityDate before the form loads.
    ''' Load and Initialize read them to build the title and query the service.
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

    Public Property AvailabilityDate() As Date
        Get
            Return mAvailabilityDate
        End Get
        Set(ByVal Value As Date)
            mAvailabilityDate = Value
        End Set
    End Property


#End Region

#Region " Class Methods "
    Private Sub Initialize()
        Dim xmlTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            lblServiceSiteValue.Text = ClinicName
            lblServiceSiteValue.ForeColor = System.Drawing.SystemColors.Highlight

            'get resource during date that was selected
            mResourceSchedules = New WIC.Calendar.ResourceSchedules()
            ' The same date is passed as start and end, so only resources for that one day are
            ' returned.
            xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetResourceSchedules(mAgencyId, mClinicId, mAvailabilityDate, mAvailabilityDate), mResourceSchedules)

            'if there are no resource then the scheduler cannot add class schedules for that date since classes will be related to resource
            'they cannot be added without a resource.
            If mResourceSchedules.Count > 0 Then
                'take the list of resource returned above and enumerate it looking for the unique appt resources that are returned
                'only add the unique ones to the combo box
                LoadResource()

                ' Load the resource and then the data grid so that the selected index change event will be fired for the class schedule grid
                ' to be filled.  
                LoadClassScheduleGrid()
            Else
                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub LoadClassScheduleGrid()
        Dim xmlClassScheduleList As String

        Dim xmlTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            ' A new collection is made on every load, so classes from the previously selected
            ' resource do not remain.
            mClassSchedules = New WIC.Calendar.ClassSchedules
            ' The classes are for the selected resource on the single chosen date.
            xmlClassScheduleList = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetClassSchedules(Me.AgencyId, ClinicId, cboResource.SelectedValue, AvailabilityDate, AvailabilityDate)

            xmlTranslator.fromXML(xmlClassScheduleList, mClassSchedules)
            ClearDataGrid()
            ' The table style is added before the data is bound, so the columns use it from the
            ' first display.
            AddScheduleClasses()
            PopulateScheduleClassesGrid()

        Catch ex As Exception
            Throw ex
        Finally
            xmlTranslator = Nothing
        End Try
    End Sub


    Private Sub LoadResource()
        Dim resource As New WIC.Calendar.AppointmentResources
        Dim resourceId As WIC.Calendar.ResourceSchedule
        Dim searchFilters As Filters
        Dim localListData As New WIC.LocalCache.LocalReferenceData

        searchFilters = New Filters
        Try
            ' The handler is detached while the combo is bound and its index is set, so it does
            ' not load the grid on its own. Initialize then loads the grid explicitly, and the
            ' Finally block reattaches the handler even if binding fails.
            RemoveHandler cboResource.SelectedIndexChanged, AddressOf cboResource_SelectedIndexChanged

            localListData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.AppointmentResources, WIC.Calendar.Mapping.AppointmentResourceMapping.GetMappings, resource, Nothing, False)

            ' go thru the list of resource associated with a clinic and grab Id to search the list of appointment resource for
            ' the name of the resource to be displayed in the combo box
            For Each resourceId In mResourceSchedules
                ' One OR filter is added per resource schedule. A resource with several schedule
                ' rows adds the same condition more than once, which does not change the match
                ' set.
                searchFilters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, resourceId.AppointmentResourceId), ComparerType.[Or])
            Next

            resource = DirectCast(resource.Search(searchFilters), WIC.Calendar.AppointmentResources)

            ' If no appointment resource matches, the combo stays unbound.
            If resource.Count > 0 Then
                With cboResource
                    ' A new BindingContext gives the combo its own position on the list, apart
                    ' from other controls.
                    .BindingContext = New BindingContext
                    .DataSource = resource
                    .ValueMember = "AppointmentResourceId"
                    .DisplayMember = "Name"
                    .SelectedIndex = 0
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            AddHandler cboResource.SelectedIndexChanged, AddressOf cboResource_SelectedIndexChanged
            resource = Nothing
            localListData = Nothing
            searchFilters = Nothing
        End Try
    End Sub

    Private Sub ClearDataGrid()
        Try
            dgScheduledClasses.DataSource = Nothing
            ' AddScheduleClasses adds a new table style on every load. The old one is cleared
            ' first, because the DataGrid rejects a second style with the same mapping name.
            dgScheduledClasses.TableStyles.Clear()
            dgScheduledClasses.Refresh()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub AddScheduleClasses()
        Dim gdtStyle As DataGridTableStyle = New DataGridTableStyle

        Try
            gdtStyle.RowHeadersVisible = False
            ' This must match the name the grid uses for the bound ClassSchedules list, otherwise
            ' the style is ignored and default columns appear.
            gdtStyle.MappingName = TableMappingName

            ' The column names must match property names on ClassSchedule.
            GuiUtils.AddColumnToTableStyle(gdtStyle, TopicColumnName, TopicDisplayName, TopicColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(gdtStyle, ClassTimeColumnName, ClassTimeDisplayName, ClassTimeColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(gdtStyle, DurationColumnName, DurationDisplayName, DurationColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(gdtStyle, SeatsColumnName, SeatsDisplayName, SeatsColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(gdtStyle, LanguageColumnName, LanguageDisplayName, LanguageColumnWidth, "", HorizontalAlignment.Left, False)

            dgScheduledClasses.TableStyles.Add(gdtStyle)
            dgScheduledClasses.AllowNavigation = False
            gdtStyle = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub PopulateScheduleClassesGrid()
        ' Build filters to get scheduled classes and available classes.  Search the scheduled classes which class type Ids are referred to.
        ' the more efficient approach would be to use join, however, DIH would need to be updated to handle join.
        Dim searchFilters As Filters = New Filters(), _
            localListData As WIC.LocalCache.LocalReferenceData = New WIC.LocalCache.LocalReferenceData(), _
            classTypeItems As WIC.Common.ClassTypes = New WIC.Common.ClassTypes(), _
            scheduleList As WIC.Calendar.ClassSchedules = New WIC.Calendar.ClassSchedules()

        Dim schedule As WIC.Calendar.ClassSchedule

        Try
            localListData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ClassTypes, WIC.Common.Mapping.ClassTypeMapping.GetMappings, classTypeItems, Nothing, False)

            scheduleList = mClassSchedules
            For Each schedule In scheduleList
                ' Get the class name by using the class type Id mapping from the class schedule ( scheduledClass.ClassTypeId)
                searchFilters = New Filters
                searchFilters.Add(New Filter("ClassTypeId", OperatorType.Equal, schedule.ClassTypeId), ComparerType.[And])
                Dim classTypeList As WIC.Common.ClassTypes = classTypeItems.Search(searchFilters)
                ' If no class type matches, ClassTypeIdDisplay keeps whatever value it already
                ' had.
                If classTypeList.Count > 0 Then
                    schedule.ClassTypeIdDisplay = classTypeList.Item(0).Topic
                End If

                'Check if Language has external ID, convert the language ID to Description
                If Not String.IsNullOrEmpty(schedule.Language) AndAlso schedule.Language.Length <= 2 Then
                    schedule.Language = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.GroupClassLanguage, schedule.Language, False)
                End If

                ' Only times without a colon are converted, so rows that were converted on an
                ' earlier pass keep their value when the grid is rebuilt.
                If schedule.ClassTime.IndexOf(":") = -1 Then
                    schedule.ClassTime = Utilities.ConvertStringToTime(schedule.ClassTime)
                End If
            Next

            ' Sort the populated data by the displayed column name and direction
            If (mClassSchedules.Count > 0) Then
                ' Sort before binding, because Edit and Delete index mClassSchedules by the grid's
                ' CurrentCell.RowNumber, so the row order on screen must equal the collection
                ' order. scheduleList refers to this same collection, so the bound list is the
                ' sorted one.
                mClassSchedules.Sort(TopicColumnName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                dgScheduledClasses.BindingContext = New BindingContext
                dgScheduledClasses.DataSource = scheduleList
                ' The first row is selected so CurrentCell points at a valid class.
                dgScheduledClasses.Select(0)
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If

            dgScheduledClasses.Refresh()

        Catch ex As Exception
            Throw ex

        Finally
            localListData = Nothing
            ' This clears only the local reference. The collection stays bound to the grid through
            ' mClassSchedules.
            scheduleList = Nothing
            classTypeItems = Nothing
            searchFilters = Nothing
        End Try
    End Sub

#End Region
#Region " Form Events "
    ''' <summary>
    ''' Form Load event handler
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' MM 41686    4.2 
    ''' </remarks>
    Private Sub frmAdjustClassSchedules_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim resManager As ResourceManager = New ResourceManager()
        Dim titleString As StringBuilder = New StringBuilder()

        Try
            ' The wait cursor is restored in Finally whether loading succeeds or fails.
            Me.Cursor = Cursors.WaitCursor

            ' set the help namespace for this application
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.CBMS, HelpIntegration.MainExecutableModeEnum.Mainui)
            ' Build the form title
            With titleString
                ' The month number is used as the key for its description. The title then reads
                ' month description, space, day, comma and space, year.
                .Append(Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.Months_ascending, AvailabilityDate.Month.ToString(), False))
                .Append(" ")
                .Append(AvailabilityDate.Day.ToString())
                .Append(", ")
                .Append(AvailabilityDate.Year.ToString())
            End With

            Me.Icon = resManager.GetIcon(4047) 'Display WIC Icon

            ' The built date text replaces the {Month} token in FormTitle.
            Me.Text = FormTitle.Replace("{Month}", titleString.ToString())

            ' Initialize the form which loads the Resource, Data Grid and controls
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resManager = Nothing
            titleString = Nothing

            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Event handler for the delete button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' MM 41686: Check for all statuses when deleting. 
    ''' Do not allow to delete if there are any class enrollments assigned to the class schedule 
    ''' </remarks>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim resManager As ResourceManager = New ResourceManager()
        Dim searchFilters As Filters = New Filters()
        Dim scheduleList As WIC.Calendar.ClassSchedules = New WIC.Calendar.ClassSchedules()
        Dim enrollmentList As WIC.Calendar.ClassEnrollmentListItems = New WIC.Calendar.ClassEnrollmentListItems()
        Dim xmlList As String = String.Empty
        Dim xmlItem As String = String.Empty

        Dim xmlTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            ' DefaultButton2 makes No the default, so pressing Enter does not delete.
            If MsgBox(resManager.GetString(5068), MsgBoxStyle.YesNo Or _
                                                  MsgBoxStyle.Question Or _
                                                  MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

                ' MM 41686 change
                xmlList = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetClassEnrollments(mClassSchedules(dgScheduledClasses.CurrentCell.RowNumber).ClassScheduleId)

                ' An empty or blank response means no enrollments. enrollmentList then stays empty
                ' and the delete goes ahead.
                If xmlList.Trim.Length > 0 Then
                    xmlTranslator.fromXML(xmlList, enrollmentList)
                End If


                ' if there are no class enrollment then you can delete
                If enrollmentList.Count = 0 Then

                    xmlTranslator = New Translator()
                    xmlTranslator.toXML(mClassSchedules(dgScheduledClasses.CurrentCell.RowNumber), xmlItem)
                    WIC.ServiceAgents.ServiceInstance.CalendarServices.DeleteClassSchedule(xmlItem)
                    ' After a delete the list is reloaded from the service instead of being edited
                    ' in place, so the grid shows what the server now holds.
                    LoadClassScheduleGrid()
                Else ' Issue an warning to the users.  After they acknowledge this warning the deletion will not be allowed.
                    MsgBox(resManager.GetString(10229), vbOKOnly, "WARNING")
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xmlTranslator = Nothing
            resManager = Nothing
            searchFilters = Nothing
            scheduleList = Nothing
            enrollmentList = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' This is the event handler when user clicks on the Resource Combo in Adjust Class Schedule.
    ''' We will load the List for each resource selected
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>MM 3061 4(a) title change part 1.</remarks>
    Private Sub cboResource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboResource.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            LoadClassScheduleGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Event handler for the Class update screen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' MM 41686    4.2 Remove start time from the update
    ''' MM 40737    Translate language from description to external Id
    ''' </remarks>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim changedSchedule As WIC.Calendar.ClassSchedule ' Holds the changes to the scheduled class
        Dim frmUpdatedClassSchedule As New frmUpdateClassSchedule() ' contains changed data entry
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim searchFilters As New Filters
            Dim diLanguage As DictionaryListItems = Nothing

            ' The grid holds language descriptions, but the update form works with external IDs,
            ' so the language is translated to its ID before the dialog opens.
            frmUpdatedClassSchedule.ClassSchedule = mClassSchedules(dgScheduledClasses.CurrentCell.RowNumber)

            ' Search Language external Id from its Description
            searchFilters.Add(New Filter("Description", OperatorType.Equal, frmUpdatedClassSchedule.ClassSchedule.Language), ComparerType.[And])
            diLanguage = New WIC.LocalCache.DictionaryListItems
            diLanguage = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.GroupClassLanguage, False, False)

            diLanguage = diLanguage.Search(searchFilters)
            If Not diLanguage Is Nothing AndAlso diLanguage.Count > 0 Then
                frmUpdatedClassSchedule.ClassSchedule.Language = diLanguage.Item(0).ExternalID
            End If

            If frmUpdatedClassSchedule.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                ' Translate Language External ID from Description before removing it from Class Schedule Collection
                frmUpdatedClassSchedule.ClassSchedule.Language = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.GroupClassLanguage, frmUpdatedClassSchedule.ClassSchedule.Language, False)

                changedSchedule = frmUpdatedClassSchedule.ClassSchedule

                ' Remove the existing version of the class and replace with the changed class
                mClassSchedules.Remove(mClassSchedules(dgScheduledClasses.CurrentCell.RowNumber))
                mClassSchedules.Add(changedSchedule)

                ' Clear and reload the data grid
                ClearDataGrid()
                AddScheduleClasses()
                ' The grid is rebuilt the same way as a fresh load: clear, add the style, then
                ' populate.
                PopulateScheduleClassesGrid()
            Else
                frmUpdatedClassSchedule.ClassSchedule.Language = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.GroupClassLanguage, frmUpdatedClassSchedule.ClassSchedule.Language, False)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            changedSchedule = Nothing
            Me.Cursor = Cursors.Default
            frmUpdatedClassSchedule.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Event handler for the Class add screen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' MM 41686    4.2 remove start time from adding classes
    ''' MM 41568    4.2 Default start time to 9 am
    ''' </remarks>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim changedClass As WIC.Calendar.ClassSchedule  ' Holds the changes to the scheduled class
        Dim frmAddClassSchedule As New frmUpdateClassSchedule() ' contains changed data entry
        Dim newSchedule As New WIC.Calendar.ClassSchedule    ' Holds details for new Class Schedule

        Me.Cursor = Cursors.WaitCursor
        Try

            ' Set the class schedule details
            newSchedule.ClinicId = ClinicId
            newSchedule.AgencyId = AgencyId
            ' A resource must be selected. Add stays disabled when the date has no resource
            ' schedules.
            newSchedule.AppointmentResourceId = cboResource.SelectedValue.ToString()
            newSchedule.ClassDate = AvailabilityDate

            ' Set the values in the frmAddClassSchedule form
            frmAddClassSchedule.ClassSchedule = newSchedule

            ' If the user selects OK then the class details were modified.
            If frmAddClassSchedule.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                ' assign the changed property to ClassChanged
                changedClass = frmAddClassSchedule.ClassSchedule
                ' The time is converted before the class is added, the same way rows loaded from
                ' the service are.
                changedClass.ClassTime = WIC.Common.Utilities.ConvertStringToTime(frmAddClassSchedule.ClassSchedule.ClassTime).ToString()

                ' Add the class schedule
                mClassSchedules.Add(changedClass)

                ClearDataGrid()

                AddScheduleClasses()

                ' Refresh the list
                PopulateScheduleClassesGrid()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            changedClass = Nothing
            Me.Cursor = Cursors.Default
            ' Release the resources of the update form
            frmAddClassSchedule.Dispose()
            newSchedule = Nothing
        End Try
    End Sub

    Private Sub frmAdjustClassSchedules_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' References are released when the form closes.
        mClassSchedules = Nothing
        mResourceSchedules = Nothing
        mBrokenRules = Nothing
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Dispose()
    End Sub


    Private Sub dgScheduledClasses_SelectionChanged() Handles dgScheduledClasses.SelectionChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Selecting a row enables Edit and Delete again after they were disabled for an empty
            ' list.
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region
End Class
