' Searches order requests by date range and supplier, lists them in a grid sorted by supplier, and
' lets the user add, edit, delete, cancel, or approve and print the selected order. SearchOrders
' fills mOrderRequestListItems from the inventory service's XML, and DisplayGridData binds that
' list, selects a row, sets mOrderRequestListItem and calls IsOrderClosed to switch the action
' buttons. The action handlers share mOrderRequestListItem as the order they work on, and the
' grid's selection-changed handler keeps it on the grid's current row. Load must run LoadSuppliers
' and LoadGridLayout, and create mResourceManager, before any search, because the handlers read
' the combo, the table style and the resource manager.
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports RALRIVEL.ServiceAgents
Imports RALRIVEL.Inventory
Imports RALRIVEL.Shared
Imports RALRIVEL.Shared.Security
Imports RALRIVEL.Shared.Settings
Imports RALRIVEL.Windows.Common
Imports RALRIVEL.Windows.Reporting
Imports RALRIVEL.Security
Imports RALRIVEL.Common
Imports RALRIVEL.LocalCache
Imports RALRIVEL.Reporting
Imports DRALENIA.BPDS.Windows

Namespace WIC.Windows.Inventory
''' <summary>
''' Form that works on one selected order at a time, taken from the last search result.
''' </summary>
Public Class frmManageOrders

#Region " Windows Form Designer generated code "

#End Region

    Private Const Title As String = "Manage Orders"
    Private Const TableMappingName As String = "OrderRequestListItems"
    Private Const SupplierColumnName As String = "ExternalVendorName"
    Private Const SupplierColumnHeading As String = "Supplier"
    Private Const SupplierColumnWidth As Integer = 320
    Private Const OrderDateColumnName As String = "OrderDate"
    Private Const OrderDateColumnHeading As String = "Date"
    Private Const OrderDateColumnWidth As Integer = 100
    ''' <summary>
    ''' Status codes compared with StatusCode on list items and orders: pending orders are
    ''' hard-deleted or approved on print, other orders are marked with CancelOrderCode on delete,
    ''' and ClosedOrderCode turns off edit, delete and cancel.
    ''' </summary>
    Private Const PendingOrderCode As String = "01"
    Private Const ApprovedOrderCode As String = "02"
    Private Const CancelOrderCode As String = "03"
    Private Const ClosedOrderCode As String = "05"
    ''' <summary>
    ''' Result of the last search and the collection the grid is bound to; it stays Nothing until
    ''' the first search and is set to Nothing again by Clear.
    ''' </summary>
    Private mOrderRequestListItems As OrderRequestListItems
    ''' <summary>
    ''' Order the Edit, Delete, Print and Cancel buttons act on; DisplayGridData and the
    ''' selection-changed handler keep it pointing at the grid's current row.
    ''' </summary>
    Private mOrderRequestListItem As OrderRequestListItem
    Private mResourceManager As ResourceManager
