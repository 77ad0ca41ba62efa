' Runs a window for searching consigned breastpumps by clinic, product, disposition and serial
' number, and for loaning, returning or retiring the selected pump. Each server call returns XML
' that a Translator turns into a collection. At load the clinic list fills the clinic box, a
' clinic change fetches that clinic's pumps to build the product box, and a search fetches the
' matching pumps into the grid. The grid is bound to mConsignedBreastpumpItems, and the selection
' handler and all three action handlers read the row at CurrentRowIndex from that same collection,
' so a search must run before any of them. Each action serializes one InventoryItem back to XML,
' saves it, narrows the results by status and turns the buttons off until a row is chosen again.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Inventory
Imports System.ComponentModel
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.FoodInstruments

Namespace WIC.Windows.Inventory
Partial Public Class frmManageConsignedBreastpumps
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"
    ''' <summary>
    ''' Status codes held in each item's Status. EnableControls keys the action buttons on them, and
    ''' the action handlers filter the results by them after a save.
    ''' </summary>
    Private Const ConsignedBreastpumpItemStatusConsigned As String = "C"
    Private Const ConsignedBreastpumpItemStatusLoaned As String = "L"

    ''' <summary>
    ''' Each MappingName is a property of the items bound to the grid, each HeaderColumn is its
    ''' caption and each width is in pixels. AddColumnsToGrid uses them, and LoadProduct reuses the
    ''' product description name to sort and display products.
    ''' </summary>
    Private Const ProductDescriptionMappingColumn As String = "ProductDescription"
    Private Const ProductDescriptionHeaderColumn As String = "Product Description"
    Private Const ProductDescriptionColumnWidth As Integer = 250
    Private Const SerialNumberMappingColumn As String = "SerialNumber"
    Private Const SerialNumberHeaderColumn As String = "Serial No"
    Private Const SerialNumberColumnWidth As Integer = 60
    Private Const DispositionMappingColumn As String = "Disposition"
    Private Const DispositionHeaderColumn As String = "Disposition"
    Private Const DispositionColumnWidth As Integer = 70
    Private Const StatusDateMappingColumn As String = "StatusDate"
    Private Const StatusDateHeaderColumn As String = "Date"
    Private Const StatusDateColumnWidth As Integer = 60
    Private Const LocationMappingColumn As String = "LocationName"
    Private Const LocationHeaderColumn As String = "Location"
    Private Const LocationColumnWidth As Integer = 100

    'titles
    Private Const InitialWindowTitle As String = "Manage Consigned Breastpumps"

#End Region

#Region "Class Level Variables"
    ''' <summary>
    ''' Clinic list from the server, held only while Load and LoadClinic bind it. Both clear it
    ''' afterwards, which leaves the clinic box as its holder.
    ''' </summary>
    Private mInventoryLocationClinicItems As WIC.Inventory.InventoryLocationClinicItems
    ''' <summary>
    ''' Shared by several handlers. A clinic change fills it briefly to build the product list and
    ''' then clears it. A search fills it with the results the grid shows, and the selection and
    ''' action handlers read the current row from it.
    ''' </summary>
    Private mConsignedBreastpumpItems As WIC.Inventory.ConsignedBreastpumpItems
    ''' <summary>
    ''' Built fresh by each action from the selected row. It is handed to the dialog, updated from
    ''' the dialog's result and serialized for saving.
    ''' </summary>
    Private mInventoryItem As WIC.Inventory.InventoryItem
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Created per call for XML conversion and released in Finally blocks, so it carries no state
    ''' between events.
    ''' </summary>
    Private mTranslator As DRALENIA.BPDS.DataAccess.Translator
    ''' <summary>
    ''' Reused by Verify, which clears it before each check.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
