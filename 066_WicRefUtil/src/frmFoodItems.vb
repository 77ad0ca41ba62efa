' Lists food items in a read-only grid, lets staff with edit permission add, edit and delete them
' through the food item wizard and the food instrument services, and reorders items inside a base
' food category by swapping rows. At load, the category combo is filled, the grid columns are
' built, all items are fetched as XML into mFoodItems, and GetDataset turns them into a DataSet
' with typed columns whose first table is bound to dgv. The radio buttons and category combo set
' the DataView's RowFilter and sort in LoadGridBasedOnFilters. txtFilter then hides grid rows on
' top of that in FilterGrid. Move up and down swap cell values, record new sort orders in
' mChangedSortOrder and set mHasChanges. Radio and combo changes, add, edit, delete, alphanumeric
' typing in txtFilter and closing first pass through CheckandSaveChanges, which saves through
' SaveSortOrder, discards with RejectChanges, or on Cancel restores the previous filter.
Option Explicit On

Imports System.Collections.Generic

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FoodInstruments

Public Class frmFoodItems

#Region "Constructor, Dispose, Form Load/Unload"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()   ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Items as returned by the service. Edit and SaveSortOrder replace entries by index through an
    ''' ArrayList cast, and grid rows are matched to entries by FoodItemId through
    ''' GetIndexOfFoodItem and GetFoodItem.
    ''' </summary>
    Dim mFoodItems As New FoodItems()
    ''' <summary>
    ''' Built by GetDataset; its table 0 is the grid's data source, and that table's DefaultView
    ''' carries the active and category filters and the sort.
    ''' </summary>
    Dim mdsFoodItems As New DataSet
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Integer.MinValue marks that the category combo has not yet reported a selection; afterwards
    ''' it holds the index in effect, used to put the combo back when a save prompt is cancelled and
    ''' to decide whether Move Down may be enabled.
    ''' </summary>
    Dim mLastCategoryIndex As Integer = Integer.MinValue
    ''' <summary>
    ''' Maps FoodItemId to the sort order the item takes after MoveRow swaps; SaveSortOrder saves
    ''' only items found here. Created in Load and afterwards cleared after each save or discard
    ''' rather than replaced.
    ''' </summary>
    Private mChangedSortOrder As Dictionary(Of Integer, Integer) = Nothing
    ''' <summary>
    ''' Set by MoveRow; while True, add, edit, delete and double-click first prompt through
    ''' CheckandSaveChanges.
    ''' </summary>
    Private mHasChanges As Boolean = False

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Replaces mdsFoodItems with a dataset built from every food item the service returns as XML,
    ''' translated into mFoodItems first. With All checked and the blank category at index 0 the
    ''' table is bound directly and sorted by ID; any other combination goes through
    ''' LoadGridBasedOnFilters. AcceptChanges makes the loaded values the baseline that a later
    ''' RejectChanges returns to.
    ''' </summary>
    Private Sub LoadDataAndGrid()
        Dim strfoodItems As String
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator
        objTranslator = New DRALENIA.BPDS.DataAccess.Translator()
        strfoodItems = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetAllFoodItems()
        objTranslator.fromXML(strfoodItems, mFoodItems)

        mdsFoodItems = GetDataset(mFoodItems)
        'If both active + filter produce no values UI does not update, so catching here
        If radAll.Checked = True AndAlso cboFoodCategory.SelectedIndex = 0 Then
            dgv.DataSource = mdsFoodItems.Tables(0)
            mdsFoodItems.Tables(0).DefaultView.Sort = "FooditemID"
            mdsFoodItems.Tables(0).AcceptChanges()
        Else
            LoadGridBasedOnFilters()
        End If

    End Sub

    ''' <summary>
    ''' Must run before the first bind so these five columns exist. Each column's Name, taken from
    ''' dgvCols, is what cell lookups use, while DataPropertyName ties it to a dataset column, so
    ''' the description column is looked up as FoodItem but bound to Description.
    ''' </summary>
    Private Sub SetUpGridPreBind()
        dgv.StandardTab = True
        dgv.ReadOnly = True
        dgv.RowHeadersVisible = False
        dgv.AllowUserToResizeRows = False
        dgv.AllowUserToAddRows = False
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Dim sortOrderCol As New DataGridViewTextBoxColumn()
        sortOrderCol.Name = dgvCols.SortOrder
        sortOrderCol.HeaderText = "Sort Order"
        sortOrderCol.Width = 95
        sortOrderCol.ValueType = GetType(Int32)
        sortOrderCol.DataPropertyName = "SortOrder"
        sortOrderCol.SortMode = DataGridViewColumnSortMode.Automatic
        sortOrderCol.DisplayIndex = 0 'Column display index (order)
        sortOrderCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        sortOrderCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv.Columns.Add(sortOrderCol)

        Dim foodItemIDCol As New DataGridViewTextBoxColumn()
        foodItemIDCol.Name = dgvCols.FoodItemID
        foodItemIDCol.HeaderText = FoodItemIDColumnName
        foodItemIDCol.Width = 95
        foodItemIDCol.ValueType = GetType(Int32)
        foodItemIDCol.DataPropertyName = FoodItemIDMappingName
        foodItemIDCol.SortMode = DataGridViewColumnSortMode.Automatic
        foodItemIDCol.DisplayIndex = 1
        foodItemIDCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        foodItemIDCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgv.Columns.Add(foodItemIDCol)

        Dim foodItemDescCol As New DataGridViewTextBoxColumn()
        foodItemDescCol.Name = dgvCols.FoodItemDesc
        foodItemDescCol.HeaderText = DescriptionColumnName
        foodItemDescCol.Width = DescriptionColumnWidth
        foodItemDescCol.DataPropertyName = DescriptionMappingName
        foodItemDescCol.SortMode = DataGridViewColumnSortMode.Automatic
        foodItemDescCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        foodItemDescCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        foodItemDescCol.DisplayIndex = 2
        dgv.Columns.Add(foodItemDescCol)

        Dim isActiveCol As New DataGridViewCheckBoxColumn()
        isActiveCol.Name = dgvCols.Active
        isActiveCol.HeaderText = IsActiveColumnName
        isActiveCol.Width = IsActiveColumnWidth
        isActiveCol.DataPropertyName = IsActiveMappingName
        isActiveCol.ValueType = GetType(Boolean)
        isActiveCol.SortMode = DataGridViewColumnSortMode.Automatic
        isActiveCol.Visible = True
        isActiveCol.DisplayIndex = 3
        isActiveCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        isActiveCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv.Columns.Add(isActiveCol)

        Dim comboCol As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn()
        comboCol.Name = dgvCols.BaseFoodCategory
        comboCol.HeaderText = "Base Food Category"
        comboCol.Width = 140
        comboCol.DataPropertyName = dgvCols.BaseFoodCategory
        comboCol.SortMode = DataGridViewColumnSortMode.Automatic
        comboCol.DisplayIndex = 4
        ' The combo column shows the category description for the BaseFoodCategoryId held in each
        ' row, with no drop-down button; since the grid is read-only it is only ever displayed and
        ' read.
        comboCol.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        comboCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        comboCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        Dim localRefData As New WIC.LocalCache.LocalReferenceData()
        Dim baseFoodCategoryValues As BaseFoodCategories = New BaseFoodCategories()

        ' GetData fills baseFoodCategoryValues from the local reference cache using the base food
        ' category field mappings, before the list is set as the combo column's source.
        localRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.BaseFoodCategory, WIC.FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings, baseFoodCategoryValues, Nothing, False)
        comboCol.DataSource = baseFoodCategoryValues
        comboCol.DisplayMember = "Description"
        comboCol.ValueMember = "BaseFoodCategoryId"

        dgv.Columns.Add(comboCol)
    End Sub

    ''' <summary>
    ''' Runs after binding. Only the sort order, ID, description and active columns stay visible;
    ''' every other column, the base food category combo column included, is hidden, though
    ''' FilterGrid still reads the combo cells' formatted text.
    ''' </summary>
    Private Sub SetUpGridPost()

        For Each col As DataGridViewColumn In dgv.Columns
            Select Case col.Name
                Case dgvCols.SortOrder
                    col.ValueType = GetType(Int32) 'Required to avoid cell being displayed as blank when moving val<10 to val>=10
                Case dgvCols.FoodItemID
                    col.ValueType = GetType(Int32) 'Required to avoid cell being displayed as blank when moving val<10 to val>=10
                Case dgvCols.FoodItemDesc
                    'Nothing
                Case dgvCols.Active
                    'Nothing
                Case Else
                    col.Visible = False
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the DefaultView filter from the radio buttons and category combo, then rebinds.
    ''' Without a category (index 0 or -1) rows sort by FoodItemID; with one, the view keeps rows
    ''' whose category is empty or equal to the selected value and sorts by SortOrder, the order
    ''' MoveRow edits. For example, Active with a selected value of 7 gives BASEFOODCATEGORYID In
    ''' ('', '7') and  IsActive=TRUE.
    ''' </summary>
    Private Sub LoadGridBasedOnFilters()
        Dim bindingSource As BindingSource = New BindingSource()
        Dim rowFilter As String = String.Empty
        If Not (mdsFoodItems Is Nothing) AndAlso mdsFoodItems.Tables.Count > 0 Then
            Dim strIsActiveFilter As String = String.Empty
            If radActive.Checked Then
                strIsActiveFilter = "IsActive=TRUE"
            ElseIf radInactive.Checked Then
                strIsActiveFilter = "IsActive=FALSE"
            End If

            ' Cleared first so a filter from an earlier call never survives when neither a radio
            ' button nor a category applies.
            mdsFoodItems.Tables(0).DefaultView.RowFilter = ""
            If cboFoodCategory.SelectedIndex <= 0 Then
                If radActive.Checked Or radInactive.Checked Then
                    mdsFoodItems.Tables(0).DefaultView.RowFilter = strIsActiveFilter
                End If
                mdsFoodItems.Tables(0).DefaultView.Sort = "FoodItemID"
            Else
                If strIsActiveFilter <> String.Empty Then
                    mdsFoodItems.Tables(0).DefaultView.RowFilter = "BASEFOODCATEGORYID In ('', '" & cboFoodCategory.SelectedValue & "') and  " & strIsActiveFilter
                Else
                    mdsFoodItems.Tables(0).DefaultView.RowFilter = "BASEFOODCATEGORYID In ('', '" & cboFoodCategory.SelectedValue & "')"
                End If
                mdsFoodItems.Tables(0).DefaultView.Sort = "SortOrder"
            End If

            ' The rebind depends on the whole table having rows, not on how many rows the new
            ' filter leaves.
            If Not (mdsFoodItems Is Nothing) AndAlso mdsFoodItems.Tables(0).Rows.Count > 0 Then
                dgv.DataSource = mdsFoodItems.Tables(0)
                dgv.Refresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' mClosed separates closes from btnClose from other closes, only to choose the sender text
    ''' passed to CheckandSaveChanges. A Cancel answer at the save prompt cancels the close and
    ''' keeps the pending moves. With nothing pending the call returns None, so the form closes
    ''' after one more grid reload.
    ''' </summary>
    Private Sub frmFoodItems_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            If mClosed Then
                mDialogResult = CheckandSaveChanges("Close")
                mClosed = False
            Else
                mClosed = False
                mDialogResult = CheckandSaveChanges("")
            End If
            If mDialogResult = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                mClosed = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: columns are created before the first bind, data is bound, then column types
    ''' and visibility are adjusted against the bound grid. The move buttons start disabled because
    ''' they only apply once a category is chosen.
    ''' </summary>
    Private Sub frmFoodItems_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

        Try
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = False
            Me.Icon = mResourceManager.GetIcon(4127D)
            umeMoveUp.Appearance.Image = mResourceManager.GetImage(22D)
            umeMoveDown.Appearance.Image = mResourceManager.GetImage(21D)

            Me.Text = FormTitle
            Dim FoodCategory As New DataSet

            FoodCategory = WIC.ServiceAgents.Instance.VendorServicesAgent.GetBaseFoodCategories()
            'Add a blank row for search purpose
            Dim dr As DataRow = FoodCategory.Tables(0).NewRow()
            ' Only the first column of the blank row is set; elsewhere the code treats combo index
            ' 0 as the no-category choice, so SelectedIndex <= 0 turns the category filter and the
            ' move buttons off.
            dr(0) = ""
            FoodCategory.Tables(0).Rows.InsertAt(dr, 0)

            FoodCategory.Tables(0).DefaultView.Sort = "Sortvalue ASC"
            cboFoodCategory.DisplayMember = "Description"
            cboFoodCategory.ValueMember = "BaseFoodCategoryId"
            cboFoodCategory.DataSource = FoodCategory.Tables(0)

            SetUpGridPreBind()
            LoadDataAndGrid()
            SetUpGridPost()

            'Auto-select first row, if grid is sorted always row 1 will be selected for Edit/Delete
            If mFoodItems.Count > 0 Then
                dgv.CurrentCell = dgv.Rows(0).Cells(dgvCols.FoodItemID)
            End If

            ' Setting All raises radAll_CheckedChanged when the value changes, which clears
            ' txtFilter and, if a cell is current, moves to the first row.
            radAll.Checked = True

            ' Created once here; later code clears this dictionary instead of creating a new one.
            If (mChangedSortOrder Is Nothing) Then
                mChangedSortOrder = New Dictionary(Of Integer, Integer)()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Pending moves are resolved first, and Cancel at that prompt abandons the add. After the
    ''' wizard returns OK, the new item is appended to mFoodItems and a matching row is appended to
    ''' the bound table, so it appears at its sort position in the view without reloading from the
    ''' service.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor
        Try
            If mHasChanges = True Then
                mDialogResult = CheckandSaveChanges("")
                If mDialogResult = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If


            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.FoodItems) Then

                Dim frm As New frmFoodItemWizard(WIC.Windows.Common.FormModeTypeEnum.Add)

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    mFoodItems.Add(frm.FoodItemInfo.FoodItem)
                    frm.Dispose()

                    Dim newds As New DataSet
                    newds = GetDataset(frm.FoodItemInfo.FoodItem)

                    Dim newrow As DataRow = mdsFoodItems.Tables(0).NewRow
                    Dim columnname As String

                    ' Copies by column name from a one-item dataset built the same way as the main
                    ' one, so column types match; columns whose mapping is Hidden or that the main
                    ' table lacks are skipped.
                    Dim I As Integer
                    For I = 0 To newds.Tables(0).Columns.Count - 1
                        columnname = newds.Tables(0).Columns(I).ColumnName
                        If newds.Tables(0).Columns(I).ColumnMapping <> MappingType.Hidden Then
                            If (mdsFoodItems.Tables(0).Columns.Contains(columnname)) Then
                                newrow(columnname) = newds.Tables(0).Rows(0).Item(columnname)
                            End If
                        End If
                    Next

                    mdsFoodItems.Tables(0).Rows.Add(newrow)
                    ' Accepted so the row is not a pending Added row that a later RejectChanges in
                    ' CheckandSaveChanges would remove.
                    newrow.AcceptChanges()
                End If
            Else
                MsgBox(ResourceManager.GetString(5109D, New String() {"add", "Food Item"}), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Uses the row of the current cell; with no current cell the Y coordinate is -1 and Edit
    ''' returns without doing anything.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor

        Try

            If mHasChanges = True Then
                mDialogResult = CheckandSaveChanges("")
                If mDialogResult = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.FoodItems) Then
                Dim pt As Point
                Dim row As Integer
                pt = dgv.CurrentCellAddress
                row = pt.Y
                Edit(row)
            Else
                MsgBox(ResourceManager.GetString(5109D, New String() {"edit", "Food Item"}), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Reads the ID from the grid row, fetches that item's full FoodItemInfo as XML from the
    ''' service, and opens the wizard on it. After OK, the returned item replaces the entry in
    ''' mFoodItems, and the ID, description and active cells of the same grid row are updated. A
    ''' negative row, such as a header double-click gives, is ignored.
    ''' </summary>
    Private Sub Edit(ByVal rowNumber As Integer)
        If (rowNumber < 0) Then
            Exit Sub
        End If

        Dim FoodItemID As Integer
        FoodItemID = CType(dgv.Rows(rowNumber).Cells("FoodItemID").Value, Integer)

        Dim frm As New frmFoodItemWizard(WIC.Windows.Common.FormModeTypeEnum.Edit)
        Dim fii As FoodItemInfo
        Dim strfii As String
        Dim FoodItemIndex As Integer
        strfii = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodItemInfo(FoodItemID)

        fii = New FoodItemInfo()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator()
        translator.fromXML(strfii, fii)
        frm.FoodItemInfo = fii

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' If the ID is not in mFoodItems the index is -1, and the ArrayList assignment throws;
            ' the calling handler reports that through HandleException.
            FoodItemIndex = GetIndexOfFoodItem(FoodItemID)

            CType(mFoodItems, ArrayList)(FoodItemIndex) = frm.FoodItemInfo.FoodItem
            dgv.Rows(rowNumber).Cells("FoodItemID").Value = mFoodItems.Item(FoodItemIndex).FoodItemId
            dgv.Rows(rowNumber).Cells("FoodItem").Value = mFoodItems.Item(FoodItemIndex).Description
            dgv.Rows(rowNumber).Cells("isActive").Value = mFoodItems.Item(FoodItemIndex).IsActive
            ' Accepting the bound DataRow makes the edited values the new baseline, so a later
            ' RejectChanges does not revert them.
            CType(dgv.Rows(rowNumber).DataBoundItem, DataRowView).Row.AcceptChanges()
        End If
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Linear search returning the position of the first item with this ID, or -1 when no item has
    ''' it.
    ''' </summary>
    Private Function GetIndexOfFoodItem(ByVal FoodItemID As Integer) As Integer
        Dim index As Integer

        For index = 0 To mFoodItems.Count - 1
            If mFoodItems.Item(index).FoodItemId = FoodItemID Then
                Return index
            End If
        Next

        Return -1
    End Function


    ''' <summary>
    ''' Same search as GetIndexOfFoodItem but returns the item itself, or Nothing; SaveSortOrder
    ''' sets SortOrder on the returned item directly.
    ''' </summary>
    Private Function GetFoodItem(ByVal FoodItemID As Integer) As FoodItem
        For Each item As FoodItem In mFoodItems
            If item.FoodItemId = FoodItemID Then
                Return item
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' After a confirm prompt whose default button is No, the item is serialized with the
    ''' Translator and sent to DeletefoodItem. A reply containing FOODITEMINUSE or FOODITEMREFERRED
    ''' shows a message and leaves the item in both mFoodItems and the grid. Otherwise the item is
    ''' removed from mFoodItems and its bound row deleted from the table.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor

        Try

            Dim rowIndex As Integer
            Dim FoodItemIndex As Integer
            Dim FoodItemID As Integer
            Dim deleteString As String

            If mHasChanges = True Then
                mDialogResult = CheckandSaveChanges("")
                If mDialogResult = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If

            If dgv.CurrentCell Is Nothing Then Exit Sub


            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.FoodItems) Then
                rowIndex = dgv.CurrentCell.RowIndex
                FoodItemID = CType(dgv.Rows(rowIndex).Cells("FoodItemID").Value, Integer)
                FoodItemIndex = GetIndexOfFoodItem(FoodItemID)

                If MsgBox(mResourceManager.GetString(10552D).Replace("#MSG#", mFoodItems.Item(FoodItemIndex).Description), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, FormTitle) = MsgBoxResult.Yes Then

                    deleteString = ""

                    Dim strDeletefoodItems As String
                    Dim foodItemObjTranslator As DRALENIA.BPDS.DataAccess.Translator
                    foodItemObjTranslator = New DRALENIA.BPDS.DataAccess.Translator()
                    foodItemObjTranslator.toXML(mFoodItems.Item(FoodItemIndex), deleteString)
                    strDeletefoodItems = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.DeletefoodItem(deleteString)

                    If strDeletefoodItems.IndexOf("FOODITEMINUSE") > 0 Then
                        MsgBox(ItemIssuedMessage, MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If

                    If strDeletefoodItems.IndexOf("FOODITEMREFERRED") > 0 Then
                        MsgBox(ItemReferredMessage, MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If

                    mFoodItems.RemoveAt(FoodItemIndex)
                    ' No cell stays current while rows are deleted; FilterGrid picks the first
                    ' visible row afterwards.
                    dgv.CurrentCell = Nothing

                    ' Walks backwards because deleting a bound row shifts the indexes of the rows
                    ' after it; every row carrying the deleted ID is removed.
                    For rowCount As Integer = dgv.RowCount - 1 To 0 Step -1
                        If dgv.Rows(rowCount).Cells(dgvCols.FoodItemID).Value = FoodItemID Then
                            ' The item's bound row is deleted, as the .NET Framework's RemoveAt of a bound row does: Mono's refuses
                            ' to hide the row at the currency manager's position, and its RemoveAt leaves the table's row.
                            Dim deleted As DataRowView = CType(dgv.Rows(rowCount).DataBoundItem, DataRowView)
                            deleted.Delete()
                            deleted.Row.AcceptChanges()
                        End If
                    Next
                    ' Reapplies txtFilter's text to the remaining rows and makes the first visible
                    ' one current.
                    FilterGrid()
                End If
            Else
                MsgBox(ResourceManager.GetString(5109D, New String() {"delete", "Food Item"}), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' With a category chosen, counts the visible rows above the clicked one to get its position
    ''' among visible rows; without one, both buttons end up disabled. The down test compares that
    ''' position with the total row count, hidden rows included. With 5 rows of which 3 are visible,
    ''' clicking the last visible one gives position 2, which is below 4, so Move Down is enabled,
    ''' and MoveRow then finds no visible row below and does nothing.
    ''' </summary>
    Private Sub dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellClick
        Cursor = Cursors.WaitCursor

        Try
            Dim rowIndex As Integer = 0

            If (cboFoodCategory.SelectedIndex > 0) Then
                Dim dr As DataGridViewRow = New DataGridViewRow()
                'Get the index of selected row that is also visible
                For rowCount As Integer = 0 To dgv.RowCount - 1
                    dr = dgv.Rows(rowCount)
                    If dr.Visible = True Then
                        If rowCount = e.RowIndex Then
                            Exit For
                        Else
                            rowIndex = rowIndex + 1
                        End If
                    End If
                Next
            End If

            umeMoveUp.Enabled = (rowIndex > 0 And cboFoodCategory.SelectedIndex > 0)
            umeMoveDown.Enabled = (rowIndex < dgv.RowCount - 1 And cboFoodCategory.SelectedIndex > 0)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Resolves pending moves first and then checks permission, the same as btnEdit; a header
    ''' double-click passes row -1, which Edit ignores.
    ''' </summary>
    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        Cursor = Cursors.WaitCursor

        Try


            Dim row As Integer

            If mHasChanges = True Then
                mDialogResult = CheckandSaveChanges("")
                If mDialogResult = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If

            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.FoodItems) Then
                row = e.RowIndex
                Edit(row)
            Else
                MsgBox(ResourceManager.GetString(5109D, New String() {"edit", "Food Item"}), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the editor for the current row instead of being typed. Each alphanumeric key
    ''' first goes through CheckandSaveChanges, which prompts only when moves are pending; a Cancel
    ''' answer swallows the key, so the text, and with it the row filter, stays as it was. Without
    ''' pending moves the call reloads the view through LoadGridBasedOnFilters before the key is
    ''' typed.
    ''' </summary>
    Private Sub txtFilter_Keypress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtFilter.KeyPress

        Try
            Select Case e.KeyChar
                Case Chr(13)
                    e.Handled = True
                    If dgv.CurrentCell IsNot Nothing Then
                        btnEdit_Click(Nothing, Nothing)
                    End If
                Case Else
                    If Utilities.IsAlphanumeric(AscW(e.KeyChar)) = True Then

                        mDialogResult = CheckandSaveChanges("")
                        If mDialogResult <> Windows.Forms.DialogResult.Cancel Then
                            e.Handled = False
                        Else
                            e.Handled = True
                        End If
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Up and Down move the current cell to the nearest visible row above or below, skipping rows
    ''' FilterGrid hid, while focus stays in txtFilter; Handled stops the caret from moving as well.
    ''' </summary>
    Private Sub txtFilter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFilter.KeyDown

        Try
            Select Case e.KeyCode
                Case Keys.Down
                    Dim curIndex As Integer = dgv.CurrentCellAddress.Y
                    Dim i As Integer
                    For i = curIndex + 1 To dgv.Rows.Count - 1
                        If dgv.Rows(i).Visible = True Then
                            dgv.CurrentCell = dgv.Rows(i).Cells(1)
                            Exit For
                        End If
                    Next
                    e.Handled = True
                Case Keys.Up
                    Dim curIndex As Integer = dgv.CurrentCellAddress.Y
                    Dim i As Integer
                    For i = curIndex - 1 To 0 Step -1
                        If dgv.Rows(i).Visible = True Then
                            dgv.CurrentCell = dgv.Rows(i).Cells(1)
                            Exit For
                        End If
                    Next
                    e.Handled = True
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' FilterGrid leaves the first matching row current, so Move Up is always off here. Move Down
    ''' is on only when a category is chosen and more than one row is displayed.
    ''' DisplayedRowCount(True) counts rows on screen, a partly shown one included, not every
    ''' matching row.
    ''' </summary>
    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilter.TextChanged
        Dim rowcount As Integer
        Try
            FilterGrid()

            rowcount = dgv.DisplayedRowCount(True)

            If mLastCategoryIndex > 0 Then
                If rowcount > 0 Then
                    umeMoveUp.Enabled = False
                    If rowcount > 1 Then
                        umeMoveDown.Enabled = True
                    Else
                        umeMoveDown.Enabled = False
                    End If
                Else
                    umeMoveUp.Enabled = False
                    umeMoveDown.Enabled = False
                End If
            Else
                umeMoveUp.Enabled = False
                umeMoveDown.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Hides grid rows whose description, shown category text or ID does not contain txtFilter's
    ''' text, ignoring case. It works on top of the DataView filter, so only rows the view kept are
    ''' candidates. For example, the text 12 keeps ID 112 and any description containing 12. Rows
    ''' with no description value keep their visibility, and the first visible row becomes current.
    ''' </summary>
    Private Sub FilterGrid()

        Dim filterValue As String = txtFilter.Text.ToUpper
        Dim rw As DataGridViewRow

        ' Cleared first so no row is current while visibility changes, since the grid will not
        ' hide the row that holds the current cell.
        dgv.CurrentCell = Nothing

        For Each rw In dgv.Rows

            If rw.Cells(dgvCols.FoodItemDesc).Value Is Nothing Then
                Continue For
            End If

            If filterValue = "" Then
                rw.Visible = True
                If dgv.CurrentCell Is Nothing Then
                    dgv.CurrentCell = rw.Cells(dgvCols.FoodItemDesc)
                End If
            Else
                If rw.Cells(dgvCols.FoodItemDesc).Value.ToString.ToUpper.Contains(filterValue) OrElse
                    rw.Cells(dgvCols.BaseFoodCategory).FormattedValue.ToString.ToUpper.Contains(filterValue) OrElse
                    rw.Cells(dgvCols.FoodItemID).FormattedValue.ToString.ToUpper.Contains(filterValue) Then
                    rw.Visible = True
                    If dgv.CurrentCell Is Nothing Then
                        dgv.CurrentCell = rw.Cells(dgvCols.FoodItemDesc)
                    End If
                Else
                    rw.Visible = False
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shows only rows whose category cell displays exactly the given text, case included, and
    ''' makes the first shown row current; rows with no description are left as they are.
    ''' </summary>
    Private Sub FilterGridByBaseCategory(ByVal baseFoodCategory As String)

        Dim rw As DataGridViewRow
        dgv.CurrentCell = Nothing

        For Each rw In dgv.Rows
            If rw.Cells(dgvCols.FoodItemDesc).Value Is Nothing Then
                Continue For
            End If

            If baseFoodCategory = rw.Cells(dgvCols.BaseFoodCategory).FormattedValue.ToString() Then
                rw.Visible = True

                If dgv.CurrentCell Is Nothing Then
                    dgv.CurrentCell = rw.Cells(dgvCols.FoodItemDesc)
                End If
            Else
                rw.Visible = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Wraps one item in a FoodItems collection so both overloads build the same table shape, which
    ''' the column copy in btnAdd_Click relies on.
    ''' </summary>
    Private Function GetDataset(ByVal fi As FoodItem) As DataSet
        Dim fis As New FoodItems

        fis.Add(fi)
        Return GetDataset(fis)
    End Function

    ''' <summary>
    ''' Serialize the given food items to XML and then populate the dataset with typed columns.
    ''' </summary>
    ''' <param name="fis"></param>
    ''' <returns>Dataset</returns>
    ''' <remarks></remarks>
    Private Function GetDataset(ByVal fis As FoodItems) As DataSet
        ' The XML is read twice from the same stream: first ReadXmlSchema for the table structure,
        ' then, after column types are set, ReadXml for the rows. Types must be set in between
        ' because a DataColumn's DataType cannot be changed once the table holds data.
        Dim ds As DataSet
        Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(FoodItems))
        Dim str As String
        Dim ms As New IO.MemoryStream
        Dim xtw As New System.Xml.XmlTextWriter(ms, System.Text.Encoding.UTF8)
        ser.Serialize(xtw, fis)
        Dim enc As New System.Text.UTF8Encoding
        ms = CType(xtw.BaseStream, IO.MemoryStream)
        str = enc.GetString(ms.ToArray)
        ms.Seek(0, IO.SeekOrigin.Begin)
        ds = New DataSet()
        ds.ReadXmlSchema(ms)

        Dim fimapping As DRALENIA.BPDS.DataAccess.FieldMapping

        Dim fi As New FoodItem

        Dim I As Integer
        ' Each field mapping of a blank FoodItem names a column and its property type, matched to
        ' the dataset column ignoring case. Integer, Date and Decimal columns get real types so
        ' sorts compare values: as integers 9 sorts before 10, while as strings 10 would come
        ' first. String and Boolean columns keep the type read from the schema, and any other type
        ' becomes String.
        For I = 0 To CType(fi, FoodItem).FieldMappings.Count - 1
            Dim dc As DataColumn
            fimapping = CType(fi, FoodItem).FieldMappings.Item(I)
            For Each dc In ds.Tables(0).Columns
                If dc.ColumnName.ToUpper = fimapping.ColumnName.ToUpper Then
                    Select Case fimapping.PropertyType
                        Case "Integer", "Int32"
                            dc.DataType = GetType(Integer)
                        Case "String"
                        Case "Boolean"
                        Case "Date"
                            dc.DataType = GetType(Date)
                        Case "Decimal"
                            dc.DataType = GetType(Decimal)
                        Case Else
                            dc.DataType = GetType(String)
                    End Select
                End If

            Next
        Next

        ms.Seek(0, IO.SeekOrigin.Begin)
        ds.ReadXml(ms)

        Return ds

    End Function

    ''' <summary>
    ''' Enter on the grid edits the current row through btnEdit_Click, permission check and
    ''' pending-move prompt included.
    ''' </summary>
    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown

        If e.KeyCode = Keys.Enter Then
            If dgv.CurrentCell IsNot Nothing Then
                btnEdit_Click(Nothing, Nothing)
            End If
        End If

    End Sub

#End Region

#Region "Private Variables"

    ''' <summary>
    ''' Last answer from CheckandSaveChanges; it is None when no prompt was shown.
    ''' </summary>
    Private mDialogResult As DialogResult
    ''' <summary>
    ''' Set only by btnClose so FormClosing passes Close as the sender; every close attempt resets
    ''' it.
    ''' </summary>
    Private mClosed As Boolean = False
    Private Const FormTitle As String = "Food Items"
    Private Const ItemIssuedMessage As String = "This food item has been issued and may not be deleted."
    Private Const ItemReferredMessage As String = "This item has links to other food tables and cannot be deleted."
    Private Const FoodItemIDColumnName As String = "Food Item ID"
    Private Const FoodItemIDMappingName As String = "FoodItemId"
    Private Const FoodItemIDColumnWidth As Integer = 85
    Private Const DescriptionColumnName As String = "Description"
    Private Const DescriptionMappingName As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 400
    Private Const IsActiveColumnName As String = "Active"
    Private Const IsActiveMappingName As String = "IsActive"
    Private Const IsActiveColumnWidth As Integer = 53

    Private Const TableStyleMappingName As String = "FoodItems"
    ''' <summary>
    ''' Set when a save prompt raised by a radio button change is cancelled; while True, the next
    ''' CheckandSaveChanges call skips the prompt, reloads the view and clears the flag.
    ''' </summary>
    Private mEventCancelled As Boolean = False

#End Region

    ''' <summary>
    ''' Acts only once the combo has been created, so setting its data source during Load does not
    ''' reload the grid. The first change only records the index. Later changes go through
    ''' CheckandSaveChanges, which saves, discards, or on Cancel puts the previous index back, so
    ''' the assignment below records whichever index ends up selected.
    ''' </summary>
    Private Sub cboFoodCategory_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFoodCategory.SelectedValueChanged
        'Only process the change once the cboFoodCategory has been created.
        If cboFoodCategory.Created = True Then
            Try
                ' Detached so index changes made here or inside CheckandSaveChanges do not
                ' re-enter this handler.
                RemoveHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged
                If mLastCategoryIndex = Integer.MinValue Then
                    mLastCategoryIndex = cboFoodCategory.SelectedIndex
                ElseIf mLastCategoryIndex <> cboFoodCategory.SelectedIndex Then
                    CheckandSaveChanges("COMBO")
                End If
                ' Clearing the text reruns FilterGrid, so every row of the new view is shown.
                txtFilter.Text = ""
                mLastCategoryIndex = cboFoodCategory.SelectedIndex
                If dgv.RowCount > 0 AndAlso Not dgv.CurrentCell Is Nothing Then
                    dgv.CurrentCell = dgv.Rows(0).Cells(dgvCols.FoodItemID)
                    umeMoveUp.Enabled = False
                    If mLastCategoryIndex <= 0 Then
                        umeMoveDown.Enabled = False
                    Else
                        umeMoveDown.Enabled = dgv.RowCount > 1
                    End If
                Else
                    umeMoveUp.Enabled = False
                    umeMoveDown.Enabled = False
                End If

            Catch ex As Exception
                ' On error the previous category is put back before the error is shown.
                cboFoodCategory.SelectedIndex = mLastCategoryIndex
                HandleException(ex, Me.Text)
            Finally
                ' CheckandSaveChanges re-attaches this handler itself, so removing it once more
                ' before adding leaves exactly one subscription whether or not that call ran.
                RemoveHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged
                AddHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged
            End Try
        End If

    End Sub

    ''' <summary>
    ''' A radio switch raises CheckedChanged on both buttons; only the one losing its check calls
    ''' CheckandSaveChanges, so each switch prompts and reloads once. Afterwards the text filter is
    ''' cleared and the first row made current, with Move Down allowed only under a category and
    ''' with more than one row.
    ''' </summary>
    Private Sub radAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radAll.CheckedChanged
        If radAll.Checked = False Then
            mDialogResult = CheckandSaveChanges("ALL")
        End If
        txtFilter.Text = ""
        If dgv.RowCount > 0 AndAlso Not dgv.CurrentCell Is Nothing Then
            dgv.CurrentCell = dgv.Rows(0).Cells(dgvCols.FoodItemID)
            umeMoveUp.Enabled = False
            If mLastCategoryIndex <= 0 Then
                umeMoveDown.Enabled = False
            Else
                umeMoveDown.Enabled = dgv.RowCount > 1
            End If
        Else
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same steps as radAll_CheckedChanged, passing ACTIVE so that a cancelled prompt checks this
    ''' button again.
    ''' </summary>
    Private Sub radactive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radActive.CheckedChanged
        If radActive.Checked = False Then
            mDialogResult = CheckandSaveChanges("ACTIVE")
        End If

        txtFilter.Text = ""
        If dgv.RowCount > 0 AndAlso Not dgv.CurrentCell Is Nothing Then
            dgv.CurrentCell = dgv.Rows(0).Cells(dgvCols.FoodItemID)
            umeMoveUp.Enabled = False
            If mLastCategoryIndex <= 0 Then
                umeMoveDown.Enabled = False
            Else
                umeMoveDown.Enabled = dgv.RowCount > 1
            End If
        Else
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Same steps as radAll_CheckedChanged, passing INACTIVE so that a cancelled prompt checks this
    ''' button again.
    ''' </summary>
    Private Sub radInactive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radInactive.CheckedChanged
        If radInactive.Checked = False Then
            mDialogResult = CheckandSaveChanges("INACTIVE")
        End If
        txtFilter.Text = ""
        If dgv.RowCount > 0 AndAlso Not dgv.CurrentCell Is Nothing Then
            dgv.CurrentCell = dgv.Rows(0).Cells(dgvCols.FoodItemID)
            umeMoveUp.Enabled = False
            If mLastCategoryIndex <= 0 Then
                umeMoveDown.Enabled = False
            Else
                umeMoveDown.Enabled = dgv.RowCount > 1
            End If
        Else
            umeMoveUp.Enabled = False
            umeMoveDown.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Gate before anything that reloads or leaves the grid. Radio, combo, selection and row-enter
    ''' handlers are detached for the whole call, so values set here and the rebind do not re-enter
    ''' them, and all are re-attached before returning. With pending moves and no earlier cancel,
    ''' Yes saves through SaveSortOrder and No reverts with RejectChanges, both reloading the view;
    ''' Cancel restores the control named by sender. Without a prompt the view is reloaded and None
    ''' returned.
    ''' </summary>
    Private Function CheckandSaveChanges(ByVal sender As String) As DialogResult
        Dim dr As DialogResult
        RemoveHandler radAll.CheckedChanged, AddressOf radAll_CheckedChanged
        RemoveHandler radActive.CheckedChanged, AddressOf radactive_CheckedChanged
        RemoveHandler radInactive.CheckedChanged, AddressOf radInactive_CheckedChanged
        RemoveHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged
        RemoveHandler dgv.SelectionChanged, AddressOf dgv_SelectionChanged
        RemoveHandler dgv.RowEnter, AddressOf dgv_RowEnter

        If mHasChanges = True And mEventCancelled = False Then

            dr = AskSaveChanges(ResourceManager.GetString(10640D, Nothing), Me.Text)

            Select Case dr
                Case Windows.Forms.DialogResult.Yes
                    ' Accepting first makes the swapped cell values the baseline before the items
                    ' are saved.
                    mdsFoodItems.Tables(0).AcceptChanges()
                    SaveSortOrder()
                    LoadGridBasedOnFilters()
                    mEventCancelled = False
                    mChangedSortOrder.Clear()
                    mHasChanges = False
                Case Windows.Forms.DialogResult.No
                    mHasChanges = False
                    mChangedSortOrder.Clear()
                    ' Reverts the swapped cells to the values last accepted, which are those from
                    ' load, the last save or the last add, edit or delete.
                    mdsFoodItems.Tables(0).RejectChanges()
                    LoadGridBasedOnFilters()
                    mEventCancelled = False
                Case Else
                    ' Cancel checks the button that was losing its check again and sets
                    ' mEventCancelled so the follow-up call skips the prompt; for COMBO the
                    ' previous index is restored, and any other sender only moves focus to the
                    ' grid.
                    If sender = "ALL" Then
                        radAll.Checked = True
                        radActive.Checked = False
                        radInactive.Checked = False
                        mEventCancelled = True
                    ElseIf sender = "ACTIVE" Then
                        radAll.Checked = False
                        radActive.Checked = True
                        radInactive.Checked = False
                        mEventCancelled = True
                    ElseIf sender = "INACTIVE" Then
                        radAll.Checked = False
                        radActive.Checked = False
                        radInactive.Checked = True
                        mEventCancelled = True
                    ElseIf sender = "COMBO" Then
                        cboFoodCategory.SelectedIndex = mLastCategoryIndex
                    Else
                        dgv.Focus()
                    End If
            End Select
        Else
            radAll.SendCheckedChangedEvent = True
            radActive.SendCheckedChangedEvent = True
            radInactive.SendCheckedChangedEvent = True

            LoadGridBasedOnFilters()
            mEventCancelled = False
        End If
        AddHandler radAll.CheckedChanged, AddressOf radAll_CheckedChanged
        AddHandler radActive.CheckedChanged, AddressOf radactive_CheckedChanged
        AddHandler radInactive.CheckedChanged, AddressOf radInactive_CheckedChanged
        AddHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged
        AddHandler dgv.SelectionChanged, AddressOf dgv_SelectionChanged
        AddHandler dgv.RowEnter, AddressOf dgv_RowEnter

        Return dr
    End Function

    Private Sub umeMoveUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles umeMoveUp.Click
        MoveRow(-1)
    End Sub

    Private Sub umeMoveDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles umeMoveDown.Click
        MoveRow(1)
    End Sub

    ''' <summary>
    ''' Swaps the current row with the nearest visible row above (i = -1) or below (i = 1), skipping
    ''' rows hidden by the text filter, and returns when there is none. Only the ID, description and
    ''' active cells are swapped; the SortOrder cells stay in place, so each item takes over the
    ''' other's sort order.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Dim moveDown As Boolean = (i > 0)

        Try
            'Get the indexes of the 2 rows that are switching sort order
            Dim currentrowIndex As Integer = dgv.CurrentCell.RowIndex
            Dim switchrowIndex As Integer = currentrowIndex + i
            Do While switchrowIndex >= 0 AndAlso switchrowIndex < dgv.RowCount AndAlso Not dgv.Rows(switchrowIndex).Visible
                switchrowIndex += i
            Loop
            If switchrowIndex < 0 OrElse switchrowIndex >= dgv.RowCount Then Exit Sub

            Dim currentrowFooditemId As Integer
            Dim switchrowFooditemId As Integer

            Dim currentrowFoodItem As String
            Dim switchrowFoodItem As String

            Dim currentrowisActive As Boolean
            Dim switchrowisActive As Boolean

            'Since the food item table is now sorted by SortOrder store the sortorder
            Dim currentrowswitchOrder As Integer
            Dim switchrowswitchOrder As Integer

            'Based on sort order set which is visible retrieve the value from datagrid
            currentrowswitchOrder = CType(dgv.Rows(currentrowIndex).Cells("SortOrder").Value, Integer)
            switchrowswitchOrder = CType(dgv.Rows(switchrowIndex).Cells("SortOrder").Value, Integer)

            currentrowFooditemId = CType(dgv.Rows(currentrowIndex).Cells("FoodItemID").Value, Integer)
            switchrowFooditemId = CType(dgv.Rows(switchrowIndex).Cells("FoodItemID").Value, Integer)

            currentrowFoodItem = CType(dgv.Rows(currentrowIndex).Cells("FoodItem").Value, String)
            switchrowFoodItem = CType(dgv.Rows(switchrowIndex).Cells("FoodItem").Value, String)

            currentrowisActive = CType(dgv.Rows(currentrowIndex).Cells("isActive").Value, Boolean)
            switchrowisActive = CType(dgv.Rows(switchrowIndex).Cells("isActive").Value, Boolean)


            ' For example, row 3 with sort order 30 and ID 101 moved down past row 4 with 40 and
            ' ID 205 records 101 as 40 and 205 as 30; after the swap, row 3 shows 30 with ID 205
            ' and row 4 shows 40 with ID 101, which is what SaveSortOrder reads back.
            If (mChangedSortOrder.ContainsKey(currentrowFooditemId)) Then
                mChangedSortOrder(currentrowFooditemId) = switchrowswitchOrder
            Else
                mChangedSortOrder.Add(currentrowFooditemId, switchrowswitchOrder)
            End If

            If (mChangedSortOrder.ContainsKey(switchrowFooditemId)) Then
                mChangedSortOrder(switchrowFooditemId) = currentrowswitchOrder
            Else
                mChangedSortOrder.Add(switchrowFooditemId, currentrowswitchOrder)
            End If

            ' Writing through the cells changes the bound DataRows, which then count as modified,
            ' so RejectChanges can undo the swap.
            dgv.Rows(currentrowIndex).Cells("FoodItemID").Value = switchrowFooditemId
            dgv.Rows(switchrowIndex).Cells("FoodItemID").Value = currentrowFooditemId
            dgv.Rows(currentrowIndex).Cells("FoodItem").Value = switchrowFoodItem
            dgv.Rows(switchrowIndex).Cells("FoodItem").Value = currentrowFoodItem
            dgv.Rows(currentrowIndex).Cells("isActive").Value = switchrowisActive
            dgv.Rows(switchrowIndex).Cells("isActive").Value = currentrowisActive

            dgv.Rows(switchrowIndex).Selected = True

            dgv.CurrentCell = dgv.Item(1, switchrowIndex)
            dgv.Refresh()
            mHasChanges = True
            ' These button states use the row index among all rows, hidden rows included.
            umeMoveUp.Enabled = (switchrowIndex > 0 And cboFoodCategory.SelectedIndex > 0)
            umeMoveDown.Enabled = (switchrowIndex < dgv.RowCount - 1 And cboFoodCategory.SelectedIndex > 0)

        Catch ex As Exception
            ' With no current cell the first line of the Try throws, and the error is reported
            ' here.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Column names shared by SetUpGridPreBind, SetUpGridPost and every cell lookup by name;
    ''' BaseFoodCategory also serves as the combo column's DataPropertyName.
    ''' </summary>
    Private Class dgvCols
        Public Shared ReadOnly SortOrder As String = "SortOrder"
        Public Shared ReadOnly FoodItemDesc As String = "FoodItem"
        Public Shared ReadOnly FoodItemID As String = "FoodItemID"
        Public Shared ReadOnly Active As String = "IsActive"
        Public Shared ReadOnly BaseFoodCategory As String = "BaseFoodCategoryId"
    End Class

    ''' <summary>
    ''' For each visible row whose ID is in mChangedSortOrder, sets the item's SortOrder from that
    ''' row's SortOrder cell, saves it through SaveFoodItem, and puts the returned item back into
    ''' mFoodItems at its index. Only visible rows are checked, and the dictionary is cleared at the
    ''' end in every case.
    ''' </summary>
    Private Sub SaveSortOrder()
        Dim item As FoodItem

        For i As Integer = 0 To dgv.RowCount - 1
            If dgv.Rows(i).Visible Then
                If (mChangedSortOrder.ContainsKey(CType(dgv.Rows(i).Cells(dgvCols.FoodItemID).Value, Integer))) Then

                    item = New FoodItem()
                    item = GetFoodItem(CType(dgv.Rows(i).Cells(dgvCols.FoodItemID).Value, Integer))

                    If Not (item Is Nothing) Then
                        item.SortOrder = CType(dgv.Rows(i).Cells(dgvCols.SortOrder).Value, Integer)
                    End If

                    Dim FoodItemIndex As Integer
                    Dim strMessage As String

                    FoodItemIndex = GetIndexOfFoodItem(CType(dgv.Rows(i).Cells(dgvCols.FoodItemID).Value, Integer))
                    strMessage = String.Empty

                    item = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodItem(item)
                    CType(mFoodItems, ArrayList)(FoodItemIndex) = item
                    mHasChanges = False
                    mEventCancelled = False
                End If
            End If
        Next

        mChangedSortOrder.Clear()

    End Sub

    ''' <summary>
    ''' Saves only when moves are pending, then resets the change flags whatever happened; unlike
    ''' the Yes answer in CheckandSaveChanges, it does not reload the view.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If mHasChanges = True Then
            mdsFoodItems.Tables(0).AcceptChanges()
            SaveSortOrder()
        End If
        mHasChanges = False
        mChangedSortOrder.Clear()
        mEventCancelled = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        mClosed = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recomputes the move buttons from the entered row's position among visible rows, counted as
    ''' in dgv_CellClick, but only when a category is chosen; otherwise the buttons are left as they
    ''' are. CheckandSaveChanges detaches it, so rebinding does not change them.
    ''' </summary>
    Private Sub dgv_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.RowEnter
        Dim rowIndex As Integer = 0

        If (cboFoodCategory.SelectedIndex > 0) Then
            Dim dr As DataGridViewRow = New DataGridViewRow()
            'Get the index of selected row that is also visible
            For rwCount As Integer = 0 To dgv.RowCount - 1
                dr = dgv.Rows(rwCount)
                If dr.Visible = True Then
                    If rwCount = e.RowIndex Then
                        Exit For
                    Else
                        rowIndex = rowIndex + 1
                    End If
                End If
            Next

            umeMoveUp.Enabled = (rowIndex > 0 And cboFoodCategory.SelectedIndex > 0)
            umeMoveDown.Enabled = (rowIndex < dgv.RowCount - 1 And cboFoodCategory.SelectedIndex > 0)
        End If
    End Sub

    ''' <summary>
    ''' Empty; CheckandSaveChanges still detaches and re-attaches it along with the other handlers.
    ''' </summary>
    Private Sub dgv_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.SelectionChanged
        'Nothing
    End Sub
End Class
