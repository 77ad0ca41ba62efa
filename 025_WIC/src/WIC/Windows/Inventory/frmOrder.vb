' Runs a modal dialog for one inventory order request: building it from a supplier and items,
' approving and printing it, receiving its items and cancelling it. The Load handler calls
' Initialize. Initialize binds the supplier list and the grid layout and, in Update mode, fetches
' the order as XML into mOrderRequest. DisplayGridData then redraws the grid from
' mOrderRequest.OrderItems and enables buttons according to the order's status code. Item add,
' edit, receive and cancel work goes through child dialogs, after which the in-memory request is
' replaced or patched and the grid is redrawn. mOrderItem tracks the item under the grid cursor
' and is shared by the edit, delete and receive paths.
#Region "Imports"
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports System.Security.Principal
Imports System.Windows.Forms.Form
Imports WIC.Shared.Security
Imports WIC.FoodInstruments
Imports WIC.Inventory
Imports WIC.Security
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Common
#End Region

Namespace WIC.Windows.Inventory


    ''' <summary>
    ''' FormMode and OrderRequestId must be set before the form loads, because Initialize reads both
    ''' from the Load handler. IsOrderModified reports whether any item or status change was made
    ''' while the dialog was open.
    ''' </summary>
    Public Class frmOrder

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()
        End Sub

#Region "Constants"

        ''' <summary>
        ''' Used as the window caption, which is also passed as the caption to every HandleException
        ''' and MsgBox call.
        ''' </summary>
        Const Title As String = "Order"

        'The following constants are used by the Data Grids.  These need to be changed to suit you specific table
        Private Const TableMappingName As String = "OrderItems"
        ''' <summary>
        ''' Each column name appears in both the DataGridTableStyle built in LoadGridLayout and the
        ''' DataTable columns, so the style can bind to the table by name; renaming one side alone
        ''' would leave that grid column empty.
        ''' </summary>
        Private Const ItemColumnName As String = "ProductName"
        Private Const ItemColumnHeading As String = "Item"
        Private Const ItemColumnWidth As Int32 = 350

        Private Const QuantityColumnName As String = "Quantity"
        Private Const QuantityColumnHeading As String = "Quantity Ordered|"
        Private Const QuantityColumnWidth As Int32 = 95

        Private Const EstimatedCostColumnName As String = "EstimatedCost"
        Private Const EstimatedCostColumnHeading As String = "Extended Price|"
        Private Const EstimatedCostColumnWidth As Int32 = 95

        ' Order Status Codes
        Private Const PendingOrderCode As String = "01"
        ''' <summary>
        ''' OrderRequest.StatusCode is compared as a string against these codes. Pending allows
        ''' adding, editing and deleting items. Approved or PartialReceipt allow receiving. Only
        ''' Approved allows cancelling.
        ''' </summary>
        Private Const ApprovedOrderCode As String = "02"
        Private Const PartialReceiptCode As String = "04"
        Private Const ClosedOrderCode As String = "05"
        ''' <summary>
        ''' Shown before any items are loaded; DisplayGridData later writes the total in the same
        ''' "$#,##0.00" format.
        ''' </summary>
        Private Const ZeroValue As String = "$0.00"

#End Region

#Region "Member Variables"

        ''' <summary>
        ''' Update makes Initialize fetch an existing order by mOrderRequestId; any other mode
        ''' starts from a blank OrderRequest.
        ''' </summary>
        Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
        ''' <summary>
        ''' Key passed to GetOrder, GetOrderFormInfo and MarkFullItemReceived; for a new order it
        ''' stays 0 until btnAdd_Click copies the id from the request returned by the item dialog.
        ''' </summary>
        Private mOrderRequestId As Integer
        Private mIsOrderModified As Boolean
        ''' <summary>
        ''' Working copy of the order. Several paths replace it wholesale: the item dialog, the
        ''' cancel dialog and the XML returned by SaveOrderRequest.
        ''' </summary>
        Private mOrderRequest As WIC.Inventory.OrderRequest
        ''' <summary>
        ''' Item at the current grid row, set by DisplayGridData, the SelectionChanged handler and
        ''' the DoubleClick handler, and read by the edit, delete and receive paths.
        ''' </summary>
        Private mOrderItem As WIC.Inventory.OrderItem
        Private mResourceManager As WIC.Common.ResourceManager
        ''' <summary>
        ''' Display-only string copy of the items. Its rows line up index for index with
        ''' mOrderRequest.OrderItems after the sort in DisplayGridData, so a grid row number
        ''' addresses both.
        ''' </summary>
        Private mDataTable As DataTable
        Private AuthenticationManager As New WIC.Shared.Security.AuthenticationManager
        ''' <summary>
        ''' Field initializers run when the form is constructed, so this name is captured once and
        ''' later passed as the USERNAME report parameter.
        ''' </summary>
        Private mStaffMember As String = AuthenticationManager.CurrentUser.FullName

