' Shows the missed appointments for an agency and clinic within a date range and a set of WIC
' categories, and lets the user record a follow-up, read follow-up comments or open a print
' dialog. On load the form builds the grid's table style with LoadGridLayout and disables the
' action buttons. Apply Criteria runs Verify, then DisplayMissedAppointments fetches rows from the
' calendar service, normalizes their dates, sorts them, binds them to the grid and enables the
' buttons. The bound collection mAppointmentListItems and the current item mAppointmentListItem
' are shared by every handler. LoadGridLayout must run before any display, because the display
' code indexes TableStyles(0) by column position.
Option Explicit On

Imports System.Text
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common

Namespace WIC.Windows.Calendar
''' <summary>
''' Callers must set AgencyId and ClinicId before the user applies criteria, because both go
''' unchanged into the service query and into the print dialog.
''' </summary>
Public Class frmMissedAppointments
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private constants "

    ''' <summary>
    ''' Load assigns this to Me.Text, and every handler passes Me.Text to HandleException as the
    ''' caption of its error message.
    ''' </summary>
    Private Const Title As String = "Missed Appointments Follow-up"

    ' Table mapping name must come from calling object 'AppointmentListItem'.
    Private Const TableMappingName As String = "AppointmentListItems"

    ' Column name used by the DataTextColumn.
    Private Const AppointmentDateColumnName As String = "AppointmentDate"
    ' Column heading.
    Private Const AppointmentDateColumnHeading As String = "Appointment" & vbCrLf & "Date"
    ' Column width.
    Private Const AppointmentDateColumnWidth As Integer = 90

    ' Column name used by the DataTextColumn.
    Private Const StateWicIdColumnName As String = "StateWicId"
    ' Column heading.
    Private Const StateWicIdColumnHeading As String = "State WIC" & vbCrLf & " ID"
    ' Column width.
    Private Const StateWicIdColumnWidth As Integer = 70

    ' Column name used by the DataTextColumn.
    Private Const HouseHoldIdColumnName As String = "HouseholdId"
    ' Column heading.
    Private Const HouseHoldIdColumnHeading As String = "Household" & vbCrLf & "ID"
    ' Column width.
    Private Const HouseHoldIdColumnWidth As Integer = 70

    ' Column name used by the DataTextColumn.
    Private Const MemberColumnName As String = "MemberName"
    ' Column heading.
    Private Const MemberColumnHeading As String = "Participant Name"
    ' Column width.
    Private Const MemberColumnWidth As Integer = 120

    ' Column name used by the DataTextColumn.
    Private Const WicCategoryColumnName As String = "WicStatus"
    ' Column heading.
    Private Const WicCategoryColumnHeading As String = "WIC Category"
    ' Column width.
    Private Const WicCategoryColumnWidth As Integer = 90

    ' Column name used by the DataTextColumn.
    Private Const ApptTypeColumnName As String = "TypeDescription"
    ' Column heading.
    Private Const ApptTypeColumnHeading As String = "Appointment Type"
    ' Column width.
    Private Const ApptTypeColumnWidth As Integer = 140

    ' Column name used by the DataTextColumn.
    Private Const FollowupCompletedColumnName As String = "IsFollowupCompleted"
    ' Column heading.
    Private Const FollowupCompletedColumnHeading As String = "Follow-up" & vbCrLf & "Completed"
    ' Column width.
    Private Const FollowupCompletedColumnWidth As Integer = 65

    ' Column name used by the DataTextColumn.
    Private Const FollowUpDateColumnName As String = "FollowUpDateFormatted"
    ' Column heading.
    Private Const FollowUpDateColumnHeading As String = "Follow-up" & vbCrLf & "Date"
    ' Column width.
    Private Const FollowUpDateColumnWidth As Integer = 90

    ' Column name used by the DataTextColumn.
    Private Const FollowUpCommentsColumnName As String = "FollowUpComments"
    ' Column heading.
    Private Const FollowUpCommentsColumnHeading As String = "Follow-up" & vbCrLf & "Comments"
    ' Column width.
    Private Const FollowUpCommentsColumnWidth As Integer = 120

    ''' <summary>
    ''' Caption given to the comments dialog opened by View Comments.
    ''' </summary>
    Private Const FollowUpCommentsDialogText As String = "View Comments"

    Private Const ReportParameterCount As Integer = 3

#End Region

#Region " Private member variables "

    Private mAgencyId As String
    Private mClinicId As String
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' One rule list is shared by Verify and the Follow-up, View Comments and Print handlers, and
    ''' each clears it before use. Print depends on Verify having just cleared it before it adds the
    ''' no-selection error.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Holds the rows bound to the grid and is replaced on every query. Grid row numbers index
    ''' straight into it in IsGridItemSelected and SelectionChanged.
    ''' </summary>
    Private mAppointmentListItems As New WIC.Calendar.AppointmentListItems
    ''' <summary>
    ''' The current row's item. It is set to row 0 after each query and updated on every grid
    ''' selection change. Follow-up and View Comments act on it.
    ''' </summary>
    Private mAppointmentListItem As WIC.Calendar.AppointmentListItem
    ''' <summary>
    ''' Together with mSortColumn, this is handed to GuiUtils.SortDataGrid on every header click,
    ''' and mLastSortDirection keeps its integer value afterwards.
    ''' </summary>
    Private mSortDirection As DRALENIA.BPDS.DataAccess.SortDirection

    Private mSortColumn As String
    ''' <summary>
    ''' Cleared after every Apply Criteria, because a fresh query replaces the grid's data.
    ''' </summary>
    Private mLastSortedColumn As String = String.Empty

    Private mLastSelectedApptItem As WIC.Calendar.AppointmentListItem
    Private mLastSortDirection As Integer
    ''' <summary>
    ''' IsGridItemSelected sets this and mLastSelectedAdjId, with -1 meaning no selection has been
    ''' recorded yet. Neither is reset when a later scan finds nothing selected.
    ''' </summary>
    Private mSelectedRow As Long = -1
    Private mLastSelectedAdjId As Long = -1
    ''' <summary>
    ''' MouseDown sets this when the press lands on a column-resize border, so the MouseClick that
    ''' follows is not taken as a sort request. Every click clears it.
    ''' </summary>
    Private IsGridResize As Boolean = False

