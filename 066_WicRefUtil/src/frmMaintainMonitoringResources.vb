' Lets a user view, add, delete and toggle the active state of monitoring resources held in a
' DataSet fetched from the vendor service agent, with the allowed actions set by the current staff
' member's permission level. The constructor picks the form mode and calls LoadData, which loads
' the DataSet through the DataSource setter (adding the IsNoDelete and HasChanged helper columns)
' and binds the MonitorResource table to the grid, whose columns are then arranged in
' DataBindingComplete. Edits mark rows through HasChanged, new resources from the add dialog are
' inserted in sort position, and deletions are copied into a separate DeletedRows table while
' their staff members go back to the staff list. Nothing is sent to the service until OK, which
' deletes the copied rows first and then saves the flagged rows.
#Region "Imports Statements"
Imports System.ComponentModel
Imports System.Text
Imports System.Windows.Forms
Imports DraleniaWin = WIC.Windows.Common
Imports DRALENIA.BPDS.Rule
Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared.Security
#End Region

Public Class frmMaintainMonitoringResources
#Region "Constants"
#Region "dgvColumns"
    ''' <summary>
    ''' Names shared by the DataSet tables, their columns and the grid columns. The two edit-column
    ''' names are upper case because the grid handlers compare them against Name.ToUpper.
    ''' </summary>
    Private Class dgvCols
        Public Const StaffTable As String = "UserProfile"
        Public Const ResourceTable As String = "MonitorResource"
        Public Const IsNoDelete As String = "IsNoDelete"
        Public Const HasChanged As String = "HasChanged"
        Public Const IsActive As String = "IsActive"

        Public Const UserID As String = "UserId"
        Public Const UserNameFull As String = "FullName"
        Public Const ResourceId As String = "MonitorResourceId"
        Public Const ResourceName As String = "ResourceName"
        Public Const ResourceTypeId As String = "ResourceTypeId"
        Public Const ResourceTypeDescription As String = "ResourceTypeDescription"

        Public Const DeleteEditColumn As String = "DELETEBUTTON"
        Public Const IsActiveEditColumn As String = "EDITISACTIVE"

    End Class
#End Region ' dgvColumns

    ''' <summary>
    ''' Fixed widths in pixels; the name and type columns share whatever grid width remains after
    ''' these.
    ''' </summary>
    Private Const IsActiveColumnWidth As Integer = 50
    Private Const DeleteColumnWidth As Integer = 50
