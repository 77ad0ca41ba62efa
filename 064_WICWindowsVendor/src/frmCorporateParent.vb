' Edits one corporate parent record on a Windows form: its name, telephone, fax, e-mail,
' headquarters ID and federal tax number, plus grids of its addresses, corporate contacts and
' owners. On load the form picks a help file. InitializeInterface then copies the CorporateParent
' object into the controls and builds working DataTables for the three grids, taking addresses and
' owners from the object and contacts from the system service. Child records are edited in
' separate dialogs, and in add mode the parent is first verified and saved so that a real
' CorporateParentId exists before any child row is keyed to it. OK verifies and saves the header
' fields, while Cancel in add mode can delete everything already saved for the new parent. Phone,
' SSN and ZIP values are shown with dashes, and AcceptChanges is called after that formatting so
' display changes do not count as pending edits.
Imports DRALENIA.BPDS.Rule
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Vendor

Public Class frmCorporateParent

#Region "Private Constants"
    ''' <summary>
    ''' Shown while the form loads; InitializeInterface then replaces it with one of the two titles
    ''' below, chosen by ProgramMode.
    ''' </summary>
    Private Const FormTitle As String = "Maintain Corporate Parent"
    Private Const AddCorporateParent As String = "Add Corporate Parent"
    Private Const EditCorporateParent As String = "Edit Corporate Parent"
#End Region

#Region "Private Properties"
    ''' <summary>
    ''' The record being edited. Callers can replace it through CorporateParent before the form
    ''' loads, and SaveCorpParent swaps it for the object the vendor service returns. The code
    ''' treats a CorporateParentId of 0 as a record not yet saved.
    ''' </summary>
    Private mCorporateParent As New CorporateParent
    ''' <summary>
    ''' Nothing gives the enum's zero value, so the field holds that value until a caller sets
    ''' ProgramMode.
    ''' </summary>
    Private mProgramMode As FormModeTypeEnum = Nothing
    Private mExecutableName As String
    ''' <summary>
    ''' Holds the owners and their addresses together. mWorkingOwners and mWorkingOwnerAddresses are
    ''' bound to this dataset's Contacts and Addresses tables in InitializeInterface, so clearing
    ''' the dataset in LoadOwners empties both.
    ''' </summary>
    Private mWorkingOwnersDataset As New Utilities.dsAddressesAndContacts
    Private mWorkingOwners As Utilities.dsAddressesAndContacts.ContactsDataTable
    Private mWorkingOwnerAddresses As Utilities.dsAddressesAndContacts.AddressesDataTable
    ''' <summary>
    ''' Contacts table of a separate dataset loaded from the system service, not from
    ''' mCorporateParent; its DataSet is what the contact dialogs receive.
    ''' </summary>
    Private mWorkingCorporateContacts As Utilities.dsAddressesAndContacts.ContactsDataTable
    ''' <summary>
    ''' Copy of the parent's own addresses shown in dgvAddresses. Edits there reach the parent
    ''' object only through the sync loops in the address-edit branch of the grid click handler.
    ''' </summary>
    Private mWorkingCorporateAddresses As Utilities.dsAddressesAndContacts.AddressesDataTable

#End Region

#Region "Public Properties"
    Public Property CorporateParent() As CorporateParent
        Get
            Return (mCorporateParent)
        End Get
        Set(ByVal value As CorporateParent)
            mCorporateParent = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the mode first runs a permission check matched to that mode. Add and edit need
    ''' Update access, read-only needs Read, and any other value needs Access. The value is stored
    ''' after the check returns.
    ''' </summary>
    Public Property ProgramMode() As FormModeTypeEnum
        Get
            Return mProgramMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            Select Case Value
                Case FormModeTypeEnum.AddNew
                    CheckPreConditionsOK(Security.AccessLevelTypeEnum.Update)
                Case FormModeTypeEnum.EditExisting
                    CheckPreConditionsOK(Security.AccessLevelTypeEnum.Update)
                Case FormModeTypeEnum.ReadOnly
                    CheckPreConditionsOK(Security.AccessLevelTypeEnum.Read)
                Case Else
                    CheckPreConditionsOK(Security.AccessLevelTypeEnum.Access)
            End Select
            mProgramMode = Value
        End Set
    End Property

    ''' <summary>
    ''' The Load handler selects the RefUtil help file only for the exact value "RefUtil"; any other
    ''' value, including Nothing, selects the Vendor help file. The value is also handed on to the
    ''' owner dialog.
    ''' </summary>
    Public Property ExecutableName() As String
        Get
            Return mExecutableName
        End Get
        Set(ByVal Value As String)
            mExecutableName = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks the current staff member's permission for the parent corporation maintenance feature
    ''' at the given level. On failure, the verb placed in the permission message follows the level
    ''' (add, edit, view or access), and a business exception is raised at Information level. If
    ''' that call returns, the method reports False.
    ''' </summary>
    Public Function CheckPreConditionsOK(ByVal AccessLevel As Security.AccessLevelTypeEnum) As Boolean
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevel, Security.FeatureTypeEnum.ParentCorporationMaintenance) Then
            Select Case AccessLevel
                Case Security.AccessLevelTypeEnum.Add
                    RaiseBusinessException(LevelTypeEnum.Information, _
                        String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.UserDoesNotHavePermissionToFeature), "add", "Corporate Parent"), "", "")
                Case Security.AccessLevelTypeEnum.Update
                    RaiseBusinessException(LevelTypeEnum.Information, _
                        String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.UserDoesNotHavePermissionToFeature), "edit", "Corporate Parent"), "", "")
                Case Security.AccessLevelTypeEnum.Read
                    RaiseBusinessException(LevelTypeEnum.Information, _
                        String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.UserDoesNotHavePermissionToFeature), "view", "Corporate Parent"), "", "")
                Case Else
                    RaiseBusinessException(LevelTypeEnum.Information, _
                        String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.UserDoesNotHavePermissionToFeature), "access", "Corporate Parent"), "", "")
            End Select
            Return False
        End If

        Return True

    End Function
