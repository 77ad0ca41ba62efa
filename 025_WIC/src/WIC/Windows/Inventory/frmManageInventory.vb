' A Windows Forms screen for finding and maintaining inventory items. On load it fills the product
' combo from the inventory service, installs a four-column grid style and disables the row
' actions. A search sends the chosen product and typed ID to the service, translates the XML reply
' into mBFInventoryListItems, and DisplayGridData sorts that list, fills in disposition text and
' binds it to the grid. The grid's current row, kept in mGridRowIndex, is the item that edit,
' consign, return and delete act on. Each of those first checks the current staff member's
' inventory permission and shows a message when it is missing.
Imports WIC.Common.HelpIntegration

Namespace WIC.Windows.Inventory
Public Class frmManageInventory

    'Grid columns
    Private Const ProductDescriptionMappingColumn As String = "ProductDescription"
    Private Const ProductDescriptionHeaderColumn As String = "Product Description"
    Private Const ProductDescriptionColumnWidth As Integer = 260

    ''' <summary>
    ''' The grid shows the item's SerialNumber property under the header "ID", and the ID text box
    ''' is what Search sends to the service.
    ''' </summary>
    Private Const IDMappingColumn As String = "SerialNumber"
    Private Const IDHeaderColumn As String = "ID"
    Private Const IDColumnWidth As Integer = 150

    Private Const QuantityMappingColumn As String = "Quantity"
    Private Const QuantityHeaderColumn As String = "Quantity |"
    Private Const QuantityColumnWidth As Integer = 80

    Private Const DispositionMappingColumn As String = "StatusDescription"
    Private Const DispositionHeaderColumn As String = "Disposition"
    Private Const DispositionColumnWidth As Integer = 90

    'Enumerated Types
    Private Const IssuedCode As String = "I"
    Private Const ConsignedCode As String = "C"
    ''' <summary>
    ''' The style is only applied when this name equals the list name the DataGrid reports for the
    ''' bound BFInventoryListItems collection; otherwise the grid falls back to its default columns.
    ''' </summary>
    Private Const TableMappingName As String = "BFInventoryListItems"

    ''' <summary>
    ''' Results of the last search. The value is Nothing until the first search and again after
    ''' Clear. Each Search replaces it with a new collection rather than adding to the old one.
    ''' </summary>
    Private mBFInventoryListItems As WIC.Inventory.BFInventoryListItems
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Number of rows bound by the last DisplayGridData, or 0 when the list was empty. Consign and
    ''' return use it to decide whether to refresh after their dialogs.
    ''' </summary>
    Private mCount As Integer
    ''' <summary>
    ''' Index into mBFInventoryListItems of the selected row. It is set by CurrentCellChanged and
    ''' reset to 0 by Search and Clear. Grid rows and list indexes match because DisplayGridData
    ''' sorts the list in place before binding it.
    ''' </summary>
    Private mGridRowIndex As Integer


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region


#Region " Private Methods "

    ''' <summary>
    ''' Fetches every product from the service and binds them to cboProduct, sorted by description.
    ''' When the service returns no products, the combo is left with its previous data source.
    ''' </summary>
    Private Sub LoadProduct()
        Dim productListItems As WIC.Inventory.ProductListItems
        Dim serviceXML As String

        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            'Get the product from database.
            productListItems = New WIC.Inventory.ProductListItems
            serviceXML = ServiceAgents.ServiceInstance.InventoryServices.GetProducts()
            translator.fromXML(serviceXML, productListItems)

            If productListItems.Count > 0 Then

                ' Appends one new, unpopulated ProductListItem before sorting, so it is listed
                ' among the combo entries.
                productListItems.Add(New WIC.Inventory.ProductListItem)
                productListItems.Sort(ProductDescriptionMappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboProduct
                    .DataSource = productListItems
                    .ValueMember = "ProductId"
                    .DisplayMember = ProductDescriptionMappingColumn
                    ' Setting DataSource selects the first entry, so this clears the selection and
                    ' the user starts with no product chosen.
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            ' Passes the error up to the caller (Load or Add), which reports it through
            ' HandleException.
            Throw ex
        Finally
            productListItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid's only table style: Product Description, serial number shown as ID, Quantity
    ''' right-aligned, and StatusDescription shown as Disposition. It is called once, from Load.
    ''' </summary>
    Private Sub AddColumnsToGrid()
        Dim tableStyle As New DataGridTableStyle
        Try
            ' Add a table style for displaying a list of Services issued.
            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = TableMappingName

            Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                  ProductDescriptionMappingColumn, ProductDescriptionHeaderColumn, ProductDescriptionColumnWidth, "", _
                                                  HorizontalAlignment.Left, False)

            Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                  IDMappingColumn, IDHeaderColumn, IDColumnWidth, "", _
                                                  HorizontalAlignment.Left, False)

            Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                  QuantityMappingColumn, QuantityHeaderColumn, QuantityColumnWidth, "", _
                                                  HorizontalAlignment.Right, False)

            Common.GuiUtils.AddColumnToTableStyle(tableStyle, _
                                                  DispositionMappingColumn, DispositionHeaderColumn, DispositionColumnWidth, "", _
                                                  HorizontalAlignment.Left, False)

            dgBFInventoryListItems.TableStyles.Add(tableStyle)
            ' Stops the grid from showing child-relation links, so only the flat item rows are
            ' navigable.
            dgBFInventoryListItems.AllowNavigation = False
        Catch ex As Exception
            Throw ex
        Finally
            tableStyle = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Turns off the buttons that need a selected row. Add, Search, Clear and Close stay enabled.
    ''' </summary>
    Private Sub DisableControls()
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnConsign.Enabled = False
        btnReturntoManufacturer.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads the row at mGridRowIndex, so the list must be non-empty and the index in range;
    ''' DisplayGridData only calls it after checking Count &gt; 0. Consign is always enabled here,
    ''' and EnableDisableButtons later narrows that rule.
    ''' </summary>
    Private Sub EnableControls()
        btnEdit.Enabled = True
        btnDelete.Enabled = True
        btnConsign.Enabled = True
        ' Compares the disposition text, not the status code, so it depends on DisplayGridData
        ' having filled StatusDescription from the dictionary.
        btnReturntoManufacturer.Enabled = (mBFInventoryListItems(mGridRowIndex).StatusDescription = "Consigned" OrElse mBFInventoryListItems(mGridRowIndex).StatusDescription = "Retired from Inventory")
    End Sub

    Private Sub Search()
        Dim productID As Integer
        Dim id As String
        Dim serviceXML As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            ' With no product selected SelectedValue is Nothing, and CType turns that into 0,
            ' which is what the service receives.
            productID = CType(cboProduct.SelectedValue, Integer)
            id = Trim(txtID.Text)

            serviceXML = ServiceAgents.ServiceInstance.InventoryServices.GetBFInventoryList(productID, id)

            mBFInventoryListItems = New WIC.Inventory.BFInventoryListItems

            translator.fromXML(serviceXML, mBFInventoryListItems)

            ' The message only informs the user. Clearing the grid and disabling the buttons is
            ' left to the DisplayGridData call that every caller makes next.
            Dim noResultFound As Boolean = False
            If mBFInventoryListItems Is Nothing Then
                noResultFound = True
            ElseIf mBFInventoryListItems.Count <= 0 Then
                noResultFound = True
            End If

            If noResultFound Then
                MsgBox("No results found.", MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid to mBFInventoryListItems and highlights rowIndex, or leaves the grid
    ''' unbound and disables row actions when the list is empty. Callers set mGridRowIndex
    ''' themselves, because Select highlights the row but does not update the index.
    ''' </summary>
    Private Sub DisplayGridData(ByVal rowIndex As Integer)
        ' The grid is unbound first so it does not display the list while it is being sorted and
        ' edited.
        dgBFInventoryListItems.DataSource = Nothing
        mCount = 0
        If mBFInventoryListItems.Count > 0 Then
            mBFInventoryListItems.Sort(ProductDescriptionMappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            For Each bfInventoryListItem As WIC.Inventory.BFInventoryListItem In mBFInventoryListItems
                ' Items with an empty Status keep whatever StatusDescription they arrived with.
                ' All others get the InventoryDisposition dictionary text for their code.
                If bfInventoryListItem.Status <> String.Empty Then
                    bfInventoryListItem.StatusDescription = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.InventoryDisposition, bfInventoryListItem.Status, False)
                End If
            Next
            ' A fresh BindingContext stops the grid from reusing the position held for the
            ' previous list.
            dgBFInventoryListItems.BindingContext = New BindingContext
            dgBFInventoryListItems.DataSource = mBFInventoryListItems
            mCount = mBFInventoryListItems.Count
            dgBFInventoryListItems.Select(rowIndex)
            EnableControls()
        Else
            DisableControls()
        End If

    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Order matters: if LoadProduct fails, the grid style is never added and the buttons keep
    ''' their designer state, because the exception skips the later steps.
    ''' </summary>
    Private Sub frmManageInventory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is built relative to the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.Inventory, MainExecutableModeEnum.Normal)
        Try
            Icon = mResourceManager.GetIcon(4139)

            LoadProduct()
            AddColumnsToGrid()
            DisableControls()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Search()
            ' Resets the selection to the first row before binding, so EnableControls reads a row
            ' that exists in the new results.
            mGridRowIndex = 0
            DisplayGridData(0)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            With cboProduct
                ' A new BindingContext detaches the combo's old position before the selection is
                ' cleared.
                .BindingContext = New BindingContext
                .SelectedIndex = -1
                .Focus()
            End With
            txtID.Text = ""
            dgBFInventoryListItems.DataSource = Nothing
            dgBFInventoryListItems.Refresh()
            ' With the list gone and the buttons disabled, no row action can run until the next
            ' search.
            mBFInventoryListItems = Nothing
            DisableControls()
            mGridRowIndex = 0
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Add, Security.FeatureTypeEnum.Inventory) Then
                Dim frmInventory As New frmInventory
                frmInventory.FormMode = Common.FormModeTypeEnum.ActionNew
                ' On OK the last search criteria are re-run and the grid is rebound at the
                ' previously selected index.
                If frmInventory.ShowDialog() = DialogResult.OK Then
                    Search()
                    DisplayGridData(mGridRowIndex)
                End If
                ' Checked even when the dialog was cancelled. LoadProduct rebinds the combo and
                ' clears its selection.
                If frmInventory.NewProductAdded Then
                    LoadProduct()
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "add new Breastfeeding Items to inventory."), MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Modify, Security.FeatureTypeEnum.Inventory) Then
                ' Two edit paths: tracked items open frmInventoryItem with the row and the whole
                ' list, while untracked items only have their quantity in stock changed.
                Dim bfInventoryListItem As WIC.Inventory.BFInventoryListItem = mBFInventoryListItems(mGridRowIndex)
                If bfInventoryListItem.IsTracked Then
                    Dim frmInventoryItem As New frmInventoryItem
                    frmInventoryItem.FormMode = Common.FormModeTypeEnum.ActionEdit
                    ' The row is cast to ProductListItem to read ProductId and InventoryID, which
                    ' the item editor needs to load the record.
                    frmInventoryItem.ProductId = CType(mBFInventoryListItems(mGridRowIndex), WIC.Inventory.ProductListItem).ProductId
                    frmInventoryItem.InventoryId = CType(mBFInventoryListItems(mGridRowIndex), WIC.Inventory.ProductListItem).InventoryID
                    frmInventoryItem.BFInventoryListItem = bfInventoryListItem
                    frmInventoryItem.BFInventoryListItems = mBFInventoryListItems
                    If frmInventoryItem.ShowDialog() = DialogResult.OK Then
                        bfInventoryListItem = frmInventoryItem.BFInventoryListItem
                    End If
                ElseIf Not bfInventoryListItem.IsTracked Then
                    Dim inventory As New WIC.Inventory.Inventory
                    Dim frmInventoryLevel As New frmInventoryLevel
                    frmInventoryLevel.ProductDescription = CType(bfInventoryListItem, WIC.Inventory.ProductListItem).ProductName
                    frmInventoryLevel.Quantity = bfInventoryListItem.Quantity
                    If frmInventoryLevel.ShowDialog = DialogResult.OK Then
                        ' Reads the current inventory record, changes only QuantityinStock, and
                        ' writes the whole record back, so its other fields keep their stored
                        ' values.
                        Dim serviceXML As String = ServiceAgents.ServiceInstance.InventoryServices.GetInventory(CType(bfInventoryListItem, WIC.Inventory.ProductListItem).InventoryID)
                        translator.fromXML(serviceXML, inventory)

                        inventory.QuantityinStock = frmInventoryLevel.Quantity

                        translator = New DRALENIA.BPDS.DataAccess.Translator
                        translator.toXML(inventory, serviceXML)
                        serviceXML = ServiceAgents.ServiceInstance.InventoryServices.SaveInventory(serviceXML)
                    End If
                End If

                ' Runs whether the dialog returned OK or was cancelled, so the grid always shows
                ' the service's current data for the same criteria.
                Search()
                DisplayGridData(mGridRowIndex)

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "edit Breastfeeding Inventory Items."), MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnConsign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsign.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Modify, Security.FeatureTypeEnum.Inventory) Then
                Dim frmConsignInventory As New frmConsignInventory
                frmConsignInventory.BFInventoryListItem = mBFInventoryListItems(mGridRowIndex)
                If frmConsignInventory.ShowDialog = DialogResult.OK Then
                    ' The list is only refreshed when the grid had rows bound.
                    If mCount > 0 Then
                        Search()
                        DisplayGridData(mGridRowIndex)
                        ' Re-applied after DisplayGridData, because EnableControls enables Consign
                        ' unconditionally. This restores the rule that untracked items with zero
                        ' quantity cannot be consigned.
                        EnableDisableButtons()
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "consign Breastfeeding Inventory."), MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnReturntoManufacturer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturntoManufacturer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Modify, Security.FeatureTypeEnum.Inventory) Then
                Dim frmReturnToManufacturer As New frmReturnToManufacturer
                frmReturnToManufacturer.BFInventoryListItem = mBFInventoryListItems(mGridRowIndex)
                If frmReturnToManufacturer.ShowDialog() = DialogResult.OK Then
                    If mCount > 0 Then
                        Search()
                        DisplayGridData(mGridRowIndex)
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "return Inventory to the manufacturer."), MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected item only after the user confirms. A tracked item is removed by
    ''' InventoryItemId, and only when the service reports no activity for it. An untracked item has
    ''' its inventory level removed by InventoryID.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Modify, Security.FeatureTypeEnum.Inventory) Then

                Dim message As String
                ' Fills the {ID} and {Product Description} placeholders in the confirmation text
                ' with the row's serial number and product description.
                message = mResourceManager.GetString(10536).Replace("{ID}", mBFInventoryListItems.Item(mGridRowIndex).SerialNumber).Replace("{Product Description}", CType(mBFInventoryListItems.Item(mGridRowIndex), WIC.Inventory.ProductListItem).ProductDescription)
                ' DefaultButton2 makes No the default, so pressing Enter does not delete.
                If MsgBox(message, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    'If item can be deleted then delete invemtory level or
                    'inventory item and refresh grid.
                    Dim bfInventoryItemList As WIC.Inventory.BFInventoryListItem = mBFInventoryListItems.Item(mGridRowIndex)
                    Dim serviceXML As String
                    If bfInventoryItemList.IsTracked Then                        'Delete inventory item #
                        Dim hasInventoryActivity As String = ""
                        translator.fromXML(ServiceAgents.ServiceInstance.InventoryServices.HasInventoryActivity(bfInventoryItemList.InventoryItemId), hasInventoryActivity)
                        ' The translated reply is a string such as "True" or "False" that CBool
                        ' converts. Returning here still runs the Finally block, which restores
                        ' the cursor.
                        If CBool(hasInventoryActivity) Then
                            MsgBox(mResourceManager.GetString(10545), MsgBoxStyle.OkOnly, Me.Text)
                            Return
                        End If
                        serviceXML = ServiceAgents.ServiceInstance.InventoryServices.DeleteInventoryItem(bfInventoryItemList.InventoryItemId)
                    Else 'Delete inventory level
                        serviceXML = ServiceAgents.ServiceInstance.InventoryServices.DeleteInventory(CType(bfInventoryItemList, WIC.Inventory.ProductListItem).InventoryID)
                    End If
                    ' An empty reply means the delete succeeded. Any other reply shows the same
                    ' refusal message as an item with activity.
                    If serviceXML = String.Empty Then
                        ' Remove deleted bfinventorylistitem from collection
                        mBFInventoryListItems.Remove(bfInventoryItemList)
                        ' Removes the item locally instead of re-running Search. Selection moves
                        ' up one row: deleting index 3 selects 2, and deleting index 0 stays at 0.
                        ' If the list becomes empty, DisplayGridData disables the buttons.
                        mGridRowIndex = CInt(IIf(mGridRowIndex > 0, mGridRowIndex - 1, 0))
                        DisplayGridData(mGridRowIndex)
                    Else
                        MsgBox(mResourceManager.GetString(10545), MsgBoxStyle.OkOnly, Me.Text)
                    End If

                End If

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "delete a Breastfeeding Inventory Item."), MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgBFInventoryListItems_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBFInventoryListItems.CurrentCellChanged
        ' Keeps the shared index in step with the grid, so the next button click acts on the row
        ' the user just selected.
        mGridRowIndex = dgBFInventoryListItems.CurrentCell.RowNumber
        EnableDisableButtons()
    End Sub

    ''' <summary>
    ''' Sets Return to Manufacturer and Consign from the selected row. Unlike EnableControls, it
    ''' disables Consign for an untracked row whose quantity is 0, while tracked rows can always be
    ''' consigned.
    ''' </summary>
    Private Sub EnableDisableButtons()
        ' enable or disable return to manufacturer and consign button based on status of selected row.
        If (mBFInventoryListItems(mGridRowIndex).StatusDescription = "Consigned" Or _
        mBFInventoryListItems(mGridRowIndex).StatusDescription = "Retired from Inventory") Then
            btnReturntoManufacturer.Enabled = True
        Else
            btnReturntoManufacturer.Enabled = False
        End If
        ' enable or disable consign button if selected row is not tracked and quantity is zero
        If (Not mBFInventoryListItems(mGridRowIndex).IsTracked) AndAlso (mBFInventoryListItems(mGridRowIndex).Quantity = 0) Then
            btnConsign.Enabled = False
        Else
            btnConsign.Enabled = True
        End If
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        If e.KeyChar = " "c Then
            'Eat the character
            e.Handled = True
        Else
            ' Any key that IsAlphanumeric rejects for its character code is discarded, so the ID
            ' box only accepts characters that function allows.
            e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
        End If
    End Sub

#End Region

End Class
End Namespace