#End Region

#Region " Public properties "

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

#End Region

#Region " Private methods "

#Region " Validation "

    ''' <summary>
    ''' Collects every broken rule rather than stopping at the first one, then throws one
    ''' FormVerificationException from Finally if any were found. An exception inside the checks,
    ''' such as a date text that will not convert, is also turned into a rule, so a failing caller
    ''' always sees a FormVerificationException.
    ''' </summary>
    Private Sub Verify()

        '------------------------------------------------------------
        ' Validate the form's properties.
        '------------------------------------------------------------

        Dim FromDate As Boolean

        Try
            ClearHalo()
            mBrokenRules.Clear()
            mResourceManager = New ResourceManager

            If uccFromDate.Text.Equals(String.Empty) Then
                ' The resource text holds a "{Control Label}" placeholder, which is replaced with
                ' the label of the empty field.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "From Date"), "", "FromDate")
                FromDate = False
            Else
                FromDate = True
            End If

            If uccToDate.Text.Equals(String.Empty) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "To Date"), "", "ToDate")
                ' Reusing the FromDate flag for an empty To Date makes the later range check skip
                ' whenever either date is blank, so CType never runs on empty text.
                FromDate = False
            End If

            ' Should not be a Future date.
            If uccFromDate.Value IsNot DBNull.Value AndAlso uccFromDate.Value > DateTime.Today Then
                ' Both future-date checks test for DBNull first, so an empty control is reported
                ' only by the blank-field rule above.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10126D), "", "FromDate")
            End If

            ' Should not be a Future date.
            If uccToDate.Value IsNot DBNull.Value AndAlso uccToDate.Value > DateTime.Today Then
                ' Here the rule's control key is read from the To Date control's Tag, not from a
                ' literal name.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10126D), "", CType(uccToDate.Tag, String))
            End If

            ' Example: From 03/10 and To 03/01 gives CompareTo > 0, which adds the range error.
            If FromDate = True Then
                If CType(uccFromDate.Text, Date).CompareTo(CType(uccToDate.Text, Date)) > 0 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10012D), "", "FromDate")
                End If
            End If

            ' A sort direction is required, because its value sets the query order and the
            ' FormLoad re-sort.
            If radAscending.Checked.Equals(False) And radDescending.Checked.Equals(False) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10301D), "", "SortOrder")
            End If

            ' At least one category must be checked, which also guarantees that GetWicCategories
            ' returns a non-empty list for the query.
            If Me.chkBreastfeeding.Checked = False And Me.chkChild.Checked = False And Me.chkInfant.Checked = False _
                And Me.chkNonBreastfeeding.Checked = False And Me.chkPregnant.Checked = False Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10302D), "", "WicCategory")
            End If


        Catch ex As Exception
            ' The exception's message becomes an unlabeled error rule, which the Finally block
            ' then raises.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally

            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