#End Region

#Region "Properties"

        Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
            Get
                Return mFormMode
            End Get

            Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
                mFormMode = Value
            End Set
        End Property

        Public Property OrderRequestId() As Integer
            Get
                Return mOrderRequestId
            End Get

            Set(ByVal Value As Integer)
                mOrderRequestId = Value
            End Set
        End Property

        Public Property IsOrderModified() As Boolean
            Get
                Return mIsOrderModified
            End Get

            Set(ByVal Value As Boolean)
                mIsOrderModified = Value
            End Set
        End Property

#End Region

#Region "Private Methods"

        ''' <summary>
        ''' Fetches the supplier list as XML, deserializes it, sorts it by name and binds it to the
        ''' combo box with ExternalVendorId as the value. When the list is empty the combo box is
        ''' not rebound at all.
        ''' </summary>
        Private Sub LoadSuppliers()
            Dim Translator As New DRALENIA.BPDS.DataAccess.Translator

            Try
                Dim Vendors As ExternalVendors

                Try
                    Vendors = New ExternalVendors

                    Translator.fromXML(ServiceInstance.InventoryServices.GetSuppliers, Vendors)

                    If Vendors.Count > 0 Then
                        Vendors.Sort("Name", SortDirection.Ascending)

                        With cboSupplier
                            .DisplayMember = "Name"
                            .ValueMember = "ExternalVendorId"
                            .DataSource = Vendors
                            ' Leaves no supplier chosen, so Verify reports the supplier as missing
                            ' until the user picks one or Initialize sets SelectedValue.
                            .SelectedIndex = -1
                        End With
                    End If
                Catch TopLevelExceptionVariable As Exception
                    Throw TopLevelExceptionVariable
                End Try
            Finally
                Translator = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' The order of steps matters: suppliers must be bound before SelectedValue can match the
        ''' order's vendor, and LoadGridLayout must create mDataTable before DisplayGridData fills
        ''' it.
        ''' </summary>
        Private Sub Initialize()
            Dim Translator As New DRALENIA.BPDS.DataAccess.Translator

            Try
                mResourceManager = New WIC.Common.ResourceManager()

                Me.Icon = mResourceManager.GetIcon(4139D)
                Me.Text = Title

                LoadSuppliers()
                LoadGridLayout()

                lblTotalOrderValue.Text = ZeroValue

                ' A blank request for Add mode; in Update mode fromXML fills this same instance.
                mOrderRequest = New OrderRequest

                If mFormMode = FormModeTypeEnum.Update Then 'Edit order

                    Translator.fromXML(ServiceInstance.InventoryServices.GetOrder(mOrderRequestId), mOrderRequest)

                    lblOrderNoValue.Text = mOrderRequestId.ToString
                    uccOrderDate.Value = mOrderRequest.OrderDate
                    ' Matches against ValueMember ExternalVendorId, so the order's vendor is
                    ' selected if it is still in the supplier list.
                    cboSupplier.SelectedValue = mOrderRequest.ExternalVendorId

                    ' Row 0 is selected first, which also sets mOrderItem when the order has
                    ' items.
                    Me.DisplayGridData(0)
                    ' An existing order can always be printed; the empty-items branch of
                    ' DisplayGridData leaves this button untouched.
                    btnPrintOrder.Enabled = True
                End If
            Catch TopLevelExceptionVariable As Exception
                Throw TopLevelExceptionVariable
            Finally
                Translator = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' All three DataTable columns are strings because DisplayGridData stores preformatted
        ''' text. Sorting is turned off so grid row order always equals OrderItems order, which the
        ''' row-index lookups throughout the form rely on.
        ''' </summary>
        Private Sub LoadGridLayout()
            Dim TableStyle As New DataGridTableStyle

            Try
                TableStyle.RowHeadersVisible = False
                TableStyle.MappingName = TableMappingName
                TableStyle.AllowSorting = False

                'Columns
                WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(TableStyle, ItemColumnName, ItemColumnHeading, ItemColumnWidth, "", HorizontalAlignment.Left, False)
                WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(TableStyle, QuantityColumnName, QuantityColumnHeading, QuantityColumnWidth, "", HorizontalAlignment.Right, False)
                WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(TableStyle, EstimatedCostColumnName, EstimatedCostColumnHeading, EstimatedCostColumnWidth, "", HorizontalAlignment.Right, False)

                dgOrderItems.TableStyles.Add(TableStyle)
                dgOrderItems.AllowNavigation = False

                mDataTable = New DataTable()
                mDataTable.TableName = TableMappingName

                mDataTable.Columns.Add(New DataColumn(ItemColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(QuantityColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(EstimatedCostColumnName, Type.GetType("System.String")))
            Catch TopLevelExceptionVariable As Exception
                Throw TopLevelExceptionVariable
            Finally
                TableStyle = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Rebuilds the grid from the in-memory items and recomputes the order total. rowIndex
        ''' chooses the row to select and becomes mOrderItem, so it must lie in 0..Count-1 whenever
        ''' items exist.
        ''' </summary>
        Private Sub DisplayGridData(ByVal rowIndex As Integer)
            Dim DataRow As DataRow
            Dim OrderItem As OrderItem
            Dim sum As Decimal

            Try
                ' The grid is detached first. It is only rebound when items exist, so an empty
                ' order leaves DataSource as Nothing, which the DoubleClick handler checks.
                dgOrderItems.DataSource = Nothing

                If mOrderRequest.OrderItems.Count > 0 Then

                    ' Sorting by OrderItemId gives a stable order, so the same index picks the
                    ' same item after every redraw.
                    mOrderRequest.OrderItems.Sort("OrderItemId", SortDirection.Ascending)

                    mDataTable.Rows.Clear()

                    For Each OrderItem In mOrderRequest.OrderItems
                        DataRow = mDataTable.NewRow()
                        With OrderItem
                            ' Each row calls GetProductDescription, which fetches the full product
                            ' list from the service once per item.
                            DataRow(0) = GetProductDescription(.ProductId)
                            DataRow(1) = .Quantity
                            ' For example, an EstimatedCost of 1234.5 is shown as "1,234.50".
                            DataRow(2) = .EstimatedCost.ToString("#,##0.00")
                            ' The total adds the unrounded costs, so items of 10.005 and 5 give
                            ' 15.005, shown as "$15.01".
                            sum += .EstimatedCost()
                        End With
                        mDataTable.Rows.Add(DataRow)
                    Next

                    mDataTable.DefaultView.AllowNew = False
                    dgOrderItems.DataSource = mDataTable.DefaultView
                    dgOrderItems.Select(rowIndex)

                    ' Keeps mOrderItem pointing at the same entry that Select just highlighted.
                    mOrderItem = mOrderRequest.OrderItems(rowIndex)

                    btnAdd.Enabled = mOrderRequest.StatusCode = PendingOrderCode
                    btnEdit.Enabled = mOrderRequest.StatusCode = PendingOrderCode
                    btnDelete.Enabled = mOrderRequest.StatusCode = PendingOrderCode
                    btnReceiveItem.Enabled = ((mOrderRequest.StatusCode = ApprovedOrderCode) Or (mOrderRequest.StatusCode = PartialReceiptCode))
                    btnReceiveAllItems.Enabled = ((mOrderRequest.StatusCode = ApprovedOrderCode) Or (mOrderRequest.StatusCode = PartialReceiptCode))
                    btnCancelOrder.Enabled = (mOrderRequest.StatusCode = ApprovedOrderCode)
                    btnPrintOrder.Enabled = True
                    ' Once an order has items, the supplier is locked.
                    cboSupplier.Enabled = False
                    btnAddSupplier.Enabled = False
                Else
                    ' With no items there is nothing to edit, delete or receive, and the supplier
                    ' can be chosen again.
                    mOrderItem = Nothing

                    btnAdd.Enabled = (mOrderRequest.StatusCode = PendingOrderCode)
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                    btnReceiveItem.Enabled = False
                    btnReceiveAllItems.Enabled = False
                    btnCancelOrder.Enabled = False
                    cboSupplier.Enabled = True
                    btnAddSupplier.Enabled = True
                End If

                ' For an empty order sum is still 0, so the label reads "$0.00".
                lblTotalOrderValue.Text = sum.ToString("$#,##0.00")
            Catch TopLevelExceptionVariable As Exception
                Throw TopLevelExceptionVariable
            End Try
        End Sub

        ''' <summary>
        ''' Returns True as soon as any index from 0 to Count-1 reports selected in the grid. It
        ''' returns False for an empty list or a Nothing list.
        ''' </summary>
        Private Function IsItemSelectedInGrid() As Boolean
            Dim rowIndex As Integer
            Dim result As Boolean = False

            Try
                If mOrderRequest.OrderItems IsNot Nothing Then
                    For rowIndex = 0 To mOrderRequest.OrderItems.Count - 1
                        If dgOrderItems.IsSelected(rowIndex) Then
                            result = True
                            Exit For
                        End If
                    Next
                End If

                Return result
            Catch TopLevelExceptionVariable As Exception
                Throw TopLevelExceptionVariable
            End Try
        End Function

        ''' <summary>
        ''' Collects every missing-field error into a Rules list. The Finally block then throws one
        ''' FormVerificationException, so an unexpected exception during checking is also reported
        ''' as a validation error rather than escaping on its own.
        ''' </summary>
        Private Sub Verify()
            Dim ValidationErrors As New Rules

            Try
                ClearHalo()

                ' The date control reports an empty value as DBNull; LoadOrder's CDate depends on
                ' this check having passed.
                If uccOrderDate.Value Is DBNull.Value Then
                    ValidationErrors.Add(Rule.LevelTypeEnum.Error, _
                                        mResourceManager.GetString(10032D).Replace("{Control Label}", lblDate.Text), _
                                        "", _
                                        CType(uccOrderDate.Tag, String))
                End If

                ' The check is on the text only; LoadOrder then converts SelectedValue to an
                ' Integer.
                If cboSupplier.Text.Equals(String.Empty) Then
                    ValidationErrors.Add(Rule.LevelTypeEnum.Error, _
                                        mResourceManager.GetString(10032D).Replace("{Control Label}", lblSupplier.Text), _
                                        "", _
                                        CType(cboSupplier.Tag, String))
                End If

            Catch Exception As Exception
                ValidationErrors.Add(Rule.LevelTypeEnum.Error, Exception.Message, "", "")
            Finally
                If ValidationErrors.Count > 0 Then
                    Throw New FormVerificationException(ValidationErrors)
                End If

            End Try
        End Sub

        ''' <summary>
        ''' Fetches the whole product list, filters it to ProductId, and returns the first match's
        ''' description. It returns an empty string when no product matches.
        ''' </summary>
        Private Function GetProductDescription(ByVal productId As Integer) As String
            Dim Translater As New DRALENIA.BPDS.DataAccess.Translator
            Dim Filters As New Filters

            Try
                Dim productDescription As String = String.Empty
                Dim _product As ProductListItems

                Try
                    _product = New ProductListItems

                    Translater.fromXML(ServiceInstance.InventoryServices.GetProducts, _product)

                    Filters.Add(New Filter("ProductId", OperatorType.Equal, productId), ComparerType.And)
                    _product = _product.Search(Filters)

                    If _product.Count > 0 Then
                        productDescription = _product.Item(0).ProductDescription
                    End If

                    Return productDescription
                Catch TopLevelExceptionVariable As Exception
                    Throw TopLevelExceptionVariable
                End Try
            Finally
                Filters = Nothing
                Translater = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Edits mOrderItem in place. On OK the returned item is written back at the grid's current
        ''' row number, which relies on grid rows and OrderItems sharing one order, and the grid is
        ''' redrawn on that same row.
        ''' </summary>
        Private Sub ShowOrderItemDialog()
            Dim OrderItemForm As frmOrderItem

            OrderItemForm = New frmOrderItem
            With OrderItemForm
                .FormMode = WIC.Windows.Common.FormModeTypeEnum.Update
                .OrderItem = mOrderItem
                .OrderRequest = mOrderRequest

                If .ShowDialog = DialogResult.OK Then
                    mIsOrderModified = True
                    mOrderRequest.OrderItems(dgOrderItems.CurrentCell.RowNumber) = .OrderItem
                    DisplayGridData(dgOrderItems.CurrentCell.RowNumber)
                End If
            End With
        End Sub

        ''' <summary>
        ''' Copies the header fields from the controls into mOrderRequest without saving, creating
        ''' the request or its item list if missing. Callers run Verify first so the date and
        ''' supplier conversions have values.
        ''' </summary>
        Private Sub LoadOrder()
            Dim Translator As New DRALENIA.BPDS.DataAccess.Translator

            Try

                If mOrderRequest Is Nothing Then
                    mOrderRequest = New OrderRequest
                End If

                If mOrderRequest.OrderItems Is Nothing Then
                    mOrderRequest.OrderItems = New OrderItems
                End If

                With mOrderRequest
                    .OrderDate = CDate(uccOrderDate.Value)
                    ' Parses the total label back to a number: "$1,234.50" loses its commas and
                    ' dollar sign to become "1234.50", and Val returns 1234.5.
                    .OrderAmount = Val((lblTotalOrderValue.Text.Replace(",", "")).Replace("$", ""))
                    .ExternalVendorId = CType(cboSupplier.SelectedValue, Integer)
                    .OrderedBy = ApplicationManager.CurrentStaffMember.Identity.Name
                End With

            Catch TopLevelExceptionVariable As Exception
                Throw TopLevelExceptionVariable
            Finally
                Translator = Nothing
            End Try
        End Sub



        ''' <summary>
        ''' Asks for print confirmation, then fetches the stored order form by mOrderRequestId, so
        ''' the order must already have an id. It builds twelve named report parameters and sends
        ''' one portrait, non-duplex copy to the laser printer.
        ''' </summary>
        Private Sub OrderFormReport()
            Dim frmPrintForm As New frmPrintOrder()
            Dim OrderForm As New OrderFormInfo()
            Dim xml As String
            Dim temp As New WIC.Reporting.ReportParameter
            Dim orderFormReportParameters() As WIC.Reporting.ReportParameter
            Dim Translater As New DRALENIA.BPDS.DataAccess.Translator


            Try
                If frmPrintForm.ShowDialog = DialogResult.OK Then

                    xml = ServiceInstance.InventoryServices.GetOrderFormInfo(mOrderRequestId)

                    Translater.fromXML(xml, OrderForm)

                    ' Equivalent to a 12-element ReportParameter array, with temp used only for
                    ' its type; adding a parameter means changing this size as well.
                    orderFormReportParameters = CType(System.Array.CreateInstance(temp.GetType(), 12), WIC.Reporting.ReportParameter())

                    orderFormReportParameters(0) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(0).Name = "parReportTitle"
                    orderFormReportParameters(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

                    orderFormReportParameters(1) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(1).Name = "parOrderDate"
                    orderFormReportParameters(1).Value = OrderForm.OrderRequest.OrderDate

                    orderFormReportParameters(2) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(2).Name = "parOrderNumber"
                    orderFormReportParameters(2).Value = OrderForm.OrderRequest.OrderRequestId

                    orderFormReportParameters(3) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(3).Name = "parSupplierName"
                    orderFormReportParameters(3).Value = OrderForm.Supplier.Name

                    orderFormReportParameters(4) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(4).Name = "parSupplierAddress1"
                    orderFormReportParameters(4).Value = OrderForm.Supplier.MailingAddress1

                    orderFormReportParameters(5) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(5).Name = "parSupplierAddress2"
                    orderFormReportParameters(5).Value = OrderForm.Supplier.MailingAddress2

                    orderFormReportParameters(6) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(6).Name = "parSupplierCity"
                    orderFormReportParameters(6).Value = OrderForm.Supplier.MailingCity

                    orderFormReportParameters(7) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(7).Name = "parSupplierState"
                    orderFormReportParameters(7).Value = OrderForm.Supplier.MailingStateCode

                    orderFormReportParameters(8) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(8).Name = "parSupplierZip"
                    orderFormReportParameters(8).Value = OrderForm.Supplier.MailingZipCode

                    orderFormReportParameters(9) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(9).Name = "parSupplierTelephone"
                    orderFormReportParameters(9).Value = OrderForm.Supplier.Telephone

                    orderFormReportParameters(10) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(10).Name = "parSupplierContactName"
                    orderFormReportParameters(10).Value = OrderForm.Supplier.ContactName

                    orderFormReportParameters(11) = New WIC.Reporting.ReportParameter()
                    orderFormReportParameters(11).Name = "USERNAME"
                    orderFormReportParameters(11).Value = mStaffMember

                    ' Send the report to the printer
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New OrderFormReportDefinition(OrderForm.OrderItemReportListItems, orderFormReportParameters), WIC.Shared.Settings.PrinterType.Laser, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.None)

                End If
            Catch TopLevelExceptionVariable As Exception
                Throw TopLevelExceptionVariable
            Finally
                OrderForm = Nothing
                temp = Nothing
                orderFormReportParameters = Nothing
                Translater = Nothing
            End Try
        End Sub