#End Region

    ''' <summary>
    ''' Reads both ProgramMode and mCorporateParent, so both must be set before the Load handler
    ''' calls this.
    ''' </summary>
    Public Sub InitializeInterface()
        ' These two tables must be bound before LoadOwners below, because LoadOwners imports rows
        ' into them.
        mWorkingOwnerAddresses = mWorkingOwnersDataset.Addresses

        mWorkingOwners = mWorkingOwnersDataset.Contacts
        ' Add mode clears the controls first, but both modes then fill them from mCorporateParent,
        ' so a new record shows whatever that object holds.
        If mProgramMode = FormModeTypeEnum.AddNew Then
            Me.Text = AddCorporateParent
            txtName.Text = ""
            umeTelephoneNumber.Text = ""
            umeFaxNumber.Text = ""
            txtEmailAddress.text = ""
            txtHeadquarterId.Text = ""
            umeFederalID.Text = ""

        Else
            Me.Text = EditCorporateParent
        End If
        ' The e-mail box takes its pattern from the business rules and is capped at 100
        ' characters; Verify still runs its own validity check on save.
        txtEmailAddress.Pattern = BusinessRules.GetEmailPattern
        txtEmailAddress.MaxLength = 100

        txtEmailAddress.ReadOnly = False

        txtName.Text = mCorporateParent.Name
        umeTelephoneNumber.Text = mCorporateParent.Telephone
        umeFaxNumber.Text = mCorporateParent.FaxNumber
        txtEmailAddress.text = mCorporateParent.EmailAddress
        txtHeadquarterId.Text = mCorporateParent.HeadquarterId
        umeFederalID.Text = mCorporateParent.FederalTaxNumber
        LoadOwners()

        'populate addresses table
        dgvAddresses.AutoGenerateColumns = False
        colAddressCrossRefID.DataPropertyName = "AddressCrossRefID"
        colAddressType.DataPropertyName = "AddressType"
        colAddressTypeDesc.DataPropertyName = "AddressTypeDesc"
        colAddress1.DataPropertyName = "Address1"
        colAddress2.DataPropertyName = "Address2"
        colAddressCity.DataPropertyName = "City"
        colAddressState.DataPropertyName = "StateCd"
        colAddressZip.DataPropertyName = "ZIPCode"
        ' Limits the parent's address view to rows whose TableName is CorpPrnt, so rows keyed to
        ' any other table are left out of the grid. The filter stays on the object's view
        ' afterwards.
        mCorporateParent.AddressesAndContacts.Addresses.DefaultView.RowFilter = "TableName = 'CorpPrnt'"
        ' Rows are copied into a new table so the grid edits a copy, and ImportRow keeps each
        ' row's state. Sorting AddressType in descending order lists Phys before Mail before Bank.
        mWorkingCorporateAddresses = New Utilities.dsAddressesAndContacts.AddressesDataTable
        mWorkingCorporateAddresses.DefaultView.Sort = "AddressType DESC"
        For i As Integer = 0 To mCorporateParent.AddressesAndContacts.Addresses.DefaultView.Count - 1
            mWorkingCorporateAddresses.ImportRow(mCorporateParent.AddressesAndContacts.Addresses.DefaultView(i).Row)
        Next
        ' Placeholder Mail and Phys rows are added before the ZIP formatting pass, so that pass
        ' sees them too.
        StuffAddresses(mWorkingCorporateAddresses)
        For Each Row As WIC.Utilities.dsAddressesAndContacts.AddressesRow In mWorkingCorporateAddresses.Rows

            ' A ZIP longer than five characters with no dash gets one after the fifth digit, e.g.
            ' 123456789 becomes 12345-6789. Only rows that were unchanged are accepted again, so
            ' the dash alone does not mark them modified, while rows with real pending changes
            ' keep those changes.
            If Not Row.ZIPCode.Contains("-") AndAlso Row.ZIPCode.Length > 5 Then
                Dim wasUnchanged As Boolean = (Row.RowState = DataRowState.Unchanged)
                Row.ZIPCode = Row.ZIPCode.Insert(5, "-")

                If wasUnchanged Then
                    Row.AcceptChanges()
                End If
            End If
        Next

        dgvAddresses.DataSource = mWorkingCorporateAddresses

        ' Corporate contacts are requested from the system service by contact type CORP CONT for
        ' the CORPPRNT record with this parent's id. The returned XML is turned into a
        ' dsAddressesAndContacts.
        Dim contactData As DataSet = WIC.Common.Utilities.FromXMLToObject(ServiceAgents.ServiceInstance.SystemServices().GetAddressesAndContactsDataSetByContactType("CORPPRNT", mCorporateParent.CorporateParentId, "CORP CONT"), GetType(Utilities.dsAddressesAndContacts))
        mWorkingCorporateContacts = CType(contactData, Utilities.dsAddressesAndContacts).Contacts
        ' Sorting the default view orders the grid by last name without reordering the table.
        mWorkingCorporateContacts.DefaultView.Sort = "LastName ASC"

        dgvContacts.AutoGenerateColumns = False
        colContactCrossRefID.DataPropertyName = "ContactCrossRefID"
        colContactTitle.DataPropertyName = "Title"
        colContactSalutation.DataPropertyName = "Salutation"
        colContactFirstName.DataPropertyName = "FirstName"
        colContactLastName.DataPropertyName = "LastName"
        colContactTelephone.DataPropertyName = "Telephone"
        colContactEmail.DataPropertyName = "EmailAddress1"
        ' Phone numbers are formatted and all changes accepted before binding, so the grid starts
        ' with every contact unchanged.
        BindContacts()
        dgvContacts.DataSource = mWorkingCorporateContacts

    End Sub

    ''' <summary>
    ''' Rebuilds the owner grid from mCorporateParent's Owner contacts and their BANK, PHYS and MAIL
    ''' addresses. It runs at start-up and again after an owner is deleted.
    ''' </summary>
    Private Sub LoadOwners()
        Try
            ' Clearing and accepting empties both owner tables. The loop below relies on this,
            ' because row idx of mWorkingOwners must be the owner imported in the same pass. It
            ' also stops repeat calls from duplicating rows.
            mWorkingOwnersDataset.Clear()
            mWorkingOwnersDataset.AcceptChanges()
            'Populate Owners Grid
            dgvOwners.AutoGenerateColumns = False
            colOwnerCrossRefID.DataPropertyName = "ContactCrossRefID"
            colOwnerTitle.DataPropertyName = "Title"
            colOwnerSalutation.DataPropertyName = "Salutation"
            colOwnerFirstName.DataPropertyName = "FirstName"
            colOwnerLastName.DataPropertyName = "LastName"
            colOwnerDOB.DataPropertyName = "DateOfBirth"
            colOwnerSSN.DataPropertyName = "SSN"
            colOwnerPhone.DataPropertyName = "Telephone"
            colOwnerEmail.DataPropertyName = "EmailAddress1"
            colOwnerPercentOwned.DataPropertyName = "PercentageOfType"
            colOwnerAssociatedDate.DataPropertyName = "DateAssociated"
            colOwnerDisassociatedDate.DataPropertyName = "DateDisassociated"
            ' The returned array drives the loop, so a parent with no owners leaves both owner
            ' tables empty.
            Dim owners As Utilities.dsAddressesAndContacts.ContactsRow() = mCorporateParent.GetContacts("Owner")
            Dim addresses As Utilities.dsAddressesAndContacts.AddressesRow
            Dim idx As Integer
            For idx = 0 To owners.Length - 1
                mWorkingOwners.ImportRow(owners(idx))
                ' Each address type is looked up separately. A returned row is imported only if
                ' its AddressCrossRefID is positive, so a type with no address adds nothing.
                addresses = mCorporateParent.GetContactAddress(owners(idx).ContactCrossRefID, "BANK")
                If addresses.AddressCrossRefID > 0 Then
                    mWorkingOwnerAddresses.ImportRow(addresses)
                End If
                addresses = mCorporateParent.GetContactAddress(owners(idx).ContactCrossRefID, "PHYS")
                If addresses.AddressCrossRefID > 0 Then
                    mWorkingOwnerAddresses.ImportRow(addresses)
                End If
                addresses = mCorporateParent.GetContactAddress(owners(idx).ContactCrossRefID, "MAIL")
                If addresses.AddressCrossRefID > 0 Then
                    mWorkingOwnerAddresses.ImportRow(addresses)
                End If

                Dim i As Integer
                ' Unchanged rows get the clean-up below and are then accepted again, so blanking
                ' and formatting do not appear as edits. Added or modified rows get the same
                ' clean-up but keep their pending state.
                If mWorkingOwners(idx).RowState = DataRowState.Unchanged Then

                    ' Any value equal to its column's default in the parent's Contacts schema
                    ' becomes DBNull, so defaults show as blank cells. PercentageOfType is kept,
                    ' so a default percentage still shows. Column i is read from both tables,
                    ' which works because they share the same typed schema.
                    For i = 0 To mCorporateParent.AddressesAndContacts.Contacts.Columns.Count - 1
                        If Not IsDBNull(mWorkingOwners(idx).Item(i)) Then
                            If mWorkingOwners(idx).Item(i) = mCorporateParent.AddressesAndContacts.Contacts.Columns(i).DefaultValue Then
                                If Not mWorkingOwners.Columns(i).ColumnName.ToString = "PercentageOfType" Then
                                    mWorkingOwners(idx).Item(i) = DBNull.Value
                                End If
                            End If
                        End If
                    Next

                    ' Worked example: 5551234567 becomes 555-1234567 after the first insert and
                    ' 555-123-4567 after the second, because the first dash shifts later positions
                    ' by one. Only blank numbers or numbers that already contain a dash are
                    ' skipped.
                    If Not mWorkingOwners(idx).Telephone.Contains("-") AndAlso mWorkingOwners(idx).Telephone.Trim.Length > 0 Then
                        mWorkingOwners(idx).Telephone = mWorkingOwners(idx).Telephone.Insert(3, "-").Insert(7, "-")
                    End If
                    mWorkingOwners(idx).AcceptChanges()
                Else
                    For i = 0 To mCorporateParent.AddressesAndContacts.Contacts.Columns.Count - 1
                        If Not IsDBNull(mWorkingOwners(idx).Item(i)) Then
                            If mWorkingOwners(idx).Item(i) = mCorporateParent.AddressesAndContacts.Contacts.Columns(i).DefaultValue Then
                                If Not mWorkingOwners.Columns(i).ColumnName.ToString = "PercentageOfType" Then
                                    mWorkingOwners(idx).Item(i) = DBNull.Value
                                End If
                            End If
                        End If
                    Next
                    If Not mWorkingOwners(idx).Telephone.Contains("-") AndAlso mWorkingOwners(idx).Telephone.Trim.Length > 0 Then
                        mWorkingOwners(idx).Telephone = mWorkingOwners(idx).Telephone.Insert(3, "-").Insert(7, "-")
                    End If
                End If

            Next
            ' Worked example: 123456789 becomes 123-456789, then 123-45-6789. AcceptChanges
            ' commits the whole row, including any edit it already had pending.
            For Each Contact As Utilities.dsAddressesAndContacts.ContactsRow In mWorkingOwners
                If Not Contact.SSN.Contains("-") AndAlso Contact.SSN.Trim.Length = 9 Then
                    Contact.SSN = Contact.SSN.Insert(3, "-").Insert(6, "-")
                    Contact.AcceptChanges()
                End If
            Next
            mWorkingOwners.DefaultView.Sort = "LastName ASC"
            ' Sorting and binding come last, so the grid shows the fully formatted rows.
            dgvOwners.DataSource = mWorkingOwners
        Catch ex As Exception
            ' Failures are shown through HandleException with the form title instead of being
            ' passed back to the caller.
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Collects every failed field check into one Rules set instead of stopping at the first. If
    ''' any rule was added, the Finally block throws FormVerificationException, so callers that run
    ''' Verify before SaveCorpParent skip the save. FieldParameterManager decides under the Owner
    ''' Information group which fields are mandatory. When no rule fails, the error halos are
    ''' cleared.
    ''' </summary>
    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        Try
            Dim ParamMgr As FieldParameterManager
            Dim xmlCorpParents As String
            Dim CorpParents As WIC.Vendor.CorporateParents
            ParamMgr = New FieldParameterManager
            If txtName.Text = String.Empty AndAlso _
                ParamMgr.IsFieldRequired("Owner Information", "RequireCorporateParent") Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldMissing).Replace("{Control Label}", lblName.Text), "", txtName.Tag)
            End If
            ' Masked fields are read in Raw mode, which gives the typed characters without mask
            ' literals. The ElseIf length test runs whenever the required-and-empty test does not
            ' fire, so any raw federal ID shorter than nine characters adds a length rule.
            If umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty AndAlso _
               ParamMgr.IsFieldRequired("Owner Information", "RequireFederalIdNumber") Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldMissing).Replace("{Control Label}", lblFederalIDNumber.Text), "", umeFederalID.Tag)
            ElseIf umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9 Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.ValueMustBeLengthOfN).Replace("{control label}", lblFederalIDNumber.Text), "", umeFederalID.Tag)
            End If
            ' Same pattern as the federal ID, with a minimum of ten raw characters.
            If umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty AndAlso _
                ParamMgr.IsFieldRequired("Owner Information", "RequireCorporateTelephone") Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldMissing).Replace("{Control Label}", lblTelephoneNumber.Text), "", umeTelephoneNumber.Tag)
            ElseIf umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.ValueMustBeLengthOfN).Replace("{control label}", lblTelephoneNumber.Text), "", umeTelephoneNumber.Tag)
            End If
            ' The fax is checked in two independent steps: missing when required, and too short
            ' only when something was typed. An empty fax that is not required therefore passes.
            If umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 AndAlso _
                ParamMgr.IsFieldRequired("Owner Information", "RequireFax") Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldMissing).Replace("{Control Label}", lblFaxNumber.Text), "", umeFaxNumber.Tag)
            End If
            If (umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 0) And _
                (umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 10) Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.ValueMustBeLengthOfN).Replace("{control label}", lblFaxNumber.Text), "", umeFaxNumber.Tag)
            End If
            ' A non-blank address must pass IsEmailAddressValid; a blank one fails only when the
            ' field is required.
            If txtEmailAddress.text.Trim.Length > 0 Then
                If Not WIC.Common.Utilities.IsEmailAddressValid(txtEmailAddress.text.Trim) Then
                    rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.EmailAddressIsInvalid).Replace("{Control Label}", lblEmailAddress.Text), "", txtEmailAddress.Tag)
                End If
            ElseIf ParamMgr.IsFieldRequired("Owner Information", "RequireEmail") Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldMissing).Replace("{Control Label}", lblEmailAddress.Text), "", txtEmailAddress.Tag)
            End If
            If txtHeadquarterId.Text.Trim.Length = 0 AndAlso _
                ParamMgr.IsFieldRequired("Owner Information", "RequireHeadquartersId") Then
                rules.Add(LevelTypeEnum.Information, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldMissing).Replace("{Control Label}", lblHeadquartersID.Text), "", txtHeadquarterId.Tag)
            End If
            ' Uniqueness is checked through the vendor service using the trimmed ID. A null or
            ' empty reply counts as no match.
            If txtHeadquarterId.Text.Trim.Length > 0 Then
                'CorpId field for Corp Parent should be unique and the combination 
                'of Corporate Parent and Corporate participants should be unique 
                CorpParents = New CorporateParents
                xmlCorpParents = ServiceAgents.ServiceInstance.VendorServices.GetCorporateParentsByHeadquartersID(txtHeadquarterId.Text.Trim)
                If Not xmlCorpParents Is Nothing Then
                    If xmlCorpParents.Length > 0 Then
                        CorpParents = CType(WIC.Common.Utilities.FromXMLToObject(xmlCorpParents, GetType(CorporateParents)), CorporateParents)
                        ' One match is allowed only when it is this record, e.g. editing parent 42
                        ' and getting back parent 42. One match with any other id, or two or more
                        ' matches, adds a duplicate rule.
                        Select Case CorpParents.Count
                            Case 1
                                If CorpParents(0).CorporateParentId <> mCorporateParent.CorporateParentId Then
                                    rules.Add(LevelTypeEnum.Information, "Duplicate {0} values exist.  Each {0} must be unique.".Replace("{0}", lblHeadquartersID.Text), "", txtHeadquarterId.Tag)
                                End If
                            Case Is > 1
                                rules.Add(LevelTypeEnum.Information, "Duplicate {0} values exist.  Each {0} must be unique.".Replace("{0}", lblHeadquartersID.Text), "", txtHeadquarterId.Tag)
                        End Select
                    End If
                End If
            End If

        Catch ex As Exception
            ' An exception from any check, such as a failed service call, becomes one more rule,
            ' so it reaches the user through the same verification exception.
            rules.Add(LevelTypeEnum.Information, ex.Message, "", "")
        Finally
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            Else
                ClearHalo()
            End If
            rules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the table has a Mail row and a Phys row, so both always appear in the grid and
    ''' can be opened in the address dialog. Missing rows are added as accepted placeholders keyed
    ''' to this parent.
    ''' </summary>
    Private Sub StuffAddresses(ByVal table As Utilities.dsAddressesAndContacts.AddressesDataTable)

        ' now grab the smallest number.
        Dim AddressCrossRefNumber As Object
        Dim row As Utilities.dsAddressesAndContacts.AddressesRow
        Dim idx As Integer
        Dim addressTypes As DictionaryListItems
        'AddressType Default Mail

        addressTypes = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.AddressType, True, False)
        ' New placeholders take ids below every negative id already present, which keeps them
        ' apart from saved positive ids. Compute returns DBNull when no row matches, which is not
        ' numeric, so the first id is -1. With existing -1 and -3 the next is -4.
        AddressCrossRefNumber = table.Compute("min(AddressCrossRefID)", "AddressCrossRefID < 0")
        If IsNumeric(AddressCrossRefNumber) Then
            AddressCrossRefNumber = AddressCrossRefNumber - 1
        Else
            AddressCrossRefNumber = -1
        End If

        ' No mailing and no physical row: add both, then accept so the placeholders are not pending inserts.
        If table.Select("AddressType = 'Mail'").Length = 0 AndAlso table.Select("AddressType = 'Phys'").Length = 0 Then
            row = table.NewAddressesRow
            With row
                .TableName = "CorpPrnt"
                .TableKey = mCorporateParent.CorporateParentId
                .AddressType = ("Mail")
                ' The description comes from the AddressType dictionary entry whose ExternalID is
                ' MAIL; if no entry matches, the description is left unset.
                For idx = 0 To addressTypes.Count - 1
                    If addressTypes(idx).ExternalID = "MAIL" Then
                        .AddressTypeDesc = addressTypes(idx).Description
                        Exit For
                    End If
                Next
                .AddressCrossRefID = AddressCrossRefNumber
            End With
            ' Decrementing after each use keeps the new rows' ids distinct, e.g. -1 for Mail and
            ' -2 for Phys when no negative ids existed.
            AddressCrossRefNumber = AddressCrossRefNumber - 1
            table.AddAddressesRow(row)
            row.AcceptChanges()
            row = table.NewAddressesRow
            With row
                .TableName = "CorpPrnt"
                .TableKey = mCorporateParent.CorporateParentId
                .AddressType = ("Phys")
                For idx = 0 To addressTypes.Count - 1
                    If addressTypes(idx).ExternalID = "PHYS" Then
                        .AddressTypeDesc = addressTypes(idx).Description
                        Exit For
                    End If
                Next
                .AddressCrossRefID = AddressCrossRefNumber
            End With
            AddressCrossRefNumber = AddressCrossRefNumber - 1
            table.AddAddressesRow(row)
            row.AcceptChanges()
        ElseIf table.Select("AddressType = 'Mail'").Length = 0 Then
            row = table.NewAddressesRow
            With row
                .TableName = "CorpPrnt"
                .TableKey = mCorporateParent.CorporateParentId
                .AddressType = ("Mail")
                For idx = 0 To addressTypes.Count - 1
                    If addressTypes(idx).ExternalID = "MAIL" Then
                        .AddressTypeDesc = addressTypes(idx).Description
                        Exit For
                    End If
                Next
                .AddressCrossRefID = AddressCrossRefNumber
            End With
            AddressCrossRefNumber = AddressCrossRefNumber - 1
            table.AddAddressesRow(row)
            row.AcceptChanges()
        ElseIf table.Select("AddressType = 'Phys'").Length = 0 Then
            row = table.NewAddressesRow
            With row
                .TableName = "CorpPrnt"
                .TableKey = mCorporateParent.CorporateParentId
                .AddressType = ("Phys")
                For idx = 0 To addressTypes.Count - 1
                    If addressTypes(idx).ExternalID = "PHYS" Then
                        .AddressTypeDesc = addressTypes(idx).Description
                        Exit For
                    End If
                Next
                .AddressCrossRefID = AddressCrossRefNumber
            End With
            AddressCrossRefNumber = AddressCrossRefNumber - 1
            table.AddAddressesRow(row)
            row.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Adds dashes to 10-character phone, cell and fax numbers that have none, e.g. 8005550100
    ''' becomes 800-555-0100. AcceptChanges on the whole table then marks every row unchanged. This
    ''' also commits contacts just added or edited through the dialog and drops any rows marked
    ''' deleted.
    ''' </summary>
    Private Sub BindContacts()
        'Adjust phone numbers for formatting and assign values to dataGridView
        For Each Contact As Utilities.dsAddressesAndContacts.ContactsRow In mWorkingCorporateContacts
            If Contact.Telephone.Trim.Length = 10 AndAlso Not Contact.Telephone.Contains("-") Then
                Contact.Telephone = Contact.Telephone.Insert(3, "-").Insert(7, "-")
            End If
            If Contact.CellNumber.Trim.Length = 10 AndAlso Not Contact.CellNumber.Contains("-") Then
                Contact.CellNumber = Contact.CellNumber.Insert(3, "-").Insert(7, "-")
            End If
            If Contact.FaxNumber.Trim.Length = 10 AndAlso Not Contact.FaxNumber.Contains("-") Then
                Contact.FaxNumber = Contact.FaxNumber.Insert(3, "-").Insert(7, "-")
            End If
        Next
        mWorkingCorporateContacts.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Copies the header controls into mCorporateParent and saves it through the vendor service. It
    ''' returns without any service call when all six values already match the object, and in that
    ''' case the id does not change. Phone, fax and federal ID are compared and stored as raw mask
    ''' text.
    ''' </summary>
    Private Sub SaveCorpParent()
        Dim xml As String
        With mCorporateParent
            If .EmailAddress = txtEmailAddress.text AndAlso _
                .Name = txtName.Text AndAlso _
                .HeadquarterId = txtHeadquarterId.Text AndAlso _
                .FederalTaxNumber = umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) AndAlso _
                .Telephone = umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) AndAlso _
                .FaxNumber = umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) Then
                Exit Sub
            End If

            .EmailAddress = txtEmailAddress.text
            .Name = txtName.Text
            .HeadquarterId = txtHeadquarterId.Text
            .FederalTaxNumber = umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            .Telephone = umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            .FaxNumber = umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            ' The object goes out as XML, and the service's XML reply is turned back into a new
            ' CorporateParent that replaces the field. This is how a first save picks up the new
            ' CorporateParentId.
            xml = WIC.Common.Utilities.FromObjectToXML(mCorporateParent)
            xml = ServiceAgents.ServiceInstance.VendorServices().SaveCorporateParent(xml)
            mCorporateParent = CType(WIC.Common.Utilities.FromXMLToObject(xml, mCorporateParent.GetType), CorporateParent)
            'set corporate id in working datatables
            For Each Row As Utilities.dsAddressesAndContacts.AddressesRow In mWorkingCorporateAddresses
                Row.TableKey = mCorporateParent.CorporateParentId
                Row.AcceptChanges()
            Next


        End With
    End Sub