#End Region

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Event Methods"

    'loads items
    Private Sub frmManageConsignedBreastpumps_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Wait cursor for the server call below. It is reset after the Try, so it returns to
        ' default even when an error is handled.
        Me.Cursor = Cursors.WaitCursor

        'set up the help provider
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
                WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC_exe, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC_none)
        ' Pressing help on this form opens the topic with this ID in the help file located above.
        Me.HelpProvider1.SetHelpKeyword(Me, "200000")
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        Try
            Me.Icon = mResourceManager.GetIcon(4019D)

            'get response from service agent
            Dim response As String = WIC.ServiceAgents.ServiceInstance.InventoryServices.GetInventoryLocationClinicItems
            ' The clinic list arrives as an XML string, and fromXML fills the new collection from
            ' it.
            mInventoryLocationClinicItems = New WIC.Inventory.InventoryLocationClinicItems
            mTranslator = New DRALENIA.BPDS.DataAccess.Translator
            mTranslator.fromXML(response, mInventoryLocationClinicItems)

            'load the clinic
            LoadClinic()

            'load the disposition
            LoadDispositon()

            ' Order matters here. The clinic box is bound with its change handler detached, so no
            ' product fetch runs during load. The grid style is added before any search binds
            ' data, and DisableControls keeps the three actions off until a row is selected.
            AddColumnsToGrid()

            'disable the controls
            DisableControls()


        Catch ex As Exception
            ' Any failure while loading is reported here, including one rethrown from the load
            ' helpers, and the form stays open with whatever was already bound.
            HandleException(ex, Me.Text)
        Finally
            ' The clinic box keeps its own reference to the list, so the field isn't needed after
            ' binding.
            mInventoryLocationClinicItems = Nothing
            mTranslator = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refreshes the product choices for the chosen clinic and throws away the previous search,
    ''' because the products, the results and the button states all depend on the clinic.
    ''' </summary>
    Private Sub cboClinic_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClinic.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try
            'get the clinic id
            Dim clinicID As Integer = cboClinic.SelectedValue

            'clear the old product(s)
            cboProduct.DataSource = Nothing
            ' Unbinding first lets Items.Clear run, because a bound combo box doesn't allow its
            ' Items to be changed directly.
            cboProduct.Items.Clear()

            'clear the old search results
            dgConsignedBreastpumps.DataSource = Nothing
            dgConsignedBreastpumps.Refresh()
            ' Buttons go off because no result row is selected any more.
            DisableControls()

            'get response from service agent
            Dim response As String = WIC.ServiceAgents.ServiceInstance.InventoryServices.GetConsignedBreastpumpItems(clinicID)

            ' This fetch takes only the clinic ID. Its items are used just to list the products
            ' the clinic holds.
            mTranslator = New DRALENIA.BPDS.DataAccess.Translator
            mConsignedBreastpumpItems = New WIC.Inventory.ConsignedBreastpumpItems
            mTranslator.fromXML(response, mConsignedBreastpumpItems)

            'populate the product
            LoadProduct()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' LoadProduct has already bound the deduplicated list to the product box. The field is
            ' cleared and holds no results until the next search.
            mConsignedBreastpumpItems = Nothing
            mTranslator = Nothing
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Validates the filters, fetches the matching pumps and binds them to the grid.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Throws FormVerificationException when clinic, product or disposition is unselected.
            ' The request and the grid are then left untouched, and the catch reports the broken
            ' rules.
            Verify()

            ' Buttons are turned off before the grid is replaced, because the current row is about
            ' to change.
            DisableControls()

            'get the clinic id, product id and serial number
            Dim clinicId As Integer = cboClinic.SelectedValue
            Dim productId As Integer = cboProduct.SelectedValue
            ' Disposition is the ExternalID value of the chosen entry, and the serial number may
            ' be empty. Both are trimmed before being sent.
            Dim disposition As String = Trim(cboDisposition.SelectedValue)
            Dim serialNo As String = Trim(txtSerialNumber.Text)

            'get response from service agent
            Dim response As String = WIC.ServiceAgents.ServiceInstance.InventoryServices.GetConsignedBreastpumpItems(serialNo, disposition, productId, clinicId)

            ' Unlike in the clinic handler, this collection is not cleared in Finally. It stays as
            ' the grid's data source and is the list the action handlers index into.
            mConsignedBreastpumpItems = New WIC.Inventory.ConsignedBreastpumpItems
            mTranslator = New DRALENIA.BPDS.DataAccess.Translator
            mTranslator.fromXML(response, mConsignedBreastpumpItems)

            'clear the datagrid
            dgConsignedBreastpumps.DataSource = Nothing
            dgConsignedBreastpumps.Refresh()

            ' With zero results the grid stays empty from the step above, and only a message is
            ' shown.
            If mConsignedBreastpumpItems.Count > 0 Then
                dgConsignedBreastpumps.DataSource = mConsignedBreastpumpItems
                dgConsignedBreastpumps.Refresh()
            Else
                MessageBox.Show("No results found.", Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mTranslator = Nothing
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Setting Handled to True drops the key, so a character is typed only when IsAlphanumeric
    ''' accepts its code.
    ''' </summary>
    Private Sub txtSerialNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSerialNumber.KeyPress

        'allow alphanumeric only
        e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))

    End Sub

    ''' <summary>
    ''' Resets every filter, the product list and the grid to their state after load.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            'clear clinic
            cboClinic.SelectedIndex = -1
            cboClinic.SelectedIndex = -1
            cboClinic.Refresh()

            'clear product
            cboProduct.DataSource = Nothing
            ' Unbound first for the same reason as in the clinic handler, so that Items.Clear can
            ' run.
            cboProduct.Items.Clear()

            'clear disposition
            cboDisposition.SelectedIndex = -1
            cboDisposition.SelectedIndex = -1
            cboDisposition.Refresh()

            'clear serial number
            txtSerialNumber.Text = ""

            'clear datagrid
            dgConsignedBreastpumps.DataSource = Nothing
            dgConsignedBreastpumps.Refresh()

            'disable controls
            DisableControls()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Loans the selected consigned pump after the user picks a location in a dialog, then saves
    ''' the change and drops the row from the results.
    ''' </summary>
    Private Sub btnLoanBreastpump_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoanBreastpump.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            'check the security, need to have update permission
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ViewInventory) Then

                ' Using disposes the dialog on every exit path, including a cancel or an
                ' exception.
                Using selectedBreastPump As New frmLoanBreastpumpLocation()

                'save the clinic and consigned product seleced in the SelectBreastpumpLoanLocation screen
                Dim selectedItem As String = String.Empty

                ' Only the identifying fields of the current row are copied. The dialog supplies
                ' the new status, date and location.
                mInventoryItem = New WIC.Inventory.InventoryItem
                mInventoryItem.InventoryItemId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryItemId
                mInventoryItem.InventoryId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryId
                mInventoryItem.InventoryLocationId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryLocationId
                mInventoryItem.SerialNumber = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).SerialNumber

                ' The clinic and product are passed to the dialog as display text.
                selectedBreastPump.InventoryLocationClinic = cboClinic.Text
                selectedBreastPump.Product = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).ProductDescription

                selectedBreastPump.InventoryItem = mInventoryItem

                ' Nothing is saved unless the dialog returns OK.
                If selectedBreastPump.ShowDialog() = DialogResult.OK Then

                    mInventoryItem.StatusDate = selectedBreastPump.InventoryItem.StatusDate
                    mInventoryItem.Status = selectedBreastPump.InventoryItem.Status
                    mInventoryItem.LoanedLocation = selectedBreastPump.InventoryItem.LoanedLocation

                    'transform
                    mTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    ' toXML writes the serialized item into selectedItem, which the save call
                    ' sends as its only argument.
                    mTranslator.toXML(mInventoryItem, selectedItem)

                    'save
                    WIC.ServiceAgents.ServiceInstance.InventoryServices.SaveLoanBreastpumpLocation(selectedItem)

                    'set the status flag   
                    mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).Status = selectedBreastPump.InventoryItem.Status

                    'removes the ones that are loaned out from the search result
                    Dim consignedFilters As New Filters
                    ' Keeps only rows whose Status is still the consigned code, so the row just
                    ' loaned drops out. For example, three consigned rows with one now loaned
                    ' leave two.
                    consignedFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Status", OperatorType.EqualTo, ConsignedBreastpumpItemStatusConsigned), ComparerType.And)

                    ' Search returns a new collection that replaces the field, so the grid has to
                    ' be rebound to it below.
                    mConsignedBreastpumpItems = mConsignedBreastpumpItems.Search(consignedFilters)

                    If mConsignedBreastpumpItems.Count > 0 Then
                        'refresh
                        dgConsignedBreastpumps.DataSource = mConsignedBreastpumpItems
                    Else
                        ' When no rows remain, the grid is unbound rather than bound to an empty
                        ' list.
                        dgConsignedBreastpumps.DataSource = Nothing
                    End If

                    dgConsignedBreastpumps.Refresh()

                    ' Rebinding changes the row under CurrentRowIndex, so the buttons wait for a
                    ' new selection.
                    DisableControls()

                End If
                End Using


            Else
                'MessageBox to display that the user does not have permission to add/update
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5115D)), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If

        Catch ex As Exception
            ' Errors from the dialog, the translation or the save end up here. If the save fails,
            ' the row's status and the grid are not updated.
            HandleException(ex, Me.Text)
        Finally
            mTranslator = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Records a loaned pump as returned through a confirmation dialog, then saves the change and
    ''' narrows the results.
    ''' </summary>
    Private Sub btnReturnBreastpump_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReturnBreastpump.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'check the security, need to have update permission
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ViewInventory) Then

                Using returnLocation As New frmConfirmBreastpumpReturnedLocation()

                Dim selectedItem As String = String.Empty

                mInventoryItem = New WIC.Inventory.InventoryItem
                mInventoryItem.InventoryItemId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryItemId
                mInventoryItem.InventoryId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryId
                mInventoryItem.InventoryLocationId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryLocationId
                mInventoryItem.SerialNumber = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).SerialNumber

                ' The dialog is shown the loan date, clinic, loan location and product from the
                ' current row for confirmation.
                returnLocation.DateLoaned = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).StatusDate
                returnLocation.ConsignedTo = cboClinic.Text
                returnLocation.LoanedLocation = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).LoanedLocation
                returnLocation.Product = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).ProductDescription

                returnLocation.InventoryItem = mInventoryItem

                If returnLocation.ShowDialog() = DialogResult.OK Then

                    mInventoryItem.StatusDate = returnLocation.InventoryItem.StatusDate
                    mInventoryItem.Status = returnLocation.InventoryItem.Status
                    mInventoryItem.LoanedLocation = returnLocation.InventoryItem.LoanedLocation

                    'transform
                    mTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    mTranslator.toXML(mInventoryItem, selectedItem)

                    'save
                    WIC.ServiceAgents.ServiceInstance.InventoryServices.SaveLoanBreastpumpLocation(selectedItem)

                    'set the status flag   
                    mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).Status = returnLocation.InventoryItem.Status

                    'removes the ones that were returned from the search result
                    Dim loanFilters As New Filters
                    ' Keeps only rows whose Status equals the loaned code. The returned row drops
                    ' out once the dialog gives it another status, and any consigned rows in the
                    ' list drop out as well.
                    loanFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Status", OperatorType.EqualTo, ConsignedBreastpumpItemStatusLoaned), ComparerType.And)

                    ' As in the loan handler, the filtered collection replaces the field and is
                    ' rebound.
                    mConsignedBreastpumpItems = mConsignedBreastpumpItems.Search(loanFilters)

                    If mConsignedBreastpumpItems.Count > 0 Then
                        'refresh
                        dgConsignedBreastpumps.DataSource = mConsignedBreastpumpItems
                    Else
                        dgConsignedBreastpumps.DataSource = Nothing
                    End If

                    dgConsignedBreastpumps.Refresh()

                    DisableControls()

                End If
                End Using

            Else
                'MessageBox to display that the user does not have permission to add/update
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5115D)), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Retires the selected pump after confirmation, sends it to the retire service call and
    ''' removes it from the results.
    ''' </summary>
    Private Sub btnRetireBreastpump_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRetireBreastpump.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'check the security, need to have update permission
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ViewInventory) Then

                Using confirmRetire As New frmConfirmRetireInventory()

                Dim selectedItem As String = String.Empty

                mInventoryItem = New WIC.Inventory.InventoryItem
                mInventoryItem.InventoryItemId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryItemId
                mInventoryItem.InventoryId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryId
                mInventoryItem.InventoryLocationId = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).InventoryLocationId
                mInventoryItem.SerialNumber = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).SerialNumber
                ' Retirement also carries the consigned date and loan location from the row, which
                ' the other two actions don't copy.
                mInventoryItem.ConsignedDate = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).ConsignedDate
                mInventoryItem.LoanedLocation = mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).LoanedLocation

                ' Only StatusDate and Status are taken from the dialog. The loan location copied
                ' from the row is kept.
                If confirmRetire.ShowDialog() = DialogResult.OK Then

                    mInventoryItem.StatusDate = confirmRetire.InventoryItem.StatusDate
                    mInventoryItem.Status = confirmRetire.InventoryItem.Status

                    'transform
                    mTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    mTranslator.toXML(mInventoryItem, selectedItem)

                    'save
                    WIC.ServiceAgents.ServiceInstance.InventoryServices.RetireInventoryItem(selectedItem)

                    'set the status flag   
                    mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).Status = confirmRetire.InventoryItem.Status

                    'removes the ones that are retired from the search result
                    Dim filters As New Filters
                    ' Keeps consigned rows only, so the retired row drops out once its status
                    ' changes, and so does any loaned row in the list.
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Status", OperatorType.EqualTo, ConsignedBreastpumpItemStatusConsigned), ComparerType.And)

                    mConsignedBreastpumpItems = mConsignedBreastpumpItems.Search(filters)

                    If mConsignedBreastpumpItems.Count > 0 Then
                        'refresh
                        dgConsignedBreastpumps.DataSource = mConsignedBreastpumpItems
                    Else
                        dgConsignedBreastpumps.DataSource = Nothing
                    End If

                    dgConsignedBreastpumps.Refresh()

                    DisableControls()
                End If
                End Using
            Else
                'MessageBox to display that the user does not have permission to add/update
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5115D)), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Turns off all three actions. It is called whenever the grid's data or selection is reset, so
    ''' no action runs against a stale row.
    ''' </summary>
    Private Sub DisableControls()
        'hide the buttons
        btnLoanBreastpump.Enabled = False
        btnReturnBreastpump.Enabled = False
        btnRetireBreastpump.Enabled = False
    End Sub

    ''' <summary>
    ''' Chooses which actions fit the selected row. An untracked row, or a status other than
    ''' consigned or loaned, turns all three off. A consigned row allows loan and retire, and a
    ''' loaned row allows only return.
    ''' </summary>
    Private Sub EnableControls(ByVal isTrack As Boolean, ByVal status As String)
        'based on the status, show the controls
        If isTrack Then
            If status = ConsignedBreastpumpItemStatusConsigned Then
                btnLoanBreastpump.Enabled = True
                btnReturnBreastpump.Enabled = False
                btnRetireBreastpump.Enabled = True
            ElseIf status = ConsignedBreastpumpItemStatusLoaned Then
                btnLoanBreastpump.Enabled = False
                btnReturnBreastpump.Enabled = True
                btnRetireBreastpump.Enabled = False
            Else
                DisableControls()
            End If
        Else
            DisableControls()
        End If

    End Sub

    ''' <summary>
    ''' Fills the disposition box from the local cache, sorted by description.
    ''' </summary>
    Private Sub LoadDispositon()
        Dim list As WIC.LocalCache.DictionaryListItems
        Try
            list = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BreastpumpDisposition, False, False)

            list.Sort("Description", SortDirection.ASC)
            With cboDisposition
                ' A separate BindingContext gives this box its own position in the list, so its
                ' selection isn't shared with other controls bound to the same data.
                .BindingContext = New BindingContext()
                .DataSource = list
                ' ExternalID is the value the search sends as the disposition.
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' No entry is preselected, so Verify flags disposition until the user picks one.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            ' Errors are rethrown to the Load handler, which reports them.
            Throw ex
        Finally
            list = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Binds the clinic list sorted by description, with nothing selected. An empty list leaves the
    ''' box unbound.
    ''' </summary>
    Private Sub LoadClinic()
        Try
            'load the clinics
            If mInventoryLocationClinicItems.Count > 0 Then
                'remove the handler until the control is loaded
                RemoveHandler cboClinic.SelectedIndexChanged, AddressOf cboClinic_SelectedIndexChanged

                ' The change handler was detached just above because setting DataSource and
                ' SelectedIndex raises SelectedIndexChanged. That would otherwise fetch pumps for
                ' a clinic nobody picked, so the handler is reattached only once binding is done.
                mInventoryLocationClinicItems.Sort("Description", SortDirection.ASC)
                With cboClinic
                    .DataSource = mInventoryLocationClinicItems
                    .ValueMember = "LocationId"
                    .DisplayMember = "Description"
                    .SelectedIndex = -1
                End With

                'add the handler after the control has been populated.
                AddHandler cboClinic.SelectedIndexChanged, AddressOf cboClinic_SelectedIndexChanged
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Cleared here as well as in Load, since the combo box holds the list from now on.
            mInventoryLocationClinicItems = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Turns the clinic's pump list into a product list with one entry per ProductId and binds it
    ''' to the product box. An empty pump list leaves the box empty, and Verify then reports product
    ''' as missing.
    ''' </summary>
    Private Sub LoadProduct()
        Try
            'load the products
            If mConsignedBreastpumpItems.Count > 0 Then

                Dim filters As Filters
                Dim itemsForSelectedClinic As WIC.Inventory.ConsignedBreastpumpItems
                Dim i As Integer

                'remove duplicates
                For i = mConsignedBreastpumpItems.Count - 1 To 0 Step -1

                    ' Walking from the last index down, an item is removed while another item with
                    ' its ProductId is still in the list, so the first occurrence of each product
                    ' survives. For example, with products A, B, A, A at indices 0 to 3, index 3
                    ' finds three A's and goes, index 2 finds two and goes, and indices 1 and 0
                    ' find one each, leaving A, B. Going backwards means RemoveAt never shifts an
                    ' index still to be visited.
                    filters = New Filters()
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProductId", OperatorType.EqualTo, mConsignedBreastpumpItems(i).ProductId), ComparerType.And)
                    itemsForSelectedClinic = mConsignedBreastpumpItems.Search(filters)

                    If itemsForSelectedClinic.Count > 1 Then
                        mConsignedBreastpumpItems.RemoveAt(i)
                    End If
                Next

                'sort
                mConsignedBreastpumpItems.Sort(ProductDescriptionMappingColumn, SortDirection.ASC)

                With cboProduct
                    .DataSource = mConsignedBreastpumpItems
                    ' ProductId is the value the search sends for the product.
                    .ValueMember = "ProductId"
                    .DisplayMember = ProductDescriptionMappingColumn
                    .SelectedIndex = -1
                End With

            End If

        Catch ex As Exception
            Throw ex
        Finally
            mConsignedBreastpumpItems = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Checks that clinic, product and disposition are each selected, adding one mandatory rule per
    ''' empty box so all of them are reported together. Serial number is optional.
    ''' </summary>
    Protected Overloads Sub Verify()
        Try
            'clear broken rules list in case object is being validated again
            mBrokenRules.Clear()

            'Changes the halo colors on required controls
            ClearHalo()

            'If Clinic has no selected value
            If cboClinic.SelectedIndex = -1 Then
                'Add rule for Clinic is required
                mBrokenRules.Add(Rule.LevelTypeEnum.Mandatory, mResourceManager.GetString(10032D).Replace("{Control Label}", "Clinic"), "", CStr(cboClinic.Tag))
            End If


            'If Product has no selected value
            If cboProduct.SelectedIndex = -1 Then
                'Add rule for Product is required
                mBrokenRules.Add(Rule.LevelTypeEnum.Mandatory, mResourceManager.GetString(10032D).Replace("{Control Label}", "Product"), "", CStr(cboProduct.Tag))
            End If

            'If Disposition has no selected value
            If cboDisposition.SelectedIndex = -1 Then
                'Add rule for Disposition is required
                mBrokenRules.Add(Rule.LevelTypeEnum.Mandatory, mResourceManager.GetString(10032D).Replace("{Control Label}", "Disposition"), "", CStr(cboDisposition.Tag))
            End If

            'Throw exception for broken rules
            If mBrokenRules.Count > 0 Then
                ' The exception carries every broken rule, and the search relies on it to stop
                ' before any server call.
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub AddColumnsToGrid()

        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle()

        Try
            ' create a new BindingContext object for the grid
            dgConsignedBreastpumps.BindingContext = New BindingContext()
            tableStyle.RowHeadersVisible = False

            dgConsignedBreastpumps.RowHeadersVisible = False

            ' The grid picks a table style by name, applying it to bound data whose list name
            ' matches. Here that is the ConsignedBreastpumpItems collection bound by the search
            ' and action handlers.
            tableStyle.MappingName = "ConsignedBreastpumpItems"

            ' Five left-aligned columns in this order: product, serial, disposition, date and
            ' location.
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, ProductDescriptionMappingColumn, ProductDescriptionHeaderColumn, ProductDescriptionColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, SerialNumberMappingColumn, SerialNumberHeaderColumn, SerialNumberColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, DispositionMappingColumn, DispositionHeaderColumn, DispositionColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, StatusDateMappingColumn, StatusDateHeaderColumn, StatusDateColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, LocationMappingColumn, LocationHeaderColumn, LocationColumnWidth, String.Empty, HorizontalAlignment.Left, False)

            ' The style is added once at load, so each later rebinding reuses it.
            dgConsignedBreastpumps.TableStyles.Add(tableStyle)
            dgConsignedBreastpumps.AllowNavigation = True

        Catch ex As Exception
            Throw ex
        Finally
            tableStyle = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Each selection change reads the current row's IsTracked and Status from
    ''' mConsignedBreastpumpItems. That must be the same collection the grid shows, or the row index
    ''' won't match.
    ''' </summary>
    Private Sub dgConsignedBreastpumps_SelectionChanged() Handles dgConsignedBreastpumps.SelectionChanged
        EnableControls(mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).IsTracked, _
                        mConsignedBreastpumpItems(dgConsignedBreastpumps.CurrentRowIndex).Status)
    End Sub

#End Region

End Class
End Namespace