#End Region
#Region "Member Variables"
    ''' <summary>
    ''' Set once in the constructor from the permission checks and read by every edit path.
    ''' </summary>
    Private mFormMode As DraleniaWin.FormModeTypeEnum
    Private mDataSource As DataSet
    ''' <summary>
    ''' Holds copies of rows removed in the grid until OK sends them to the service; Cancel discards
    ''' them.
    ''' </summary>
    Private mDeletedRows As DataTable
    Private mResourceManager As WIC.Common.ResourceManager
#End Region
#Region "Properties"

    Public Property DataSource() As DataSet
        Get
            Return (mDataSource)
        End Get
        Set(ByVal Value As DataSet)
            ' Only a DataSet with a MonitorResource table gets the helper columns; any other
            ' value, including Nothing, is stored as it is.
            If Value IsNot Nothing AndAlso Value.Tables.Contains("MonitorResource") Then
                'add additional columns.
                Dim oResourceTable As DataTable
                Dim oIsNoDeleteColumn As DataColumn
                Dim oHasChangedColumn As DataColumn
                oResourceTable = Value.Tables("MonitorResource")
                ' Both helper columns default to False, so rows loaded from the service and rows
                ' added later start as deletable and unchanged unless set otherwise.
                If Not oResourceTable.Columns.Contains("IsNoDelete") Then
                    oIsNoDeleteColumn = New DataColumn(WicRefUtil.frmMaintainMonitoringResources.dgvCols.IsNoDelete, GetType(Boolean))
                    oIsNoDeleteColumn.DefaultValue = False
                    oResourceTable.Columns.Add(oIsNoDeleteColumn)
                Else
                    oResourceTable.Columns(WicRefUtil.frmMaintainMonitoringResources.dgvCols.IsNoDelete).DefaultValue = False
                End If
                If Not oResourceTable.Columns.Contains(WicRefUtil.frmMaintainMonitoringResources.dgvCols.HasChanged) Then
                    oHasChangedColumn = New DataColumn(WicRefUtil.frmMaintainMonitoringResources.dgvCols.HasChanged, GetType(Boolean))
                    oHasChangedColumn.DefaultValue = False
                    oResourceTable.Columns.Add(oHasChangedColumn)
                Else
                    oResourceTable.Columns(WicRefUtil.frmMaintainMonitoringResources.dgvCols.HasChanged).DefaultValue = False
                End If
            End If
            ' Stored after the columns are added, so the grid bound later already sees IsNoDelete
            ' and HasChanged.
            mDataSource = Value
        End Set
    End Property

    ''' <summary>
    ''' Built on first use as an empty copy of the resource table's schema, so it includes the
    ''' helper columns as long as DataSource was set before the first delete.
    ''' </summary>
    Private ReadOnly Property DeletedRows() As DataTable
        Get
            If mDeletedRows Is Nothing Then
                mDeletedRows = ResourceTable.Clone()
            End If
            Return (mDeletedRows)
        End Get
    End Property

    Private Property FormMode() As DraleniaWin.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As DraleniaWin.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the staff members not yet assigned to any resource, for the add dialog. It gives
    ''' Nothing when either table is missing, the dataset's own staff table when no resource has a
    ''' user, and otherwise a new detached table built by ToTable.
    ''' </summary>
    Public ReadOnly Property StaffTable() As DataTable
        Get
            Dim oUsedStaffIDView As DataTable = Nothing
            Dim oFormStaffTable As DataTable = Nothing
            Dim oNotInString As StringBuilder = Nothing
            Try
                If Not (mDataSource Is Nothing) AndAlso mDataSource.Tables.Contains(dgvCols.StaffTable) AndAlso mDataSource.Tables.Contains(dgvCols.ResourceTable) Then
                    'get a list of StaffMembers in use.  Need them in an 'NOT IN' format.
                    Using oUsedStaffMembersView As New DataView(mDataSource.Tables(dgvCols.ResourceTable))
                        ' CurrentRows leaves out rows deleted from the table, so a deleted
                        ' resource's user counts as free again.
                        oUsedStaffMembersView.RowFilter = "UserId Is Not Null And UserId <> ''"
                        oUsedStaffMembersView.RowStateFilter = DataViewRowState.CurrentRows
                        oUsedStaffIDView = oUsedStaffMembersView.ToTable()
                    End Using
                    ' Builds a quoted, comma-separated list with single quotes doubled for the
                    ' filter syntax; for user IDs A and O'B the result is 'A','O''B', giving the
                    ' filter UserId Not In ('A','O''B').
                    For Each oRow As DataRow In oUsedStaffIDView.Rows
                        If oNotInString Is Nothing Then
                            oNotInString = New StringBuilder()
                            oNotInString.Append("'")
                            oNotInString.Append(CStr(oRow.Item("UserId")).Replace("'", "''"))
                            oNotInString.Append("'")
                        Else
                            oNotInString.Append(",'")
                            oNotInString.Append(CStr(oRow.Item("UserId")).Replace("'", "''"))
                            oNotInString.Append("'")
                        End If
                    Next
                    'Select remaining staff members (not in the NOT IN list) into a datatable

                    If oNotInString Is Nothing Then  'not used records is everybody.
                        oFormStaffTable = mDataSource.Tables(WicRefUtil.frmMaintainMonitoringResources.dgvCols.StaffTable)
                    Else
                        Using oViewOfFormStaffMembers As New DataView(mDataSource.Tables(WicRefUtil.frmMaintainMonitoringResources.dgvCols.StaffTable))
                            With oViewOfFormStaffMembers
                                .RowFilter = "UserId Not In (" & oNotInString.ToString & ")"

                                oFormStaffTable = .ToTable()
                            End With
                        End Using
                    End If

                End If
            Catch oEx As Exception
                Throw (oEx)
            Finally
                oNotInString = Nothing
                If oUsedStaffIDView IsNot Nothing Then
                    oUsedStaffIDView.Dispose()
                    oUsedStaffIDView = Nothing
                End If
            End Try
            Return (oFormStaffTable)
        End Get
    End Property

    ''' <summary>
    ''' Gives Nothing until data holding a MonitorResource table has been loaded, so callers that
    ''' touch its rows depend on LoadData having run.
    ''' </summary>
    Private ReadOnly Property ResourceTable() As DataTable
        Get
            If (Not (mDataSource Is Nothing)) AndAlso mDataSource.Tables.Contains(WicRefUtil.frmMaintainMonitoringResources.dgvCols.ResourceTable) Then
                Return mDataSource.Tables(WicRefUtil.frmMaintainMonitoringResources.dgvCols.ResourceTable)
            End If
            Return Nothing
        End Get
    End Property

    Private ReadOnly Property ResourceManager() As ResourceManager
        Get
            If (mResourceManager Is Nothing) Then
                mResourceManager = New ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The icon is cloned so the form keeps its own copy apart from the caller's.
    ''' </summary>
    Public Sub New(ByVal Icon As Drawing.Icon, ByVal sTitle As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'assign icon 
        Me.Icon = CType(Icon.Clone(), Drawing.Icon)
        Me.Text = sTitle

        'Set Form Mode Based On access level
        If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.All, FeatureTypeEnum.MonitoringResourceMaintenance)) Then
            Me.FormMode = DraleniaWin.FormModeTypeEnum.Admin
        ElseIf (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullAccess, FeatureTypeEnum.MonitoringResourceMaintenance)) Then
            Me.FormMode = DraleniaWin.FormModeTypeEnum.Update
        ElseIf (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.MonitoringResourceMaintenance)) Then
            ' Read mode has nothing to save, so OK is hidden and Cancel becomes a plain Close.
            Me.FormMode = DraleniaWin.FormModeTypeEnum.Read
            Me.btnOK.Visible = False
            Me.btnCancel.Text = "Close"
        Else
            ' With none of the three permissions, a business exception is raised with the form
            ' title in the message.
            RaiseBusinessException(LevelTypeEnum.Error, String.Format(ResourceManager.GetString(5108), Me.Text), "", "")
        End If
        Call LoadData()
    End Sub

    ''' <summary>
    ''' RowsAdded is not wired with Handles; it is detached while the grid binds so the bulk rows
    ''' added by binding do not move the current cell, and the Finally reattaches it even if the
    ''' fetch fails. RemoveHandler on a handler that was never added does nothing.
    ''' </summary>
    Private Sub LoadData()
        Try
            RemoveHandler dgvResources.RowsAdded, AddressOf dgvResources_RowsAdded
            Me.DataSource = WIC.ServiceAgents.Instance.VendorServicesAgent.GetMonitorResources(True, True, Nothing)
            Me.dgvResources.DataSource = ResourceTable
        Finally
            AddHandler dgvResources.RowsAdded, AddressOf dgvResources_RowsAdded
        End Try
    End Sub

    ''' <summary>
    ''' Finds the insert index by scanning for the first row whose type id is not above the new one
    ''' and whose name sorts after the new name. With rows (1, Beta) and (2, Alpha), a new (2, Able)
    ''' stops at index 0 because Beta sorts after Able, while (2, Gamma) passes both and is
    ''' appended.
    ''' </summary>
    Private Sub InsertMonitorResource(ByVal oMonitorResource As MonitorResource)
        Dim intRow As Integer = 0
        Dim row As DataRow
        For Each row In ResourceTable.Rows
            If row(dgvCols.ResourceTypeId) <= oMonitorResource.ResourceTypeId AndAlso row(dgvCols.ResourceName) > oMonitorResource.ResourceName Then
                Exit For
            End If
            intRow += 1
        Next
        Dim NewRow As DataRow = ResourceTable.NewRow()
        NewRow(dgvCols.UserID) = oMonitorResource.UserId
        NewRow(dgvCols.ResourceName) = oMonitorResource.ResourceName
        NewRow(dgvCols.ResourceTypeId) = oMonitorResource.ResourceTypeId
        NewRow(dgvCols.ResourceTypeDescription) = oMonitorResource.ResourceTypeDescription
        NewRow(dgvCols.IsActive) = oMonitorResource.IsActive
        ' HasChanged marks the row for SaveMonitorResources on OK; row state alone cannot be
        ' relied on because DeleteRow calls AcceptChanges.
        NewRow(dgvCols.HasChanged) = True
        If intRow < ResourceTable.Rows.Count Then
            ResourceTable.Rows.InsertAt(NewRow, intRow)
        Else
            ResourceTable.Rows.Add(NewRow)
        End If
    End Sub

    ''' <summary>
    ''' Only Admin may delete, and only rows whose IsNoDelete is DBNull, empty or False.
    ''' </summary>
    Private Sub DeleteRow(ByVal oSelectedRow As DataGridViewRow)
        If FormMode <> DraleniaWin.FormModeTypeEnum.Admin Then
            ShowCantPerform("delete")
            Exit Sub
        End If

        If oSelectedRow IsNot Nothing Then
            If TypeOf oSelectedRow.Cells(dgvCols.IsNoDelete).Value Is DBNull OrElse String.IsNullOrEmpty(oSelectedRow.Cells(dgvCols.IsNoDelete).Value) OrElse Not CBool(oSelectedRow.Cells(dgvCols.IsNoDelete).Value) Then 'Check if the resource is in use.
                If (AskQuestion(String.Format(ResourceManager.GetString(10617), "delete", "monitoring resource"), Me.Text) = Windows.Forms.DialogResult.Yes) Then

                    If TypeOf oSelectedRow.DataBoundItem Is DataRowView Then
                        ' The bound row's values and state are copied into DeletedRows before the
                        ' grid row is removed, since removing it deletes the underlying DataRow.
                        DeletedRows.ImportRow(oSelectedRow.DataBoundItem.Row)
                    ElseIf TypeOf oSelectedRow.DataBoundItem Is DataRow Then
                        DeletedRows.ImportRow(CType(oSelectedRow.DataBoundItem, DataRow))
                    Else
                        Throw New DataException("Cannot Delete An Unbound item!")
                    End If
                    ' Must run before the grid row is removed because it reads the row's cells.
                    ReclaimStaffMember(oSelectedRow)
                    dgvResources.Rows.Remove(oSelectedRow)

                    ' Commits the removal so the row leaves the table; it also resets every
                    ' remaining row to Unchanged, which is why pending edits are tracked through
                    ' HasChanged.
                    ResourceTable.AcceptChanges()
                End If
            Else
                ShowError(String.Format(ResourceManager.GetString(10605), "monitoring resource"), Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns a deleted resource's user to the staff table only when both its resource id and user
    ''' id are present and the staff table exists.
    ''' </summary>
    Private Sub ReclaimStaffMember(ByVal oSelectedRow As DataGridViewRow)
        'put StaffMember being deleted back into the StaffMember List
        Dim resourceId As Object = oSelectedRow.Cells(dgvCols.ResourceId).Value
        Dim userId As Object = oSelectedRow.Cells(dgvCols.UserID).Value

        If Not (TypeOf resourceId Is DBNull OrElse resourceId Is Nothing OrElse (TypeOf resourceId Is String AndAlso resourceId = "")) AndAlso Not (TypeOf userId Is DBNull OrElse userId Is Nothing OrElse (TypeOf userId Is String AndAlso userId = "")) AndAlso Me.DataSource.Tables.Contains(dgvCols.StaffTable) Then

            'Find the right insert location for the staff member row being returned to the list.
            Dim oStaffTable As DataTable = Me.DataSource.Tables(dgvCols.StaffTable)
            Dim iInsertAt As Integer = 0
            ' Returns early if the user is already listed; otherwise stops at the first staff row
            ' whose full name sorts after the resource name. With staff Adams and Lee, a name of
            ' Kim passes Adams and stops at Lee, so it goes in at index 1.
            For Each StaffTableRow As DataRow In oStaffTable.Rows
                If StaffTableRow(dgvCols.UserID) = oSelectedRow.Cells(dgvCols.UserID).Value Then
                    Return   'it's already in the list so don't bother adding it
                ElseIf StaffTableRow(dgvCols.UserNameFull) > oSelectedRow.Cells(dgvCols.ResourceName).Value Then
                    Exit For
                End If
                iInsertAt += 1
            Next StaffTableRow
            Dim NewStaffTableRow As DataRow = oStaffTable.NewRow()
            NewStaffTableRow(dgvCols.UserID) = oSelectedRow.Cells(dgvCols.UserID).Value
            ' The resource name cell supplies the staff member's full name here.
            NewStaffTableRow(dgvCols.UserNameFull) = oSelectedRow.Cells(dgvCols.ResourceName).Value
            If iInsertAt < oStaffTable.Rows.Count Then
                oStaffTable.Rows.InsertAt(NewStaffTableRow, iInsertAt)
            Else
                oStaffTable.Rows.Add(NewStaffTableRow)
            End If
        End If
    End Sub

    Private Sub ShowCantPerform(ByVal Action As String)
        ' Builds the refusal message from the action word and the lower-cased caption of the
        ' resources group box.
        Dim msg As String = String.Format(ResourceManager.GetString(5109), Action, grpResources.Text.ToLower)
        ShowError(msg, Me.Text)
        Return
    End Sub
#Region "Event Handlers"
    Private Sub frmMaintainMonitoringResources_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.Load
        Try
            ' The help file is looked up one folder above the application's base directory; any
            ' failure here is reported through HandleException and does not stop the form loading.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "400300")
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim oMonitorResourceAddNewForm As frmMaintainMonitoringResourcesAddNew = Nothing
        Try
            ' Read-mode users get the refusal message instead of the dialog.
            If Me.FormMode = DraleniaWin.FormModeTypeEnum.Update OrElse Me.FormMode = DraleniaWin.FormModeTypeEnum.Admin Then 'if this person can add then do all the rest.
                ' The dialog receives only unassigned staff, so a user already tied to a resource
                ' cannot be picked again.
                oMonitorResourceAddNewForm = New frmMaintainMonitoringResourcesAddNew(Me.Icon, "Add Monitoring Resource", DraleniaWin.FormModeTypeEnum.Add, Me.StaffTable)  'this object is just a return object carrier
                ' A resource is inserted only when the dialog returns OK and carries a
                ' MonitorResource back.
                If (oMonitorResourceAddNewForm.ShowDialog() = Windows.Forms.DialogResult.OK) AndAlso (oMonitorResourceAddNewForm.MonitorResource IsNot Nothing) Then  'return object will be nothing if they cancel
                    InsertMonitorResource(oMonitorResourceAddNewForm.MonitorResource)
                End If
            Else
                ShowCantPerform("add")
                Return
            End If
        Catch oEx As Exception
            HandleException(oEx, Me.Text)
        Finally
            ' The dialog is disposed whatever the outcome, including when the insert throws.
            If oMonitorResourceAddNewForm IsNot Nothing Then
                oMonitorResourceAddNewForm.Dispose()
                oMonitorResourceAddNewForm = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Closes without calling the service, so pending deletions and edits are dropped.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch oEx As Exception
            HandleException(oEx, Me.Text)
        End Try
    End Sub

    Private Sub dgvResources_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResources.CellClick
        Try
            If (TypeOf sender Is DataGridView) Then
                ' Negative indexes mean a header cell was clicked, which is ignored.
                If e.RowIndex >= 0 Then
                    If e.ColumnIndex >= 0 Then
                        Dim oColumn As DataGridViewColumn = CType(sender, DataGridView).Columns(e.ColumnIndex)
                        Select Case oColumn.Name.ToUpper
                            Case dgvCols.DeleteEditColumn
                                DeleteRow(CType(sender, DataGridView).Rows(e.RowIndex))
                            ' For Admin nothing is done here and the checkbox edit goes ahead,
                            ' since DataBindingComplete leaves that column editable only for
                            ' Admin.
                            Case dgvCols.IsActiveEditColumn
                                If FormMode <> DraleniaWin.FormModeTypeEnum.Admin Then
                                    ShowCantPerform("edit")  'can not edit active status because exception will not catch if active status is changed
                                    Return
                                End If
                        End Select
                    End If

                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim oDeletedRows As DataTable = DeletedRows
            Dim changedRows As DataTable = Nothing
            Dim CurrentUser As String = ApplicationManager.CurrentStaffMember.Identity.Name

            ' Picks rows by the HasChanged flag rather than row state, because AcceptChanges in
            ' DeleteRow may have reset it; CurrentRows leaves out rows deleted from the table.
            Using changedRowsView As New DataView(ResourceTable, "HasChanged = True", "", DataViewRowState.CurrentRows)
                changedRows = changedRowsView.ToTable()
            End Using
            ' Deletions are sent before saves, and each call is made only when it has rows.
            If Not (oDeletedRows Is Nothing) AndAlso oDeletedRows.Rows.Count > 0 Then
                WIC.ServiceAgents.Instance.VendorServicesAgent.DeleteMonitorResources(oDeletedRows, CurrentUser)
            End If
            If Not (changedRows Is Nothing) AndAlso changedRows.Rows.Count > 0 Then
                WIC.ServiceAgents.Instance.VendorServicesAgent.SaveMonitorResources(changedRows, CurrentUser)
            End If

            ' Reached only if both service calls return without an exception; otherwise the error
            ' is shown and the form stays open with its changes.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch oEx As Exception
            HandleException(oEx, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Any cell edit on a data row flags that row for saving on OK.
    ''' </summary>
    Private Sub dgvResources_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResources.CellValueChanged
        Try
            If (TypeOf sender Is DataGridView) Then
                If e.RowIndex >= 0 Then
                    With CType(sender.Rows(e.RowIndex), DataGridViewRow)
                        .Cells(dgvCols.HasChanged).Value = True
                    End With
                End If
            End If
        Catch oEx As Exception
            HandleException(oEx, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the bound grid: named columns get captions, display order and widths, and every
    ''' other column is hidden.
    ''' </summary>
    Private Sub dgvResources_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvResources.DataBindingComplete
        Try
            For Each oCol As DataGridViewColumn In dgvResources.Columns
                Select Case oCol.Name.ToUpper
                    Case dgvCols.DeleteEditColumn
                        ' The delete column must be a DataGridViewDisableButtonColumn or the cast
                        ' throws, which is caught and reported below.
                        With CType(oCol, DraleniaWin.DataGridViewDisableButtonColumn)
                            .HeaderText = "" 'it's just a button, no need for name
                            .Text = "Delete"
                            .UseColumnTextForButtonValue = True
                            .DisplayIndex = 1
                            .Width = IsActiveColumnWidth
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                        End With

                    Case dgvCols.ResourceName.ToUpper
                        With oCol
                            .ReadOnly = True
                            .HeaderText = "Name"
                            .DisplayIndex = 2
                            ' Name and Type split the width left after both fixed columns and a
                            ' scroll-bar allowance at 55 and 45 percent. For a 600 pixel grid with
                            ' a 17 pixel scroll bar the remainder is 600 - 50 - 50 - 21.25 =
                            ' 478.75, giving widths of 263 and 215.
                            .Width = CInt(0.55 * (dgvResources.Width - IsActiveColumnWidth - DeleteColumnWidth - (1.25 * SystemInformation.VerticalScrollBarWidth)))
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                        End With

                    Case dgvCols.ResourceTypeId.ToUpper
                        oCol.Visible = False 'exists for sorting only, it is not shown

                    Case dgvCols.ResourceTypeDescription.ToUpper

                        With oCol
                            .ReadOnly = True
                            .HeaderText = "Type"
                            .DisplayIndex = 3
                            .Width = CInt(0.45 * (dgvResources.Width - IsActiveColumnWidth - DeleteColumnWidth - (1.25 * SystemInformation.VerticalScrollBarWidth)))
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                        End With

                    Case dgvCols.IsActiveEditColumn.ToUpper
                        With CType(oCol, DataGridViewCheckBoxColumn)
                            ' Binds the checkbox to the IsActive data column, so toggling it edits
                            ' the row and fires CellValueChanged.
                            .DataPropertyName = dgvCols.IsActive
                            .HeaderText = "Active"
                            .DisplayIndex = 4
                            .ReadOnly = If(FormMode = DraleniaWin.FormModeTypeEnum.Admin, False, True)
                            .Width = IsActiveColumnWidth
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                        End With
                    Case Else
                        oCol.Visible = False
                End Select
            Next
        Catch oEx As Exception
            HandleException(oEx, Me.Text)
        End Try
    End Sub

    Private Sub dgvResources_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        Try
            ' Makes the name cell of the first added row current so that a newly inserted resource
            ' is shown selected.
            dgvResources.CurrentCell = dgvResources.Rows(e.RowIndex).Cells(dgvCols.ResourceName)
            dgvResources.CurrentCell.Selected = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvResources_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvResources.KeyDown
        Try
            ' Alt+D alone deletes the current row through the same checks as the Delete button;
            ' Handled stops the grid's own handling of the key.
            If e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
                Select Case e.KeyCode
                    Case Keys.D
                        DeleteRow(dgvResources.CurrentRow)
                        e.Handled = True
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region
End Class
