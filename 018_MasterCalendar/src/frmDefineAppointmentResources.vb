' Loads an agency's appointment resources from the calendar service as XML and shows them in a
' read-only grid. The grid can be filtered to all, active or inactive resources, and the user can
' add, edit, delete and reorder resources. On load the grid columns are built first, then
' DisplayAppointmentResources binds a one-table DataSet rebuilt from the service, and
' SetUpGridPost hides any other columns. Up and Down moves swap row contents, record each
' resource's new sort order by id in mChangedSortOrder and set mHasChanges. CheckandSaveChanges
' asks whether to save before any action that would discard those moves, and SaveSortOrder sends
' each changed resource back to the service. Deletion first passes Verify, which blocks it while
' the selected resource still has appointment or class schedules.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Calendar.Mapping
Imports WIC.Calendar
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports Infragistics.Win
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security


Public Class frmDefineAppointmentResources

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Const Title As String = "Define Resources"
    Private Const TableMappingName As String = "AppointmentResources"
    Private Const ResourceColumnName As String = "Name"
    Private Const ResourceDisplayName As String = "Resource"
    Private Const ResourceColumnWidth As Integer = 270
    Private Const SystemDefinedColumnName As String = "IsNoDelete"
    Private Const SystemDefinedDisplayName As String = "System Defined"
    Private Const SystemDefinedColumnWidth As Integer = 90
    ''' <summary>
    ''' Lower bound of the schedule lookups in AppointmentsExist and ClassSchedulesExist, so past
    ''' bookings also count as use of a resource.
    ''' </summary>
    Private Const StartDate As Date = #1/1/1900#
    'the above date, in Ticks, is: 599266080000000000
    Private mAgencyId As String
    Private mAppointmentResources As AppointmentResources
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Resource behind the current grid row, kept in step by SelectionChanged and Load. It starts
    ''' as an empty object so Load's IsNoDelete test and the schedule checks always have an
    ''' instance.
    ''' </summary>
    Private mAppointmentResource As New AppointmentResource
    Private mSortDirection As SortDirection
    Private mSortColumn As String
    Private mUtils As WIC.Common.Utilities
    Private mBrokenRules As New Rules
    Private mResourcesDataset As New DataSet
    Private OrderedTempAppointmentResources As New AppointmentResources
    ''' <summary>
    ''' While true, SelectionChanged ignores the grid rebinding that DeleteAppointmentResources
    ''' triggers. Without it, a resource that has just been removed could be looked up during the
    ''' rebind.
    ''' </summary>
    Private mDeletionInProgress As Boolean = False
    ''' <summary>
    ''' Set by MoveRow and cleared after a save or a discard. Add, Edit, Delete, double-click, the
    ''' filter buttons and closing all check it to decide whether to ask about saving.
    ''' </summary>
    Private mHasChanges As Boolean = False
    Private mDialogResult As DialogResult
    ''' <summary>
    ''' True only when the Close button started the close. FormClosing then passes "Close" instead
    ''' of an empty string.
    ''' </summary>
    Private mClosed As Boolean = False
    ''' <summary>
    ''' Maps a resource id to the sort order it should be saved with. The dictionary is created in
    ''' Load and must exist before MoveRow runs.
    ''' </summary>
    Private mChangedSortOrder As Dictionary(Of Integer, Integer) = Nothing
    ''' <summary>
    ''' Set when the user cancels the save prompt during a filter switch. While it is true, the next
    ''' CheckandSaveChanges call skips the prompt, only reapplies the filter, and clears the flag.
    ''' </summary>
    Private mEventCancelled As Boolean = False

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the grid's table from a fresh service call each time, so any unsaved moves shown in
    ''' the grid are lost. This is how the No answer in CheckandSaveChanges discards them.
    ''' </summary>
    Private Sub DisplayAppointmentResources()
        Dim iTranslator As New Translator
        Dim myTable As DataTable = New DataTable

        Try
            Dim xmlStr As String
            mAppointmentResources = New AppointmentResources
            xmlStr = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetAppointmentResources(mAgencyId)
            iTranslator.fromXML(xmlStr, mAppointmentResources)

            ' With no resources, Edit and Delete are disabled and the bound table is emptied.
            If mAppointmentResources.Count = 0 Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                ' The old table stays bound but loses its rows, so the grid shows empty instead of
                ' stale resources.
                If mResourcesDataset.Tables.Count > 0 Then mResourcesDataset.Tables(0).Rows.Clear()
                Exit Sub
            Else
                ' Dropping the old table keeps the new table at Tables(0), which is the index
                ' every other method reads.
                mResourcesDataset.Tables.Clear()
                ' These column names must match the grid columns' DataPropertyName values and the
                ' "Active" filter and "SortOrder" sort strings used in LoadGridBasedOnFilters.
                myTable.Columns.Add("SortOrder", GetType(Integer))
                myTable.Columns.Add("AppointmentResourceId", GetType(Integer))
                myTable.Columns.Add(ResourceColumnName, GetType(String))
                myTable.Columns.Add("Active", GetType(Boolean))
                For Each iResource As AppointmentResource In mAppointmentResources
                    myTable.Rows.Add(iResource.SortOrder, iResource.AppointmentResourceId, _
                        iResource.Name, iResource.Active)
                Next

                mResourcesDataset.Tables.Add(myTable)
                If radAll.Checked Then
                    dgDefineResources.DataSource = mResourcesDataset.Tables(0)
                    ' Binding goes through the table's DefaultView, so this sort puts the rows in
                    ' stored SortOrder order regardless of the order the service returned them in.
                    mResourcesDataset.Tables(0).DefaultView.Sort = "SortOrder"

                    ' Marks the freshly loaded rows as unchanged.
                    mResourcesDataset.Tables(0).AcceptChanges()

                Else
                    ' With Active or Inactive selected, binding and filtering both happen in
                    ' LoadGridBasedOnFilters.
                    LoadGridBasedOnFilters()
                End If
                ' Only the first loaded resource is checked here. Load and SelectionChanged then
                ' set the Delete button for whichever row is current.
                If mAppointmentResources(0).IsNoDelete = False Then
                    btnDelete.Enabled = True
                End If

                btnEdit.Enabled = True
            End If
        Catch eX As Exception
            ' Errors go up to the calling event handler, which reports them.
            Throw eX
        Finally
            iTranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Applies the radio-button filter to the DefaultView of Tables(0). For example, radActive
    ''' gives the RowFilter "Active=TRUE", radInactive gives "Active=FALSE", and radAll leaves the
    ''' filter empty so every row shows. The grid is rebound only when the table has rows; otherwise
    ''' it keeps its current DataSource.
    ''' </summary>
    Private Sub LoadGridBasedOnFilters()
        Const FieldActive As String = "Active"
        Const SortDirection As String = "SortOrder"
        Dim bindingSource As New BindingSource
        Dim strFilterBy As String = String.Empty
        Dim filterObject As String

        If Not (mResourcesDataset Is Nothing) Then

            If mResourcesDataset.Tables.Count > 0 Then

                filterObject = String.Empty

                If radActive.Checked Then
                    filterObject = FieldActive & "=TRUE"
                ElseIf radInactive.Checked Then
                    filterObject = FieldActive & "=FALSE"
                End If

                ' The filter is cleared first so switching back to All removes a previous Active
                ' or Inactive filter.
                mResourcesDataset.Tables(0).DefaultView.RowFilter = ""
                If radActive.Checked Or radInactive.Checked Then
                    mResourcesDataset.Tables(0).DefaultView.RowFilter = filterObject
                End If

                mResourcesDataset.Tables(0).DefaultView.Sort = SortDirection
                If Not (mResourcesDataset Is Nothing) Then
                    If (mResourcesDataset.Tables(0).Rows.Count > 0) Then
                        dgDefineResources.DataSource = mResourcesDataset.Tables(0)
                        dgDefineResources.Refresh()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the four grid columns before any binding. Their DataPropertyName values tie them to
    ''' the columns of the DataTable built in DisplayAppointmentResources.
    ''' </summary>
    Private Sub SetUpGridPreBind()
        Dim objectName As DataGridViewTextBoxColumn
        Dim objectID As DataGridViewTextBoxColumn
        Dim objectDescription As DataGridViewTextBoxColumn
        Dim objectActive As DataGridViewCheckBoxColumn

        dgDefineResources.StandardTab = True
        ' Cells are never edited in place: changes come only through the edit dialog and the Up
        ' and Down buttons.
        dgDefineResources.ReadOnly = True
        dgDefineResources.RowHeadersVisible = False
        dgDefineResources.AllowUserToResizeRows = False
        dgDefineResources.AllowUserToAddRows = False
        dgDefineResources.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        objectName = New DataGridViewTextBoxColumn
        ' Column names come from dgDefineResourcesCols so that cell lookups elsewhere and the
        ' hiding in SetUpGridPost find the same columns.
        objectName.Name = dgDefineResourcesCols.SortOrder
        objectName.HeaderText = "Sort Order"
        objectName.Width = SystemDefinedColumnWidth
        objectName.ValueType = GetType(Integer)
        objectName.DataPropertyName = "SortOrder"
        objectName.SortMode = DataGridViewColumnSortMode.Automatic
        objectName.DisplayIndex = 0
        objectName.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        objectName.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Hidden, but MoveRow and SaveSortOrder still read its cells, so it must not be removed.
        objectName.Visible = False
        dgDefineResources.Columns.Add(objectName)

        objectID = New DataGridViewTextBoxColumn
        objectID.Name = dgDefineResourcesCols.AppointmentResourceID
        objectID.HeaderText = "Resource ID"
        objectID.Width = 95
        objectID.ValueType = GetType(Integer)
        objectID.DataPropertyName = "AppointmentResourceID"
        objectID.SortMode = DataGridViewColumnSortMode.Automatic
        objectID.DisplayIndex = 1
        objectID.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        objectID.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgDefineResources.Columns.Add(objectID)

        objectDescription = New DataGridViewTextBoxColumn
        objectDescription.Name = dgDefineResourcesCols.Name
        objectDescription.HeaderText = "Resource Description"
        objectDescription.Width = 340
        objectDescription.DataPropertyName = ResourceColumnName
        objectDescription.SortMode = DataGridViewColumnSortMode.Automatic
        objectDescription.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        objectDescription.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        objectDescription.DisplayIndex = 2
        dgDefineResources.Columns.Add(objectDescription)

        objectActive = New DataGridViewCheckBoxColumn
        objectActive.Name = dgDefineResourcesCols.Active
        objectActive.HeaderText = "Active"
        objectActive.Width = 55
        objectActive.DataPropertyName = "Active"
        objectActive.ValueType = GetType(Boolean)
        objectActive.SortMode = DataGridViewColumnSortMode.Automatic
        objectActive.Visible = True
        objectActive.DisplayIndex = 3
        objectActive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objectActive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgDefineResources.Columns.Add(objectActive)
    End Sub
    ''' <summary>
    ''' Returns True when the selected resource has any resource schedule from StartDate up to one
    ''' year after today. The empty strings leave the service's first two criteria blank, so only
    ''' the date range and the resource id narrow the result.
    ''' </summary>
    Private Function AppointmentsExist() As Boolean
        Dim strResourceIds As String
        Dim iTranslator As New Translator()
        Try
            Dim fromDate As Date = StartDate
            Dim endDate As Date = DateAdd(DateInterval.Year, 1, Date.Today)
            Dim resourceSchedules As New ResourceSchedules
            Dim xmlStr As String
            strResourceIds = String.Empty

            'Go to the appointment service and returns all appointments given the criteria
            xmlStr = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetResourceSchedules(String.Empty, String.Empty, fromDate, _
                        endDate, mAppointmentResource.AppointmentResourceId)

            'Take those appointments and populates a business object
            iTranslator.fromXML(xmlStr, resourceSchedules)

            ' Any returned schedule counts as use, whatever its date inside the window.
            If resourceSchedules.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            iTranslator = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Same date window as AppointmentsExist, but for class schedules. The returned items are also
    ''' compared with the selected resource id on the client side, and the first match returns True.
    ''' </summary>
    Private Function ClassSchedulesExist() As Boolean
        Dim classInstanceSchedules As ClassSchedules
        Dim iTranslator As New Translator
        Dim schedule As ClassSchedule
        Try

            Dim fromDate As Date = StartDate
            Dim endDate As Date = DateAdd(DateInterval.Year, 1, Date.Today)
            classInstanceSchedules = New ClassSchedules
            iTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetClassSchedules("", "", mAppointmentResource.AppointmentResourceId, fromDate, endDate), classInstanceSchedules)

            For Each schedule In classInstanceSchedules
                If schedule.AppointmentResourceId = mAppointmentResource.AppointmentResourceId Then
                    'this resource is still being used by Class Schedules so cannot be deleted
                    Return True
                End If
            Next
            Return False
        Catch objException As Exception
            Throw objException
        Finally
            iTranslator = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Asks for confirmation with message 10233, with No as the default button. On Yes it sends the
    ''' serialized resource to the service, then updates the local list and the grid. If the service
    ''' call throws, the local collection is left unchanged and the error goes to btnDelete_Click.
    ''' </summary>
    Private Sub DeleteAppointmentResources()
        Dim iTranslator As New Translator
        Dim xml As String

        Try
            mResourceManager = New ResourceManager

            If MsgBox(mResourceManager.GetString(10233), MsgBoxStyle.Question Or _
                    MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then

                xml = String.Empty
                ' Raised before the rebind in DisplayAppointmentResources and lowered again in
                ' Finally, so it cannot stay set after a failure.
                mDeletionInProgress = True
                iTranslator.toXML(mAppointmentResource, xml)
                WIC.ServiceAgents.ServiceInstance.CalendarServices.DeleteAppointmentResource(xml)

                ' Deletion successful; remove the resource from the collection
                ' and refresh the display
                mAppointmentResources.Remove(mAppointmentResource)
                DisplayAppointmentResources()
                mDeletionInProgress = False
                ' Called directly once the flag is down, so that mAppointmentResource and the
                ' Delete button follow whichever row is current after the rebind.
                dgDefineResources_SelectionChanged()


            End If
        Catch eX As Exception
            Throw eX
        Finally
            mDeletionInProgress = False
            iTranslator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Collects the reasons a resource cannot be deleted into mBrokenRules and throws
    ''' FormVerificationException from Finally when there are any. That throw is what stops
    ''' btnDelete_Click before the confirmation prompt. If both checks hit, the two messages are
    ''' joined by a carriage return.
    ''' </summary>
    Private Sub Verify()
        Dim errorString As String = String.Empty
        Try
            mResourceManager = New ResourceManager
            mBrokenRules.Clear()

            ClearHalo()

            If AppointmentsExist() Then
                errorString = mResourceManager.GetString(10231)
            End If
            If ClassSchedulesExist() Then
                errorString += vbCr + mResourceManager.GetString(10232)
            End If
            If errorString <> String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, errorString, "", "AppointmentResource")
            End If
        Catch eX As Exception
            ' A failed service lookup is also recorded as a broken rule, so deletion is blocked
            ' rather than attempted.
            mBrokenRules.Add(Rule.LevelTypeEnum.Broken, eX.Message, "", "")
        Finally
            mResourceManager = Nothing

            If mBrokenRules.Count > 0 Then

                Throw New FormVerificationException(mBrokenRules)

            End If
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the four known columns and hides every other column, such as one the grid may add from
    ''' the bound table. The empty Name and Active cases only keep those columns out of Case Else.
    ''' </summary>
    Private Sub SetUpGridPost()
        For Each column As DataGridViewColumn In dgDefineResources.Columns
            Select Case column.Name
                Case dgDefineResourcesCols.SortOrder
                    column.ValueType = GetType(Integer)
                Case dgDefineResourcesCols.AppointmentResourceID
                    column.ValueType = GetType(Integer)
                Case dgDefineResourcesCols.Name
                Case dgDefineResourcesCols.Active
                Case Else
                    column.Visible = False
            End Select
        Next

    End Sub

    '******************************************************************************
    '* Form Events
    '******************************************************************************
    Private Sub frmDefineAppointmentResources_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts about unsaved moves before the form closes. When there are no changes,
        ' CheckandSaveChanges returns the default DialogResult.None, so the close goes ahead. Only
        ' Cancel keeps the form open, and it also resets mBrokenRules.
        Try
            If mClosed Then
                ' Under "Close", a Cancel answer just puts focus back on the grid, because no
                ' radio button needs restoring.
                mDialogResult = Me.CheckandSaveChanges("Close")
                mClosed = False
            Else
                mClosed = False
                mDialogResult = Me.CheckandSaveChanges("")
            End If
            If mDialogResult = DialogResult.Cancel Then
                e.Cancel = True
                mClosed = False
                mBrokenRules = New Rules
            End If
        Catch eX As Exception
            HandleException(eX, Me.Text)
            e.Cancel = True
            mBrokenRules = New Rules
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: columns are built, then the data is bound, then extra columns are hidden.
    ''' The first row then becomes current, and mAppointmentResource is found by that row's resource
    ''' id.
    ''' </summary>
    Private Sub frmDefineAppointmentResources_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.Cursor = Cursors.WaitCursor

        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.ClientCare, HelpIntegration.MainExecutableModeEnum.Admin)

        Try
            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4056)

            Me.Text = Title
            ' Both move buttons start disabled until a row is clicked or entered.
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = False

            umeMoveUp.Appearance.Image = mResourceManager.GetImage(22)
            umeMoveDown.Appearance.Image = mResourceManager.GetImage(21)

            SetUpGridPreBind()
            DisplayAppointmentResources()
            SetUpGridPost()

            If dgDefineResources.RowCount > 0 Then

                If mAppointmentResources.Count > 0 Then
                    dgDefineResources.CurrentCell = _
                            dgDefineResources.Rows(0).Cells(dgDefineResourcesCols.AppointmentResourceID)
                    ' The resource is found by id rather than by row position, because the grid
                    ' shows rows in SortOrder order, not in the collection's order.
                    mAppointmentResource = _
                        mAppointmentResources(Me.GetIndexOfAppointmentResource(CType(dgDefineResources.Rows(dgDefineResources.CurrentCell.RowIndex).Cells("AppointmentResourceID").Value, Integer)))
                End If

                If mAppointmentResource.IsNoDelete = True Then
                    btnDelete.Enabled = False
                Else
                    btnDelete.Enabled = True
                End If

            End If

            ' Created only once, so the sort orders recorded by MoveRow survive repeated loads.
            If mChangedSortOrder Is Nothing Then
                mChangedSortOrder = New Dictionary(Of Integer, Integer)
            End If

        Catch eX As Exception

            HandleException(eX, Me.Text)

        Finally
            mResourceManager = Nothing

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Unsaved moves are settled first, and a Cancel answer aborts the add. The dialog gets the
    ''' form's own collection, and the grid is reloaded only when the dialog returns OK.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If mHasChanges Then
                mDialogResult = Me.CheckandSaveChanges("")
                If mDialogResult = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
            With New frmUpdateAppointmentResource
                .AgencyId = mAgencyId
                .AppointmentResources = mAppointmentResources
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    DisplayAppointmentResources()
                End If
                .Dispose()
            End With

        Catch eX As Exception
            HandleException(eX, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the current row's resource. It is also called from the
    ''' double-click and Enter handlers, which pass no sender or arguments.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If mHasChanges Then
                mDialogResult = Me.CheckandSaveChanges("")
                If mDialogResult = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
            With New frmUpdateAppointmentResource
                .AgencyId = mAgencyId
                .AppointmentResources = mAppointmentResources
                .IsEdit = True
                .SelectedAppointmentResource = mAppointmentResources(GetIndexOfAppointmentResource(CType(dgDefineResources.Rows(dgDefineResources.CurrentCell.RowIndex).Cells("AppointmentResourceID").Value, Integer)))
                ' The schedule lookups run only for an active resource, because AndAlso
                ' short-circuits. Both lookups use mAppointmentResource, which SelectionChanged
                ' keeps equal to the current row's resource.
                .IsScheduled = (.SelectedAppointmentResource.Active = True AndAlso (AppointmentsExist() OrElse ClassSchedulesExist()))

                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    DisplayAppointmentResources()
                End If
                .Dispose()
            End With
        Catch eX As Exception
            HandleException(eX, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify runs before the unsaved-changes prompt, so a resource still in use is refused
            ' without asking anything.
            Verify()
            'Check to see if there are unsaved changes
            If mHasChanges Then
                mDialogResult = Me.CheckandSaveChanges("")
                If mDialogResult = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
            DeleteAppointmentResources()
        Catch eX As Exception
            HandleException(eX, Me.Text)
        Finally
            mResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Drops the form's references to helper objects when it closes.
    ''' </summary>
    Private Sub frmDefineAppointmentResources_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mResourceManager = Nothing
        mUtils = Nothing
        mBrokenRules = Nothing
        mSortDirection = CType(Nothing, SortDirection)
    End Sub

    ''' <summary>
    ''' Called both by the grid and directly, with no arguments, from DeleteAppointmentResources. It
    ''' reads the current row's resource id, finds that resource in the collection, and enables
    ''' Delete unless the resource is flagged IsNoDelete.
    ''' </summary>
    Private Sub dgDefineResources_SelectionChanged() Handles dgDefineResources.SelectionChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            If mAppointmentResources.Count > 0 AndAlso (dgDefineResources.CurrentCell IsNot Nothing And mDeletionInProgress = False) Then

                mAppointmentResource = _
                    mAppointmentResources(GetIndexOfAppointmentResource(CType( _
                    dgDefineResources.Rows(dgDefineResources.CurrentCell.RowIndex).Cells("AppointmentResourceID").Value, Integer)))
                If mAppointmentResource.IsNoDelete = True Then
                    btnDelete.Enabled = False
                Else
                    btnDelete.Enabled = True
                End If

            End If
        Catch eX As Exception
            HandleException(eX, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Forces a repaint after scrolling.
    ''' </summary>
    Private Sub dgDefineResources_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDefineResources.Scroll
        dgDefineResources.Refresh()
    End Sub


    ''' <summary>
    ''' Enables Up and Down from the clicked row's position among the visible rows.
    ''' </summary>
    Private Sub dgDefineResources_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDefineResources.CellClick
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim rowCount As Integer = 0
            Dim displayedRowCount As Integer
            Dim iRow As New DataGridViewRow
            Dim i As Integer

            ' This counts the visible rows above the clicked row. Down is compared with the number
            ' of visible rows, so it is enabled whenever a row lies below.
            displayedRowCount = Me.dgDefineResources.DisplayedRowCount(True)

            ' Worked example: with row 1 hidden and visible rows 0, 2 and 3, clicking row 3 gives
            ' rowCount 2 against 3 visible rows, so Up is enabled and Down is disabled.
            For i = 0 To dgDefineResources.RowCount - 1
                iRow = dgDefineResources.Rows(i)
                If iRow.Visible Then
                    If i = e.RowIndex Then
                        Exit For
                    Else
                        rowCount += 1
                    End If
                End If
            Next

            umeMoveUp.Enabled = (rowCount > 0)
            umeMoveDown.Enabled = (rowCount < dgDefineResources.Rows.GetRowCount(DataGridViewElementStates.Visible) - 1)
        Catch eX As Exception
            HandleException(eX, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Settles unsaved moves first, then opens the edit dialog only if the staff member may modify
    ''' appointment resources. Otherwise message 5109 is shown, filled with "edit" and "Resource".
    ''' </summary>
    Private Sub dgDefineResources_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDefineResources.CellDoubleClick
        Me.Cursor = Cursors.WaitCursor

        Try
            If mHasChanges Then
                mDialogResult = Me.CheckandSaveChanges("")
                If mDialogResult = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.CanModify, FeatureTypeEnum.AppointmentResources) Then
                Dim i As Integer
                i = e.RowIndex
                btnEdit_Click(sender, e)
            Else
                MsgBox(ResourceManager.GetString(5109, New String() {"edit", ResourceDisplayName}), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch eX As Exception
            HandleException(eX, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the editor only when a cell is current, because btnEdit_Click reads the current
    ''' row.
    ''' </summary>
    Private Sub dgDefineResources_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgDefineResources.KeyDown
        'perform edit when user presses Enter
        If e.KeyCode = Keys.Enter Then
            If Not dgDefineResources.CurrentCell Is Nothing Then
                btnEdit_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same visible-row calculation as CellClick. CheckandSaveChanges detaches this handler while
    ''' it reloads the grid, so the rebinding does not recompute the buttons.
    ''' </summary>
    Private Sub dgDefineResources_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDefineResources.RowEnter
        Dim rowCount As Integer = 0
        Dim displayedRowCount As Integer
        Dim iRow As New DataGridViewRow
        Dim i As Integer

        displayedRowCount = Me.dgDefineResources.DisplayedRowCount(True)

        For i = 0 To dgDefineResources.RowCount - 1
            iRow = dgDefineResources.Rows(i)
            If iRow.Visible Then
                If i = e.RowIndex Then
                    Exit For
                Else
                    rowCount += 1
                End If
            End If
        Next

        umeMoveUp.Enabled = (rowCount > 0)
        umeMoveDown.Enabled = (rowCount < dgDefineResources.Rows.GetRowCount(DataGridViewElementStates.Visible) - 1)
    End Sub

    ''' <summary>
    ''' Unchecking All hands "ALL" to CheckandSaveChanges, so a Cancel answer re-checks All.
    ''' Afterwards the first row becomes current, Up is disabled, and Down is enabled only when
    ''' there is more than one row.
    ''' </summary>
    Private Sub radAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radAll.CheckedChanged

        If radAll.Checked = False Then
            mDialogResult = Me.CheckandSaveChanges("ALL")
        End If

        If dgDefineResources.RowCount > 0 AndAlso dgDefineResources.CurrentCell IsNot Nothing Then
            dgDefineResources.CurrentCell = _
                    dgDefineResources.Rows(0).Cells(dgDefineResourcesCols.AppointmentResourceID)
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = (dgDefineResources.RowCount > 1)
        Else
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same as radAll_CheckedChanged, for the Active filter, using "ACTIVE".
    ''' </summary>
    Private Sub radactive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radActive.CheckedChanged

        If radActive.Checked = False Then
            mDialogResult = Me.CheckandSaveChanges("ACTIVE")
        End If

        If dgDefineResources.RowCount > 0 AndAlso dgDefineResources.CurrentCell IsNot Nothing Then
            dgDefineResources.CurrentCell = _
                    dgDefineResources.Rows(0).Cells(dgDefineResourcesCols.AppointmentResourceID)
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = (dgDefineResources.RowCount > 1)
        Else
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Same as radAll_CheckedChanged, for the Inactive filter, using "INACTIVE".
    ''' </summary>
    Private Sub radInactive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radInactive.CheckedChanged

        If radInactive.Checked = False Then
            mDialogResult = Me.CheckandSaveChanges("INACTIVE")
        End If

        If dgDefineResources.RowCount > 0 AndAlso dgDefineResources.CurrentCell IsNot Nothing Then
            dgDefineResources.CurrentCell = _
                    dgDefineResources.Rows(0).Cells(dgDefineResourcesCols.AppointmentResourceID)
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = (dgDefineResources.RowCount > 1)
        Else
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Returns Yes, No or Cancel from the save prompt, or DialogResult.None when no prompt was
    ''' shown. The sender string names the radio button to restore on Cancel.
    ''' </summary>
    Private Function CheckandSaveChanges(ByVal sender As String) As System.Windows.Forms.DialogResult
        Dim result As System.Windows.Forms.DialogResult

        ' While the dialog runs and the grid reloads, the radio and RowEnter handlers are
        ' detached. This stops the programmatic changes below from calling this method again; the
        ' handlers are reattached at the end.
        RemoveHandler radAll.CheckedChanged, AddressOf radAll_CheckedChanged
        RemoveHandler radActive.CheckedChanged, AddressOf radactive_CheckedChanged
        RemoveHandler radInactive.CheckedChanged, AddressOf radInactive_CheckedChanged
        RemoveHandler dgDefineResources.RowEnter, AddressOf dgDefineResources_RowEnter
        If mHasChanges And mEventCancelled = False Then
            result = _
            Me.AskSaveChanges(ResourceManager.GetString(10640, Nothing), Me.Text)

            Select Case result

                Case DialogResult.Yes
                    ' Yes saves the recorded orders, then reapplies the current filter to the
                    ' grid.
                    SaveSortOrder()
                    LoadGridBasedOnFilters()
                    mEventCancelled = False
                    mChangedSortOrder.Clear()
                    mHasChanges = False

                Case DialogResult.No
                    mHasChanges = False
                    mChangedSortOrder.Clear()
                    ' No drops the recorded moves and reloads from the service, which also
                    ' restores the original row contents.
                    DisplayAppointmentResources()
                    mEventCancelled = False
                Case Else

                    ' Cancel puts the radio buttons back to the filter the user was leaving, and
                    ' flags the cancel so the next call does not prompt again.
                    If sender = "ALL" Then
                        Me.radAll.Checked = True
                        Me.radActive.Checked = False
                        Me.radInactive.Checked = False
                        mEventCancelled = True

                    ElseIf sender = "ACTIVE" Then
                        Me.radAll.Checked = False
                        Me.radActive.Checked = True
                        Me.radInactive.Checked = False
                        mEventCancelled = True

                    ElseIf sender = "INACTIVE" Then
                        Me.radAll.Checked = False
                        Me.radActive.Checked = False
                        Me.radInactive.Checked = True
                        mEventCancelled = True

                    Else
                        Me.dgDefineResources.Focus()

                    End If

            End Select
        Else
            ' To enable sending one checked change event only

            radAll.SendCheckedChangedEvent = True
            radActive.SendCheckedChangedEvent = True
            radInactive.SendCheckedChangedEvent = True

            ' With nothing to ask, the call only applies the newly chosen filter.
            LoadGridBasedOnFilters()
            mEventCancelled = False

        End If
        AddHandler radAll.CheckedChanged, AddressOf radAll_CheckedChanged
        AddHandler radActive.CheckedChanged, AddressOf radactive_CheckedChanged
        AddHandler radInactive.CheckedChanged, AddressOf radInactive_CheckedChanged
        AddHandler dgDefineResources.RowEnter, AddressOf dgDefineResources_RowEnter

        Return result

    End Function

    Private Sub umeMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeMoveUp.Click
        MoveRow(-1)
    End Sub

    Private Sub umeMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeMoveDown.Click
        MoveRow(+1)
    End Sub

    ''' <summary>
    ''' i is -1 for Up and +1 for Down, and the target row must exist, which the enabled state of
    ''' the buttons ensures. The SortOrder cells stay in place while the id, name and active cells
    ''' are swapped, so the two resources trade slot numbers.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Dim moveDown As Boolean = (i > 0)

        Try
            Dim currentRow As Integer
            currentRow = dgDefineResources.CurrentCell.RowIndex
            Dim newRow As Integer = currentRow + i

            Dim sortOrder As Integer = CType(dgDefineResources.Rows(currentRow).Cells("SortOrder").Value, Integer)
            Dim sortOrderNewRow As Integer = CType(dgDefineResources.Rows(newRow).Cells("SortOrder").Value, Integer)
            Dim appointmentResourceId As Integer = CType(dgDefineResources.Rows(currentRow).Cells("AppointmentResourceID").Value, Integer)
            Dim appointmentResourceIdNewRow As Integer = CType(dgDefineResources.Rows(newRow).Cells("AppointmentResourceID").Value, Integer)
            Dim resourceName As String = CType(dgDefineResources.Rows(currentRow).Cells(ResourceColumnName).Value, String)
            Dim ResourceNameNewRow As String = CType(dgDefineResources.Rows(newRow).Cells(ResourceColumnName).Value, String)

            Dim isActive As Boolean = CType(dgDefineResources.Rows(currentRow).Cells("Active").Value, Boolean)
            Dim isActiveNewRow As Boolean = CType(dgDefineResources.Rows(newRow).Cells("Active").Value, Boolean)


            ' Example: row 0 has SortOrder 1 and id 7, and row 1 has SortOrder 2 and id 9. Moving
            ' row 0 down records {7: 2, 9: 1}. A later move overwrites an entry, so only each
            ' resource's latest slot is kept.
            If mChangedSortOrder.ContainsKey(appointmentResourceId) Then
                mChangedSortOrder.Item(appointmentResourceId) = sortOrderNewRow
            Else
                mChangedSortOrder.Add(appointmentResourceId, sortOrderNewRow)
            End If

            If mChangedSortOrder.ContainsKey(appointmentResourceIdNewRow) Then
                mChangedSortOrder.Item(appointmentResourceIdNewRow) = sortOrder
            Else
                mChangedSortOrder.Add(appointmentResourceIdNewRow, sortOrder)
            End If

            dgDefineResources.Rows(currentRow).Cells("AppointmentResourceID").Value = appointmentResourceIdNewRow
            dgDefineResources.Rows(newRow).Cells("AppointmentResourceID").Value = appointmentResourceId

            dgDefineResources.Rows(currentRow).Cells(ResourceColumnName).Value = ResourceNameNewRow
            dgDefineResources.Rows(newRow).Cells(ResourceColumnName).Value = resourceName

            dgDefineResources.Rows(currentRow).Cells("Active").Value = isActiveNewRow
            dgDefineResources.Rows(newRow).Cells("Active").Value = isActive

            dgDefineResources.Rows(newRow).Selected = True
            ' Column index 1 is the resource ID column, which is visible, so the current cell can
            ' be placed on the moved row.
            dgDefineResources.CurrentCell = dgDefineResources(1, newRow)

            dgDefineResources.Refresh()
            mHasChanges = True

            ' After a move, Down is checked against the total row count.
            umeMoveUp.Enabled = (newRow > 0)
            umeMoveDown.Enabled = (newRow < dgDefineResources.RowCount - 1)

        Catch eX As Exception
            HandleException(eX, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' For each visible row whose resource id was recorded by MoveRow, takes the SortOrder from
    ''' that row's cell, saves the resource through the service, and stores the returned copy back
    ''' in the collection at its original index. The local reference cache is then reloaded.
    ''' Recorded entries for rows that are not visible are not saved, and they are dropped when the
    ''' dictionary is cleared at the end.
    ''' </summary>
    Private Sub SaveSortOrder()
        Dim iTranslator As New Translator
        Dim strAppointmentResource As String
        Dim localData As New LocalReferenceData
        Dim cachedResources As New AppointmentResources
        Dim xmlStr As String = String.Empty

        Dim savedResource As New AppointmentResource

        Try
            Dim index As Integer
            For index = 0 To dgDefineResources.RowCount - 1
                If dgDefineResources.Rows(index).Visible AndAlso mChangedSortOrder.ContainsKey(CType(dgDefineResources.Rows(index).Cells(dgDefineResourcesCols.AppointmentResourceID).Value, Integer)) Then
                    Dim ar As New AppointmentResource
                    ar = GetAppointmentResource(CType(dgDefineResources.Rows(index).Cells(dgDefineResourcesCols.AppointmentResourceID).Value, Integer))
                    If ar IsNot Nothing Then
                        ' The grid cell is used rather than the dictionary value. After a swap
                        ' both hold the same slot number, because MoveRow records the neighbour's
                        ' SortOrder.
                        ar.SortOrder = CType(dgDefineResources.Rows(index).Cells(dgDefineResourcesCols.SortOrder).Value, Integer)
                    End If
                    Dim i As Integer
                    i = Me.GetIndexOfAppointmentResource(CType(dgDefineResources.Rows(index).Cells(dgDefineResourcesCols.AppointmentResourceID).Value, Integer))
                    strAppointmentResource = String.Empty

                    If ar IsNot Nothing Then
                        savedResource = ar
                    End If

                    iTranslator.toXML(savedResource, xmlStr)
                    WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveAppointmentResource(xmlStr)

                    ' The service's reply is read back into the same object, so fields the service
                    ' returns replace what was sent.
                    iTranslator.fromXML(xmlStr, savedResource)

                    DirectCast(mAppointmentResources, DRALENIA.BPDS.BusinessObjectCollection).Item(i) = savedResource

                    'Refresh cache
                    localData.GetData(LocalReferenceData.TableEnum.AppointmentResources, AppointmentResourceMapping.GetMappings(), cachedResources, Nothing, True)

                    mHasChanges = False

                    mEventCancelled = False
                End If

            Next
            mChangedSortOrder.Clear()
        Catch eX As Exception
            Throw eX
        Finally
            iTranslator = Nothing
            localData = Nothing
            cachedResources = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Linear search by id that returns the collection index, or -1 when the id is absent. Callers
    ''' index the collection with the result directly.
    ''' </summary>
    Private Function GetIndexOfAppointmentResource(ByVal AppointmentResourceID As Integer) As Integer
        Dim i As Integer
        For i = 0 To mAppointmentResources.Count - 1
            If mAppointmentResources(i).AppointmentResourceId = AppointmentResourceID Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns the matching resource object, or Nothing when no resource has that id.
    ''' </summary>
    Private Function GetAppointmentResource(ByVal AppointmentResourceID As Integer) As AppointmentResource
        For Each iAppointmentResource As AppointmentResource In mAppointmentResources
            If iAppointmentResource.AppointmentResourceId = AppointmentResourceID Then
                Return iAppointmentResource
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' If the save fails, the handler returns early so mHasChanges stays set and the prompt still
    ''' appears later. Otherwise all move state is cleared, even when there was nothing to save.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If mHasChanges Then
            Try
                SaveSortOrder()
            Catch eX As Exception
                HandleException(eX, Me.Text)
                Exit Sub
            End Try
        End If
        mHasChanges = False
        mChangedSortOrder.Clear()
        mEventCancelled = False
    End Sub

    ''' <summary>
    ''' The flag tells FormClosing that the close came from this button.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        mClosed = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Column names shared by the grid setup, the cell lookups and SetUpGridPost. They must match
    ''' the DataPropertyName values and the DataTable column names.
    ''' </summary>
    Private Class dgDefineResourcesCols
        Public Shared ReadOnly SortOrder As String = "SortOrder"
        Public Shared ReadOnly Name As String = "Name"
        Public Shared ReadOnly AppointmentResourceID As String = "AppointmentResourceID"
        Public Shared ReadOnly Active As String = "Active"
    End Class
End Class
