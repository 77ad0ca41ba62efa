' Modal dialogs for a vendor tab are launched from here to manage contacts, addresses, owners and
' the four kinds of wholesaler, and the tab's grids and combo boxes are refreshed afterwards. The
' handlers share mVendorInfo, which holds the vendor record, its data set of addresses and
' contacts, and the owner list. Each flow sets up a dialog, shows it modally over this control,
' and on OK calls the matching reload routine (ReloadAddressesAndContacts, LoadOwners,
' LoadCorporateOwner or the Load...Wholesaler methods). The owner and wholesaler handlers call
' CheckPermission before building a dialog, and exceptions in every flow go to HandleException
' instead of propagating.
Imports Wic.Common
Imports Wic.Utilities
Imports Wic.Vendor
Imports Wic.Windows.Common
Imports Wic.Windows.Vendor
Imports Wic.ServiceAgents

Imports Wic.Security

Imports System.Windows.Forms

Partial Public Class ctlDemographics
    Inherits ctlTabBase

#Region "  Form variables "
    ' vendor administration data

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Contact Manager "

    ''' <summary>
    ''' Open a contact manager form to allow user to
    ''' add a contact to the selected user.
    ''' </summary>
    ''' <param name="Contact"></param>
    ''' <remarks></remarks>
    Private Sub SetupContactManager(ByRef Contact As WIC.Utilities.dsAddressesAndContacts.ContactsRow)
        ' Records whether the row passed in was blank and was turned into a new contact here, so
        ' that a cancel can take it back out of the data set.
        Dim aTempContactDidNotExist As Boolean = False

        Try

            ' This event may fire when no contact has been selected, but the row is occupied by an
            ' empty ("new") row.

            If Contact.ContactType = "" Then

                ' First add a contact to the data set.
                aTempContactDidNotExist = True
                ' A blank row is filled as a vendor-level authorized agent: TableKey gets the
                ' vendor id, TableName is "VENDOR", the type is AUTHAGENT and ContactID is -1
                ' before the row is added.
                [Contact].TableKey = Me.mVendorInfo.Vendor.VendorId
                [Contact].TableName = "VENDOR"
                [Contact].ContactType = "AUTHAGENT"
                [Contact].ContactTypeDesc = "AUTHORIZED AGENT"
                [Contact].Active = "Y"
                [Contact].ContactID = -1

                ' The row has to be in the Contacts table before the dialog is built, because the
                ' form is handed the whole addresses-and-contacts data set rather than just this
                ' row.
                mVendorInfo.Vendor.AddressesAndContacts.Contacts.AddContactsRow(Contact)

            End If

            Dim aContactManagerForm As New WIC.Windows.Common.frmContactManager(mVendorInfo.Vendor.AddressesAndContacts, Me.ParentForm.Icon)

            aContactManagerForm.CtlContactManager1.Contact = Contact
            ' Only WICCONTACT selects the WIC agent layout. A blank row has already been given the
            ' type AUTHAGENT above, so it reaches Case Else and gets the authorized agent layout
            ' like every other type.
            Select Case Contact.ContactType
                Case ""
                    aContactManagerForm.CtlContactManager1.DisplayType = WIC.Windows.Common.ctlContactManager.DisplayTypes.AuthorizedAgent
                Case "WICCONTACT"
                    aContactManagerForm.CtlContactManager1.DisplayType = WIC.Windows.Common.ctlContactManager.DisplayTypes.WICAgent
                Case Else
                    aContactManagerForm.CtlContactManager1.DisplayType = WIC.Windows.Common.ctlContactManager.DisplayTypes.AuthorizedAgent
            End Select

            ' On OK the grids are rebuilt from the data set so that they show what the dialog
            ' changed.
            If aContactManagerForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                Me.ReloadAddressesAndContacts()

            Else

                ' If a temporary contact was added to allow the "add" operation to function properly
                ' from within this form, we should delete the temporary contact from the dataset if
                ' the user presses the "cancel" button.
                If aTempContactDidNotExist Then
                    ' Removing the row and then calling AcceptChanges leaves no pending change for
                    ' it. AcceptChanges applies to the whole Contacts table, so any other pending
                    ' edits in that table are committed as well.
                    Me.mVendorInfo.Vendor.AddressesAndContacts.Contacts.RemoveContactsRow(Contact)
                    Me.mVendorInfo.Vendor.AddressesAndContacts.Contacts.AcceptChanges()
                End If

            End If
            aContactManagerForm.Dispose()

        Catch ex As Exception
            Me.HandleException(ex)
        End Try

    End Sub