#End Region

#Region " Grid display, scrolling, selection "

    ''' <summary>
    ''' Column order is relied on elsewhere. Index 0 is AppointmentID, index 1 is the appointment
    ''' date and index 8 is the follow-up date. DisplayMissedAppointments reads indexes 1 and 8, and
    ''' IsGridItemSelected reads the cell in column 0.
    ''' </summary>
    Public Sub LoadGridLayout()

        '-------------------------------------------------------------------------------
        ' Load the grid table style.  Each table style and its attributes comprise a
        ' particular view into which clients may set a data source.  For example,
        ' remove "StateWicId" in the collection below to preclude that column from
        ' displaying in the grid.
        '-------------------------------------------------------------------------------
        Dim mTableStyle As New DataGridTableStyle

        Try
            mTableStyle.RowHeadersVisible = False

            ' This mapping name is not related to column data names, but rather to
            ' the collection or object you pass in as the grid data source.
            ' To add multiple tables to the DataGrid, duplicate the table style object
            ' with another mapping name and use the requisite column names.
            mTableStyle.MappingName = TableMappingName

            ' A width of 0 hides the ID column while keeping it at position 0, where
            ' IsGridItemSelected reads it.
            GuiUtils.AddColumnToTableStyle(mTableStyle, "AppointmentID", "AppointmentID", 0, "", HorizontalAlignment.Center, False)
            ' The "MM/dd/yyyy" format here can be cleared later by DisplayMissedAppointments when
            ' a row's appointment date is empty.
            GuiUtils.AddColumnToTableStyle(mTableStyle, AppointmentDateColumnName, AppointmentDateColumnHeading, AppointmentDateColumnWidth, "MM/dd/yyyy", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, HouseHoldIdColumnName, HouseHoldIdColumnHeading, HouseHoldIdColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, StateWicIdColumnName, StateWicIdColumnHeading, StateWicIdColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, MemberColumnName, MemberColumnHeading, MemberColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, WicCategoryColumnName, WicCategoryColumnHeading, WicCategoryColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, ApptTypeColumnName, ApptTypeColumnHeading, ApptTypeColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddCheckboxColumnToTableStyle(mTableStyle, FollowupCompletedColumnName, FollowupCompletedColumnHeading, FollowupCompletedColumnWidth, True)
            GuiUtils.AddColumnToTableStyle(mTableStyle, FollowUpDateColumnName, FollowUpDateColumnHeading, FollowUpDateColumnWidth, "MM/dd/yyyy", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, FollowUpCommentsColumnName, FollowUpCommentsColumnHeading, FollowUpCommentsColumnWidth, "", HorizontalAlignment.Center, False)

            ' Finally, add table styles to the grid.
            dgMissedAppointments.TableStyles.Add(mTableStyle)
            dgMissedAppointments.AllowSorting = True
            ' With navigation off, the grid shows no links into child lists and stays on the one
            ' flat table.
            dgMissedAppointments.AllowNavigation = False

            mTableStyle = Nothing

        Catch ex As Exception
            ' The error reaches the Load handler, which reports it through HandleException.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' SelectFirstRow is not read. FormLoad decides whether the fetched rows are re-sorted by
    ''' appointment date, household and state WIC ID before binding.
    ''' </summary>
    Private Sub DisplayMissedAppointments(Optional ByVal FormLoad As Boolean = False, Optional ByVal SelectFirstRow As Boolean = False)

        Dim mDataFilter As Filters
        Dim mAppointmentListItemsReal As WIC.Calendar.AppointmentListItems
        Try

            'Introduced because when ascending is checked then sort order will be accending and when radio button will be desc then it will be descending sort order.
            Dim IsAscending As Boolean
            Dim IsClassParticipantDisplay As Boolean
            IsAscending = Me.radAscending.Checked
            ' This business-rule flag is passed as the final argument of the service query.
            IsClassParticipantDisplay = LocalCache.BusinessRules.DispClassesInMissedAppointmentFollowup()

            mAppointmentListItems = New WIC.Calendar.AppointmentListItems()
            ' CDate on the text boxes assumes Verify has already passed, as it has in Apply
            ' Criteria.
            mAppointmentListItemsReal = ServiceAgents.Instance.CalendarServicesAgent.GetMissedAppointments(mAgencyId, mClinicId,
                                                                                               CDate(uccFromDate.Text),
                                                                                               CDate(uccToDate.Text),
                                                                                               GetWicCategories(), IsAscending, IsClassParticipantDisplay)


            ' Each fetched item is normalized and then copied into the fresh
            ' mAppointmentListItems, which is what gets bound.
            For Each _appointmentListItems As WIC.Calendar.AppointmentListItem In mAppointmentListItemsReal
                _appointmentListItems.AppointmentDate = _appointmentListItems.AppointmentDate.ToString("MM/dd/yyyy")
                If _appointmentListItems.AppointmentDate = Nothing Then
                    ' Clearing the Format changes the shared column style, so it affects the whole
                    ' appointment-date column for this binding, not just the current row.
                    CType(dgMissedAppointments.TableStyles(0).GridColumnStyles(1), WIC.Windows.Common.DataGridTextColumn).Format = ""
                Else
                    _appointmentListItems.AppointmentDate = Format(_appointmentListItems.AppointmentDate, "MM/dd/yyyy")
                End If

                If _appointmentListItems.FollowUpDate = Nothing Then
                    ' This clears the format on column 8, the follow-up date, in the same
                    ' whole-column way.
                    CType(dgMissedAppointments.TableStyles(0).GridColumnStyles(8), WIC.Windows.Common.DataGridTextColumn).Format = ""
                Else
                    _appointmentListItems.FollowUpDate = _appointmentListItems.FollowUpDate.ToString("MM/dd/yyyy")
                    _appointmentListItems.FollowUpDate = Format(_appointmentListItems.FollowUpDate, "MM/dd/yyyy")
                End If
                mAppointmentListItems.Add(_appointmentListItems)
            Next

            ' Implemented to Sort the Missed Appointment Follow up Grid By Household Id/State Id

            If FormLoad Then

                ' Apply Criteria passes FormLoad = True, so query results are always re-sorted
                ' here. Example: two rows on the same date with households 20 and 15 come out 15
                ' then 20 when Ascending is checked, and 20 then 15 when Descending is checked.
                Dim mMissedAppts As New WIC.Calendar.AppointmentListItems

                If Not mAppointmentListItems Is Nothing And mAppointmentListItems.Count > 0 Then


                    If IsAscending Then
                        Dim mSortByState = (From o As WIC.Calendar.AppointmentListItem In mAppointmentListItems
                                            Order By o.AppointmentDate,
                                            o.HouseholdId,
                                            o.StateWicId
                                            Select o).ToList

                        ' The sorted List is copied back into a new AppointmentListItems so the
                        ' bound object stays the type that the table style's mapping name matches.
                        mAppointmentListItems = New WIC.Calendar.AppointmentListItems
                        For Each _apptItem As WIC.Calendar.AppointmentListItem In mSortByState
                            mAppointmentListItems.Add(_apptItem)

                        Next
                    Else

                        Dim mSortByStateDescending = (From o As WIC.Calendar.AppointmentListItem In mAppointmentListItems
                                                      Order By o.AppointmentDate Descending,
                                                      o.HouseholdId Descending,
                                                      o.StateWicId Descending
                                                      Select o).ToList

                        mAppointmentListItems = New WIC.Calendar.AppointmentListItems
                        For Each _apptItem As WIC.Calendar.AppointmentListItem In mSortByStateDescending
                            mAppointmentListItems.Add(_apptItem)

                        Next

                    End If

                End If
            End If


            ' Binding takes place even when the result is empty, so a query with no matches clears
            ' rows left from an earlier query.
            dgMissedAppointments.DataSource = mAppointmentListItems

            ' With no rows, every action button is disabled and the method exits before
            ' mAppointmentListItem is reassigned.
            If mAppointmentListItems Is Nothing Or mAppointmentListItems.Count = 0 Then
                btnPrint.Enabled = False
                btnFollowup.Enabled = False
                btnViewComments.Enabled = False

                Exit Sub
            Else
                ' Defaults the current item to the first row, so Follow-up and View Comments have
                ' an item before the user clicks a row.
                mAppointmentListItem = mAppointmentListItems(0)

                btnPrint.Enabled = True
                btnFollowup.Enabled = True
                btnViewComments.Enabled = True

                ' Either read-only condition disables only Follow-up, while Print and View
                ' Comments stay enabled.
                If LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers AndAlso _
                        WIC.Common.Utilities.IsReadOnlyMode Then
                    'disable the followup
                    btnFollowup.Enabled = False
                End If

                'If the form is opened in the ReadOnly MODE then disable FOLLOWUP button like backdating.
                If WIC.Common.Utilities.IsReadOnlyAppMode() = True Then

                    btnFollowup.Enabled = False

                End If
            End If

        Catch ex As Exception
            Throw ex

        Finally
            mDataFilter = Nothing
            mAppointmentListItemsReal = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Scans rows 0 to Count-1 and stops at the first selected one. It records that row's index and
    ''' the value of its hidden column 0. For example, if row 2 of five is selected, mSelectedRow
    ''' becomes 2. The method does not change mAppointmentListItem.
    ''' </summary>
    Private Function IsGridItemSelected() As Boolean

        Dim selected As Boolean = False
        Dim mCounter As Integer

        ' Is a grid item selected?

        For mCounter = 0 To mAppointmentListItems.Count - 1
            If dgMissedAppointments.IsSelected(mCounter) Then
                mSelectedRow = mCounter
                mLastSelectedAdjId = dgMissedAppointments(mCounter, 0)
                selected = True
                Exit For
            End If
        Next

        Return selected

    End Function


    ''' <summary>
    ''' Builds a comma-separated list of the checked category codes for the service and print calls.
    ''' Every category except the first is written with a leading comma.
    ''' </summary>
    Private Function GetWicCategories() As String
        Dim wicCategories As New System.Text.StringBuilder

        If chkBreastfeeding.Checked Then
            wicCategories.Append(WIC.Common.Enums.WicStatusCode.BreastFeeding)
        End If
        If chkChild.Checked Then
            wicCategories.Append(",")
            wicCategories.Append(WIC.Common.Enums.WicStatusCode.Child)
        End If
        If chkInfant.Checked Then
            wicCategories.Append(",")
            wicCategories.Append(WIC.Common.Enums.WicStatusCode.Infant)
        End If
        If chkNonBreastfeeding.Checked Then
            wicCategories.Append(",")
            wicCategories.Append(WIC.Common.Enums.WicStatusCode.NonBreastFeeding)
        End If
        If chkPregnant.Checked Then
            wicCategories.Append(",")
            wicCategories.Append(WIC.Common.Enums.WicStatusCode.Pregnant)
        End If

        ' Trim removes the leading comma left when Breastfeeding is unchecked. Example: with only
        ' Child and Pregnant checked, the builder holds a comma, the Child code, a comma and the
        ' Pregnant code, and Trim drops the first comma.
        Return wicCategories.ToString.Trim(New Char() {","c})
    End Function

