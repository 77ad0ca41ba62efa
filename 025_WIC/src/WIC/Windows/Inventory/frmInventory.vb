' Runs a dialog that creates or edits one product's inventory record through the inventory
' service, with every payload exchanged as XML and converted by the Translator. On load it fetches
' the product list and the BF inventory list items, then either starts a blank record (AddNew) or
' loads the record named by BFInventoryListItem.InventoryID (Update), so callers must set
' FormMode, and for Update that item, before showing the form. Choosing a product replaces
' mInventory with that product's stored record or a fresh one. OK validates, copies the controls
' into mInventory, routes tracked products through frmInventoryItem, and saves only when something
' changed.
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Inventory

Imports System.ComponentModel
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Namespace WIC.Windows.Inventory

Public Class frmInventory

    ''' <summary>
    ''' Searched for as a case-sensitive substring of the save response to tell a duplicate-key
    ''' failure apart from the returned record XML.
    ''' </summary>
    Private Const DuplicateErrorMessage As String = "Cannot insert duplicate key row"

    ''' <summary>
    ''' In Update mode this supplies the InventoryID to load; Load then swaps in an empty item,
    ''' which product selection fills and btnOk hands to frmInventoryItem.
    ''' </summary>
    Private mInventoryListItem As BFInventoryListItem
    ''' <summary>
    ''' Replaced with a fresh list from the service on every Load, so a value set through the
    ''' property before loading does not survive.
    ''' </summary>
    Private mInventoryListItems As BFInventoryListItems
    ''' <summary>
    ''' Sorted by description and bound to cboProduct; handlers index it with
    ''' cboProduct.SelectedIndex, which relies on the bound order matching this list's order.
    ''' </summary>
    Private mProductListItems As New ProductListItems
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Cleared and refilled on each Verify call, so it only ever holds the rules from the latest
    ''' check.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    ''' <summary>
    ''' The record being edited and saved; replaced on AddNew load, on each product selection, and
    ''' refilled from the server's response after a save.
    ''' </summary>
    Private mInventory As New WIC.Inventory.Inventory
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Set once a product is created through frmProduct and never reset, so it stays True for the
    ''' life of the form.
    ''' </summary>
    Private mNewProductAdded As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Properties"

    Public Property Inventory() As WIC.Inventory.Inventory
        Get
            Return mInventory
        End Get
        Set(ByVal Value As WIC.Inventory.Inventory)
            mInventory = Value
        End Set
    End Property

    Public Property BFInventoryListItem() As BFInventoryListItem
        Get
            Return mInventoryListItem
        End Get
        Set(ByVal Value As BFInventoryListItem)
            mInventoryListItem = Value
        End Set
    End Property

    Public Property BFInventoryListItems() As BFInventoryListItems
        Get
            Return mInventoryListItems
        End Get
        Set(ByVal Value As BFInventoryListItems)
            mInventoryListItems = Value
        End Set
    End Property

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets the caller know the product catalogue grew while the dialog was open.
    ''' </summary>
    Public ReadOnly Property NewProductAdded() As Boolean
        Get
            Return mNewProductAdded
        End Get
    End Property

#End Region