#End Region

#Region "Event Handlers"

        ''' <summary>
        ''' Errors from Initialize are shown through HandleException instead of stopping the form
        ''' from opening.
        ''' </summary>
        Private Sub frmManageOrders_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.Cursor = Cursors.WaitCursor

            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICInventory, HelpIntegration.MainExecutableModeEnum.Admin)

            Try
                Initialize()
            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
            Me.Cursor = Cursors.WaitCursor

            Try
                ' Setting DialogResult closes the modal form. Cancel is returned on every path, so
                ' callers learn about changes from IsOrderModified.
                Me.DialogResult = DialogResult.Cancel
            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Needs Update permission on order items. Verify and LoadOrder run first so the item
        ''' dialog receives a request whose header already holds the date, supplier and total.
        ''' </summary>
        Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
            Me.Cursor = Cursors.WaitCursor

            Try
                Dim OrderItemForm As frmOrderItem

                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.OrderItem) Then
                    Verify()
                    LoadOrder()

                    'Open Modal dialog
                    OrderItemForm = New frmOrderItem

                    With OrderItemForm
                        .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                        .OrderRequest = mOrderRequest

                        If .ShowDialog() = DialogResult.OK Then
                            ' The request returned by the dialog is adopted and its OrderRequestId
                            ' copied, so a new order shows its number from here on.
                            mOrderRequest = .OrderRequest
                            mOrderRequestId = mOrderRequest.OrderRequestId
                            lblOrderNoValue.Text = mOrderRequestId.ToString
                            mIsOrderModified = True
                            ' The new item is appended locally; the next DisplayGridData sort by
                            ' OrderItemId decides its row.
                            mOrderRequest.OrderItems.Add(.OrderItem)
                            DisplayGridData(dgOrderItems.CurrentCell.RowNumber)
                        End If
                    End With
                Else
                    ' The resource message's "#MSG#" placeholder is filled with the action that
                    ' was refused.
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "add order items."), MsgBoxStyle.OkOnly, Me.Text)
                End If
            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' A missing grid selection raises FormVerificationException, which HandleException
        ''' displays. Only after that does the permission check run, then Verify and LoadOrder
        ''' refresh the header before the edit dialog opens.
        ''' </summary>
        Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
            Me.Cursor = Cursors.WaitCursor
            Dim FieldMissing As New Rules

            Try
                ClearHalo()

                'Validate that a row has been selected
                If Not IsItemSelectedInGrid() Then
                    FieldMissing.Add(Rule.LevelTypeEnum.Error, _
                          mResourceManager.GetString(10041D).Replace("{Control Label}", grpOrderItems.Text), _
                          "", _
                         CType(dgOrderItems.Tag, String))
                    Throw New FormVerificationException(FieldMissing)
                End If

                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.OrderItem) Then
                    Verify()
                    LoadOrder()
                    ShowOrderItemDialog()
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "edit Order Items."), MsgBoxStyle.OkOnly, Me.Text)
                End If
            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Deletes mOrderItem after confirmation. The service delete runs before the local Remove,
        ''' so a failing call leaves the in-memory list as it was.
        ''' </summary>
        Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
            Me.Cursor = Cursors.WaitCursor
            Dim Translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim FieldMissing As New Rules

            Try
                ClearHalo()

                'checks if a row in the Grid is selected
                If Not IsItemSelectedInGrid() Then
                    FieldMissing.Add(Rule.LevelTypeEnum.Error, _
                          mResourceManager.GetString(10041D).Replace("{Control Label}", grpOrderItems.Text), _
                          "", _
                         CType(dgOrderItems.Tag, String))
                    Throw New FormVerificationException(FieldMissing)
                End If

                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.OrderItem) Then
                    ' The confirmation text takes the item name from the grid row and the quantity
                    ' from mOrderItem, filling the "{Item}" and "{Quantity Ordered}" placeholders.
                    If MsgBox(mResourceManager.GetString(10495D).Replace("{Item}", mDataTable.Rows.Item(dgOrderItems.CurrentRowIndex).Item(ItemColumnName)).Replace("{Quantity Ordered}", mOrderItem.Quantity), MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                        Dim xml As String = String.Empty
                        Translator.toXML(mOrderItem, xml)
                        ServiceInstance.InventoryServices.DeleteOrderItem(xml)
                        mOrderRequest.OrderItems.Remove(mOrderItem)
                        ' Selects the row above the deleted one: deleting at row 3 selects row 2,
                        ' and deleting at row 0 stays at 0. When the list becomes empty
                        ' DisplayGridData takes its empty branch.
                        DisplayGridData(IIf(dgOrderItems.CurrentCell.RowNumber > 0, dgOrderItems.CurrentCell.RowNumber - 1, 0))
                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "delete Order Items."), MsgBoxStyle.OkOnly, Me.Text)
                End If

            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Translator = Nothing
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Needs Print permission. A pending order can first be approved. The order is then printed
        ''' whatever its status, and the form closes with Cancel.
        ''' </summary>
        Private Sub btnPrintOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintOrder.Click
            Me.Cursor = Cursors.WaitCursor
            Dim Translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim completeForm As frmCompleteOrder
            Dim xml As String
            Dim orderItem As OrderItem

            Try
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Print, FeatureTypeEnum.OrderItem) Then
                    If mOrderRequest.StatusCode = PendingOrderCode Then
                        completeForm = New frmCompleteOrder()
                        ' On Yes, the order becomes Approved and each item becomes Active with
                        ' today's date before the whole request is saved.
                        If completeForm.ShowDialog = DialogResult.Yes Then
                            mOrderRequest.StatusCode = ApprovedOrderCode

                            For Each orderItem In mOrderRequest.OrderItems()
                                orderItem.StatusCode = OrderItemStatusTypeEnum.Active
                                orderItem.StatusDate = Today.Date
                            Next

                            xml = String.Empty
                            Translator.toXML(mOrderRequest, xml)
                            Try
                                xml = ServiceInstance.InventoryServices.SaveOrderRequest(xml)
                            Catch
                                ' A failed save puts the order's status code back to Pending
                                ' before the exception is rethrown to the outer handler.
                                mOrderRequest.StatusCode = PendingOrderCode
                                Throw
                            End Try
                            ' The item list is reset to an empty collection before fromXML fills
                            ' the request from the service response.
                            mOrderRequest.OrderItems = New OrderItems
                            Translator.fromXML(xml, mOrderRequest)

                            Me.DisplayGridData((dgOrderItems.CurrentRowIndex))
                        End If

                        completeForm.Dispose()
                    End If

                    OrderFormReport()
                    Me.DialogResult = DialogResult.Cancel
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "Print Order."), MsgBoxStyle.OkOnly, Me.Text)
                End If

            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Drops the form's references to the order, current item and resource manager when it
        ''' closes.
        ''' </summary>
        Private Sub frmManageOrders_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
            mOrderRequest = Nothing
            mResourceManager = Nothing
            mOrderItem = Nothing
        End Sub

        ''' <summary>
        ''' Opens the edit dialog only while btnEdit is enabled, which DisplayGridData allows only
        ''' for a pending order with items. A Nothing DataSource means no items are bound.
        ''' </summary>
        Private Sub dgOrderItems_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgOrderItems.DoubleClick
            Me.Cursor = Cursors.WaitCursor

            Try
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.OrderItem) Then
                    If Not dgOrderItems.DataSource Is Nothing Then
                        mOrderItem = mOrderRequest.OrderItems(dgOrderItems.CurrentCell.RowNumber)

                        If btnEdit.Enabled Then
                            ShowOrderItemDialog()
                        End If
                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "edit Order Items."), MsgBoxStyle.OkOnly, Me.Text)
                End If
            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Passes the grid row's item name and mOrderItem to the receive dialog. When the dialog
        ''' reports a zero balance, the receive and cancel buttons are disabled; the grid itself is
        ''' not redrawn here.
        ''' </summary>
        Private Sub btnReceiveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceiveItem.Click
            Me.Cursor = Cursors.WaitCursor
            Dim Translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim FieldMissing As New Rules

            Try
                ClearHalo()

                'checks if a row in the Grid is selected
                If Not IsItemSelectedInGrid() Then
                    FieldMissing.Add(Rule.LevelTypeEnum.Error, _
                          mResourceManager.GetString(10041D).Replace("{Control Label}", grpOrderItems.Text), _
                          "", _
                         CType(dgOrderItems.Tag, String))
                    Throw New FormVerificationException(FieldMissing)
                End If


                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.OrderItem) Then
                    Dim markItemReceived As New frmMarkItemRecieved

                    With markItemReceived
                        .ProductDescription = CType(mDataTable.Rows.Item(dgOrderItems.CurrentRowIndex).Item(ItemColumnName), String)
                        .OrderItem = mOrderItem

                        If markItemReceived.ShowDialog = DialogResult.OK Then
                            If .IsZeroBalance Then
                                mIsOrderModified = True
                                btnCancelOrder.Enabled = False
                                btnReceiveAllItems.Enabled = False
                                btnReceiveItem.Enabled = False
                            End If

                            mIsOrderModified = True
                        End If
                    End With
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "receive Order Items."), MsgBoxStyle.OkOnly, Me.Text)
                End If

            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                FieldMissing = Nothing
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' After a supplier is added, the list is reloaded from the service and the new supplier is
        ''' selected by its ExternalVendorId.
        ''' </summary>
        Private Sub btnAddSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSupplier.Click
            Me.Cursor = Cursors.WaitCursor

            Try
                Dim SupplierForm As frmSupplier

                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.SupplierManagement) Then
                    SupplierForm = New frmSupplier
                    With SupplierForm
                        .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add

                        If .ShowDialog = DialogResult.OK Then
                            LoadSuppliers()
                            cboSupplier.SelectedValue = .ExternalVendor.ExternalVendorId
                        End If
                    End With
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "add a Supplier."), MsgBoxStyle.OkOnly, Me.Text)
                End If
            Catch exception As Exception
                HandleException(exception, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Marks every item received in one service call, using the order id, the date and the
        ''' food-funds flag chosen in the dialog, then disables the further receive and cancel
        ''' actions.
        ''' </summary>
        Private Sub btnReceiveAllItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceiveAllItems.Click
            Me.Cursor = Cursors.WaitCursor

            Try
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.OrderItem) Then
                    Dim MarkAllItemsReceivedForm As New frmMarkAllItemsReceived

                    With MarkAllItemsReceivedForm
                        If .ShowDialog = DialogResult.OK Then

                            ServiceInstance.InventoryServices.MarkFullItemReceived(mOrderRequestId, .DateReceived, .UseFoodFunds)

                            mIsOrderModified = True
                            btnCancelOrder.Enabled = False
                            btnReceiveAllItems.Enabled = False
                            btnReceiveItem.Enabled = False
                        End If
                    End With
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "receive Order Items."), MsgBoxStyle.OkOnly, Me.Text)
                End If
            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' The request is serialized to originalXml before the cancel dialog opens, so a failed
        ''' save can rebuild mOrderRequest exactly as it was. Every item is then marked Cancelled
        ''' with today's date before saving.
        ''' </summary>
        Private Sub btnCancelOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelOrder.Click
            Me.Cursor = Cursors.WaitCursor
            Dim Translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim orderItem As OrderItem
            Dim xml As String

            Try
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.OrderItem) Then
                    Dim CancelOrderForm As New frmCancelOrder
                    Dim originalXml As String = String.Empty
                    Translator.toXML(mOrderRequest, originalXml)

                    CancelOrderForm.OrderRequest = mOrderRequest
                    If CancelOrderForm.ShowDialog = DialogResult.OK Then
                        mOrderRequest = CancelOrderForm.OrderRequest

                        For Each orderItem In mOrderRequest.OrderItems
                            orderItem.StatusCode = OrderItemStatusTypeEnum.Cancelled
                            orderItem.StatusDate = Today.Date
                        Next

                        xml = String.Empty
                        Translator.toXML(CancelOrderForm.OrderRequest, xml)
                        Try
                            xml = ServiceInstance.InventoryServices.SaveOrderRequest(xml)
                        Catch
                            Translator = New DRALENIA.BPDS.DataAccess.Translator
                            mOrderRequest = New OrderRequest
                            Translator.fromXML(originalXml, mOrderRequest)
                            ' After a failed save, mOrderItem is repointed into the rebuilt list
                            ' at the current grid row so it no longer refers to an object from the
                            ' discarded request.
                            mOrderItem = mOrderRequest.OrderItems(dgOrderItems.CurrentCell.RowNumber)
                            Throw
                        End Try
                        mOrderRequest.OrderItems = New OrderItems
                        Translator = New DRALENIA.BPDS.DataAccess.Translator
                        ' A fresh Translator is used for each fromXML call. On success the form
                        ' closes with Cancel and IsOrderModified set.
                        Translator.fromXML(xml, mOrderRequest)

                        mIsOrderModified = True
                        DialogResult = DialogResult.Cancel
                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "cancel Orders."), MsgBoxStyle.OkOnly, Me.Text)
                End If

            Catch Exception As Exception
                HandleException(Exception, Me.Text)
            Finally
                Translator = Nothing
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Keeps mOrderItem in step with the grid's current row.
        ''' </summary>
        Private Sub dgOrderItems_SelectionChanged() Handles dgOrderItems.SelectionChanged
            mOrderItem = mOrderRequest.OrderItems(dgOrderItems.CurrentCell.RowNumber)
        End Sub

#End Region

    End Class

End Namespace