#Region "Event Procedures"
    ''' <summary>
    ''' The help file is chosen by ExecutableName, found relative to the application base directory
    ''' and opened by topic id. HandleException uses the current title, which is FormTitle until
    ''' InitializeInterface sets the add or edit title.
    ''' </summary>
    Private Sub frmCorporateParent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If ExecutableName = "RefUtil" Then
                Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
            Else
                Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
            End If

            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "17")
            Me.Text = FormTitle
            Me.InitializeInterface()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' In add mode, an unsaved parent is verified and saved first so the new contact's TableKey
    ''' gets a real id. A verification failure throws here and no contact is added.
    ''' </summary>
    Private Sub btnAddContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddContact.Click
        Try
            If ProgramMode = FormModeTypeEnum.AddNew AndAlso mCorporateParent.CorporateParentId = 0 Then
                Verify()
                SaveCorpParent()
            End If
            ' The row is added to the working table before the dialog opens, because the dialog is
            ' given both that table's dataset and the row itself. Cross-ref and contact ids of -1
            ' mark the row as new. Cancelling removes the row again; OK keeps it, and BindContacts
            ' formats and accepts it.
            Dim newContact As Utilities.dsAddressesAndContacts.ContactsRow = mWorkingCorporateContacts.NewContactsRow
            newContact.ContactCrossRefID = -1
            newContact.ContactID = -1
            newContact.TableKey = CorporateParent.CorporateParentId
            newContact.TableName = "CorpPrnt"
            newContact.ContactType = "CORP CONT"
            newContact.ContactTypeDesc = "CORPORATE CONTACT"
            newContact.Active = "Y"
            mWorkingCorporateContacts.AddContactsRow(newContact)
            Dim frmContact As New WIC.Windows.Common.frmContactManager(CType(mWorkingCorporateContacts.DataSet, WIC.Utilities.dsAddressesAndContacts), Me.Icon)
            frmContact.CtlContactManager1.Contact = newContact

            frmContact.CtlContactManager1.DisplayType = ctlContactManager.DisplayTypes.EmployeeContact
            If frmContact.ShowDialog(Me) = DialogResult.OK Then
                BindContacts()
            Else
                mWorkingCorporateContacts.RemoveContactsRow(newContact)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The same save-first rule applies as for contacts. The new owner lives in its own dataset and
    ''' gets a cross-ref id below the lowest negative id among current owners: -3 when -1 and -2
    ''' exist, or -1 when none are negative.
    ''' </summary>
    Private Sub btnAddOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOwner.Click
        Try
            If ProgramMode = FormModeTypeEnum.AddNew AndAlso mCorporateParent.CorporateParentId = 0 Then
                Verify()
                SaveCorpParent()
            End If
            Dim contacts As New Utilities.dsAddressesAndContacts
            Dim newContact As Utilities.dsAddressesAndContacts.ContactsRow = contacts.Contacts.NewContactsRow
            newContact.TableKey = CorporateParent.CorporateParentId
            newContact.TableName = "CorpPrnt"
            newContact.ContactType = "OWNER"
            Dim minContactCrossRefId As Object = mWorkingOwners.Compute("Min(ContactCrossRefID)", "ContactCrossRefID < 0")
            If IsNumeric(minContactCrossRefId) Then
                minContactCrossRefId = minContactCrossRefId - 1
            Else
                minContactCrossRefId = -1
            End If
            newContact.ContactCrossRefID = minContactCrossRefId

            contacts.Contacts.AddContactsRow(newContact)
            Dim EditOwner As New frmEditCorporateOwner
            EditOwner.ProgramMode = FormModeTypeEnum.AddNew
            EditOwner.ExecutableName = ExecutableName

            EditOwner.OwnerInfo = contacts
            EditOwner.ParentAddresses = New Utilities.dsAddressesAndContacts.AddressesDataTable
            'import grids rows into EditOwner.ParentAddresses
            mWorkingCorporateAddresses.DefaultView.RowFilter = "not Address1 = ''"
            EditOwner.ParentAddresses.Merge(mWorkingCorporateAddresses.DefaultView.ToTable)
            ' The dialog receives the live working owners table, not a copy.
            EditOwner.CurrentOwners = mWorkingOwners
            If EditOwner.ShowDialog = DialogResult.OK Then
                contacts = EditOwner.OwnerInfo
                ' The accepted owner is added both to the grid's table and to the parent object's
                ' contacts, so a later LoadOwners still finds it.
                mWorkingOwners.ImportRow(contacts.Contacts(0))
                mCorporateParent.AddressesAndContacts.Contacts.ImportRow(contacts.Contacts(0))
                For Each Contact As Utilities.dsAddressesAndContacts.ContactsRow In mWorkingOwners
                    If Not Contact.SSN.Contains("-") AndAlso Contact.SSN.Trim.Length = 9 Then
                        Contact.SSN = Contact.SSN.Insert(3, "-").Insert(6, "-")
                        Contact.AcceptChanges()
                    End If
                Next
                Dim address As WIC.Utilities.dsAddressesAndContacts.AddressesRow
                ' If an owner address's cross-ref id is already used in the working owner
                ' addresses, the address gets the next lower negative id before import, e.g. a
                ' returned -1 that clashes with -1 and -2 becomes -3. The possibly renumbered row
                ' is also copied into the parent object's addresses.
                For Each address In contacts.Addresses.Rows
                    If mWorkingOwnerAddresses.Select("AddressCrossRefID = " & address.AddressCrossRefID).Length = 0 Then
                        mWorkingOwnerAddresses.ImportRow(address)
                    Else
                        minContactCrossRefId = mWorkingOwnerAddresses.Compute("Min(AddressCrossRefID)", "AddressCrossRefID < 0")
                        If IsNumeric(minContactCrossRefId) Then
                            minContactCrossRefId = minContactCrossRefId - 1
                        Else
                            minContactCrossRefId = -1
                        End If
                        address.AddressCrossRefID = minContactCrossRefId
                        mWorkingOwnerAddresses.ImportRow(address)
                    End If
                    mCorporateParent.AddressesAndContacts.Addresses.ImportRow(address)
                Next
            End If
            ' Clearing the filter restores the full address grid; the temporary dataset and the
            ' dialog are then disposed.
            mWorkingCorporateAddresses.DefaultView.RowFilter = ""
            contacts.Dispose()
            EditOwner.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws when any rule fails, so the save and close are skipped and the rules go to
    ''' HandleException. The Finally block restores the cursor in either case.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            SaveCorpParent()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' A positive id in add mode means an add action has already saved the new parent. After
        ' the user confirms (the default button is No), everything saved for the parent is
        ' deleted. In every other case the form just closes with Cancel.
        If ProgramMode = FormModeTypeEnum.AddNew AndAlso mCorporateParent.CorporateParentId > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Try
                If MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DeleteOnCancel), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    Dim acSet As New Utilities.dsAddressesAndContacts
                    Dim addressRow As Utilities.dsAddressesAndContacts.AddressesRow
                    Dim contactRow As Utilities.dsAddressesAndContacts.ContactsRow
                    ' Only addresses with positive cross-ref ids are collected, because negative
                    ' ids belong to rows that were never saved. Contacts, owners and owner
                    ' addresses are collected without that test.
                    If mWorkingCorporateAddresses.Rows.Count > 0 Then
                        For Each addressRow In mWorkingCorporateAddresses
                            If addressRow.AddressCrossRefID > 0 Then
                                acSet.Addresses.ImportRow(addressRow)
                            End If
                        Next
                    End If
                    If mWorkingCorporateContacts.Rows.Count > 0 Then
                        For Each contactRow In mWorkingCorporateContacts
                            acSet.Contacts.ImportRow(contactRow)
                        Next
                    End If
                    If mWorkingOwners.Rows.Count > 0 Then
                        'delete owners added to corporate parent but not saved to database.
                        For Each OwnerContact As WIC.Utilities.dsAddressesAndContacts.ContactsRow In mWorkingOwners
                            acSet.Contacts.ImportRow(OwnerContact)
                        Next
                        For Each OwnerAddress As WIC.Utilities.dsAddressesAndContacts.AddressesRow In mWorkingOwnerAddresses
                            acSet.Addresses.ImportRow(OwnerAddress)
                        Next
                    End If
                    ' Accepting first makes every copied row Unchanged, so Delete then marks each
                    ' row Deleted instead of removing it. The serialized dataset therefore carries
                    ' deletions for the service to apply. The loops run backwards over the row
                    ' indexes.
                    acSet.Addresses.AcceptChanges()
                    acSet.Contacts.AcceptChanges()
                    ' The service call is skipped when nothing was collected.
                    If acSet.Addresses.Rows.Count > 0 Or acSet.Contacts.Rows.Count > 0 Then
                        For i As Integer = acSet.Addresses.Rows.Count - 1 To 0 Step -1
                            acSet.Addresses.Rows(i).Delete()
                        Next
                        For i As Integer = acSet.Contacts.Rows.Count - 1 To 0 Step -1
                            acSet.Contacts.Rows(i).Delete()
                        Next
                        ServiceAgents.ServiceInstance.SystemServices().SaveAddressesAndContacts(WIC.Common.Utilities.FromObjectToXML(acSet))
                    End If

                    ' The parent itself is deleted only after its addresses and contacts.
                    ServiceAgents.ServiceInstance.VendorServices().DeleteCorporateParent(mCorporateParent.CorporateParentId)
                    Me.DialogResult = DialogResult.Cancel
                    Me.Close()
                Else
                    ' None keeps the form open when the user answers No.
                    Me.DialogResult = DialogResult.None
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        Else
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three grids. The clicked column is matched against the colOwnerEdit
    ''' and colOwnerDelete indexes, so the edit and delete columns must sit at those positions in
    ''' every grid. Header clicks, which have row index -1, are ignored.
    ''' </summary>
    Private Sub DataGridView_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvAddresses.CellContentClick, dgvContacts.CellContentClick, dgvOwners.CellContentClick
        If e.RowIndex = -1 Then Exit Sub
        Try
            Dim contactRow As Utilities.dsAddressesAndContacts.ContactsRow
            Select Case e.ColumnIndex
                Case Me.colOwnerEdit.Index
                    Select Case sender.Name
                        Case Me.dgvContacts.Name
                            ' Rows are found by the cross-ref id read from the grid cell, because
                            ' the sorted view's row order differs from the table's.
                            ' SavesToDatabase is off, so the edit stays in the working table until
                            ' other code saves it.
                            contactRow = CType(Me.mWorkingCorporateContacts.Select("ContactCrossRefID = " & Me.dgvContacts(Me.colContactCrossRefID.Index, e.RowIndex).Value)(0), Utilities.dsAddressesAndContacts.ContactsRow)
                            Dim frmContact As New WIC.Windows.Common.frmContactManager(CType(mWorkingCorporateContacts.DataSet, WIC.Utilities.dsAddressesAndContacts), Me.Icon)
                            frmContact.CtlContactManager1.SavesToDatabase = False
                            frmContact.CtlContactManager1.Contact = contactRow
                            frmContact.CtlContactManager1.DisplayType = ctlContactManager.DisplayTypes.EmployeeContact
                            If frmContact.ShowDialog(Me) = DialogResult.OK Then
                                BindContacts()
                            End If
                        Case Me.dgvAddresses.Name
                            ' Editing an address also needs a saved parent when in add mode.
                            If ProgramMode = FormModeTypeEnum.AddNew AndAlso mCorporateParent.CorporateParentId = 0 Then
                                Verify()
                                SaveCorpParent()
                            End If
                            Dim AddressRow As Utilities.dsAddressesAndContacts.AddressesRow
                            ' The dialog gets a one-row copy in its own dataset, but through
                            ' Address it edits the working row itself, so the cancel branch below
                            ' rejects changes on the working table. The upper-cased address type
                            ' picks the dialog layout, and unknown types fall back to Generic.
                            ' This dialog saves to the database itself.
                            AddressRow = CType(Me.mWorkingCorporateAddresses.Select("AddressCrossRefID = " & Me.dgvAddresses(Me.colAddressCrossRefID.Index, e.RowIndex).Value)(0), Utilities.dsAddressesAndContacts.AddressesRow)
                            Dim acSet As New Utilities.dsAddressesAndContacts
                            acSet.Addresses.ImportRow(AddressRow)
                            Dim frmAddr As New WIC.Windows.Common.frmAddressManager(acSet, "Corporate Parent", txtName.Text.Trim, Me.Icon)
                            frmAddr.CtlAddressManager1.Address = AddressRow
                            Select Case UCase(AddressRow.AddressType)
                                Case "PHYS"
                                    frmAddr.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.ParentPhysical
                                Case "MAIL"
                                    frmAddr.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.ParentMail
                                Case "BANK"
                                    frmAddr.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.ParentBank
                                Case Else
                                    frmAddr.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.Generic
                            End Select
                            frmAddr.CtlAddressManager1.SavesToDatabase = True
                            If frmAddr.ShowDialog(Me) = DialogResult.OK Then
                                Dim addressCrossReference As WIC.Common.AddressCrossRef
                                ' After a save, the row with the same cross-ref id takes all of
                                ' the dialog's values. Another row sharing the same AddressID is
                                ' checked against its cross-ref record from the system service. If
                                ' that record now points to a different address, only AddressID is
                                ' updated; otherwise street, city, state and ZIP are copied.
                                For Each Addr As Utilities.dsAddressesAndContacts.AddressesRow In mWorkingCorporateAddresses
                                    If Addr.AddressCrossRefID = frmAddr.CtlAddressManager1.Address.AddressCrossRefID Then
                                        Addr.ItemArray = frmAddr.CtlAddressManager1.Address.ItemArray
                                    Else
                                        If Addr.AddressID = frmAddr.CtlAddressManager1.Address.AddressID Then
                                            If Addr.AddressCrossRefID <> frmAddr.CtlAddressManager1.Address.AddressCrossRefID Then
                                                Dim xmlAddrCrossRef As String = ServiceAgents.ServiceInstance.SystemServices.GetAddressCrossRef(Addr.AddressCrossRefID)
                                                Dim addrTranslator As New DRALENIA.BPDS.DataAccess.Translator
                                                addressCrossReference = New WIC.Common.AddressCrossRef
                                                addrTranslator.fromXML(xmlAddrCrossRef, CType(addressCrossReference, DRALENIA.BPDS.BusinessObject))


                                                If addressCrossReference.AddressID <> Addr.AddressID Then
                                                    Addr.AddressID = addressCrossReference.AddressID
                                                Else
                                                    Addr.Address1 = frmAddr.CtlAddressManager1.Address.Address1
                                                    Addr.Address2 = frmAddr.CtlAddressManager1.Address.Address2
                                                    Addr.City = frmAddr.CtlAddressManager1.Address.City
                                                    Addr.StateCd = frmAddr.CtlAddressManager1.Address.StateCd
                                                    Addr.ZIPCode = frmAddr.CtlAddressManager1.Address.ZIPCode
                                                End If
                                            Else

                                                Addr.Address1 = frmAddr.CtlAddressManager1.Address.Address1
                                                Addr.Address2 = frmAddr.CtlAddressManager1.Address.Address2
                                                Addr.City = frmAddr.CtlAddressManager1.Address.City
                                                Addr.StateCd = frmAddr.CtlAddressManager1.Address.StateCd
                                                Addr.ZIPCode = frmAddr.CtlAddressManager1.Address.ZIPCode
                                            End If

                                        End If
                                    End If

                                    ' The ZIP gets its display dash back, as in
                                    ' InitializeInterface.
                                    If Addr.ZIPCode.Length > 5 AndAlso Not Addr.ZIPCode.Contains("-") Then
                                        Addr.ZIPCode = Addr.ZIPCode.Insert(5, "-")
                                    End If
                                Next

                                'Fix changes to addresses in mCorporateParent.AddressesAndContacts.Addresses
                                For Each Address As Utilities.dsAddressesAndContacts.AddressesRow In mCorporateParent.AddressesAndContacts.Addresses
                                    If Address.AddressID = frmAddr.CtlAddressManager1.Address.AddressID Then
                                        Address.Address1 = frmAddr.CtlAddressManager1.Address.Address1
                                        Address.Address2 = frmAddr.CtlAddressManager1.Address.Address2
                                        Address.CountyCd = frmAddr.CtlAddressManager1.Address.CountyCd
                                        Address.CountyName = frmAddr.CtlAddressManager1.Address.CountyName
                                        Address.City = frmAddr.CtlAddressManager1.Address.City
                                        Address.StateCd = frmAddr.CtlAddressManager1.Address.StateCd
                                        Address.ZIPCode = frmAddr.CtlAddressManager1.Address.ZIPCode.Replace("-", "")
                                    End If
                                Next
                                'Fix changes to addresses in mWorkingOwnerAddresses
                                For Each Address As Utilities.dsAddressesAndContacts.AddressesRow In mWorkingOwnerAddresses
                                    If Address.AddressID = frmAddr.CtlAddressManager1.Address.AddressID Then
                                        Address.Address1 = frmAddr.CtlAddressManager1.Address.Address1
                                        Address.Address2 = frmAddr.CtlAddressManager1.Address.Address2
                                        Address.CountyCd = frmAddr.CtlAddressManager1.Address.CountyCd
                                        Address.CountyName = frmAddr.CtlAddressManager1.Address.CountyName
                                        Address.City = frmAddr.CtlAddressManager1.Address.City
                                        Address.StateCd = frmAddr.CtlAddressManager1.Address.StateCd
                                        Address.ZIPCode = frmAddr.CtlAddressManager1.Address.ZIPCode.Replace("-", "")
                                    End If
                                Next
                                ' Accepting all three tables keeps these synchronising edits from
                                ' showing as pending changes.
                                mWorkingCorporateAddresses.AcceptChanges()
                                mCorporateParent.AddressesAndContacts.AcceptChanges()
                                mWorkingOwnerAddresses.AcceptChanges()
                            Else
                                ' On cancel, RejectChanges undoes any edits the dialog made to the
                                ' working rows. ZIPs are then re-dashed and each row accepted.
                                mWorkingCorporateAddresses.RejectChanges()
                                For Each Row As WIC.Utilities.dsAddressesAndContacts.AddressesRow In mWorkingCorporateAddresses
                                    If Row.ZIPCode.Length > 5 AndAlso Not Row.ZIPCode.Contains("-") Then
                                        Row.ZIPCode = Row.ZIPCode.Insert(5, "-")
                                    End If
                                    Row.AcceptChanges()
                                Next
                            End If
                        Case Me.dgvOwners.Name
                            Dim contacts As New Utilities.dsAddressesAndContacts
                            ' The owner row is taken from the grid's current row and looked up by
                            ' its cross-ref id. Its addresses are the rows whose TableName is
                            ' ContactXR and whose TableKey is that id.
                            contactRow = CType(Me.mWorkingOwners.Select("ContactCrossRefID = " & _
                                Me.dgvOwners.CurrentRow.Cells(Me.colOwnerCrossRefID.Name).Value)(0), Utilities.dsAddressesAndContacts.ContactsRow)
                            contacts.Contacts.ImportRow(contactRow)
                            Dim rows() As DataRow = mWorkingOwnerAddresses.Select("TableName = 'ContactXR' AND TableKey = '" & contactRow.ContactCrossRefID & "'")
                            Dim i As Integer
                            For i = 0 To rows.Length - 1
                                contacts.Addresses.ImportRow(rows(i))
                            Next
                            Dim EditOwner As New frmEditCorporateOwner
                            EditOwner.ProgramMode = FormModeTypeEnum.EditExisting
                            EditOwner.ExecutableName = ExecutableName
                            EditOwner.OwnerInfo = contacts
                            EditOwner.ParentAddresses = New Utilities.dsAddressesAndContacts.AddressesDataTable
                            'import grids rows into EditOwner.ParentAddresses
                            mWorkingCorporateAddresses.DefaultView.RowFilter = "not Address1 = ''"
                            ' This is the same filtered copy of the parent addresses as for a new
                            ' owner, but here the filter is cleared straight away.
                            EditOwner.ParentAddresses.Merge(mWorkingCorporateAddresses.DefaultView.ToTable)
                            mWorkingCorporateAddresses.DefaultView.RowFilter = ""
                            If EditOwner.ShowDialog = DialogResult.OK Then
                                ' Owner values are copied back only if the dialog left pending
                                ' changes in its contacts table. Addresses are updated in place
                                ' when their cross-ref id matches and imported when it is new, and
                                ' SSNs are re-dashed.
                                If Not IsNothing(EditOwner.OwnerInfo.Contacts.GetChanges) Then
                                    contactRow.ItemArray = EditOwner.OwnerInfo.Contacts(0).ItemArray
                                End If
                                Dim row As Utilities.dsAddressesAndContacts.AddressesRow
                                For Each row In EditOwner.OwnerInfo.Addresses.Rows
                                    If mWorkingOwnerAddresses.Select("AddressCrossRefID = " & row.AddressCrossRefID).Length = 0 Then
                                        mWorkingOwnerAddresses.ImportRow(row)
                                    Else
                                        mWorkingOwnerAddresses.Select("AddressCrossRefID = " & row.AddressCrossRefID)(0).ItemArray = row.ItemArray
                                    End If
                                Next
                                For Each Contact As Utilities.dsAddressesAndContacts.ContactsRow In mWorkingOwners
                                    If Not Contact.SSN.Contains("-") AndAlso Contact.SSN.Trim.Length = 9 Then
                                        Contact.SSN = Contact.SSN.Insert(3, "-").Insert(6, "-")
                                        Contact.AcceptChanges()
                                    End If
                                Next
                            End If
                            EditOwner.Dispose()
                            contacts.Dispose()
                    End Select
                Case Me.colOwnerDelete.Index
                    Select Case sender.Name
                        Case Me.dgvContacts.Name
                            If CType(Me.dgvContacts.CurrentRow.Index, Integer) >= 0 Then
                                If MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.ConfirmDeleteMessage).Replace("{0}", "delete").Replace("{1}", "Corporate Contact"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                                    ' The deletion is sent to the service at once. The row is
                                    ' marked deleted, the table is merged into a fresh dataset and
                                    ' saved, and the service's reply replaces the working contacts
                                    ' before they are reformatted.
                                    Dim conRow As Utilities.dsAddressesAndContacts.ContactsRow = CType(Me.dgvContacts.CurrentRow.DataBoundItem.Row, Utilities.dsAddressesAndContacts.ContactsRow)
                                    For Each row As Utilities.dsAddressesAndContacts.ContactsRow In mWorkingCorporateContacts
                                        If row.ContactCrossRefID = conRow.ContactCrossRefID Then
                                            row.Delete()
                                            Exit For
                                        End If
                                    Next
                                    Dim Contacts As New Utilities.dsAddressesAndContacts
                                    Contacts.Merge(mWorkingCorporateContacts)
                                    Contacts = CType(WIC.Common.Utilities.FromXMLToObject(ServiceAgents.ServiceInstance.SystemServices().SaveAddressesAndContacts(WIC.Common.Utilities.FromObjectToXML(Contacts)), Contacts.GetType), Utilities.dsAddressesAndContacts)
                                    mWorkingCorporateContacts.Clear()
                                    mWorkingCorporateContacts.Merge(Contacts.Contacts)
                                    BindContacts()
                                End If
                            End If
                        ' Clicking delete on an address row does nothing.
                        Case Me.dgvAddresses.Name
                        Case Me.dgvOwners.Name
                            If CType(Me.dgvOwners.CurrentRow.Index, Integer) >= 0 Then
                                If MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.ConfirmDeleteMessage).Replace("{0}", "delete").Replace("{1}", "Corporate Owner"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then

                                    ' The owner's cross-ref id is captured before the table is
                                    ' copied. Accepting the copy first leaves only the deletion
                                    ' pending, so the service receives just that change.
                                    Dim conRow As Utilities.dsAddressesAndContacts.ContactsRow = CType(Me.dgvOwners.CurrentRow.DataBoundItem.Row, Utilities.dsAddressesAndContacts.ContactsRow)
                                    Dim crossRefId As Integer = conRow.ContactCrossRefID
                                    Dim Contacts As New Utilities.dsAddressesAndContacts
                                    Contacts.Merge(mWorkingOwners)
                                    Contacts.AcceptChanges()
                                    Dim row As Utilities.dsAddressesAndContacts.ContactsRow
                                    For Each row In Contacts.Contacts.Rows
                                        If row.ContactCrossRefID = crossRefId Then
                                            row.Delete()
                                            Exit For
                                        End If
                                    Next
                                    ' The same owner is removed from the parent object's contacts,
                                    ' and AcceptChanges there drops the row outright instead of
                                    ' keeping a pending delete.
                                    For Each row In mCorporateParent.AddressesAndContacts.Contacts.Rows
                                        If row.ContactCrossRefID = crossRefId Then
                                            row.Delete()
                                            Exit For
                                        End If
                                    Next
                                    mCorporateParent.AddressesAndContacts.Contacts.AcceptChanges()
                                    Contacts = CType(WIC.Common.Utilities.FromXMLToObject(ServiceAgents.ServiceInstance.SystemServices().SaveAddressesAndContacts(WIC.Common.Utilities.FromObjectToXML(Contacts)), Contacts.GetType), Utilities.dsAddressesAndContacts)
                                    mWorkingOwners.Clear()
                                    mWorkingOwners.Merge(Contacts.Contacts)

                                    ' LoadOwners clears the working owners again and rebuilds them
                                    ' from the parent object, which no longer holds the deleted
                                    ' owner. The merged service reply is replaced in the process.
                                    LoadOwners()
                                End If
                            End If
                    End Select
            End Select
        Catch ex As Exception
            ' Errors from any grid action, including verification failures, go to HandleException
            ' with the form title.
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