#End Region

#Region " Address Manager "

    ''' <summary>
    ''' Open an address manager form to allow user to
    ''' add or edit an address of the vendor.
    ''' </summary>
    ''' <param name="Address"></param>
    ''' <remarks></remarks>
    Private Sub SetupAddressManager(ByRef Address As WIC.Utilities.dsAddressesAndContacts.AddressesRow)
        Try
            ' The dialog receives the vendor's entire data set, the label "Vendor" and the trade
            ' name, so any edits it makes land directly in mVendorInfo.
            Dim aAddressManagerForm As New WIC.Windows.Common.frmAddressManager(mVendorInfo.Vendor.AddressesAndContacts, "Vendor", mVendorInfo.Vendor.TradeName, Me.ParentForm.Icon)

            aAddressManagerForm.CtlAddressManager1.SavesToDatabase = True

            ' Loaded is reset before DisplayType and Address are assigned below.
            aAddressManagerForm.CtlAddressManager1.Loaded = False

            ' UCase makes the match case-insensitive, so "mail" and "MAIL" both choose the mailing
            ' layout.
            Select Case UCase(Address.AddressType)
                Case "PHYS"
                    aAddressManagerForm.CtlAddressManager1.DisplayType = WIC.Windows.Common.ctlAddressManager.DisplayTypes.PhysicalAddress
                Case "MAIL"
                    ' Check to see if any addresses exist.  If none, then use the current address (in Address) as the
                    ' physical and as the mailing address.
                    ' If physical addresses exist, let the user select the mailing address that they want from the list.
                    Dim aPhysicalAddresses As WIC.Utilities.dsAddressesAndContacts.AddressesRow( _
                        ) = mVendorInfo.Vendor.AddressesAndContacts.Addresses.Select("AddressType = 'PHYS' AND TableName = 'VENDOR'")

                    ' If the vendor has physical addresses, the first row returned by Select is
                    ' handed to the form. If it has none, PhysAddress is left unset.
                    If aPhysicalAddresses.Count > 0 Then
                        aAddressManagerForm.CtlAddressManager1.PhysAddress = aPhysicalAddresses(0)

                    End If

                    aAddressManagerForm.CtlAddressManager1.DisplayType = WIC.Windows.Common.ctlAddressManager.DisplayTypes.MailAddress
                Case "BANK"
                    aAddressManagerForm.CtlAddressManager1.DisplayType = WIC.Windows.Common.ctlAddressManager.DisplayTypes.BankingAddress
                Case Else
                    ' Any address type other than PHYS, MAIL or BANK opens the form with no
                    ' particular layout.
                    aAddressManagerForm.CtlAddressManager1.DisplayType = WIC.Windows.Common.ctlAddressManager.DisplayTypes.None
            End Select

            ' For a row that is not newly added, the row is looked up again by its cross-reference
            ' id. For example, id 42 gives the filter "AddressCrossRefID = 42", and the first
            ' match is taken. Because Address is ByRef, the caller's variable is also repointed to
            ' that row. If nothing matches, indexing (0) throws and the exception goes to
            ' HandleException.
            If Not (Address.RowState = DataRowState.Added) Then
                Address = mVendorInfo.Vendor.AddressesAndContacts.Addresses.Select("AddressCrossRefID = " & Address.AddressCrossRefID)(0)
            End If

            aAddressManagerForm.CtlAddressManager1.Address = Address

            ' The dialog result is not checked. The reload below runs whether the user pressed OK
            ' or cancel.
            aAddressManagerForm.ShowDialog(Me)
            aAddressManagerForm.Dispose()

            ' Always update the contents of the address and contract grids, in case the user cancel out of the 
            ' manager - a new address may have just been "automatically" added to the data set, and we want to keep the
            ' database and grids "in-sync".
            ReloadAddressesAndContacts()

        Catch ex As Exception
            Me.HandleException(ex)
        End Try
    End Sub

#End Region