#Region "Private Methods"
    Private Sub LoadSuppliers()
        Dim translator As New Translator()
        Try
            Dim suppliers As New ExternalVendors()
            Dim supplier As New ExternalVendor
            ' The service returns suppliers as XML, which the translator loads into the typed
            ' collection.
            translator.fromXML(ServiceInstance.InventoryServices().GetSuppliers, suppliers)
            ' A new BindingContext gives the combo its own currency manager, so its position is
            ' not shared with other controls bound to a list through the form.
            cboSupplier.BindingContext = New BindingContext()
            supplier.Name = String.Empty        'First row is emty
            ' A blank supplier is added at index 0 so that the user can search without picking a
            ' supplier.
            suppliers.Insert(0, supplier)
            If suppliers.Count > 0 Then
                suppliers.Sort("Name", SortDirection.Ascending)
                With cboSupplier
                    .DisplayMember = "Name"
                    .ValueMember = "ExternalVendorId"
                    .DataSource = suppliers
                    ' No item is selected at first, so SelectedValue is Nothing and SearchOrders
                    ' passes 0 as the supplier id through CInt(Val(...)).
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Sub

    'Description: This method fill the grid
    'Parameters: None
    Private Sub LoadGridLayout()
        Dim tableStyle As New DataGridTableStyle()
        Try
            tableStyle.RowHeadersVisible = False
            ' The DataGrid applies this style only when MappingName matches the bound list's type
            ' name, so it must stay equal to the OrderRequestListItems collection class name.
            tableStyle.MappingName = TableMappingName

            ' Columns bind to the list item properties ExternalVendorName and OrderDate by name;
            ' renaming either property silently drops its column.
            GuiUtils.AddColumnToTableStyle(tableStyle, SupplierColumnName, SupplierColumnHeading, SupplierColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, OrderDateColumnName, OrderDateColumnHeading, OrderDateColumnWidth, String.Empty, HorizontalAlignment.Center, False)

            ' Add the table style to the grid
            dgOrderRequests.TableStyles.Add(tableStyle)

            ' Turning off navigation stops the grid from showing child-relation links, so each row
            ' is a flat order entry.
            dgOrderRequests.AllowNavigation = False

        Catch ex As Exception
            Throw ex
        Finally
            tableStyle = Nothing
        End Try
    End Sub

    'Description: This method Calls the grid binding with the required data. 
    'Parameters: none. 
    Private Sub DisplayGridData(ByVal rowIndex As Integer)
        Try
            ' Clearing the source first forces the grid to rebind even when the same collection
            ' object, changed by Remove or a new search, is assigned again.
            dgOrderRequests.DataSource = Nothing

            If mOrderRequestListItems.Count > 0 Then


                'Cut milisecond of OrderDate
                For Each item As OrderRequestListItem In mOrderRequestListItems
                    ' The date is formatted and assigned back, so the time part is dropped: an
                    ' order at 14:05 on 03/07 becomes 03/07 with no time. Running it again on
                    ' already trimmed values changes nothing.
                    item.OrderDate = item.OrderDate.ToString("MM/dd/yyyy")
                Next
                ' The list is sorted before binding, so row indices passed in and read from
                ' CurrentCell refer to supplier order.
                mOrderRequestListItems.Sort(SupplierColumnName, SortDirection.Ascending)
                ' A fresh BindingContext resets the currency position, so the explicit Select
                ' below decides the current row.
                dgOrderRequests.BindingContext = New BindingContext()
                dgOrderRequests.DataSource = mOrderRequestListItems

                ' rowIndex must be in 0 to Count - 1. Callers pass 0 or clamp the index, because
                ' Item(rowIndex) throws outside that range.
                dgOrderRequests.Select(rowIndex)
                mOrderRequestListItem = mOrderRequestListItems.Item(rowIndex)

                ' The return value is ignored; the call only sets Edit, Delete and Cancel for the
                ' selected order's status.
                IsOrderClosed()

                btnPrintOrder.Enabled = True
            Else
                ' With no rows, the selection is cleared and every order action is disabled, so
                ' only Add, Search and Clear stay usable.
                mOrderRequestListItem = Nothing
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnPrintOrder.Enabled = False
                btnCancelOrder.Enabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Description: Returns True if the user has selected any item in the listview.
    'Parameters: none
    Private Function IsItemSelectedInGrid() As Boolean
        ' Scans each bound row with IsSelected and stops at the first hit; it returns False when
        ' no search has been run yet.
        Dim retVal As Boolean = False
        Dim i As Integer

        Try
            If mOrderRequestListItems IsNot Nothing Then
                For i = 0 To mOrderRequestListItems.Count - 1
                    If dgOrderRequests.IsSelected(i) = True Then
                        retVal = True
                        Exit For
                    End If
                Next
            End If

            Return retVal

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub Verify()
        ' Broken rules are collected and thrown together as one FormVerificationException, which
        ' the calling handler passes to HandleException, so the action stops before any service
        ' call.
        Dim rules As New Rules

        Try
            ClearHalo()
            If IsItemSelectedInGrid() = False Then
                ' The resource text has a {Control Label} placeholder that is filled with the list
                ' name, and the grid's Tag is passed as the rule's last argument.
                rules.Add(Rule.LevelTypeEnum.CriticalError, mResourceManager.GetString(10041D).Replace("{Control Label}", "Orders List"), "", CType(dgOrderRequests.Tag, String))
            End If

        Catch ex As Exception
            ' Any unexpected error during the check is turned into a critical rule, so callers see
            ' only a FormVerificationException.
            rules.Add(Rule.LevelTypeEnum.CriticalError, ex.Message, "", "")
        Finally
            ' The throw is in Finally, so it runs whether the check ended normally or through the
            ' Catch above.
            If rules.Count > 0 Then
                Throw New FormVerificationException(rules)
            End If

        End Try
    End Sub

    'Description:   Searchs all Orders by the selected data range and set the mOrderRequestListItems.
    'Parameters:    None  
    Private Sub SearchOrders()
        Dim translator As New Translator()

        Try
            ' An empty date picker holds DBNull, so the service receives Date.MinValue for an
            ' unset From or To date.
            Dim FromDate As Date = CType(IIf(uccFromDate.Value Is System.DBNull.Value, Date.MinValue, uccFromDate.Value), Date)
            Dim ToDate As Date = CType(IIf(uccToDate.Value Is System.DBNull.Value, Date.MinValue, uccToDate.Value), Date)
            Dim recordsFound As Boolean

            ' Each search replaces the collection the grid is bound to, so callers must call
            ' DisplayGridData afterwards to rebind and reset mOrderRequestListItem.
            mOrderRequestListItems = New OrderRequestListItems
            translator.fromXML(ServiceInstance.InventoryServices().GetOrderRequests(FromDate, ToDate, CInt(Val(cboSupplier.SelectedValue))), mOrderRequestListItems)

            ' recordsFound is set True when the result is Nothing or empty, and that case raises
            ' the no-results message; otherwise no message is shown.
            recordsFound = False
            If mOrderRequestListItems Is Nothing Then
                recordsFound = True

            ElseIf mOrderRequestListItems.Count <= 0 Then
                recordsFound = True
            End If

            If recordsFound Then
                MsgBox("No results found.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Needs mOrderRequestListItem to be set, which btnEdit_Click makes sure of by calling Verify
    ''' first.
    ''' </summary>
    Private Sub ShowOrderRequestDialog()
        Dim form As New frmOrder

        With form
            .FormMode = FormModeTypeEnum.UpdateMode
            .OrderRequestId = mOrderRequestListItem.OrderRequestId
            .ShowDialog()

            If .IsOrderModified Then
                ' Example of the clamp below: if row 4 was current and 3 rows remain, Min(4,
                ' Max(2, 0)) = 2 selects the last row; with no rows the index is 0 and
                ' DisplayGridData takes its empty branch.
                SearchOrders()
                ' Keeps the grid on the row that was current before the edit, or the last row if
                ' fewer rows remain.
                DisplayGridData(Math.Min(dgOrderRequests.CurrentCell.RowNumber, Math.Max(mOrderRequestListItems.Count - 1, 0)))
            End If

        End With
    End Sub

    ''' <summary>
    ''' Prints the order form for mOrderRequestListItem. The report data and supplier details come
    ''' from the service, not from the grid row.
    ''' </summary>
    Private Sub OrderFormReport()
        Dim printOrderForm As New frmPrintOrder
        Dim customerOrder As New OrderFormInfo
        Dim customerOrderXML As String
        Dim customerOrderParameter As New ReportParameter
        Dim customerOrderParameters() As ReportParameter
        Dim translator As New Translator

        Try
            ' Nothing is fetched or printed unless the print dialog returns OK, and its Copies
            ' value sets the number of copies.
            If printOrderForm.ShowDialog = DialogResult.OK Then
                customerOrderXML = ServiceInstance.InventoryServices().GetOrderFormInfo(mOrderRequestListItem.OrderRequestId)
                translator.fromXML(customerOrderXML, customerOrder)

                ' Exactly 12 slots are created and indices 0 to 11 are each filled below; the
                ' report definition finds each value by parameter name, so names must match the
                ' report.
                customerOrderParameters = Array.CreateInstance(customerOrderParameter.GetType(), 12)

                customerOrderParameters(0) = New ReportParameter()
                customerOrderParameters(0).Name = "parReportTitle"
                customerOrderParameters(0).Value = BusinessRules.GetReportHeading

                customerOrderParameters(1) = New ReportParameter()
                customerOrderParameters(1).Name = "parOrderDate"
                customerOrderParameters(1).Value = customerOrder.OrderRequest.OrderDate

                customerOrderParameters(2) = New ReportParameter()
                customerOrderParameters(2).Name = "parOrderNumber"
                customerOrderParameters(2).Value = customerOrder.OrderRequest.OrderRequestId

                customerOrderParameters(3) = New ReportParameter()
                customerOrderParameters(3).Name = "parSupplierName"
                customerOrderParameters(3).Value = customerOrder.Supplier.Name

                customerOrderParameters(4) = New ReportParameter()
                customerOrderParameters(4).Name = "parSupplierAddress1"
                customerOrderParameters(4).Value = customerOrder.Supplier.MailingAddress1

                customerOrderParameters(5) = New ReportParameter()
                customerOrderParameters(5).Name = "parSupplierAddress2"
                customerOrderParameters(5).Value = customerOrder.Supplier.MailingAddress2

                customerOrderParameters(6) = New ReportParameter()
                customerOrderParameters(6).Name = "parSupplierCity"
                customerOrderParameters(6).Value = customerOrder.Supplier.MailingCity

                customerOrderParameters(7) = New ReportParameter()
                customerOrderParameters(7).Name = "parSupplierState"
                customerOrderParameters(7).Value = customerOrder.Supplier.MailingStateCode

                customerOrderParameters(8) = New ReportParameter()
                customerOrderParameters(8).Name = "parSupplierZip"
                customerOrderParameters(8).Value = customerOrder.Supplier.MailingZipCode

                customerOrderParameters(9) = New ReportParameter()
                customerOrderParameters(9).Name = "parSupplierTelephone"
                customerOrderParameters(9).Value = customerOrder.Supplier.Telephone

                customerOrderParameters(10) = New ReportParameter()
                customerOrderParameters(10).Name = "parSupplierContactName"
                customerOrderParameters(10).Value = customerOrder.Supplier.ContactName

                customerOrderParameters(11) = New ReportParameter()
                customerOrderParameters(11).Name = "USERNAME"
                Dim authenticationMgr As AuthenticationManager = New AuthenticationManager
                ' The printed user name is the full name of whoever is logged in now, not the
                ' order's author.
                customerOrderParameters(11).Value = authenticationMgr.CurrentUser.FullName

                ' The order's item list is the report's data source, printed portrait on a
                ' LaserJet printer type with no duplex.
                ReportManager.SendReportToPrinter(New OrderFormReportDefinition(customerOrder.OrderItemReportListItems, customerOrderParameters), PrinterType.LaserJet, printOrderForm.Copies, PaperOrientation.Portrait, DuplexSetting.None)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            customerOrder = Nothing
            customerOrderParameter = Nothing
            customerOrderParameters = Nothing
            translator = Nothing
        End Try
    End Sub

    'Description: Disable 'Edit and Delete' buttons when the selected order is closed.
    'Parameters: None
    Private Function IsOrderClosed() As Boolean
        ' Any status other than ClosedOrderCode, including pending, approved and cancelled, turns
        ' Edit, Delete and Cancel on. mOrderRequestListItem must not be Nothing here.
        If mOrderRequestListItem.StatusCode <> ClosedOrderCode Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnCancelOrder.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnCancelOrder.Enabled = False
        End If
        ' Returns True only for closed orders.
        Return mOrderRequestListItem.StatusCode = ClosedOrderCode

    End Function

#End Region

#Region " Event Handlers "
    Private Sub frmManageOrders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is built from the application's base directory plus the Inventory
        ' help path.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Inventory, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            ' Created before anything else in Load because every handler reads messages and the
            ' icon through it.
            mResourceManager = New ResourceManager()
            Me.Icon = mResourceManager.GetIcon(4139D)

            Me.Text = Title
            ' Suppliers and grid layout are loaded here, so the first search already has a
            ' supplier list and a matching table style.
            LoadSuppliers()
            LoadGridLayout()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Disposing the form closes it.
            Me.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Dim form As New frmOrder
        Dim SelSupplier As Object

        Try

            ' Permission is checked before the dialog opens, so users without Add rights never see
            ' the order form.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.OrderManagement) Then

                With form
                    .FormMode = FormModeTypeEnum.AddMode
                    .ShowDialog()

                    ' An order id above 0 after the dialog closes is taken to mean an order was
                    ' saved; otherwise nothing is refreshed.
                    If .OrderRequestId > 0 Then
                        'Save the selected supplier
                        SelSupplier = cboSupplier.SelectedValue
                        ' Suppliers are reloaded before the search, and the earlier selection is
                        ' put back by value so the search keeps the same supplier filter.
                        LoadSuppliers()
                        If SelSupplier IsNot Nothing Then
                            'Retrieve the selected supplier
                            cboSupplier.SelectedValue = SelSupplier
                        End If
                        SearchOrders()
                        ' Reuses the grid's current row number from before the rebind as the row
                        ' to select.
                        DisplayGridData(dgOrderRequests.CurrentCell.RowNumber)
                    End If
                End With
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "add Orders."), MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify runs before the permission check, so a missing selection is reported even to
            ' users without Update rights.
            Verify()

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.OrderManagement) Then
                ShowOrderRequestDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "edit Orders."), MsgBoxStyle.OkOnly, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim translator As New Translator
        Try
            Verify()
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.OrderManagement) Then
                ' The confirmation names the supplier and order date, and No is the default
                ' button.
                If MsgBox(mResourceManager.GetString(10494D).Replace("{ExternalVendor}", mOrderRequestListItem.ExternalVendorName).Replace("{Order Date}", mOrderRequestListItem.OrderDate), MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then

                    ' Pending orders are deleted on the server; any other status is loaded in
                    ' full, marked with CancelOrderCode and saved, so it stays stored as
                    ' cancelled.
                    If mOrderRequestListItem.StatusCode = PendingOrderCode Then
                        ServiceInstance.InventoryServices().DeleteOrderRequest(mOrderRequestListItem.OrderRequestId)
                    Else
                        Dim orderRequest As New OrderRequest
                        Dim orderRequestXML As String

                        translator.fromXML(ServiceInstance.InventoryServices.GetOrder(mOrderRequestListItem.OrderRequestId), orderRequest)
                        orderRequest.StatusCode = CancelOrderCode

                        orderRequestXML = String.Empty
                        translator.toXML(orderRequest, orderRequestXML)
                        ServiceInstance.InventoryServices().SaveOrderRequest(orderRequestXML)
                    End If

                    ' The row is removed from the local list instead of searching again, so the
                    ' grid matches the server without another call.
                    mOrderRequestListItems.Remove(mOrderRequestListItem)
                    ' Selects the row above the deleted one: deleting row 3 shows row 2, and
                    ' deleting row 0 keeps row 0; an emptied list takes DisplayGridData's empty
                    ' branch.
                    DisplayGridData(IIf(dgOrderRequests.CurrentCell.RowNumber > 0, dgOrderRequests.CurrentCell.RowNumber - 1, 0))
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "delete Orders."), MsgBoxStyle.OkOnly, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrintOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintOrder.Click
        Me.Cursor = Cursors.WaitCursor
        Dim translator As New Translator
        Dim shownItem As OrderRequestListItem = Nothing
        Dim gridRefreshed As Boolean = False

        Try
            ' Print rights are checked before Verify, so users without them get the permission
            ' message even with nothing selected.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Print, FeatureTypeEnum.OrderManagement) Then
                Dim CompleteOrder As frmCompleteOrder
                Dim pendingOrder As OrderRequest
                Dim OrderRequestXML As String
                Dim orderItem As OrderItem

                Verify()

                'If pending ask for the Bin Code
                If mOrderRequestListItem.StatusCode = PendingOrderCode Then
                    CompleteOrder = New frmCompleteOrder
                    If CompleteOrder.ShowDialog = DialogResult.Yes Then
                        pendingOrder = New OrderRequest
                        translator.fromXML(ServiceInstance.InventoryServices().GetOrder(mOrderRequestListItem.OrderRequestId), pendingOrder)
                        ' The order becomes approved and each of its items is reset to Pending
                        ' with today's date before the whole order is saved.
                        pendingOrder.StatusCode = ApprovedOrderCode

                        'Modify orderitem Status and Date.
                        For Each orderItem In pendingOrder.OrderItems
                            orderItem.StatusCode = OrderItemStatusTypeEnum.Pending
                            orderItem.StatusDate = Today.Date
                        Next

                        OrderRequestXML = String.Empty
                        translator.toXML(pendingOrder, OrderRequestXML)
                        ServiceInstance.InventoryServices().SaveOrderRequest(OrderRequestXML)

                        ' The grid is rebound to the new results, while mOrderRequestListItem is
                        ' kept on the order chosen before this search, so the report below prints
                        ' that order.
                        Dim approvedItem As OrderRequestListItem = mOrderRequestListItem
                        SearchOrders()
                        DisplayGridData(Math.Min(dgOrderRequests.CurrentCell.RowNumber, Math.Max(mOrderRequestListItems.Count - 1, 0)))
                        shownItem = mOrderRequestListItem
                        gridRefreshed = True
                        mOrderRequestListItem = approvedItem
                    End If
                End If
                ' Runs for every status, and after a refresh it still prints the approved order
                ' because mOrderRequestListItem was restored above.
                OrderFormReport()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "Print Order."), MsgBoxStyle.OkOnly, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' After an approval, the selection is reset to the row the refreshed grid shows, even
            ' if printing failed, so later actions act on what the user sees.
            If gridRefreshed Then
                mOrderRequestListItem = shownItem
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmManageOrders_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' References are dropped on close so the order list and resource manager are not held by
        ' the closed form.
        mOrderRequestListItems = Nothing
        mResourceManager = Nothing
    End Sub

    Private Sub dgOrderRequests_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgOrderRequests.DoubleClick

    End Sub