#End Region


#End Region

#Region " Event handlers "

    ''' <summary>
    ''' Sets up the form's appearance and an empty grid. No query runs until Apply Criteria is
    ''' clicked.
    ''' </summary>
    Private Sub frmMissedAppointments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        ' The help file is resolved one folder above the application's base directory.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Try

            mResourceManager = New WIC.Common.ResourceManager()

            ' Set the form icon.
            Me.Icon = mResourceManager.GetIcon(4120D)

            Me.Text = Title

            ' The buttons stay disabled until DisplayMissedAppointments binds at least one row.
            btnPrint.Enabled = False
            btnFollowup.Enabled = False
            btnViewComments.Enabled = False

            lblCurrentDateVal.Text = DateTime.Today.ToString("MM/dd/yyyy")

            LoadGridLayout()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' A verification failure throws before DisplayMissedAppointments, so the grid keeps its
    ''' previous rows and HandleException shows the broken rules.
    ''' </summary>
    Private Sub btnApplyCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyCriteria.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            Verify()

            DisplayMissedAppointments(True, True)

            mLastSortedColumn = ""

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Requires a selected row, then edits a copy of the current item in frmFollowupInfo, so a
    ''' cancelled dialog leaves the bound list unchanged. On OK, the completion flag, comments and
    ''' date are copied to every row with the same HouseholdId. For example, a household with three
    ''' missed appointments has all three updated, and the grid is then repainted.
    ''' </summary>
    Private Sub btnFollowup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFollowup.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ClearHalo()
            mBrokenRules.Clear()

            If IsGridItemSelected() = False Then
                ' The rule's control key comes from the grid's Tag, and throwing sends it to
                ' HandleException below.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10447D), "", CType(Me.dgMissedAppointments.Tag, String))
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            Dim mAppointmentFollowUp As New frmFollowupInfo

            With mAppointmentFollowUp
                .AppointmentListItem = DirectCast(mAppointmentListItem.Copy, WIC.Calendar.AppointmentListItem)
                If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    For Each mApptListItem As WIC.Calendar.AppointmentListItem In mAppointmentListItems
                        If mApptListItem.HouseholdId = mAppointmentFollowUp.AppointmentListItem.HouseholdId Then
                            mApptListItem.IsFollowupCompleted = mAppointmentFollowUp.AppointmentListItem.IsFollowupCompleted
                            mApptListItem.FollowUpComments = mAppointmentFollowUp.AppointmentListItem.FollowUpComments
                            mApptListItem.FollowUpDate = mAppointmentFollowUp.AppointmentListItem.FollowUpDate
                        End If
                    Next
                    dgMissedAppointments.Refresh()
                End If
            End With
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            mAppointmentFollowUp.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' A click on a column header sorts by that column's mapping name through GuiUtils.SortDataGrid
    ''' and stores the column and direction. A click that ends a resize drag skips sorting.
    ''' </summary>
    Private Sub dgMissedAppointments_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgMissedAppointments.MouseClick

        Me.Cursor = Cursors.WaitCursor

        Dim pointXY As New Point(e.X, e.Y)
        Dim hitTestInfo As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(pointXY)

        Try
            If hitTestInfo.Type = DataGrid.HitTestType.ColumnHeader AndAlso IsGridResize = False Then
                ' The style is looked up by the first style's mapping name. With only one style,
                ' that is TableStyles(0).
                GuiUtils.SortDataGrid(dgMissedAppointments, dgMissedAppointments.TableStyles(dgMissedAppointments.TableStyles(0).MappingName).GridColumnStyles(hitTestInfo.Column).MappingName, mSortColumn, mSortDirection)
                mLastSortedColumn = dgMissedAppointments.TableStyles(dgMissedAppointments.TableStyles(0).MappingName).GridColumnStyles(hitTestInfo.Column).MappingName
                mLastSortDirection = CInt(mSortDirection)
            End If
            IsGridResize = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            pointXY = Nothing
            hitTestInfo = Nothing

            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Requires a selected row, then shows the current item's state WIC ID and follow-up comments
    ''' in frmPreScreeningComments under the "View Comments" caption.
    ''' </summary>
    Private Sub btnViewComments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewComments.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ClearHalo()
            mBrokenRules.Clear()

            If IsGridItemSelected() = False Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10447D), "", CType(Me.dgMissedAppointments.Tag, String))
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            Dim mComments As New frmPreScreeningComments
            With mComments
                .StateWicId = mAppointmentListItem.StateWicId
                .FollowupComments = mAppointmentListItem.FollowUpComments
                .Text = FollowUpCommentsDialogText
                .ShowDialog()
            End With
            mComments.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Verify runs first, so invalid filters stop the print before the selection check. The dialog
    ''' is given the filter values (agency, clinic, dates, sort order and categories), not the
    ''' selected item.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Verify()

            If IsGridItemSelected() = False Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10447D), "", CType(Me.dgMissedAppointments.Tag, String))
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            Dim mGenerateInitialCertification As New frmGenerateInitialCertification
            With mGenerateInitialCertification
                .AgencyId = mAgencyId
                .ClinicId = mClinicId
                ' This reads the date controls' Value, while the query reads their Text.
                .StartDate = CDate(uccFromDate.Value)
                .EndDate = CDate(uccToDate.Value)
                .IsSortAscending = radAscending.Checked
                .WicCategories = GetWicCategories()
                .ShowDialog()
            End With
            mGenerateInitialCertification.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub dgMissedAppointments_SelectionChanged() Handles dgMissedAppointments.SelectionChanged

        ' The current cell's row number indexes the bound collection directly, which assumes grid
        ' row order matches collection order.
        mAppointmentListItem = mAppointmentListItems(dgMissedAppointments.CurrentCell.RowNumber)

    End Sub

    Private Sub dgMissedAppointments_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMissedAppointments.Scroll

        ' Repaints the grid on every scroll so the visible rows are redrawn.
        dgMissedAppointments.Refresh()

    End Sub

    ''' <summary>
    ''' MouseDown fires before MouseClick, so this flag is in place by the time the click handler
    ''' decides whether a header press should sort.
    ''' </summary>
    Private Sub dgMissedAppointments_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgMissedAppointments.MouseDown
        Dim hti As DataGrid.HitTestInfo = dgMissedAppointments.HitTest(e.X, e.Y)
        If hti.Type = DataGrid.HitTestType.ColumnResize Then
            IsGridResize = True
        End If
    End Sub

#End Region

End Class
End Namespace
