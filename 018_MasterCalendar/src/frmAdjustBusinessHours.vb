#Region " Imports "
Imports System.Windows.Forms
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Shared
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Calendar
Imports WIC.Windows.Calendar
Imports WIC.LocalCache
#End Region

#Region " Comments "
'--------------------------------------------------------------------------------------------------------------
'Description: Displays a list of the established business hours for a selected date and allows the user to
'             Add, Edit, or Delete those business hours.
'--------------------------------------------------------------------------------------------------------------
#End Region

Public Class frmAdjustBusinessHours

#Region " Constants "
    Private Const Title As String = "Adjust Business Hours � " ' Note: Add "November 10, 1996"
    'The name of the DataTable used to set the table mapping
    Private Const TableMappingName As String = "BusinessHours"
    'Column names used to size the individual columns in the grid
    Private Const StartTimeColumnName As String = "StartTime"
    Private Const StartTimeColumnHeading As String = "Start Time"
    Private Const StartTimeColumnWidth As Integer = 140
    Private Const EndTimeColumnName As String = "EndTime"
    Private Const EndTimeColumnHeading As String = "End Time"
    Private Const EndTimeColumnWidth As Integer = 140
#End Region

#Region " Declarations "

    ' Class level variables that represent the instance variables
    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    Private mBusinessDate As Date
    Private mBusinessHours As BusinessHours
    Private mBusinessHour As BusinessHour
    Private mResourceManager As ResourceManager
    Private mBrokenRules As Rules = New Rules
    Private mSortDirection As SortDirection
    Private mSortColumn As String
    Private IsGridResize As Boolean = False

#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

#Region " Properties "

    ' Property to get and set the instance variables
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

    Public Property BusinessDate() As Date
        Get
            Return mBusinessDate
        End Get

        Set(ByVal Value As Date)
            mBusinessDate = Value
        End Set
    End Property

    Public Property BusinessHours() As BusinessHours
        Get
            Return mBusinessHours
        End Get

        Set(ByVal Value As BusinessHours)
            mBusinessHours = Value
        End Set
    End Property

#End Region