#Region "IMPLEMENTED: General"

    ''' <summary>
    ''' Fetches the products as XML, refills the shared list in place, sorts it ascending by
    ''' description and rebinds the combo with nothing selected; with zero products the combo keeps
    ''' its previous binding.
    ''' </summary>
    Private Sub LoadProduct()

        Dim dataTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strData As String

        Try

            strData = ServiceInstance.InventoryServices.GetProducts
            mProductListItems.Clear()
            dataTranslator.FromXML(strData, mProductListItems)

            If mProductListItems.Count > 0 Then
                mProductListItems.Sort("ProductDescription", SortDirection.Ascending)
                With Me.cboProduct
                    ' Clearing first makes the combo rebind even though the same list object is
                    ' assigned again.
                    .DataSource = Nothing 'Clear data source
                    .DataSource = mProductListItems
                    .ValueMember = "ProductId"
                    .DisplayMember = "ProductDescription"
                    ' No product is preselected, so Verify reports the product rule until the user
                    ' picks one.
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            ' Rethrown to the calling handler, which reports it through HandleException.
            Throw (ex)
        Finally
            dataTranslator = Nothing
        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Fills the controls from mInventory; the product description is found by filtering the
    ''' product list on ProductId, and when no product matches, the combo text is left unchanged.
    ''' </summary>
    Private Sub DisplayInventory()

        Dim productFilters As Filters
        Dim foundItems As ProductListItems

        With mInventory

            Try

                productFilters = New Filters
                productFilters.Add(New Filter("ProductId", OperatorType.Equal, .ProductId), ComparerType.[And])

                foundItems = mProductListItems.Search(productFilters)

                If foundItems.Count > 0 Then
                    Me.cboProduct.Text = foundItems(0).ProductDescription
                End If

                Me.chkManageInventoryQuantity.Checked = .ManageInventoryQty
                Me.txtReorderPoint.Text = .ReOrderPoint.ToString
                Me.txtInventoryCapacity.Text = .InventoryCapacity.ToString
                Me.txtQuantity.Text = .QuantityinStock.ToString
                Me.chkIsTrackable.Checked = .IsTracked

            Catch ex As Exception
                Throw (ex)
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Resets the controls for a new record; checking Manage Inventory Quantity also re-enables the
    ''' reorder and capacity boxes through its CheckedChanged handler.
    ''' </summary>
    Private Sub ClearControls()

        With Me
            .cboProduct.SelectedIndex = -1
            .chkManageInventoryQuantity.Checked = True
            .txtReorderPoint.Text = ""
            .txtInventoryCapacity.Text = ""
            .txtQuantity.Text = ""
            .chkIsTrackable.Checked = False
        End With

    End Sub

    ''' <summary>
    ''' Must run after Verify, because the numeric conversions below throw on empty text and Verify
    ''' is what guarantees those boxes are filled.
    ''' </summary>
    Private Sub GetValuesFromControl()

        With mInventory

            .ProductId = CInt(cboProduct.SelectedValue)
            .IsTracked = chkIsTrackable.Checked
            .ManageInventoryQty = chkManageInventoryQuantity.Checked

            ' When quantity management is off, both limits are stored as 0 whatever the boxes
            ' hold; the CheckedChanged handler has already emptied them.
            If chkManageInventoryQuantity.Checked = False Then
                .ReOrderPoint = 0
                .InventoryCapacity = 0
            Else
                .ReOrderPoint = Convert.ToInt32(Me.txtReorderPoint.Text)
                .InventoryCapacity = Convert.ToInt32(Me.txtInventoryCapacity.Text)
            End If

            ' Quantity is always taken from the text box, for example "12" becomes 12; for tracked
            ' products btnOk later overwrites it with the item count.
            .QuantityinStock = Integer.Parse(Me.txtQuantity.Text)

        End With

    End Sub

    ''' <summary>
    ''' Builds a new list and fills it from the service XML; btnOk passes this list to
    ''' frmInventoryItem.
    ''' </summary>
    Private Sub LoadBFinventoryListItems()

        mInventoryListItems = New BFInventoryListItems

        Dim resultsXML As String = ""
        Dim dataTranslator As New DRALENIA.BPDS.DataAccess.Translator

        'Get the resultsXML of the current record
        resultsXML = ServiceInstance.InventoryServices.GetAllBFInventoryListItems()
        dataTranslator.fromXML(resultsXML, mInventoryListItems)

    End Sub

    ''' <summary>
    ''' Collects every broken rule rather than stopping at the first, then throws one
    ''' FormVerificationException carrying them all; each message comes from the resource table with
    ''' {Control Label} replaced, and the control's Tag identifies the field.
    ''' </summary>
    Protected Sub Verify()

        Try
            mBrokenRules.Clear()
            ClearHalo()

            ' Products are mandatory
            If cboProduct.SelectedIndex() = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.High, mResourceManager.GetString(10041).Replace("{Control Label}", "Product"), "", cboProduct.Tag)
                cboProduct.Focus()
            End If

            ' If the Manage Inventory Quantity checkbox is checked, Inventory Capacity and Reorder Point are mandatory
            If Me.chkManageInventoryQuantity.Checked Then
                If txtReorderPoint.Text = "" Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.High, mResourceManager.GetString(10032).Replace("{Control Label}", "Reorder Point"), "", txtReorderPoint.Tag)
                End If

                If txtInventoryCapacity.Text = "" Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.High, mResourceManager.GetString(10032).Replace("{Control Label}", "Inventory Capacity"), "", txtInventoryCapacity.Tag)
                End If

            End If

            ' Quantity is mandatory
            If txtQuantity.Text = "" Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.High, mResourceManager.GetString(10032).Replace("{Control Label}", "Quantity"), "", txtQuantity.Tag)
            Else
                ' A zero quantity shows an error message
                If Val(txtQuantity.Text) = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.High, mResourceManager.GetString(10348).Replace("{Control Label}", "Quantity"), "", txtQuantity.Tag)
                End If
            End If

            ' Throwing here makes btnOk skip everything after Verify and land in HandleException.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)

            End If

        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Validates, copies the controls, captures individual items for tracked products, then saves
    ''' and closes only if the record or any of its items is new or changed.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Me.Cursor = Cursors.WaitCursor

        Dim dataTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim _xmlResults As String
        Dim item As InventoryItem

        Try
            Verify()
            GetValuesFromControl()

            _xmlResults = String.Empty


            Dim frmInventoryItem As frmInventoryItem
            ' Only tracked products go through the item dialog; untracked ones keep the quantity
            ' typed in the box.
            If Me.Inventory.IsTracked Then

                frmInventoryItem = New frmInventoryItem
                With frmInventoryItem
                    .FormMode = FormModeTypeEnum.AddNew
                    ' These values come from the product list entry at the combo's selected index,
                    ' which Verify has ensured is not -1.
                    .ProductDescription = mProductListItems(cboProduct.SelectedIndex).ProductDescription
                    .ProductId = mProductListItems(cboProduct.SelectedIndex).ProductId
                    .InventoryId = mProductListItems(cboProduct.SelectedIndex).InventoryID
                    ' The typed quantity is passed on to the item dialog.
                    .Quantity = Convert.ToInt32(Me.txtQuantity.Text)
                    .BFInventoryListItems = mInventoryListItems
                    .BFInventoryListItem = mInventoryListItem
                End With

                Try
                    If frmInventoryItem.ShowDialog() = DialogResult.OK Then
                        mInventory.InventoryId = frmInventoryItem.InventoryId
                        mInventory.ProductId = frmInventoryItem.ProductId
                        mInventory.InventoryItems = frmInventoryItem.InventoryItems

                        'Retrieve count from Inventory Items
                        With mInventory
                            ' Takes the quantity from the item count, replacing the quantity read
                            ' from the text box.
                            .QuantityinStock = mInventory.InventoryItems.Count

                            mInventory.InventoryItems.Compact()
                        End With

                    Else
                        ' On cancel, the box shows how many items were captured, or stays empty
                        ' when there are none, and the method exits without saving; both Finally
                        ' blocks still run, so the dialog is disposed and the cursor restored.
                        Me.txtQuantity.Text = IIf(frmInventoryItem.InventoryItems.Count = 0, String.Empty, frmInventoryItem.InventoryItems.Count)
                        Exit Sub
                    End If
                Finally
                    frmInventoryItem.Dispose()
                End Try

            End If


            ' True when any inventory item is new or edited, so item-only changes still trigger a
            ' save.
            Dim flag As Boolean
            If Not mInventory.InventoryItems Is Nothing Then

                For Each item In mInventory.InventoryItems
                    If item.IsNew() Or item.PropertyValuesHaveChanged() Then
                        flag = True
                    End If
                Next

            End If

            ' When neither the record nor any item changed, no service call is made and
            ' DialogResult is not set, so the form stays open.
            If mInventory.IsNew() Or mInventory.PropertyValuesHaveChanged() Or flag Then

                ' The service returns either text containing the duplicate-key message or the
                ' saved record as XML.
                dataTranslator.toXML(mInventory, _xmlResults)
                _xmlResults = ServiceInstance.InventoryServices.SaveInventory(_xmlResults)
                If _xmlResults.IndexOf(DuplicateErrorMessage) >= 0 Then
                    MsgBox(mResourceManager.GetString(10542), MsgBoxStyle.Information, Me.Text)
                Else
                    dataTranslator = New DRALENIA.BPDS.DataAccess.Translator()
                    ' Refills mInventory from the server copy, so the Inventory property gives the
                    ' caller the saved state.
                    dataTranslator.FromXML(_xmlResults, mInventory)

                    ' Setting DialogResult closes the modal dialog with OK.
                    DialogResult = System.Windows.Forms.DialogResult.OK

                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            dataTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub chkManageInventoryQuantity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkManageInventoryQuantity.CheckedChanged

        ' Unchecking empties and disables both boxes, so Verify skips them and
        ' GetValuesFromControl stores zeros.
        If chkManageInventoryQuantity.Checked Then
            txtReorderPoint.Enabled = True
            txtInventoryCapacity.Enabled = True
        Else
            txtReorderPoint.Text = ""
            txtReorderPoint.Enabled = False
            txtInventoryCapacity.Text = ""
            txtInventoryCapacity.Enabled = False
        End If

    End Sub

    Private Sub btnAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProduct.Click

        Try

            ' Only staff with Writer access to product maintenance can add a product; everyone
            ' else gets resource message 5001 with #MSG# filled in.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Writer, FeatureTypeEnum.ProductMaintenance) Then

                Dim frmProduct As New frmProduct
                With frmProduct
                    .FormMode = FormModeTypeEnum.AddNew

                    If .ShowDialog() = DialogResult.OK Then
                        ' Reloads the list so the new product is present before it is selected by
                        ' its ProductId.
                        LoadProduct()
                        ' Setting SelectedValue in code does not raise SelectionChangeCommitted,
                        ' so the selection handler does not run here.
                        cboProduct.SelectedValue = CType(.Product.ProductId, Integer)
                        mNewProductAdded = True
                    End If

                End With
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "add a Product."), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub frmInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strData As String

        Me.Cursor = Cursors.WaitCursor
        ' The help file path is the application's base directory joined with the Inventory Windows
        ' help path.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Inventory, WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)

        Dim dataTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Try

            Me.Icon = mResourceManager.GetIcon(4139)
            ' Checked before the records load, so the reorder and capacity boxes start enabled.
            chkManageInventoryQuantity.Checked = True

            LoadProduct()
            LoadBFinventoryListItems()


            If mFormMode = FormModeTypeEnum.AddNew Then
                mInventory = New WIC.Inventory.Inventory
                ClearControls()

            ElseIf mFormMode = FormModeTypeEnum.Update Then

                ' Update mode depends on the caller having set BFInventoryListItem; its
                ' InventoryID selects the record to fetch.
                strData = ServiceInstance.InventoryServices.GetInventory(mInventoryListItem.InventoryID)
                dataTranslator.FromXML(strData, mInventory)

                If Not mInventory Is Nothing Then
                    DisplayInventory()
                End If

            End If


            cboProduct.Focus()
            ' A fresh item that product selection fills, so it is ready to hand to
            ' frmInventoryItem.
            mInventoryListItem = New BFInventoryListItem

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            dataTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the three numeric boxes; any character that IsNumericCharacter rejects is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub TextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress, txtInventoryCapacity.KeyPress, txtReorderPoint.KeyPress
        If WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Runs on user selection only, and loads the chosen product's stored inventory when one exists
    ''' (InventoryID above 0), otherwise starting a new record tied to that ProductId.
    ''' </summary>
    Private Sub cboProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim selectedItem As ProductListItem = mProductListItems(Me.cboProduct.SelectedIndex)

            If selectedItem.InventoryID > 0 Then

                Dim dataTranslator As New DRALENIA.BPDS.DataAccess.Translator
                Dim _xmlResults As String = ServiceInstance.InventoryServices.GetInventory(selectedItem.InventoryID)

                mInventory = New WIC.Inventory.Inventory
                dataTranslator.fromXML(_xmlResults, mInventory)

                ' The Inventory property returns mInventory, so both checks read the record just
                ' loaded; for example, capacity 0 and reorder point 5 checks the box and shows "0"
                ' and "5".
                If mInventory.InventoryCapacity > 0 Or Inventory.ReOrderPoint > 0 Then
                    chkManageInventoryQuantity.Checked = True
                    Me.txtInventoryCapacity.Text = mInventory.InventoryCapacity.ToString
                    Me.txtReorderPoint.Text = mInventory.ReOrderPoint.ToString
                Else
                    chkManageInventoryQuantity.Checked = False
                    Me.txtInventoryCapacity.Text = String.Empty
                    Me.txtReorderPoint.Text = String.Empty
                End If

            Else
                mInventory = New WIC.Inventory.Inventory
                mInventory.ProductId = selectedItem.ProductId

            End If

            ' Copies the product's attributes into the list item that btnOk passes to
            ' frmInventoryItem.
            With mInventoryListItem
                .IsTracked = selectedItem.IsTracked
                .ManufacturerBrandTypeId = selectedItem.ManufacturerBrandTypeId
                .ProductClass = selectedItem.ProductClass
                .ProductId = selectedItem.ProductId
                .ProductName = selectedItem.ProductName
                .SubClass = selectedItem.SubClass
                .SubclassType = selectedItem.SubclassType
                .SubclassUse = selectedItem.SubclassUse
            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
End Namespace
