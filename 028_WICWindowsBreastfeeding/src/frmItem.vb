''' <summary>
''' Dialog for choosing a breastfeeding product that is in stock at the signed-in staff member's
''' clinic and entering the quantity or ID for one issued item. The caller sets Mode, and for edits
''' InventoryIssuedListItem, before showing the form with an owner. Load builds the product list
''' from subclass and stock, then either leaves the pick list open (Add) or fills the fields from
''' the item (Edit). OK looks up the product's inventory, checks a tracked ID against consignment,
''' and runs Verify against the owner's dgIssuanceHistory grid and the server totals. Only then does
''' it copy the values into InventoryIssuedListItem and set DialogResult to OK; any failure goes to
''' HandleException and DialogResult is not set.
''' </summary>
Public Class frmItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Filtered list bound to cboItem. Its order must match the combo's indexes, because
    ''' SelectedIndex is used to look items up in it.
    ''' </summary>
    Private mProducts As WIC.Inventory.ProductClinicListItems
    Private mInventoryIssuedListItem As WIC.Inventory.InventoryIssuedListItem
    Private mApplicationModeType As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Collects validation failures. It is cleared at the start of Verify and before the
    ''' consignment check in btnOK_Click, and it is thrown as a FormVerificationException whenever
    ''' it is not empty.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager

    Private Const FormTitleAddMode As String = "Add Breastfeeding Item"
    Private Const FormTitleEditMode As String = "Edit Breastfeeding Item"

    ''' <summary>
    ''' SubClass codes that LoadItems filters on. Products of any other subclass never reach the
    ''' pick list.
    ''' </summary>
    Private Const BFPumpsClassCode As String = "P"
    Private Const BFKitsClassCode As String = "K"
    Private Const BFSuppliesClassCode As String = "S"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Property InventoryIssuedListItem() As WIC.Inventory.InventoryIssuedListItem
        Get
            Return mInventoryIssuedListItem
        End Get
        Set(ByVal Value As WIC.Inventory.InventoryIssuedListItem)
            mInventoryIssuedListItem = Value
        End Set
    End Property


    Public Property Mode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mApplicationModeType
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mApplicationModeType = Value
        End Set
    End Property


    ''' <summary>
    ''' Clears the ID box and rebuilds the product list. Load calls it before filling the Edit
    ''' fields so that SelectedValue can find the product in the bound list.
    ''' </summary>
    Private Sub Initialise()
        txtID.Text = String.Empty
        LoadItems()
    End Sub


    Private Sub LoadItems()
        ' Products, consignment and issuance are all looked up for the current staff member's
        ' location.
        Dim locationID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.LocationId

        mProducts = ServiceAgents.Instance.InventoryServicesAgent.GetProductsAtClinic(locationID)

        ' If the clinic has no products, the combo is left unbound and empty.
        If mProducts.Count > 0 Then

            Dim BFPumps As WIC.Inventory.ProductClinicListItems = New WIC.Inventory.ProductClinicListItems
            Dim BFKits As WIC.Inventory.ProductClinicListItems = New WIC.Inventory.ProductClinicListItems
            Dim BFSupplies As WIC.Inventory.ProductClinicListItems = New WIC.Inventory.ProductClinicListItems

            Dim f As DRALENIA.BPDS.DataAccess.Filters

            f = New DRALENIA.BPDS.DataAccess.Filters
            ' Each Search uses a single-condition filter, so every list holds only one SubClass.
            f.Add(New DRALENIA.BPDS.DataAccess.Filter("SubClass", DRALENIA.BPDS.DataAccess.OperatorType.Equal, BFPumpsClassCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
            BFPumps = mProducts.Search(f)
            f = Nothing

            f = New DRALENIA.BPDS.DataAccess.Filters
            f.Add(New DRALENIA.BPDS.DataAccess.Filter("SubClass", DRALENIA.BPDS.DataAccess.OperatorType.Equal, BFKitsClassCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
            BFKits = mProducts.Search(f)
            f = Nothing

            f = New DRALENIA.BPDS.DataAccess.Filters
            f.Add(New DRALENIA.BPDS.DataAccess.Filter("SubClass", DRALENIA.BPDS.DataAccess.OperatorType.Equal, BFSuppliesClassCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
            BFSupplies = mProducts.Search(f)
            ' The full clinic list is dropped and rebuilt below with pumps first, then kits, then
            ' supplies, each kept only if IsQuantityAvailable passes.
            mProducts = Nothing
            f = Nothing

            mProducts = New WIC.Inventory.ProductClinicListItems

            Dim pcListItem As WIC.Inventory.ProductClinicListItem
            For Each pcListItem In BFPumps
                If IsQuantityAvailable(pcListItem.ProductId) Then
                    mProducts.Add(pcListItem)
                End If
            Next

            For Each pcListItem In BFKits
                If IsQuantityAvailable(pcListItem.ProductId) Then
                    mProducts.Add(pcListItem)
                End If
            Next

            For Each pcListItem In BFSupplies
                If IsQuantityAvailable(pcListItem.ProductId) Then
                    mProducts.Add(pcListItem)
                End If
            Next

            ' The handler is detached while binding because setting DataSource and SelectedIndex =
            ' -1 raise SelectedIndexChanged, and the handler would index mProducts with -1.
            RemoveHandler cboItem.SelectedIndexChanged, AddressOf Me.cboItem_SelectedIndexChanged
            With cboItem
                ' A fresh BindingContext gives the combo its own currency manager, so its position
                ' is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = mProducts
                .DisplayMember = "ProductName"
                .ValueMember = "ProductId"
                ' Starting with no selection makes Verify raise the Item rule until the user picks
                ' one.
                .SelectedIndex = -1
            End With
            AddHandler cboItem.SelectedIndexChanged, AddressOf Me.cboItem_SelectedIndexChanged

            BFKits = Nothing
            BFPumps = Nothing
            BFSupplies = Nothing

        End If

    End Sub


    ''' <summary>
    ''' Returns False only when the total issued for the product at this clinic exceeds the
    ''' consigned quantity; equality still counts as available. For example, consigned 5 with issued
    ''' records of 2 and 3 gives 5, which is not over 5, so the product stays listed.
    ''' previouslyIssuedQuantity stays 0 here, so only the server's issued records are counted.
    ''' </summary>
    Private Function IsQuantityAvailable(ByVal ProductID As Integer) As Boolean
        Dim consignedQuantity As Integer = 0
        Dim previouslyIssuedQuantity As Integer = 0
        Dim totalIssued As Integer = 0
        Dim issuedItems As New WIC.Inventory.InventoryIssuedListItems
        Dim consignedItems As New WIC.Inventory.InventoryConsigned
        Dim issuedBreastFeedingItems As New WIC.Inventory.InventoryIssuedListItems

        consignedItems = ServiceAgents.Instance.InventoryServicesAgent.GetInventoryConsignedForProductClinic(ProductID, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.LocationId)
        consignedQuantity = consignedItems.Quantity

        issuedBreastFeedingItems = ServiceAgents.Instance.InventoryServicesAgent.GetInventoryIssuedForProductClinic(ProductID, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.LocationId)

        ' Calculate for the number of items issued this session.
        totalIssued = 0
        For i = 0 To issuedBreastFeedingItems.Count - 1
            totalIssued += issuedBreastFeedingItems(i).Quantity
        Next

        ' Calculate for number of items already issued.
        previouslyIssuedQuantity = 0

        If totalIssued + previouslyIssuedQuantity > consignedQuantity Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds the broken rules and throws FormVerificationException if any exist, so the
    ''' assignments at the end run only on success. The stock and ID checks run only when both
    ''' Quantity and Item are filled. Exceptions raised while checking go to HandleException, and
    ''' the rule check below still runs.
    ''' </summary>
    Private Sub Verify()
        Try
            'Verify presence of required data
            mBrokenRules.Clear()

            If umeQuantity.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, mResourceManager.GetString(10219), "", "Quantity")
            End If

            If cboItem.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, mResourceManager.GetString(10218), "", "Item")
            End If

            If mBrokenRules.Count = 0 Then
                ' For new items, btnOK_Click sets IsTracked before calling Verify. A tracked item
                ' needs an ID that is not already in column 2 of the owner's dgIssuanceHistory
                ' grid, compared trimmed and case-insensitively.
                If InventoryIssuedListItem.IsTracked Then
                    If txtID.Text.Trim.Length = 0 Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, mResourceManager.GetString(10220), "", CType(txtID.Tag, String))
                    End If

                    Dim dgIssued As WIC.Windows.Common.DataGrid = CType(Owner.Controls("dgIssuanceHistory"), WIC.Windows.Common.DataGrid)
                    Dim I As Integer

                    For I = 0 To dgIssued.RowCount - 1
                        If dgIssued.Item(I, 2).ToString.Trim.ToLower = txtID.Text.Trim.ToLower Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, "This item already exists. Please verify the item and ID are unique.", "", CType(txtID.Tag, String))
                            Exit For
                        End If
                    Next
                Else  ' if not tracked
                    ' For an untracked item, the entered quantity plus the server's issued total
                    ' plus other rows for the same product in the owner's grid must not exceed the
                    ' consigned quantity.
                    Dim consignedQuantity As Integer = 0
                    Dim previouslyIssuedQuantity As Integer = 0
                    Dim totalIssued As Integer = 0
                    Dim i As Integer = 0

                    Dim ppGrid As WIC.Windows.Common.DataGrid = CType(Owner.Controls("dgIssuanceHistory"), WIC.Windows.Common.DataGrid)
                    Dim issuedBreastFeedingItems As New WIC.Inventory.InventoryIssuedListItems
                    issuedBreastFeedingItems = ppGrid.DataSource

                    ' Get the total number of inventory items that were consigned to the clinic.
                    Dim consignedItems As New WIC.Inventory.InventoryConsigned
                    Dim previouslyIssuedBreastFeedingItems As New WIC.Inventory.InventoryIssuedListItems

                    consignedItems = ServiceAgents.Instance.InventoryServicesAgent.GetInventoryConsignedForProductClinic(cboItem.SelectedValue, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.LocationId)
                    consignedQuantity = consignedItems.Quantity

                    previouslyIssuedBreastFeedingItems = ServiceAgents.Instance.InventoryServicesAgent.GetInventoryIssuedForProductClinic(cboItem.SelectedValue, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.LocationId)

                    ' Calculate for the number of items issued this session.
                    totalIssued = 0
                    For i = 0 To previouslyIssuedBreastFeedingItems.Count - 1
                        totalIssued += previouslyIssuedBreastFeedingItems(i).Quantity
                    Next

                    ' Calculate for number of items already issued.
                    previouslyIssuedQuantity = 0
                    ' The first grid row for this product whose quantity matches the item being
                    ' edited is treated as that item and skipped, so its old quantity is not
                    ' counted twice. Example: consigned 10, server total 6, and grid rows of 2 and
                    ' 1 while editing an item of 2 give previous = 1. Entering 3 then totals 10
                    ' and passes, while entering 4 totals 11 and fails.
                    Dim itemFound As Boolean = False
                    If Not issuedBreastFeedingItems Is Nothing Then
                        For i = 0 To issuedBreastFeedingItems.Count - 1
                            If issuedBreastFeedingItems(i).ProductId = cboItem.SelectedValue Then
                                If (issuedBreastFeedingItems(i).Quantity.ToString.Trim.ToLower) = mInventoryIssuedListItem.Quantity And itemFound = False Then
                                    itemFound = True
                                Else
                                    previouslyIssuedQuantity += issuedBreastFeedingItems(i).Quantity
                                End If
                            End If
                        Next
                    End If

                    ' CDbl is reached only with non-blank text, because a blank quantity raises
                    ' the Required rule and skips this block.
                    If ((totalIssued + previouslyIssuedQuantity) + CDbl(umeQuantity.Text)) > consignedQuantity Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, "The item(s) cannot be issued because the quantity available is insufficient. Please contact the state office.", "", CType(umeQuantity.Tag, String))
                    End If
                End If ' if tracked
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        ' Thrown outside the Try so the exception reaches btnOK_Click instead of being handled
        ' here.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

        ' Reached only when every rule passed. Val turns the quantity text into a number.
        Me.InventoryIssuedListItem.ProductId = CInt(cboItem.SelectedValue)
        Me.InventoryIssuedListItem.Quantity = Val(umeQuantity.Text)

    End Sub

    ''' <summary>
    ''' Mode and InventoryIssuedListItem must be set before the form loads. Edit mode reads product,
    ''' quantity and ID from the existing item.
    ''' </summary>
    Private Sub frmItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Initialise()
            If Me.Mode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                Me.Text = FormTitleAddMode
                cboItem.Enabled = True

            Else
                Me.Text = FormTitleEditMode
                cboItem.Enabled = False
                ' Setting SelectedValue raises SelectedIndexChanged, but that handler acts only in
                ' Add mode, so the values loaded here are not overwritten.
                cboItem.SelectedValue = InventoryIssuedListItem.ProductId
                umeQuantity.Text = InventoryIssuedListItem.Quantity
                txtID.Text = InventoryIssuedListItem.SerialNumber

                ' A tracked item keeps its quantity fixed and lets the ID be changed; an untracked
                ' item does the reverse.
                If InventoryIssuedListItem.IsTracked Then
                    txtID.Enabled = True
                    umeQuantity.Enabled = False
                Else
                    txtID.Enabled = False
                    umeQuantity.Enabled = True
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Add mode starts from a fresh item on each OK click; Edit mode updates the item that was
    ''' passed in.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.Mode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                Me.InventoryIssuedListItem = New WIC.Inventory.InventoryIssuedListItem
            End If

            Dim objInventory As WIC.Inventory.Inventory = Nothing

            If cboItem.SelectedIndex <> -1 Then
                objInventory = ServiceAgents.Instance.InventoryServicesAgent.GetInventoryForProduct(CInt(cboItem.SelectedValue))
                ' A tracked product needs an inventory item with this ID whose status, trimmed and
                ' upper-cased, is C. Otherwise a single rule is thrown here and Verify does not
                ' run.
                If objInventory.IsTracked Then
                    Dim objInventoryItem As WIC.Inventory.InventoryItem
                    Me.InventoryIssuedListItem.IsTracked = True
                    objInventoryItem = ServiceAgents.Instance.InventoryServicesAgent.GetInventoryItem(objInventory.InventoryId, txtID.Text.Trim)
                    If objInventoryItem Is Nothing OrElse Not objInventoryItem.Status.Trim.ToUpper.Equals("C") Then
                        mBrokenRules.Clear()
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, "This item is not consigned.  Please check the Item selected or the ID and try again.", "", CType(txtID.Tag, String))
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                    End If
                    ' Links the issued item to the specific consigned unit that was found.
                    Me.InventoryIssuedListItem.InventoryItemId = objInventoryItem.InventoryItemId
                End If
            End If

            ' Verify throws on any broken rule, which skips the assignments and DialogResult
            ' below.
            Verify()

            Me.InventoryIssuedListItem.SerialNumber = txtID.Text
            Me.InventoryIssuedListItem.InventoryId = objInventory.InventoryId
            Me.InventoryIssuedListItem.ProductName = cboItem.Text
            ' SelectedIndex lines up with mProducts because the combo is bound directly to that
            ' list.
            Me.InventoryIssuedListItem.SubClass = mProducts.Item(cboItem.SelectedIndex).SubClass
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The Finally restores the cursor on success, on a validation failure and on any other
            ' exception.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only Add mode reacts. A tracked product is issued one unit at a time with an ID, so the
    ''' quantity is fixed at 1. An untracked product clears and locks the ID and opens the quantity
    ''' for typing.
    ''' </summary>
    Private Sub cboItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboItem.SelectedIndexChanged
        Try

            If Me.Mode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                If mProducts.Item(cboItem.SelectedIndex).IsTracked Then
                    umeQuantity.Text = 1
                    umeQuantity.Enabled = False
                    txtID.Enabled = True
                ElseIf Not mProducts.Item(cboItem.SelectedIndex).IsTracked Then
                    umeQuantity.Enabled = True
                    umeQuantity.Text = ""
                    txtID.Enabled = False
                    txtID.Text = String.Empty
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