#Region " Private "

    Public Sub LoadGridLayout()
        '-- Format the established business hours grid
        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle

        Try
            tableStyle.RowHeadersVisible = False

            '-- Set the style of the grid - the mapping name helps determine which 
            '   columns are shown.
            tableStyle.MappingName = TableMappingName

            '-- Add the columns to the data grid
            GuiUtils.AddColumnToTableStyle(tableStyle, StartTimeColumnName, StartTimeColumnHeading, _
                                           StartTimeColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, EndTimeColumnName, EndTimeColumnHeading, _
                                           EndTimeColumnWidth, "", HorizontalAlignment.Left, False)

            '-- Add the table style to the grid and turn off navigation
            dgBusinessHours.TableStyles.Add(tableStyle)
            dgBusinessHours.AllowSorting = True
            dgBusinessHours.AllowNavigation = False

            tableStyle = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ' Retrieves the business hours block data structure from the service
    ' agent and displays the fields on the client.  Called when entering
    ' a new client or when returning from a list.  The result set was
    ' already filtered on the database call.
    Private Sub DisplayBusinessHours()
        Dim DTO As Translator = New Translator
        Try
            '-- Load the clinic to the properties
            lblClinicValue.Text = mClinicName

            '-- Get the list of business hours from the database based on the current entity Id
            mBusinessHours = New BusinessHours
            ' The same date is passed as both range ends, so only that day's blocks are
            ' returned.
            DTO.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetBusinessHours(mAgencyId, mClinicId, mBusinessDate, mBusinessDate), mBusinessHours)

            ' When the day has no hours, the method returns before binding. Callers clear
            ' DataSource first, so the grid is left empty and Edit and Delete stay disabled.
            If mBusinessHours.Count = 0 Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                Exit Sub
            End If

            '-- Sort the data by default Start Time
            mBusinessHours.Sort(StartTimeColumnName, SortDirection.Ascending)

            'Convert byte array time to string and back to datetime for display
            Dim bh As BusinessHour
            ' Times are converted in place on the collection items. Later CDate comparisons
            ' against mBusinessHour.StartTime and EndTime work on this converted form.
            For Each bh In mBusinessHours
                bh.StartTime = Utilities.ConvertStringToTime(bh.StartTime)
                bh.EndTime = Utilities.ConvertStringToTime(bh.EndTime)
            Next

            '-- Set the datagrid DataSource to the BusinessHours collection
            dgBusinessHours.DataSource = mBusinessHours

            dgBusinessHours.Refresh()
            ' Selecting row 0 is safe because the empty case has already returned. After the
            ' sort above, that row is the earliest start time.
            dgBusinessHours.Select(0)
            btnDelete.Enabled = True : btnEdit.Enabled = True

        Catch ex As Exception
            Throw ex

        Finally
            DTO = Nothing
        End Try
    End Sub

    Private Function ResourcesSchedulesExist() As Boolean
        Dim rss As New ResourceSchedules
        Dim rs As ResourceSchedule
        Dim DTO As New Translator
        Dim xmlResourceSchedules As String
        Try
            Dim businessDate As DateTime = DateTime.Today
            Dim maximumDate As DateTime = DateAdd(DateInterval.Year, 1, businessDate)

            '-- Fill a hidden grid with all resource schedules
            mBusinessHour = mBusinessHours.Item(dgBusinessHours.CurrentRowIndex)
            ' Passing the business date as both range ends limits the schedules to that single
            ' day.
            xmlResourceSchedules = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetResourceSchedules(mAgencyId, mClinicId, mBusinessDate, mBusinessDate)
            DTO.fromXML(xmlResourceSchedules, rss)

            For Each rs In rss
                ' A schedule counts only if it lies fully inside the block. For a block of
                ' 08:00 to 12:00, a 09:00 to 11:00 schedule matches, but a 07:30 to 09:00
                ' schedule does not.
                If (CDate(Utilities.ConvertStringToTime(rs.StartTime)) >= CDate(mBusinessHour.StartTime)) And _
                   (CDate(Utilities.ConvertStringToTime(rs.EndTime)) <= CDate(mBusinessHour.EndTime)) Then
                    Return True
                End If
            Next rs
            Return False

        Catch ex As Exception
            Throw ex

        Finally
            DTO = Nothing
            rss = Nothing
        End Try
    End Function

    Private Function ClassSchedulesExist() As Boolean
        Dim DTO As New Translator
        Dim clss As New ClassScheduleListItems
        Dim cls As ClassScheduleListItem

        Try
            ' Retrieve the class schedules.
            DTO.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetClassSchedules(mAgencyId, mClinicId, CStr(0), mBusinessDate), clss)
            Dim EndTime As DateTime

            mBusinessHour = mBusinessHours.Item(dgBusinessHours.CurrentRowIndex)

            For Each cls In clss
                EndTime = CDate(Utilities.ConvertStringToTime(cls.ClassTime)).AddMinutes(cls.Duration)

                If (CDate(Utilities.ConvertStringToTime(cls.ClassTime)) >= CDate(mBusinessHour.StartTime)) And (EndTime <= CDate(mBusinessHour.EndTime)) Then
                    Return True
                End If
            Next

            Return False

        Catch ex As Exception
            Throw ex

        Finally
            DTO = Nothing
            clss = Nothing
        End Try
    End Function

    ' Apply field edit (domain) validations to screen
    ' Raise error if any exist to trap logic
    Private Sub Verify()

        ClearHalo()

        Try
            ' Rules from an earlier delete attempt are cleared, so each attempt reports only
            ' its own findings.
            mBrokenRules.Clear()
            mResourceManager = New ResourceManager

            If ResourcesSchedulesExist() Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10248D), "", "")
            End If
            ' This relies on ResourcesSchedulesExist having run first, because that call is
            ' what loads mBusinessHour from the selected row. Note that the appointment check
            ' covers the whole business date, not just the selected block's hours.
            If WIC.ServiceAgents.ServiceInstance.CalendarServices.AppointmentsScheduledForDate(mBusinessHour.AgencyId, mBusinessHour.ClinicId, mBusinessHour.BusinessDate) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(20090D), "", "")
            End If

        Catch ex As Exception
            ' Add this error to broken rules
            mBrokenRules.Add(Rule.LevelTypeEnum.Information, ex.Message, "", "")

        Finally
            'Throw error
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

#End Region

