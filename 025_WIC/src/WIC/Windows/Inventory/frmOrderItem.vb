Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS
Imports WIC.Windows.Common
Imports WIC.Windows.Common.MessageBox
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Security
Imports WIC.Inventory
Imports WIC.LocalCache
Imports WIC.Shared.Security
Imports WIC.Common.UserMessage
Imports WIC.Windows.Forms

Namespace WIC.Windows.Inventory


''' <summary>
''' The form is used as a container to hold Order Item details.
''' </summary>
''' <remarks>
''' </remarks>
Public Class frmOrderItem

    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Constant value for the Title
    ''' </summary>
    ''' <remarks></remarks>
    Const Title As String = "Order Item"


    ''' <summary>
    ''' Constant value for the Product Status Code
    ''' </summary>
    ''' <remarks></remarks>
    Const ProductStatusCode As String = "A"

    ''' <summary>
    ''' Constant value for the pending order status
    ''' </summary>
    ''' <remarks></remarks>
    Const PendingOrderCode As String = "01"

    ''' <summary>
    ''' Constant value for the new order item status
    ''' </summary>
    ''' <remarks></remarks>
    Const NewOrderItemCode As String = "1"

    ''' <summary>
    ''' Constant value for the arithmetic exception error portion
    ''' </summary>
    ''' <remarks></remarks>
    Const ArithmeticException As String = "Arithmetic"

    ''' <summary>
    ''' The form mode of this detail page. This form is used for Add and Update.
    ''' </summary>
    ''' <remarks></remarks>
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum

    ''' <summary>
    ''' This object contains all of the Order Item related data.
    ''' </summary>
    ''' <remarks></remarks>
    Private mOrderItem As WIC.Inventory.OrderItem

    ''' <summary>
    ''' This object contains all of the Order Request related data.
    ''' </summary>
    ''' <remarks></remarks>
    Private mOrderRequest As WIC.Inventory.OrderRequest

    ''' <summary>
    ''' Resource manager 
    ''' </summary>
    ''' <remarks></remarks>
    Private mResourceManager As New WIC.Common.ResourceManager

    ''' <summary>
    ''' Order packaging items
    ''' </summary>
    ''' <remarks></remarks>
    Private mOrderPackagingItems As WIC.Inventory.OrderPackagingItems


    ''' <summary>
    '''     Gets or sets the form mode
    ''' </summary>
    ''' <value>
    '''     A form mode value
    ''' </value>
    ''' <remarks>
    ''' </remarks>
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    '''     Gets or sets the OrderItem Object
    ''' </summary>
    ''' <value>
    '''     An OrderItem Object
    ''' </value>
    ''' <remarks>
    ''' </remarks>
    Public Property OrderItem() As WIC.Inventory.OrderItem
        Get
            Return CType(mOrderItem, WIC.Inventory.OrderItem)
        End Get
        Set(ByVal Value As WIC.Inventory.OrderItem)
            mOrderItem = CType(Value, WIC.Inventory.OrderItem)
        End Set
    End Property

    ''' <summary>
    '''     Gets or sets the OrderRequest Object
    ''' </summary>
    ''' <value>
    '''     An OrderRequest Object
    ''' </value>
    ''' <remarks>
    ''' </remarks>
    Public Property OrderRequest() As WIC.Inventory.OrderRequest
        Get
            Return CType(mOrderRequest, WIC.Inventory.OrderRequest)
        End Get
        Set(ByVal Value As WIC.Inventory.OrderRequest)
            mOrderRequest = CType(Value, WIC.Inventory.OrderRequest)
        End Set
    End Property

    ''' <summary>
    '''      Binds product collection to the combo box product
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub LoadProducts()

        Dim products As New WIC.Inventory.ProductListItems
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try

            ' Detached while rebinding so that setting DataSource and SelectedIndex does not run
            ' LoadPackagings; the Finally block reattaches it even when loading fails.
            RemoveHandler cboProducts.SelectedIndexChanged, AddressOf cboProducts_SelectedIndexChanged
            ' Get product collection
            translator.fromXML(ServiceAgents.ServiceInstance.InventoryServices.GetProducts, products)

            If products.Count > 0 Then

                Dim product As WIC.Inventory.ProductListItem
                For Each product In products

                    Dim branch As WIC.Inventory.ProductListItem = product

                    ' The subclass use and type are appended so that the combo text and the sort
                    ' both include them.
                    branch.ProductName = product.ProductName & " " & product.SubclassUse & " " & product.SubclassType

                Next


                ' Sorted after the names are rebuilt, so the order follows the combined text.
                products.Sort("ProductName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                With cboProducts

                    .ValueMember = "ProductId"
                    .DisplayMember = "ProductName"
                    .DataSource = products
                    ' Nothing is preselected; Verify rejects an empty product.
                    .SelectedIndex = -1

                End With

            End If

        Catch ex As Exception

            'Dispatch errors to the calling procedure.
            Throw ex

        Finally

            'Cleanup these objects.
            products = Nothing
            translator = Nothing
            AddHandler cboProducts.SelectedIndexChanged, AddressOf cboProducts_SelectedIndexChanged
        End Try

    End Sub

    ''' <summary>
    '''      Binds collection of packaging to the combo box packaging
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub LoadPackagings(ByVal productId As Integer)

        Dim packagings As New WIC.Inventory.OrderPackagingItems
        Dim orderPackagingFilter As New DRALENIA.BPDS.DataAccess.Filters

        Try

            RemoveHandler cboPackaging.SelectedIndexChanged, AddressOf cboPackaging_SelectedIndexChanged

            ' Cleared first so that a product with no packaging leaves the combo empty instead of
            ' showing the previous product's list.
            cboPackaging.DataSource = Nothing

            orderPackagingFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("ProductId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, productId), DRALENIA.BPDS.DataAccess.ComparerType.[And])


            ' Filters the configurations already held in mOrderPackagingItems, which must be
            ' loaded before this runs; no service call is made here.
            packagings = mOrderPackagingItems.Search(orderPackagingFilter)

            If packagings.Count > 0 Then

                Dim packaging As WIC.Inventory.OrderPackagingItem
                For Each packaging In packagings

                    ' Dictionary text plus the packaging quantity, e.g. text "Case" with Quantity
                    ' 12 gives "Case (12)". The bound value stays the Packaging code.
                    packaging.Description = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Packaging, packaging.Packaging, False) & " (" & packaging.Quantity.ToString & ")"

                Next

                packagings.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                With cboPackaging

                    .ValueMember = "Packaging"
                    .DisplayMember = "Description"
                    .DataSource = packagings
                    .SelectedIndex = -1

                End With

            End If

        Catch ex As Exception

            'Dispatch errors to the calling procedure.
            Throw ex

        Finally

            'Cleanup these objects.
            packagings = Nothing

            AddHandler cboPackaging.SelectedIndexChanged, AddressOf cboPackaging_SelectedIndexChanged
        End Try

    End Sub

    ''' <summary>
    '''     Sets values in the UI.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub SetValues()

        Try

            With mOrderItem

                ' The product must be set before the packaging, because the product change reloads
                ' the packaging list and would drop an earlier packaging selection.
                cboProducts.SelectedValue = .ProductId

                cboPackaging.SelectedValue = .Packaging

                ' This raises ValueChanged, which recalculates the total from the current price;
                ' the next line replaces that with the stored estimate.
                umeQuantity.Value = .Quantity

                ' Shows the saved estimate, e.g. 1234.5 as "$1,234.50".
                lblTotalPriceValue.Text = .EstimatedCost.ToString("$#,###,##0.00")

                chkFoodFunds.Checked = .FoodFundsUsed

            End With
        Catch ex As Exception

            'Dispatch errors to the calling procedure.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    '''     Validates the user input based on business rules.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub Verify()

        Dim rules As New DRALENIA.BPDS.Rules
        Dim resourceManager As New WIC.Common.ResourceManager

        Try

            ClearHalo()

            ' With DropDownList style, empty text means no selection.
            If cboProducts.Text.Equals(String.Empty) Then

                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.PropertyLevel, resourceManager.GetString(10122).Replace("{Control Label}", lbProduct.Text), "", cboProducts.Tag)

            End If

            If cboPackaging.Text.Equals(String.Empty) Then

                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.PropertyLevel, resourceManager.GetString(10122).Replace("{Control Label}", lblPackaging.Text), "", cboPackaging.Tag)

            End If


            Dim orderItem As New WIC.Inventory.OrderItem

            ' Zero is rejected as well as blank, so the smallest accepted quantity is 1; the mask
            ' caps it at 99999.
            If umeQuantity.Text.Equals(String.Empty) OrElse Val(umeQuantity.Value) = 0 Then

                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.PropertyLevel, resourceManager.GetString(10032).Replace("{Control Label}", lblQuantity.Text), "", umeQuantity.Tag)

            Else

                ' Raw mode drops the mask's group separator, e.g. "1,200" is read as "1200".
                orderItem.Quantity = umeQuantity.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)

            End If

            With orderItem

                ' SelectedItem is late-bound to read EstimatedPrice. With no packaging selected
                ' this throws, and the catch below turns the message into a rule.
                .EstimatedCostEach = Val(cboPackaging.SelectedItem.EstimatedPrice)

                .EstimatedCost = .EstimatedCostEach * .Quantity

            End With


            ' Above this limit the total is refused, e.g. 10,001.00 × 99,999 = 1,000,089,999.00.
            If orderItem.EstimatedCost > 999999999.99 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.PropertyLevel, resourceManager.GetString(10569), "", lblTotalPriceValue.Tag)

            End If


        Catch ex As Exception

            'add unhandle exception to the rules
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.PropertyLevel, ex.Message, "", "")
        Finally

            resourceManager = Nothing

            ' Raised in Finally so that every collected rule, including one from a caught
            ' exception, stops the save in btnOK_Click.
            If rules.Count > 0 Then

                'we have some rules violated, throw error to prevent saving
                Throw New DRALENIA.BPDS.FormVerificationException(rules)

            End If

        End Try

    End Sub


    Private Sub frmOrderItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Products are loaded with the change handler detached; packaging configurations are
        ' fetched next and only then are saved values applied, because selecting the product in
        ' SetValues filters mOrderPackagingItems.
        Me.Cursor = Cursors.WaitCursor

        'set up the help namespace
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.INVENTORY, WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)

        Dim resourceManager As New WIC.Common.ResourceManager
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try

            Me.Icon = resourceManager.GetIcon(4139)
            Me.Text = Title

            ' Load Products
            LoadProducts()

            mOrderPackagingItems = New WIC.Inventory.OrderPackagingItems

            ' Get packaging collection
            translator.fromXML(ServiceAgents.ServiceInstance.InventoryServices.GetPackagingConfigurations, mOrderPackagingItems)


            If mFormMode = Common.FormModeTypeEnum.Update Then

                SetValues()

            End If

            ' The packaging dialog needs the selected product's id, so the button waits for a
            ' product.
            btnPackaging.Enabled = Not (cboProducts.Text = String.Empty)

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            translator = Nothing
            resourceManager = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    '''     This subroutine will validate and add new product into database.
    ''' </summary>
    ''' <param name="sender">
    '''     The sender is the button object being clicked.
    ''' </param>
    ''' <param name="e">
    '''     The event being passed to it by the button object clicked.
    ''' </param>
    ''' <remarks>
    '''     Requirement: 01084
    ''' </remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Verify throws on any rule, so nothing is saved unless all input passes.
        Me.Cursor = Cursors.WaitCursor

        'instantiate reusable objects here
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try

            'Verify user input immediately from this screen
            Verify()

            'Save OrderRequest
            If (mOrderRequest.IsNew() Or mOrderRequest.PropertyValuesHaveChanged) Then

                ' The pending code is applied only when the request has no status yet.
                If mOrderRequest.StatusCode = String.Empty Then

                    ' Pending status as default value
                    mOrderRequest.StatusCode = PendingOrderCode

                End If

                Dim requestBuffer As String = String.Empty
                ' Serialized before OrderItems is replaced, so the buffer sent still carries the
                ' current items.
                translator.toXML(mOrderRequest, requestBuffer)
                'clear the collection first before saving

                mOrderRequest.OrderItems = New WIC.Inventory.OrderItems

                ' The reply is loaded back into mOrderRequest; a new item reads OrderRequestId
                ' from it below, so the request save must come first.
                translator.fromXML(ServiceAgents.ServiceInstance.InventoryServices.SaveOrderRequest(requestBuffer), mOrderRequest)

            End If

            'Save OrderItem
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                ' Creates a new Order Item object
                mOrderItem = New WIC.Inventory.OrderItem
                With mOrderItem
                    ' New Order Item has new status

                    .StatusCode = NewOrderItemCode
                    ' Date only, with no time part.
                    .StatusDate = Today.Date
                    .OrderRequestId = mOrderRequest.OrderRequestId
                End With

            End If

            'update the order item fields here
            With mOrderItem

                ' SelectedValue is ProductId through ValueMember.
                .ProductId = cboProducts.SelectedValue

                .Packaging = CStr(cboPackaging.SelectedValue)

                ' Recomputed here from the current packaging price rather than taken from Verify's
                ' throwaway object.
                .EstimatedCostEach = CDec(Val(cboPackaging.SelectedItem.EstimatedPrice))

                .Quantity = umeQuantity.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)

                ' An overflow here, or an error from the service, lands in the catch below.
                .EstimatedCost = .EstimatedCostEach * .Quantity

                .FoodFundsUsed = chkFoodFunds.Checked
            End With

            'Save the order item data
            If (mOrderItem.IsNew Or mOrderItem.PropertyValuesHaveChanged) Then

                Dim strRequest As String = String.Empty

                translator.toXML(mOrderItem, strRequest)

                translator.fromXML(ServiceAgents.ServiceInstance.InventoryServices.SaveOrderItem(strRequest), mOrderItem)

            End If

            ' Set only after both saves succeed; on any exception the dialog stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception

            ' Matched on message text with a case-sensitive search; any other error, including
            ' failed verification, goes to HandleException.
            If ex.Message.ToString.IndexOf(ArithmeticException) >= 0 Then

                MsgBox("Order exceeds the maximum, please review the quantity and estimated cost.", MsgBoxStyle.Information, Me.Text)

            Else

                HandleException(ex, Me.Text)

            End If

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    '''     This subroutine will close Add/Update product page.
    ''' </summary>
    ''' <param name="sender">
    '''     The sender is the button object being clicked.
    ''' </param>
    ''' <param name="e">
    '''     The event being passed to it by the button object clicked.
    ''' </param>
    ''' <remarks>
    '''     Requirement: 01084
    ''' </remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Me.Close()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    '''     This opens pop up Product screen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    '''     Requirement: 01084
    ''' </remarks>
    Private Sub btnProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProduct.Click

        Me.Cursor = Cursors.WaitCursor

        Dim product As New frmProduct

        Try

            ' Adding a product needs MODIFY_ADD on CATEGORY_CLASSIFICATION.
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MODIFY_ADD, WIC.Security.FeatureTypeEnum.CATEGORY_CLASSIFICATION) Then

                With product

                    .FormMode = FormModeTypeEnum.Add
                    If .ShowDialog() = DialogResult.OK Then

                        ' The list is reloaded before the new product is selected, and that
                        ' selection loads its packaging.
                        LoadProducts()

                        cboProducts.SelectedValue = .Product.ProductId

                    End If

                End With

            Else

                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "add a Product."), MsgBoxStyle.Exclamation, Me.Text)

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            product.Dispose()
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    '''     This subroutine will open Add/Update Packaging screen.
    ''' </summary>
    ''' <param name="sender">
    '''     The sender is the button object being clicked.
    ''' </param>
    ''' <param name="e">
    '''     The event being passed to it by the button object clicked.
    ''' </param>
    ''' <remarks>
    '''     Requirement: 01084
    ''' </remarks>
    Private Sub btnPackaging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPackaging.Click

        Me.Cursor = Cursors.WaitCursor

        Dim packaging As New frmPackagingConfiguration

        Try

            ' Check security on this screen
            If Not ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MODIFY_ADD, WIC.Security.FeatureTypeEnum.INVENTORY_PACKAGE_CONFIGURATION) Then

                ' Adding packaging needs MODIFY_ADD on INVENTORY_PACKAGE_CONFIGURATION.
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "add Packaging."), MsgBoxStyle.OkOnly, Me.Text)

                Me.Cursor = Cursors.Default

                Exit Sub

            End If

            With packaging

                ' Add Product
                .FormMode = Common.FormModeTypeEnum.Add

                .Product = cboProducts.Text

                .ProductID = cboProducts.SelectedValue

                If .ShowDialog = DialogResult.OK Then

                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator

                    ' The cache is refetched so the new configuration is in it before the list is
                    ' filtered and the new entry selected.
                    mOrderPackagingItems = New WIC.Inventory.OrderPackagingItems

                    ' Get packaging collection
                    translator.fromXML(ServiceAgents.ServiceInstance.InventoryServices.GetPackagingConfigurations, mOrderPackagingItems)

                    translator = Nothing

                    LoadPackagings(cboProducts.SelectedValue)

                    cboPackaging.SelectedValue = .OrderPackagingItem.Packaging

                End If

            End With

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            packaging.Dispose()
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    '''     This subroutine will load packaging after selecting a product
    ''' </summary>
    ''' <param name="sender">
    '''     The sender is the button object being clicked.
    ''' </param>
    ''' <param name="e">
    '''     The event being passed to it by the button object clicked.
    ''' </param>
    ''' <remarks>
    '''     Requirement: 01084
    ''' </remarks>
    Private Sub cboProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProducts.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            ' The packaging list is rebuilt with nothing selected, so the old total no longer
            ' applies.
            btnPackaging.Enabled = Not (cboProducts.Text = String.Empty)

            ' Populate Packaging filtering with ProductId
            LoadPackagings(CInt(cboProducts.SelectedValue))

            lblTotalPriceValue.Text = ""

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    '''     This subroutine will set the Total price value after Quantity field is changed
    ''' </summary>
    ''' <param name="sender">
    '''     The sender is the button object being clicked.
    ''' </param>
    ''' <param name="e">
    '''     The event being passed to it by the button object clicked.
    ''' </param>
    ''' <remarks>
    '''     Requirement: 01084
    ''' </remarks>
    Private Sub umeQuantity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeQuantity.ValueChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Without a packaging there is no price, so the label is left as it is.
            If cboPackaging.SelectedItem Is Nothing Then
                Exit Sub
            End If


            If umeQuantity.Text <> "" Then
                ' Raw text is used so the separator does not break CInt, e.g. 2.50 × 1200 shows
                ' "$3,000.00".
                lblTotalPriceValue.Text = Format(Val(cboPackaging.SelectedItem.EstimatedPrice) * CInt(umeQuantity.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)), "$#,##0.00")
            Else
                lblTotalPriceValue.Text = ""
            End If


        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    '''     This subroutine will set the Total price value after Product is changed
    ''' </summary>
    ''' <param name="sender">
    '''     The sender is the button object being clicked.
    ''' </param>
    ''' <param name="e">
    '''     The event being passed to it by the button object clicked.
    ''' </param>
    ''' <remarks>
    '''     Requirement: 01084
    ''' </remarks>
    Private Sub cboPackaging_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPackaging.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            ' SelectedIndex is -1 when the list is cleared or nothing is chosen; the total is then
            ' blanked.
            If cboPackaging.SelectedIndex >= 0 AndAlso umeQuantity.Text <> String.Empty Then

                lblTotalPriceValue.Text = Format(Val(cboPackaging.SelectedItem.EstimatedPrice) * CInt(umeQuantity.Value), "$#,##0.00")

            Else

                lblTotalPriceValue.Text = ""

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

End Class
End Namespace