#Region " Demographic"

    ''' <summary>
    ''' Toggles every editable control on the demographics tab together. The owner edit button is
    ''' the exception: it is enabled only when enabling and cboOwner has at least one item. For
    ''' example, Enabled = True with an empty owner list still leaves btnEditOwner disabled.
    ''' </summary>
    Private Sub ChangeControlStates(ByVal Enabled As Boolean)

        ' Disable and enable the controls on the Demographic Info Tab
        Me.txtVendorName.Enabled = Enabled
        Me.txtEmailAddress.Enabled = Enabled
        Me.umeFaxNumber.Enabled = Enabled
        Me.umeTelephoneNumber.Enabled = Enabled
        cboOwner.Enabled = Enabled
        dgvAddresses.Enabled = Enabled
        dgvContacts.Enabled = Enabled
        If Enabled And cboOwner.Items.Count > 0 Then
            Me.btnEditOwner.Enabled = Enabled
        Else
            Me.btnEditOwner.Enabled = False
        End If
        btnAddContact.Enabled = Enabled
        btnPrintProfile.Enabled = Enabled
    End Sub


    Private Sub cboOwner_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOwner.SelectedIndexChanged
        ' SelectedValue is compared late-bound. Any value of 0 or more enables editing, and -1
        ' disables it.
        If Me.cboOwner.SelectedValue > -1 Then
            Me.btnEditOwner.Enabled = True
        Else
            Me.btnEditOwner.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor that matches the ownership type shown in lblOwnershipTypeVal, then reloads
    ''' the affected data on OK. The wait cursor is restored after the Try block, so it also resets
    ''' when an exception has been handled.
    ''' </summary>
    Private Sub btnEditOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditOwner.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            CheckPermission("edit")
            ' Sole Ownership and Partnership owners are edited as contacts with addresses.
            ' Corporation owners are edited as a corporate parent. Any other label text does
            ' nothing.
            If Me.lblOwnershipTypeVal.Text.Equals("Sole Ownership") Or Me.lblOwnershipTypeVal.Text.Equals("Partnership") Then
                Dim aOwnerInfoForm As New frmOwnerInfo()

                aOwnerInfoForm.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Wholesaler)
                aOwnerInfoForm.ProgramMode = FormModeTypeEnum.Edit
                Dim ownerAddressesAndContacts As New dsAddressesAndContacts

                'Save default state of AddressAndContacts DataSet to temporary object
                Dim oldDefaultFilter As String = mVendorInfo.Vendor.AddressesAndContacts.Addresses.DefaultView.RowFilter
                ' Owners is indexed by the combo's SelectedIndex, so the owner list must be in the
                ' same order as cboOwner's items.
                aOwnerInfoForm.ContactCrossRefID = Me.mVendorInfo.Owners(Me.cboOwner.SelectedIndex).ContactCrossRefID

                'get the owner contact and copy it to the ownerAddressesAndContacts temp dataset
                ownerAddressesAndContacts.Contacts.ImportRow(Me.mVendorInfo.Vendor.AddressesAndContacts.Contacts.Select("ContactCrossRefID = " & aOwnerInfoForm.ContactCrossRefID)(0))

                'first get the addresses associated to owner cross ref and copy here    
                Me.mVendorInfo.Vendor.AddressesAndContacts.Addresses.DefaultView.RowFilter = "TableName = 'ContactXR' AND TableKey =  " & aOwnerInfoForm.ContactCrossRefID
                Dim i As Integer
                ' Walks the filtered view and imports each underlying row into the owner's data
                ' set.
                For i = 0 To Me.mVendorInfo.Vendor.AddressesAndContacts.Addresses.DefaultView.Count - 1
                    ownerAddressesAndContacts.Addresses.ImportRow(Me.mVendorInfo.Vendor.AddressesAndContacts.Addresses.DefaultView.Item(i).Row)
                Next

                'Restore the old default filter
                Me.mVendorInfo.Vendor.AddressesAndContacts.Addresses.DefaultView.RowFilter = oldDefaultFilter

                aOwnerInfoForm.AddressesAndContacts = ownerAddressesAndContacts

                ' The vendor's id and trade name are passed along with the copied data.
                aOwnerInfoForm.VendorID = mVendorInfo.Vendor.VendorId
                aOwnerInfoForm.VendorName = mVendorInfo.Vendor.TradeName

                ' On OK both the address and contact grids and the owner list are reloaded,
                ' because the dialog may have changed the owner's name or addresses.
                If aOwnerInfoForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Me.ReloadAddressesAndContacts()
                    Me.LoadOwners()

                End If
                aOwnerInfoForm.Dispose()
            ElseIf lblOwnershipTypeVal.Text.Equals("Corporation") Then
                Dim aCorpParent As New CorporateParent()

                Dim aCorpParentForm As New frmCorporateParent()
                aCorpParentForm.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Wholesaler)
                aCorpParentForm.ProgramMode = FormModeTypeEnum.Edit
                Dim str As String
                ' For a corporation, SelectedValue is sent to the vendor service. The XML it
                ' returns is deserialized into a CorporateParent, replacing the empty instance
                ' created above, whose GetType only supplies the target type.
                str = ServiceInstance.VendorServices().GetCorporateParent(Me.cboOwner.SelectedValue)
                aCorpParent = Utilities.FromXMLToObject(str, aCorpParent.GetType)
                aCorpParentForm.CorporateParent = aCorpParent
                If aCorpParentForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' Only the corporate owner display is refreshed after a corporate edit.
                    Me.LoadCorporateOwner()
                End If
                aCorpParentForm.Dispose()
            End If
        Catch ex As Exception
            Me.HandleException(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


#End Region

#Region "  Wholesale "

    ''' <summary>
    ''' A single handler serves all four add buttons. The late-bound sender name decides which
    ''' wholesaler type the new record gets and which combo is pointed at it afterwards.
    ''' </summary>
    Private Sub btnAddWholesaler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFormulaWholesaler.Click, btnAddMilkWholesaler.Click, btnAddGroceryWholesaler.Click, btnAddPharmacyWholesaler.Click
        Dim aWholesalerForm As New frmWholesaler
        Me.Cursor = Cursors.WaitCursor
        Dim senderName As String
        Try
            senderName = sender.name
            CheckPermission("add")
            aWholesalerForm.ProgramMode = FormModeTypeEnum.Add
            ' A sender name outside the four listed leaves WholesalerType at whatever
            ' frmWholesaler sets by default.
            Select Case senderName
                Case "btnAddGroceryWholesaler"
                    aWholesalerForm.WholesalerType = Wic.Vendor.WholesalerTypeEnum.Grocery

                Case "btnAddMilkWholesaler"
                    aWholesalerForm.WholesalerType = Wic.Vendor.WholesalerTypeEnum.Milk

                Case "btnAddPharmacyWholesaler"
                    aWholesalerForm.WholesalerType = Wic.Vendor.WholesalerTypeEnum.Pharmacy

                Case "btnAddFormulaWholesaler"
                    aWholesalerForm.WholesalerType = Wic.Vendor.WholesalerTypeEnum.Formula
            End Select
            If aWholesalerForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The new wholesaler is appended to the same Owners list that owner editing
                ' indexes by combo position.
                Me.mVendorInfo.Owners.Add(aWholesalerForm.Wholesaler)
                ' All four wholesaler lists are reloaded. Then the combo for the clicked button is
                ' set to the new wholesaler's id and the other three are set back to the vendor's
                ' stored ids, with grocery using GrocerySupplierId.
                Me.LoadGroceryWholesaler(True)
                Me.LoadPharmacyWholesaler(True)
                Me.LoadFormulaWholesaler(True)
                Me.LoadMilkWholesaler(True)

                Select Case senderName
                    Case "btnAddGroceryWholesaler"
                        Me.cboGroceryWholesaler.SelectedValue = aWholesalerForm.Wholesaler.WholesalerId
                        Me.cboPharmacyWholesaler.SelectedValue = Me.mVendorInfo.Vendor.PharmacyWholesalerId
                        Me.cboFormulaWholesaler.SelectedValue = Me.mVendorInfo.Vendor.FormulaWholesalerId
                        Me.cboMilkWholesaler.SelectedValue = Me.mVendorInfo.Vendor.MilkWholesalerId

                    Case "btnAddMilkWholesaler"
                        Me.cboMilkWholesaler.SelectedValue = aWholesalerForm.Wholesaler.WholesalerId
                        Me.cboPharmacyWholesaler.SelectedValue = Me.mVendorInfo.Vendor.PharmacyWholesalerId
                        Me.cboFormulaWholesaler.SelectedValue = Me.mVendorInfo.Vendor.FormulaWholesalerId
                        Me.cboGroceryWholesaler.SelectedValue = Me.mVendorInfo.Vendor.GrocerySupplierId

                    Case "btnAddPharmacyWholesaler"
                        Me.cboPharmacyWholesaler.SelectedValue = aWholesalerForm.Wholesaler.WholesalerId
                        Me.cboMilkWholesaler.SelectedValue = Me.mVendorInfo.Vendor.MilkWholesalerId
                        Me.cboFormulaWholesaler.SelectedValue = Me.mVendorInfo.Vendor.FormulaWholesalerId
                        Me.cboGroceryWholesaler.SelectedValue = Me.mVendorInfo.Vendor.GrocerySupplierId


                    Case "btnAddFormulaWholesaler"
                        Me.cboFormulaWholesaler.SelectedValue = aWholesalerForm.Wholesaler.WholesalerId
                        Me.cboPharmacyWholesaler.SelectedValue = Me.mVendorInfo.Vendor.PharmacyWholesalerId
                        Me.cboMilkWholesaler.SelectedValue = Me.mVendorInfo.Vendor.MilkWholesalerId
                        Me.cboGroceryWholesaler.SelectedValue = Me.mVendorInfo.Vendor.GrocerySupplierId

                End Select
            End If
        Catch ex As Exception
            Me.HandleException(ex)
        End Try
        ' Dispose and the cursor reset come after the Try block, so they also run when an
        ' exception has been handled.
        aWholesalerForm.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A single handler serves all four edit buttons. It finds the selected wholesaler in the
    ''' matching cached collection, edits it in a dialog, and on OK reloads the lists and restores
    ''' the selections.
    ''' </summary>
    Private Sub btnEditFormulaWholesaler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditFormulaWholesaler.Click, btnEditMilkWholesaler.Click, btnEditGroceryWholesaler.Click, btnEditPharmacyWholesaler.Click
        Dim aWholesalerForm As New frmWholesaler
        Dim aWholesaler As New Wholesaler
        Dim aWholesalers As New Wholesalers
        Dim aTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim aFilters As New DRALENIA.BPDS.DataAccess.Filters
        Me.Cursor = Cursors.WaitCursor
        Dim senderName As String
        Try
            CheckPermission("edit")
            aWholesalerForm.ProgramMode = FormModeTypeEnum.Edit
            senderName = sender.name
            Dim wholesalerID As Integer
            Select Case senderName
                Case "btnEditGroceryWholesaler"
                    wholesalerID = Me.cboGroceryWholesaler.SelectedValue
                    ' A single equality filter on WholesalerId is built from the combo value. For
                    ' example, a grocery selection of 12 searches mGroceryWholesalers for
                    ' WholesalerId equal to "12".
                    aFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WholesalerId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, CStr(wholesalerID)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    aWholesalers = CType(mGroceryWholesalers.Search(aFilters), Wholesalers)
                    ' EditMode tells the form which wholesaler type is being edited.
                    aWholesalerForm.EditMode = "Grocery"
                Case "btnEditPharmacyWholesaler"
                    wholesalerID = Me.cboPharmacyWholesaler.SelectedValue
                    aFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WholesalerId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, CStr(wholesalerID)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    aWholesalers = CType(mPharmacyWholesalers.Search(aFilters), Wholesalers)
                    aWholesalerForm.EditMode = "Pharmacy"
                Case "btnEditFormulaWholesaler"
                    wholesalerID = Me.cboFormulaWholesaler.SelectedValue
                    aFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WholesalerId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, CStr(wholesalerID)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    aWholesalers = CType(mFormulaWholesalers.Search(aFilters), Wholesalers)
                    aWholesalerForm.EditMode = "Formula"
                Case "btnEditMilkWholesaler"
                    wholesalerID = Me.cboMilkWholesaler.SelectedValue
                    aFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WholesalerId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, CStr(wholesalerID)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    aWholesalers = CType(mMilkWholesalers.Search(aFilters), Wholesalers)
                    aWholesalerForm.EditMode = "Milk"
            End Select

            ' The first search result is edited. If the search returns nothing, the indexing
            ' throws and the exception goes to HandleException.
            aWholesalerForm.Wholesaler = aWholesalers(0)

            If aWholesalerForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                ' All four lists are rebuilt before any selection is set, so each SelectedValue
                ' assignment below refers to the refreshed items.
                Me.LoadGroceryWholesaler(True)
                Me.LoadPharmacyWholesaler(True)
                Me.LoadFormulaWholesaler(True)
                Me.LoadMilkWholesaler(True)


                Select Case senderName
                    Case "btnEditGroceryWholesaler"
                        ' When the form's Grocery flag is set, the combo selects the edited
                        ' wholesaler. Otherwise it goes back to the vendor's stored grocery
                        ' supplier. The other three combos are always restored from the vendor
                        ' record.
                        If aWholesalerForm.Grocery Then
                            Me.cboGroceryWholesaler.SelectedValue = aWholesalerForm.Wholesaler.WholesalerId
                        Else
                            Me.cboGroceryWholesaler.SelectedValue = Me.mVendorInfo.Vendor.GrocerySupplierId
                        End If
                        Me.cboPharmacyWholesaler.SelectedValue = Me.mVendorInfo.Vendor.PharmacyWholesalerId
                        Me.cboFormulaWholesaler.SelectedValue = Me.mVendorInfo.Vendor.FormulaWholesalerId
                        Me.cboMilkWholesaler.SelectedValue = Me.mVendorInfo.Vendor.MilkWholesalerId

                    Case "btnEditPharmacyWholesaler"
                        ' The same rule applies to pharmacy, using the form's Pharmacy flag and
                        ' the vendor's PharmacyWholesalerId.
                        If aWholesalerForm.Pharmacy Then
                            Me.cboPharmacyWholesaler.SelectedValue = aWholesalerForm.Wholesaler.WholesalerId
                        Else
                            Me.cboPharmacyWholesaler.SelectedValue = Me.mVendorInfo.Vendor.PharmacyWholesalerId
                        End If
                        Me.cboGroceryWholesaler.SelectedValue = Me.mVendorInfo.Vendor.GrocerySupplierId
                        Me.cboFormulaWholesaler.SelectedValue = Me.mVendorInfo.Vendor.FormulaWholesalerId
                        Me.cboMilkWholesaler.SelectedValue = Me.mVendorInfo.Vendor.MilkWholesalerId

                    Case "btnEditFormulaWholesaler"
                        ' The same rule applies to formula, using the form's Formula flag and
                        ' FormulaWholesalerId.
                        If aWholesalerForm.Formula Then
                            Me.cboFormulaWholesaler.SelectedValue = aWholesalerForm.Wholesaler.WholesalerId
                        Else
                            Me.cboFormulaWholesaler.SelectedValue = Me.mVendorInfo.Vendor.FormulaWholesalerId
                        End If
                        Me.cboGroceryWholesaler.SelectedValue = Me.mVendorInfo.Vendor.GrocerySupplierId
                        Me.cboPharmacyWholesaler.SelectedValue = Me.mVendorInfo.Vendor.PharmacyWholesalerId
                        Me.cboMilkWholesaler.SelectedValue = Me.mVendorInfo.Vendor.MilkWholesalerId

                    Case "btnEditMilkWholesaler"
                        ' The same rule applies to milk, using the form's Milk flag and
                        ' MilkWholesalerId.
                        If aWholesalerForm.Milk Then
                            Me.cboMilkWholesaler.SelectedValue = aWholesalerForm.Wholesaler.WholesalerId
                        Else
                            Me.cboMilkWholesaler.SelectedValue = Me.mVendorInfo.Vendor.MilkWholesalerId
                        End If
                        Me.cboFormulaWholesaler.SelectedValue = Me.mVendorInfo.Vendor.FormulaWholesalerId
                        Me.cboGroceryWholesaler.SelectedValue = Me.mVendorInfo.Vendor.GrocerySupplierId
                        Me.cboPharmacyWholesaler.SelectedValue = Me.mVendorInfo.Vendor.PharmacyWholesalerId

                End Select

            End If
        Catch ex As Exception
            Me.HandleException(ex)
        End Try
        ' The form is disposed after the Try block, so it is released whether or not an exception
        ' was handled.
        aWholesalerForm.Dispose()

        Me.Cursor = Cursors.Default
    End Sub


#End Region

End Class