#Region " EventHandlers "

    'Sets up default form values before the form is shown.
    Private Sub frmAdjustBusinessHours_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' The wait cursor is always restored in Finally, even when loading fails.
            Cursor = Cursors.WaitCursor

            ' GetHelpPath is appended to the application base directory, so its result must be
            ' a relative path.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Clinic, HelpIntegration.MainExecutableModeEnum.Client)

            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4046D)

            ' The table style must be added before DisplayBusinessHours sets DataSource, so
            ' the bound list shows only the two configured columns.
            LoadGridLayout()
            DisplayBusinessHours()

            ' Concatenate the Title Label
            Dim holdMessage As New StringBuilder
            With holdMessage
                ' The month name comes from the dictionary, and the day and year are appended
                ' unpadded. For example, day 5 appears as "5", giving "<month> 5, <year>".
                .Append(Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.Month, mBusinessDate.Month.ToString(), False))
                .Append(" ")
                .Append(mBusinessDate.Day.ToString())
                .Append(", ")
                .Append(mBusinessDate.Year.ToString())
            End With

            Me.Text = Title & holdMessage.ToString()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    'Provides the logic that corresponds to what should happen when the user
    'clicks the Add button.
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor

        Try
            Dim buh As New frmUpdateBusinessHours

            With buh
                .BusinessHour = New BusinessHour
                .BusinessHour.AgencyId = mAgencyId
                .BusinessHour.ClinicId = mClinicId
                ' A new block starts with this form's agency, clinic and date, so it is saved
                ' against the day being shown.
                .BusinessHour.BusinessDate = mBusinessDate
                .BusinessHours = mBusinessHours
                If .ShowDialog() = DialogResult.OK Then
                    ' The grid is unbound first because DisplayBusinessHours does not rebind
                    ' when the reloaded list is empty. Without this, the old rows would stay
                    ' visible.
                    dgBusinessHours.DataSource = Nothing
                    DisplayBusinessHours()
                End If
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor

        Try
            Dim buh As New frmUpdateBusinessHours

            With buh
                .BusinessHours = mBusinessHours
                ' The edit dialog receives the collection item itself, not a copy of the row
                ' values, for the row under the current cell.
                .BusinessHour = mBusinessHours.Item(dgBusinessHours.CurrentCell.RowNumber)
                If .ShowDialog() = DialogResult.OK Then
                    ' The grid is unbound before reloading, for the same reason as in the Add
                    ' handler.
                    dgBusinessHours.DataSource = Nothing
                    DisplayBusinessHours()
                End If
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    'Provides the logic for handling the Delete button click.  Performs error
    'checking to ensure somebody isn't trying to remove established hours that
    'already have clinic appointments scheduled.
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        Dim DTO As New Translator

        Try
            mResourceManager = New ResourceManager
            If MsgBox(mResourceManager.GetString(10252D), _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, _
                      Me.Text) = MsgBoxResult.Yes Then

                ' Verify throws FormVerificationException whenever it finds a blocking rule,
                ' so the delete and reload below are skipped and the catch shows the messages.
                ' No return value needs checking here.
                Verify()

                Dim xmlBusinessHour As String = String.Empty

                ' mBusinessHour was last set inside Verify, by ResourcesSchedulesExist, from
                ' the grid's current row. That row is the block sent for deletion.
                DTO.toXML(mBusinessHour, xmlBusinessHour)
                WIC.ServiceAgents.ServiceInstance.CalendarServices.DeleteBusinessHour(xmlBusinessHour)
                ' The grid is unbound before reloading, so that deleting the last block leaves
                ' an empty grid rather than the deleted row.
                dgBusinessHours.DataSource = Nothing
                DisplayBusinessHours()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            DTO = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgBusinessHours_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgBusinessHours.MouseUp
        ' MouseDown runs first and records whether the press was on a column border. Without
        ' this check, releasing after a column resize would be treated as a header click and
        ' re-sort the grid.
        If IsGridResize Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim ht As System.Windows.Forms.DataGrid.HitTestInfo
        Dim pt As Point = New Point(e.X, e.Y)
        ht = CType(sender, System.Windows.Forms.DataGrid).HitTest(pt)

        Try

            'Perform the sort
            If ht.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                ' The clicked column index is mapped to that column style's MappingName, so
                ' the sort key is the bound field name (StartTime or EndTime), not the heading
                ' text.
                GuiUtils.SortDataGrid(dgBusinessHours, _
                                      dgBusinessHours.TableStyles(dgBusinessHours.TableStyles(0).MappingName).GridColumnStyles(ht.Column).MappingName, _
                                      mSortColumn, _
                                      mSortDirection)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            pt = Nothing
            ht = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgBusinessHours_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) _
            Handles dgBusinessHours.MouseDown

        Try
            Dim hitTest As System.Windows.Forms.DataGrid.HitTestInfo = dgBusinessHours.HitTest(e.X, e.Y)

            'If the because the person grabbed the line or their pointer is on the line
            '   between the grids or some other ui element, just exit
            IsGridResize = (hitTest.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize)

        Catch ex As Exception
            ' If the hit test fails, the press is treated as not a resize, so header clicks
            ' still sort.
            IsGridResize = False
        End Try

    End Sub

    ''' <summary>
    ''' References are dropped when the form closes. Handlers that run after this point would
    ''' find these fields set to Nothing.
    ''' </summary>
    Private Sub frmAdjustBusinessHours_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mResourceManager = Nothing
        mBusinessHours = Nothing
        mBusinessHour = Nothing
        mBrokenRules = Nothing
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Cancel the Edit, same as clicking Cancel Button.
            Me.Dispose()
            Return True

        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub dgBusinessHours_SelectionChanged() Handles dgBusinessHours.SelectionChanged
        ' This keeps mBusinessHour matched to the highlighted row. It is used by Delete and
        ' Edit.
        mBusinessHour = mBusinessHours.Item(dgBusinessHours.CurrentCell.RowNumber)
    End Sub

#End Region

End Class