#End Region

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ClearHalo()

            SearchOrders()
            ' A new search always selects the first row.
            DisplayGridData(0)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ClearHalo()

            ' Empty pickers hold DBNull, so the next search sends Date.MinValue for both dates.
            uccFromDate.Value = System.DBNull.Value
            uccToDate.Value = System.DBNull.Value
            cboSupplier.SelectedIndex = -1

            ' Clearing both fields makes IsItemSelectedInGrid return False, so any order action
            ' fails Verify until a new search.
            mOrderRequestListItems = Nothing
            mOrderRequestListItem = Nothing
            dgOrderRequests.DataSource = Nothing

            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnPrintOrder.Enabled = False
            btnCancelOrder.Enabled = False

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            uccFromDate.Focus()
        End Try
    End Sub

    Private Sub btnCancelOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelOrder.Click
        Me.Cursor = Cursors.WaitCursor
        Dim translator As New Translator
        Dim frm As frmCancelOrder
        Dim orderRequest As OrderRequest
        Dim orderRequestXML As String
        Dim orderItem As OrderItem

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.OrderManagement) Then
                ' Verify runs after the permission check, so users without Update rights get the
                ' permission message first.
                Verify()
                frm = New frmCancelOrder
                orderRequest = New OrderRequest
                ' The full order is loaded and given to the cancel dialog; the dialog's
                ' OrderRequest is read back after OK and is the object saved.
                translator.fromXML(ServiceInstance.InventoryServices().GetOrder(mOrderRequestListItem.OrderRequestId), orderRequest)
                frm.OrderRequest = orderRequest
                If frm.ShowDialog = DialogResult.OK Then
                    orderRequest = frm.OrderRequest
                    For Each orderItem In orderRequest.OrderItems
                        ' Each item of the order is marked Cancel with today's date before saving.
                        orderItem.StatusCode = OrderItemStatusTypeEnum.Cancel
                        orderItem.StatusDate = Today.Date
                    Next

                    orderRequestXML = String.Empty
                    ' A new translator is made for serializing the order from the dialog.
                    translator = New Translator
                    translator.toXML(frm.OrderRequest, orderRequestXML)
                    ServiceInstance.InventoryServices().SaveOrderRequest(orderRequestXML)
                    SearchOrders()
                    ' After a cancel the grid reloads from the server and goes back to its first
                    ' row.
                    DisplayGridData(0)
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "Cancel Orders."), MsgBoxStyle.OkOnly, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgOrderRequests_SelectionChanged() Handles dgOrderRequests.SelectionChanged
        ' The grid is bound to the sorted collection, so the current row number indexes the same
        ' item in mOrderRequestListItems; the button states are then reset for its status.
        mOrderRequestListItem = mOrderRequestListItems.Item(dgOrderRequests.CurrentCell.RowNumber)
        IsOrderClosed()
    End Sub

End Class
End Namespace
