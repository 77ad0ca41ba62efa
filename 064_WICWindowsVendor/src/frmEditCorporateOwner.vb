' Dialog for adding or editing one corporate owner contact and its addresses. The caller sets
' OwnerInfo (with at least one contact row), ProgramMode, ParentAddresses, CurrentOwners and
' ExecutableName before showing it, because Load calls InitializeInterface. InitializeInterface
' copies OwnerInfo into a working dataset, blanks default-valued columns, dashes ZIP codes, adds
' missing PHYS/MAIL placeholder rows and binds the controls to the copy. A contact lookup can
' overwrite the working contact. The address grid's edit button opens an address manager, first
' saving a new contact through SystemServices so the address has a key. OK runs Verify, saves the
' contact and merges the service's reply and the saved addresses into OwnerInfo, while Cancel
' deletes a contact that was saved early.
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports WIC.Utilities

Public Class frmEditCorporateOwner
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Nothing assigns the enum's zero value here; InitializeInterface treats every value other
    ''' than Add as edit mode.
    ''' </summary>
    Private mProgramMode As FormModeTypeEnum = Nothing
    Private mExecutableName As String
    ''' <summary>
    ''' Set to True by the address-grid click when a new contact has to be saved before its address;
    ''' btnCancel_Click reads it to delete that contact and the working addresses again.
    ''' </summary>
    Private mAddedContact As Boolean = False
    Private Const AddCorporateOwner As String = "Add Corporate Owner"
    Private Const EditCorporateOwner As String = "Edit Corporate Owner"
    ''' <summary>
    ''' The caller's dataset, exposed as OwnerInfo. It is written only by btnOK_Click and by an
    ''' accepted address edit in dgvAddresses_CellContentClick.
    ''' </summary>
    Private mAddressesAndContacts As dsAddressesAndContacts
    ''' <summary>
    ''' This instance is replaced in InitializeInterface by a Copy of OwnerInfo, so control edits
    ''' stay in the copy until OK moves them across.
    ''' </summary>
    Private mWorkingDataset As New dsAddressesAndContacts
    ''' <summary>
    ''' Contacts and Addresses tables of the working copy. The controls bind to row 0 of the
    ''' contacts, and the address grid binds to the addresses.
    ''' </summary>
    Private mWorkingContacts As dsAddressesAndContacts.ContactsDataTable
    Private mWorkingAddresses As dsAddressesAndContacts.AddressesDataTable
    ''' <summary>
    ''' The parent's addresses. When a MAIL address is edited, the first MAIL row found here is
    ''' handed to the address manager.
    ''' </summary>
    Private mParentAddresses As dsAddressesAndContacts.AddressesDataTable
    ''' <summary>
    ''' Contacts that already own the parent. A looked-up contact whose ContactID is among them is
    ''' rejected.
    ''' </summary>
    Private mCurrentOwners As dsAddressesAndContacts.ContactsDataTable

    ''' <summary>
    ''' TagControls runs right after designer setup so that each control's Tag holds its name;
    ''' Verify passes that Tag to every rule as the control reference.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TagControls()

    End Sub

    ''' <summary>
    ''' Must hold at least one Contacts row before the form loads, because InitializeInterface,
    ''' StuffAddresses and btnOK_Click all index Contacts row 0.
    ''' </summary>
    Public Property OwnerInfo() As dsAddressesAndContacts
        Get
            Return mAddressesAndContacts
        End Get
        Set(ByVal Value As dsAddressesAndContacts)
            mAddressesAndContacts = Value
        End Set
    End Property

    Public Property ProgramMode() As FormModeTypeEnum
        Get
            Return mProgramMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            ' Debug.Assert only fires in debug builds. A release build stores any value, and
            ' InitializeInterface then treats it as edit mode.
            Debug.Assert(Value.Equals(FormModeTypeEnum.Add) = True OrElse Value.Equals(FormModeTypeEnum.Edit) = True)
            mProgramMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only when the edited address has type MAIL, and the loop then enumerates it directly,
    ''' so it must be set for that case.
    ''' </summary>
    Public Property ParentAddresses() As dsAddressesAndContacts.AddressesDataTable
        Get
            Return mParentAddresses
        End Get
        Set(ByVal Value As dsAddressesAndContacts.AddressesDataTable)
            mParentAddresses = Value
        End Set
    End Property

    ''' <summary>
    ''' Compared with "RefUtil" on load to pick the help file. Any other value, including Nothing,
    ''' selects the vendor help file.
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
    ''' Optional: btnLookup_Click skips the duplicate-owner check when this is Nothing.
    ''' </summary>
    Public Property CurrentOwners() As dsAddressesAndContacts.ContactsDataTable
        Get
            Return mCurrentOwners
        End Get
        Set(ByVal Value As dsAddressesAndContacts.ContactsDataTable)
            mCurrentOwners = Value
        End Set
    End Property
    ''' <summary>
    ''' Exposes mAddedContact, which the address-grid click sets to True and btnCancel_Click reads.
    ''' </summary>
    Public Property AddedContact() As Boolean
        Get
            Return mAddedContact
        End Get
        Set(ByVal Value As Boolean)
            mAddedContact = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the working state and all bindings in one pass. It must run once and only after
    ''' OwnerInfo is set, because a second call would add the same DataBindings again, which
    ''' WinForms rejects.
    ''' </summary>
    Public Sub InitializeInterface()

        'Description: Set the Form.Text to either Add or Edit Corporate Parent Owner.
        If mProgramMode = FormModeTypeEnum.Add Then
            ' Lookup is offered only in add mode, where a contact is chosen; in edit mode the
            ' existing contact stays.
            Me.Text = AddCorporateOwner
            Me.btnLookup.Visible = True
        Else
            Me.Text = EditCorporateOwner
            Me.btnLookup.Visible = False
        End If

        Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Participant)

        'Set the email pattern.
        txtEmailAddress.Pattern = BusinessRules.GetEmailPattern()

        'Make a copy of the dataset
        mWorkingDataset = DirectCast(mAddressesAndContacts.Copy(), dsAddressesAndContacts)

        ' All further edits go to these tables of the copy, and OwnerInfo stays untouched until OK
        ' or an accepted address edit.
        mWorkingContacts = mWorkingDataset.Contacts
        mWorkingAddresses = mWorkingDataset.Addresses
        ' A descending sort on AddressType puts "Phys" ahead of "Mail" in the default view, which
        ' the grid shows because it binds to the table.
        mWorkingAddresses.DefaultView.Sort = "AddressType DESC"
        ' Replaces column values that equal the column default with DBNull so the controls show
        ' empty fields instead of defaults. For example, an empty-string value in a column whose
        ' default is an empty string becomes DBNull. btnOK_Click restores the defaults before
        ' saving.
        For i As Int32 = 0 To mWorkingContacts.Columns.Count - 1
            ' For an Unchanged row, AcceptChanges after each blanking keeps the row Unchanged.
            ' btnOK_Click then sees no edit unless the user or a lookup changes something.
            If mWorkingContacts.Rows(0).RowState = DataRowState.Unchanged Then
                'Put null into columns that are empty.
                If Not IsDBNull(mWorkingContacts.Rows(0).Item(i)) Then
                    ' The values are compared as Objects with VB's = operator, so equal values of
                    ' compatible types count as matching the default.
                    If mWorkingContacts.Rows(0).Item(i) = mWorkingContacts.Columns(i).DefaultValue Then
                        mWorkingContacts.Rows(0).Item(i) = DBNull.Value
                    End If
                End If
                mWorkingContacts.AcceptChanges()
            Else
                'Put null into columns that are empty.
                If Not IsDBNull(mWorkingContacts.Rows(0).Item(i)) Then
                    ' For a new or modified row, PercentageOfType keeps its value even when it
                    ' equals the default; its display is set from that value further down.
                    If mWorkingContacts.Rows(0).Item(i) = mWorkingContacts.Columns(i).DefaultValue AndAlso mWorkingContacts.Columns(i).ColumnName <> "PercentageOfType" Then
                        mWorkingContacts.Rows(0).Item(i) = DBNull.Value
                    End If
                End If
            End If
        Next

        For Each addressRow As dsAddressesAndContacts.AddressesRow In mWorkingAddresses.Rows
            ' Reformats undashed ZIP codes for display, for example "123456789" becomes
            ' "12345-6789". Values that are empty or already dashed are left alone, and the dash
            ' is removed again before an address goes to the address manager.
            If Not addressRow.ZIPCode.Contains("-") AndAlso addressRow.ZIPCode.Length > 0 Then
                ' AcceptChanges keeps a pristine row Unchanged, so the display-only dash does not
                ' count as an edit. Rows that already carry changes keep their pending state.
                If addressRow.RowState = DataRowState.Unchanged Then
                    'Insert a dash.
                    addressRow.ZIPCode = addressRow.ZIPCode.Insert(5, "-")
                    addressRow.AcceptChanges()
                Else
                    'Insert a dash.
                    addressRow.ZIPCode = addressRow.ZIPCode.Insert(5, "-")
                End If
            End If
        Next

        ' With zero or one address rows, StuffAddresses adds the missing PHYS and/or MAIL
        ' placeholders so the grid offers both types.
        If mWorkingAddresses.Rows.Count < 2 Then
            StuffAddresses(mWorkingAddresses)
        End If

        ' Dictionary lists provide ExternalID as the bound code and Description as the text shown.
        ' SelectedValue is bound to the code column of the contact row.
        Me.cboSalutation.DataSource = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.pblkSalutations_Select, True, False)
        Me.cboSalutation.ValueMember = "ExternalID"
        Me.cboSalutation.DisplayMember = "Description"
        Me.cboSalutation.DataBindings.Add("SelectedValue", mWorkingContacts, mWorkingContacts.SalutationColumn.ColumnName)

        Me.cboTitle.DataSource = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.pblkCareGiverTitles_Select, True, False)
        Me.cboTitle.ValueMember = "ExternalID"
        Me.cboTitle.DisplayMember = "Description"
        Me.cboTitle.DataBindings.Add("SelectedValue", mWorkingContacts, mWorkingContacts.TitleCdColumn.ColumnName)
        ' Tag is bound to the Title column. cboTitle_SelectedIndexChanged keeps Tag equal to the
        ' displayed description, so that description is the value this binding works with.
        Me.cboTitle.DataBindings.Add("Tag", mWorkingContacts, mWorkingContacts.TitleColumn.ColumnName)

        Me.txtFirstName.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.FirstNameColumn.ColumnName)

        Me.txtLastName.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.LastNameColumn.ColumnName)
        Me.uccBirthDate.DataBindings.Add("Value", mWorkingContacts, mWorkingContacts.DateOfBirthColumn.ColumnName)

        ' Raw data mode binds the value without mask literals, while the display still shows them.
        ' btnOK_Click also strips dashes from the SSN and phone columns before saving.
        Me.umeSSN.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeSSN.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.umeSSN.DataBindings.Add("Value", mWorkingContacts, mWorkingContacts.SSNColumn.ColumnName)

        Me.umeTelephoneNumber.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeTelephoneNumber.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.umeTelephoneNumber.DataBindings.Add("Value", mWorkingContacts, mWorkingContacts.TelephoneColumn.ColumnName)

        Me.txtEmailAddress.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.EmailAddress1Column.ColumnName)

        Me.uccDateAssociated.DataBindings.Add("Value", mWorkingContacts, mWorkingContacts.DateAssociatedColumn.ColumnName)
        Me.uccDateDisassociated.DataBindings.Add("Value", mWorkingContacts, mWorkingContacts.DateDisassociatedColumn.ColumnName)

        Me.umePercentOwned.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umePercentOwned.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.umePercentOwned.DataBindings.Add("Value", mWorkingContacts, mWorkingContacts.PercentageOfTypeColumn.ColumnName)

        ' A stored PercentageOfType of -2 is shown as an empty box; any other value is shown as it
        ' is. Verify and btnOK_Click later read the box itself, not the bound column.
        If mWorkingContacts.Count > 0 Then
            If mWorkingContacts.Item(0).PercentageOfType <> -2 Then
                Me.umePercentOwned.Value = mWorkingContacts.Item(0).PercentageOfType
            Else
                Me.umePercentOwned.Value = ""
            End If
        End If

        Me.BindingContext(mWorkingContacts).Position = 1

        'Set the grid up for binding to the Address typed dataset
        dgvAddresses.AutoGenerateColumns = False
        ' Columns are mapped by hand because AutoGenerateColumns is off. colAddressCrossRefID is
        ' also read by the edit-button click to find the clicked row.
        colAddressCrossRefID.DataPropertyName = "AddressCrossRefID"
        colAddressType.DataPropertyName = "AddressType"
        colAddressTypeDesc.DataPropertyName = "AddressTypeDesc"
        colAddress1.DataPropertyName = "Address1"
        colAddress2.DataPropertyName = "Address2"
        colAddressCity.DataPropertyName = "City"
        colAddressState.DataPropertyName = "StateCd"
        colAddressZip.DataPropertyName = "ZIPCode"

        dgvAddresses.DataSource = mWorkingAddresses
    End Sub ' InitializeInterface

    ''' <summary>
    ''' Collects every failing check into one rule list instead of stopping at the first, then
    ''' throws a single FormVerificationException. btnOK_Click's catch passes it to HandleException,
    ''' and DialogResult is never set, so the dialog stays open. The last argument of each rule is
    ''' the control's Tag, which TagControls set to the control name.
    ''' </summary>
    Private Sub Verify()
        Dim oRules As New DRALENIA.BPDS.Rules
        Try
            Dim parameterManager As FieldParameterManager = Nothing
            Dim sToDate As String

            parameterManager = New FieldParameterManager
            'If the salutation field is enabled, check for a required field edit.
            If Me.cboSalutation.Text = String.Empty AndAlso parameterManager.IsFieldRequired("Owner Information", "RequireSalutation") = True Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblSalutation.Text), "", CType(Me.cboSalutation.Tag, String))
            End If
            'If the Title field is enabled, check for a required field edit.
            If Me.cboTitle.Text = String.Empty AndAlso parameterManager.IsFieldRequired("Owner Information", "RequireTitle") = True Then
                'This is the name from the confguration file.
                Me.cboTitle.Tag = Me.cboTitle.Name
                ' cboTitle's Tag normally holds the title text, so it is set to the control name
                ' just before this rule is added.
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblTitle.Text), "", CType(Me.cboTitle.Tag, String))
            End If
            'If the first name field is enabled, check for a required field edit.
            If Me.txtFirstName.Text = String.Empty AndAlso parameterManager.IsFieldRequired("Owner Information", "RequireFirstName") = True Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblFirstName.Text), "", CType(Me.txtFirstName.Tag, String))
            End If
            'If the last name field is enabled, check for a required field edit.
            If Me.txtLastName.Text = String.Empty AndAlso parameterManager.IsFieldRequired("Owner Information", "RequireLastName") = True Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblLastName.Text), "", CType(Me.txtLastName.Tag, String))
            End If
            'If the Percent Owned field is enabled, check for a required field edit.
            If Me.umePercentOwned.Text.Trim = String.Empty AndAlso parameterManager.IsFieldRequired("Owner Information", "RequirePercentageOwned") = True Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblPercentOwned.Text), "", CStr(Me.umePercentOwned.Tag))
            End If

            ' The first branch catches text that is not a number. Only numeric values get the 0 to
            ' 100 range check, so 150 adds the range rule while 0 and 100 pass.
            If (Me.umePercentOwned.Text.Trim.Length > 0 And Not IsNumeric(Me.umePercentOwned.Text)) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblPercentOwned.Text), "", CStr(Me.umePercentOwned.Tag))
            ElseIf (IsNumeric(Me.umePercentOwned.Value) AndAlso (Me.umePercentOwned.Value < 0 Or Me.umePercentOwned.Value > 100)) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, "Percent Owned must be between 0 and 100.", "", CStr(Me.umePercentOwned.Tag))
            End If

            'If the Telephone field is enabled, check for a required field edit.
            If umeTelephoneNumber.Text.Length > 0 AndAlso umeTelephoneNumber.Text.Length < 10 Then
                ' A partial entry of 1 to 9 characters gets the GN_0201 format message, whose
                ' placeholder is the lower-case {control label}. An empty box is an error only
                ' when RequireHomePhone is set.
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0201_ERRORMSG).Replace("{control label}", Me.lblTelephoneNumber.Text), "", CStr(Me.umeTelephoneNumber.Tag))
            ElseIf Me.umeTelephoneNumber.Text.Length = 0 AndAlso parameterManager.IsFieldRequired("Owner Information", "RequireHomePhone") = True Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblTelephoneNumber.Text), "", CStr(Me.umeTelephoneNumber.Tag))
            End If

            'If the SSN field is enabled, check for a required field edit.
            If Me.umeSSN.Text.Length = 0 AndAlso parameterManager.IsFieldRequired("Owner Information", "RequireSSN") = True Then
                ' An empty SSN is an error only when RequireSSN is set. Any entered length other
                ' than 9, for example 8 characters, gets the GN_0201 format message.
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblSSN.Text), "", CStr(Me.umeSSN.Tag))
            ElseIf Me.umeSSN.Text.Length > 0 AndAlso (Me.umeSSN.Text.Length <> 9) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0201_ERRORMSG).Replace("{control label}", Me.lblSSN.Text), "", CStr(Me.umeSSN.Tag))
            End If

            'If the Email Address field is entered, check that it is valid; otherwise check for a required field edit.
            If Me.txtEmailAddress.Text.Trim.Length > 0 Then
                ' A non-blank address is checked with IsEmailAddressValid whatever the required
                ' flag says. The RequireEmail flag only matters when the box is blank.
                If IsEmailAddressValid(Me.txtEmailAddress.Text.Trim) = False Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0080_ERRORMSG).Replace("{Control Label}", Me.lblEmailAddress.Text), "", CStr(Me.txtEmailAddress.Tag))
                End If
            ElseIf parameterManager.IsFieldRequired("Owner Information", "RequireEmail") = True Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblEmailAddress.Text), "", CStr(Me.txtEmailAddress.Tag))
            End If

            'If the Birth Date field is enabled, check for a required field edit.
            If (Me.uccBirthDate.Value IsNot DBNull.Value) Then
                ' DBNull is treated as an empty date. A date after today is rejected with GN_0618,
                ' whose {0} placeholder becomes the label text.
                If (Me.uccBirthDate.Value > Today.Date) Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0618_ERRORMSG).Replace("{0}", Me.lblBirthDate.Text), "", CType(Me.uccBirthDate.Tag, String))
                End If
            ElseIf parameterManager.IsFieldRequired("Owner Information", "RequireDOB") = True Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblBirthDate.Text), "", CType(Me.uccBirthDate.Tag, String))
            End If

            'If the Date Associated field is enabled, check for a required field edit and check date.
            If (Me.uccDateAssociated.Value IsNot DBNull.Value) Then
                ' The same pattern as the birth date: a future date is rejected, and an empty date
                ' is an error only when RequireDateAssociated is set.
                If (Me.uccDateAssociated.Value > Today.Date) Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0618_ERRORMSG).Replace("{0}", Me.lblDateAssociated.Text), "", CType(Me.uccDateAssociated.Tag, String))
                End If
            ElseIf parameterManager.IsFieldRequired("Owner Information", "RequireDateAssociated") = True Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblDateAssociated.Text), "", CType(Me.uccDateAssociated.Tag, String))
            End If
            'If the Date Deassociated field is enabled, check for a required field edit.
            If (Me.uccDateDisassociated.Value Is DBNull.Value) AndAlso parameterManager.IsFieldRequired("Owner Information", "RequireDateDisassociated") = True Then
                ' Date Disassociated has only a required check here; how it relates to Date
                ' Associated is checked next.
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0015_ERRORMSG).Replace("{Control Label}", Me.lblDateDisassociated.Text), "", CStr(Me.uccDateDisassociated.Tag))
            End If
            'Check the date range if both dates are entered.
            If Not (Me.uccDateAssociated.Value Is DBNull.Value) And Not (Me.uccDateDisassociated.Value Is DBNull.Value) Then
                If (Me.uccDateAssociated.Value > Me.uccDateDisassociated.Value) Then
                    ' The GN_0609 text has "date" removed, and its "{0} " and "{1} " placeholders
                    ' are replaced by the disassociated and associated labels.
                    sToDate = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GN_0609_ERRORMSG). _
                    Replace("date", "").Replace("{0} ", Me.lblDateDisassociated.Text).Replace("{1} ", Me.lblDateAssociated.Text)
                    ' This rule names the control directly instead of going through its Tag.
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, sToDate, "", Me.uccDateDisassociated.Name)
                End If
            End If

        Catch ex As Exception
            ' Any unexpected error during the checks becomes a rule carrying its message, so it
            ' surfaces through the same verification exception.
            oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ws, ex.Message, "", "")
        Finally
            ' Throwing here leaves the Finally block at once. ClearHalo and restoring cboTitle's
            ' Tag to its text therefore run only when every check passed.
            If oRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If
            ClearHalo()
            oRules = Nothing
            Me.cboTitle.Tag = Me.cboTitle.Text
        End Try

    End Sub ' Verify

    ''' <summary>
    ''' Walks the top-level controls and their direct children only. Controls nested two or more
    ''' containers deep keep their designer Tag.
    ''' </summary>
    Private Sub TagControls()

        For Each ctrl As Control In Me.Controls
            ctrl.Tag = ctrl.Name
            If ctrl.HasChildren Then
                For Each childCtrl As Control In ctrl.Controls
                    childCtrl.Tag = childCtrl.Name
                Next
            End If
        Next

    End Sub ' TagControls

    ''' <summary>
    ''' Enables or disables every top-level control except pnlAddEdit; child controls follow their
    ''' container's Enabled state.
    ''' </summary>
    Private Sub ChangeControlStates(ByVal Enabled As Boolean)

        For Each ctrl As Control In Me.Controls
            If ctrl.Name <> Me.pnlAddEdit.Name Then
                ctrl.Enabled = Enabled
            End If
        Next

    End Sub ' ChangeControlStates

    ''' <summary>
    ''' Adds placeholder address rows so that a table with zero or one row ends up with both a PHYS
    ''' and a MAIL type. Placeholders get negative AddressCrossRefIDs. btnOK_Click skips those IDs,
    ''' and the address-grid cancel path blanks such rows instead of reloading them.
    ''' </summary>
    Private Sub StuffAddresses(ByVal table As dsAddressesAndContacts.AddressesDataTable)

        Dim AddressDictionary As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.pblkAddressTypes_Select, True, False)
        Dim MinTempValue As Object

        ' The next placeholder ID is one below the lowest negative ID already in the table, so
        ' existing IDs -1 and -3 give -4. With no negative IDs, Compute returns DBNull, IsNumeric
        ' fails and numbering starts at -1.
        MinTempValue = table.Compute("min(AddressCrossRefID)", "AddressCrossRefID < 0")
        If IsNumeric(MinTempValue) Then
            'set next crossRef value
            MinTempValue -= 1
        Else
            'first value
            MinTempValue = -1
        End If

        ' With no rows, PHYS is created first and then MAIL, taking -1 and -2 in an empty table.
        ' TableKey comes from the ContactCrossRefID of OwnerInfo's first contact.
        If table.Rows.Count = 0 Then
            'create a set of addresses based on the Contact
            'PHYS first.
            Dim newRow As dsAddressesAndContacts.AddressesRow
            Dim lAddressDictionaryCounter As Int32
            newRow = table.NewAddressesRow
            newRow.TableName = "CONTACTXR"
            newRow.TableKey = OwnerInfo.Contacts.Rows(0)("ContactCrossRefID")
            newRow.AddressType = "Phys"
            ' AddressTypeDesc takes the Description of the first dictionary entry whose ExternalID
            ' is PHYS; if no entry matches, the column keeps its default.
            For lAddressDictionaryCounter = 0 To AddressDictionary.Count - 1
                If AddressDictionary(lAddressDictionaryCounter).ExternalID = "PHYS" Then
                    newRow.AddressTypeDesc = AddressDictionary(lAddressDictionaryCounter).Description
                    Exit For
                End If
            Next
            newRow.AddressCrossRefID = CType(MinTempValue, Int32)
            MinTempValue -= 1
            table.AddAddressesRow(newRow)
            'now MAIL
            newRow = table.NewAddressesRow
            newRow.TableName = "CONTACTXR"
            newRow.TableKey = OwnerInfo.Contacts.Rows(0)("ContactCrossRefID")
            newRow.AddressType = "Mail" 'CONTACT_TYPE_MAIL_ADDRESS
            For lAddressDictionaryCounter = 0 To AddressDictionary.Count - 1
                If AddressDictionary(lAddressDictionaryCounter).ExternalID = "MAIL" Then
                    newRow.AddressTypeDesc = AddressDictionary(lAddressDictionaryCounter).Description
                    Exit For
                End If
            Next
            newRow.AddressCrossRefID = CType(MinTempValue, Int32)
            MinTempValue -= 1
            table.AddAddressesRow(newRow)
            ' AcceptChanges leaves both placeholders Unchanged, so they do not appear as pending
            ' changes in the working copy.
            table.AcceptChanges()
        Else

            ' With exactly one existing row, compared case-insensitively, a PHYS row gets a MAIL
            ' partner. A row of any other type gets a PHYS row.
            If UCase(table.Item(0).AddressType) = "PHYS" Then
                'create a MAILing address type
                Dim newRow As dsAddressesAndContacts.AddressesRow
                Dim lAddressDictionaryCounter As Int32
                newRow = table.NewAddressesRow
                newRow.TableName = "CONTACTXR"
                newRow.TableKey = OwnerInfo.Contacts.Rows(0)("ContactCrossRefID")
                newRow.AddressType = "Mail" 'CONTACT_TYPE_MAIL_ADDRESS
                For lAddressDictionaryCounter = 0 To AddressDictionary.Count - 1
                    If AddressDictionary(lAddressDictionaryCounter).ExternalID = "MAIL" Then
                        newRow.AddressTypeDesc = AddressDictionary(lAddressDictionaryCounter).Description
                        Exit For
                    End If
                Next
                newRow.AddressCrossRefID = CType(MinTempValue, Int32)
                MinTempValue -= 1
                table.AddAddressesRow(newRow)
                ' Only the new row is accepted here, so the existing row's pending state is left
                ' as it was.
                newRow.AcceptChanges()
            Else
                'create a PHYSical address type
                Dim newRow As dsAddressesAndContacts.AddressesRow
                Dim lAddressDictionaryCounter As Int32
                newRow = table.NewAddressesRow
                newRow.TableName = "CONTACTXR"
                newRow.TableKey = OwnerInfo.Contacts.Rows(0)("ContactCrossRefID")
                newRow.AddressType = "Phys"
                For lAddressDictionaryCounter = 0 To AddressDictionary.Count - 1
                    If AddressDictionary(lAddressDictionaryCounter).ExternalID = "PHYS" Then
                        newRow.AddressTypeDesc = AddressDictionary(lAddressDictionaryCounter).Description
                        Exit For
                    End If
                Next
                newRow.AddressCrossRefID = CType(MinTempValue, Int32)
                MinTempValue -= 1
                table.AddAddressesRow(newRow)
                newRow.AcceptChanges()
            End If
        End If

    End Sub ' StuffAddresses

    ''' <summary>
    ''' Picks the help file from ExecutableName, looking in the help folder beside the application
    ''' base directory, and opens at a fixed topic keyword. Exceptions from InitializeInterface go
    ''' to HandleException, leaving the form shown with whatever was set up before the failure.
    ''' </summary>
    Private Sub frmEditCorporateOwner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            If ExecutableName = "RefUtil" Then
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
            Else
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            End If
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "20100")
            Me.InitializeInterface()
            Me.btnLookup.Focus()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'reset the cursor back to normal
            Me.Cursor = Cursors.Default
        End Try

    End Sub ' frmEditCoporateOwner_Load

    ''' <summary>
    ''' Validates the form, copies the working contact into OwnerInfo, saves it through
    ''' SystemServices and merges the reply back. DialogResult becomes OK only at the end, so any
    ''' exception, including a verification failure, leaves the dialog open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim changes As Boolean
        Dim copiedDS As dsAddressesAndContacts
        Try
            changes = False
            'validate data
            Verify()
            ' EndCurrentEdit pushes the last pending control value into the row before its state
            ' is checked.
            Me.BindingContext(mWorkingContacts).EndCurrentEdit()
            ' The percentage is taken from the box text, not the binding, so the text "25" is
            ' stored as 25.
            mWorkingContacts.Item(0).PercentageOfType = CSng(Me.umePercentOwned.Text)
            ' A row that is still Unchanged means neither the user nor a lookup edited it, so
            ' OwnerInfo's contact is left alone. Otherwise its whole ItemArray is copied across,
            ' which marks OwnerInfo's row Modified.
            If mWorkingContacts.Rows(0).RowState = DataRowState.Unchanged Then
                'this is dev's way of detecting if someone has looked up a contact from scratch
            Else
                changes = True
                mAddressesAndContacts.Contacts(0).ItemArray = mWorkingContacts(0).ItemArray
            End If

            ' GetChanges covers the whole caller dataset, so any pending change there also
            ' triggers the save. With no changes nothing is sent, and the dialog still closes with
            ' OK.
            If Not IsNothing(mAddressesAndContacts.GetChanges) Then
                'copy the working changes into a new data set
                copiedDS = New dsAddressesAndContacts
                copiedDS.Contacts.Merge(mWorkingContacts)

                'put null values into new dataset, even from datagrid dataset
                Dim counter As Int32
                ' Reverses the display blanking: DBNull columns get their non-null column default
                ' back before the dataset is serialised.
                For counter = 0 To copiedDS.Contacts.Columns.Count - 1
                    If IsDBNull(copiedDS.Contacts.Item(0).Item(counter)) = True Then
                        If Not IsDBNull(copiedDS.Contacts.Columns(counter).DefaultValue) Then
                            copiedDS.Contacts.Item(0).Item(counter) = copiedDS.Contacts.Columns(counter).DefaultValue
                        End If
                    End If
                Next

                Dim contact As dsAddressesAndContacts.ContactsRow
                ' Dashes are stripped so that SSN, telephone, fax and cell numbers are sent as
                ' digits only, for example "123-456-7890" becomes "1234567890".
                For Each contact In copiedDS.Contacts
                    If contact.SSN.Contains("-") Then
                        contact.SSN = contact.SSN.Replace("-", "")
                    End If
                    If contact.Telephone.Contains("-") Then
                        contact.Telephone = contact.Telephone.Replace("-", "")
                    End If
                    If contact.FaxNumber.Contains("-") Then
                        contact.FaxNumber = contact.FaxNumber.Replace("-", "")
                    End If
                    If contact.CellNumber.Contains("-") Then
                        contact.CellNumber = contact.CellNumber.Replace("-", "")
                    End If
                Next

                ' The dataset goes out as XML, and the returned XML is read into a new dataset of
                ' the same type. The code below takes its values from that reply.
                copiedDS = DirectCast(FromXMLToObject(SystemServices().SaveAddressesAndContacts(FromObjectToXML(copiedDS)), copiedDS.GetType), dsAddressesAndContacts)

                ' An empty OwnerInfo.Contacts takes the reply rows directly; otherwise each reply
                ' row updates every matching row or is added as a new row.
                If OwnerInfo.Contacts.Rows.Count = 0 Then
                    OwnerInfo.Contacts.Merge(copiedDS.Contacts)
                Else
                    For Each newContactRow As dsAddressesAndContacts.ContactsRow In copiedDS.Contacts.Rows
                        Dim doesContactExist As Boolean = False
                        For Each oldContactRow As dsAddressesAndContacts.ContactsRow In OwnerInfo.Contacts
                            ' A row matches on the same ContactCrossRefID, or on the same
                            ' TableName, TableKey and ContactType. The outer Or evaluates both
                            ' sides.
                            If _
                                (newContactRow.ContactCrossRefID = oldContactRow.ContactCrossRefID) Or _
                                (newContactRow.TableName = oldContactRow.TableName AndAlso _
                                    newContactRow.TableKey = oldContactRow.TableKey AndAlso _
                                    newContactRow.ContactType = oldContactRow.ContactType) Then
                                doesContactExist = True
                                oldContactRow.ItemArray = newContactRow.ItemArray
                                ' Phones are dashed again for display. "1234567890" becomes
                                ' "123-4567890" after the first Insert and "123-456-7890" after
                                ' the second, because the second index already counts the first
                                ' dash.
                                If (oldContactRow.Telephone.Trim.Length > 0 AndAlso oldContactRow.Telephone.Contains("-") = False) Then oldContactRow.Telephone = oldContactRow.Telephone.Insert(3, "-").Insert(7, "-")
                            End If
                        Next
                        If doesContactExist = False Then
                            Dim newRow As dsAddressesAndContacts.ContactsRow
                            newRow = OwnerInfo.Contacts.NewContactsRow()
                            newRow.ItemArray = newContactRow.ItemArray
                            If (newRow.Telephone.Trim.Length > 0 AndAlso newRow.Telephone.Contains("-") = False) Then newRow.Telephone = newRow.Telephone.Insert(3, "-").Insert(7, "-")
                            OwnerInfo.Contacts.AddContactsRow(newRow)
                        End If
                    Next
                End If

                'set back to null columns that still have empty values
                For counter = 0 To OwnerInfo.Contacts.Rows.Count - 1
                    ' Blanks default-valued columns again on every OwnerInfo contact except
                    ' PercentageOfType, matching what InitializeInterface does for display.
                    For counter2 As Int32 = 0 To OwnerInfo.Contacts.Columns.Count - 1
                        If Not IsDBNull(OwnerInfo.Contacts(counter).Item(counter2)) Then
                            If OwnerInfo.Contacts(counter).Item(counter2) = OwnerInfo.Contacts.Columns(counter2).DefaultValue AndAlso OwnerInfo.Contacts.Columns(counter2).ColumnName.ToString <> "PercentageOfType" Then
                                OwnerInfo.Contacts.Item(counter).Item(counter2) = DBNull.Value
                            End If
                        End If
                    Next
                Next

                Dim address As dsAddressesAndContacts.AddressesRow
                ' Only rows with a positive AddressCrossRefID are copied back; StuffAddresses
                ' numbers its placeholders negatively, and a zero ID is skipped too.
                For Each address In mWorkingAddresses.Rows
                    'Only save addresses that were changed.
                    If address.AddressCrossRefID > 0 Then
                        Dim doesAddressExist As Boolean = False
                        For Each addressRow As dsAddressesAndContacts.AddressesRow In Me.OwnerInfo.Addresses
                            ' Same matching as for contacts, with the address type compared
                            ' case-insensitively. A matching row takes the whole ItemArray, and an
                            ' address with no match is added as a new row.
                            If _
                                (address.AddressCrossRefID = addressRow.AddressCrossRefID) Or _
                                (address.TableName = addressRow.TableName AndAlso _
                                    address.TableKey = addressRow.TableKey AndAlso _
                                    address.AddressType.ToUpper = addressRow.AddressType.ToUpper) Then
                                doesAddressExist = True
                                addressRow.ItemArray = address.ItemArray
                            End If
                        Next
                        If doesAddressExist = False Then
                            Dim newRow As dsAddressesAndContacts.AddressesRow
                            newRow = Me.OwnerInfo.Addresses.NewAddressesRow()
                            newRow.ItemArray = address.ItemArray
                            Me.OwnerInfo.Addresses.AddAddressesRow(newRow)
                        End If
                    End If
                Next
            End If
            ' Reached only when nothing above threw, which is why a failed check or save never
            ' closes the dialog.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub ' btnOK_Click

    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress

        ' Setting Handled swallows any key that IsNameValid rejects, so it never reaches the text
        ' box.
        e.Handled = Not IsNameValid(AscW(e.KeyChar))

    End Sub ' txtFirstName_KeyPress

    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        ' Same key filter as the first name, so both name boxes accept the same characters.
        e.Handled = Not IsNameValid(AscW(e.KeyChar))

    End Sub ' txtLastName_KeyPress

    Private Sub uccBirthDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uccBirthDate.KeyPress
        ' Keys that IsSpecialChar rejects are swallowed before the date control sees them.
        e.Handled = Not IsSpecialChar(AscW(e.KeyChar))
    End Sub


    Private Sub umeSSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeSSN.KeyPress

        ' Keys that IsSpecialChar rejects are swallowed before the masked SSN box sees them.
        e.Handled = Not IsSpecialChar(AscW(e.KeyChar))

    End Sub ' umeSSN_KeyPress

    Private Sub umeTelephoneNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeTelephoneNumber.KeyPress

        ' Keys that IsSpecialChar rejects are swallowed before the masked phone box sees them.
        e.Handled = Not IsSpecialChar(AscW(e.KeyChar))

    End Sub ' umeTelephoneNumber_KeyPress

    Private Sub umePercentOwned_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umePercentOwned.KeyPress

        ' Only keys that IsNumericCharacter accepts reach the percentage box; the range check
        ' itself happens in Verify.
        e.Handled = Not IsNumericCharacter(AscW(e.KeyChar))

    End Sub ' umePercentOwned_KeyPress

    ''' <summary>
    ''' Handles the edit button of an address row: it prepares a one-row copy of the address,
    ''' ensures the contact has a saved key, runs the address manager and then syncs or restores the
    ''' address rows depending on the dialog result.
    ''' </summary>
    Private Sub dgvAddresses_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAddresses.CellContentClick

        'Exit the sub if the click was not within a datagrid row.
        If e.RowIndex = -1 Then
            ' Row index -1 is the column header.
            Exit Sub
        End If

        If e.ColumnIndex <> Me.colAddressEdit.Index Then
            'if the edit button was not clicked don't open the address manager
            Exit Sub
        End If
        ' Finds the working row by the cross reference ID shown in the grid row, because the
        ' sorted view's row order need not match the table's. For a placeholder the filter reads,
        ' for example, "AddressCrossRefID = -2".
        Dim tAddress As dsAddressesAndContacts.AddressesRow = mWorkingAddresses.Select("AddressCrossRefID = " & dgvAddresses(colAddressCrossRefID.Index, e.RowIndex).Value)(0)
        Dim slimDataSet As New dsAddressesAndContacts
        ' ImportRow puts a copy of the address into a fresh dataset for the manager; tAddress
        ' itself is also passed below as Address.
        slimDataSet.Addresses.ImportRow(tAddress)
        Dim frm As frmAddressManager

        ' A DBNull ContactID means the contact has never been saved, so it is saved now so that
        ' the address can refer to its ContactCrossRefID.
        If mWorkingContacts.Rows.Count > 0 AndAlso IsDBNull(mWorkingContacts(0)("ContactID")) Then
            AddedContact = True
            'Save the contact and then the address
            Dim saveDataset As New dsAddressesAndContacts
            saveDataset.Contacts.Merge(mWorkingContacts)

            ' Restores non-null column defaults over DBNull values before sending, as btnOK_Click
            ' does.
            For counter As Int32 = 0 To saveDataset.Contacts.Columns.Count - 1
                If IsDBNull(saveDataset.Contacts.Item(0).Item(counter)) = True Then
                    If Not IsDBNull(saveDataset.Contacts.Columns(counter).DefaultValue) Then
                        saveDataset.Contacts.Item(0).Item(counter) = saveDataset.Contacts.Columns(counter).DefaultValue
                    End If
                End If
            Next
            saveDataset = DirectCast(FromXMLToObject(SystemServices.SaveAddressesAndContacts(FromObjectToXML(saveDataset)), saveDataset.GetType), dsAddressesAndContacts)

            'Set the current cross ref id for the new address.
            Dim crid As Integer = saveDataset.Contacts.Item(0).ContactCrossRefID
            ' The saved ContactCrossRefID becomes TableKey on the slim copy and on every working
            ' address, tAddress among them. The working contact also takes the returned IDs, so a
            ' second click finds a ContactID and does not save it again.
            For Each addressRow As dsAddressesAndContacts.AddressesRow In slimDataSet.Addresses.Rows
                addressRow.TableKey = crid
            Next
            For Each addressRow As dsAddressesAndContacts.AddressesRow In mWorkingAddresses.Rows
                addressRow.TableKey = crid
            Next
            tAddress.TableKey = crid
            mWorkingContacts(0).ContactID = saveDataset.Contacts.Item(0).ContactID
            mWorkingContacts(0).ContactCrossRefID = saveDataset.Contacts.Item(0).ContactCrossRefID
        End If
        frm = New frmAddressManager(slimDataSet, "Corporate Owner", Me.txtFirstName.Text.Trim & " " & Me.txtLastName.Text.Trim, Me.Icon)
        frm.CtlAddressManager1.SavesToDatabase = True
        frm.CtlAddressManager1.Address = tAddress

        ' For a MAIL address, the parent's first MAIL row is handed over as PhysAddress; other
        ' types pass none.
        If UCase(tAddress.AddressType) = "MAIL" Then
            For Each row As dsAddressesAndContacts.AddressesRow In mParentAddresses
                If UCase(row.AddressType) = "MAIL" Then
                    'copy its grid values to the control
                    frm.CtlAddressManager1.PhysAddress = row
                    Exit For
                End If
            Next
        End If

        ' Address types are compared case-insensitively. Anything other than PHYS or MAIL gets the
        ' BOTH display type.
        Select Case UCase(tAddress.AddressType)
            Case "PHYS"
                frm.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.PHYSICAL
            Case "MAIL"
                frm.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.MAIL
            Case Else
                frm.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.BOTH
        End Select
        ' The display dash is removed before editing, for example "12345-6789" becomes
        ' "123456789". A pristine row is accepted again so that the removal does not count as a
        ' change.
        If tAddress.RowState = DataRowState.Unchanged Then
            If tAddress.ZIPCode.Contains("-") Then
                tAddress.ZIPCode = tAddress.ZIPCode.Replace("-", "")
                tAddress.AcceptChanges()
            End If
        Else
            If tAddress.ZIPCode.Contains("-") Then
                tAddress.ZIPCode = tAddress.ZIPCode.Replace("-", "")
            End If
        End If
        ClearHalo()
        ' On OK, the edited address is folded into both the caller's Addresses and the working
        ' Addresses by the same rules. Each row then gets its ZIP dash back and is accepted.
        If frm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            For Each row As dsAddressesAndContacts.AddressesRow In mAddressesAndContacts.Addresses
                ' A row matching the manager's address by cross reference ID, or by TableName,
                ' TableKey and case-insensitive type, takes its whole ItemArray.
                If (row.AddressCrossRefID = frm.CtlAddressManager1.Address.AddressCrossRefID) _
                    Or (row.TableName = frm.CtlAddressManager1.Address.TableName AndAlso row.TableKey = frm.CtlAddressManager1.Address.TableKey AndAlso row.AddressType.ToUpper = frm.CtlAddressManager1.Address.AddressType.ToUpper) Then
                    row.ItemArray = frm.CtlAddressManager1.Address.ItemArray
                Else
                    ' A row sharing the AddressID under another cross reference is checked against
                    ' the service. If that cross reference now points to a different AddressID,
                    ' the row takes that ID; otherwise it takes the new street, city, state and
                    ' ZIP.
                    If row.AddressID = frm.CtlAddressManager1.Address.AddressID Then
                        If row.AddressCrossRefID <> frm.CtlAddressManager1.Address.AddressCrossRefID Then
                            'it's a different crossref that is using the same address -- NO SOUP FOR YOU!
                            Dim crContent As String = SystemServices.GetAddressCrossRef(row.AddressCrossRefID)
                            Dim tempRefID As New DRALENIA.BPDS.DataAccess.Translator
                            Dim crRow As New AddressCrossRef
                            tempRefID.fromXML(crContent, CType(crRow, Object))
                            If crRow.AddressID <> CType(row.AddressID, Double) Then
                                row.AddressID = crRow.AddressID
                            Else
                                row.Address1 = frm.CtlAddressManager1.Address.Address1
                                row.Address2 = frm.CtlAddressManager1.Address.Address2
                                row.City = frm.CtlAddressManager1.Address.City
                                row.StateCd = frm.CtlAddressManager1.Address.StateCd
                                row.ZIPCode = frm.CtlAddressManager1.Address.ZIPCode
                            End If
                        Else
                            'same crossref that is using the same address -- CHANGE AWAY the address entries into nothingness
                            'takes into account adding a 'MAIL' and 'PHYS' address that are exactly the same
                            row.Address1 = frm.CtlAddressManager1.Address.Address1
                            row.Address2 = frm.CtlAddressManager1.Address.Address2
                            row.City = frm.CtlAddressManager1.Address.City
                            row.StateCd = frm.CtlAddressManager1.Address.StateCd
                            row.ZIPCode = frm.CtlAddressManager1.Address.ZIPCode
                        End If
                    End If
                End If
                ' The dash is restored only for non-empty, undashed values, for example
                ' "123456789" becomes "12345-6789".
                If row.ZIPCode.Length > 0 AndAlso Not row.ZIPCode.Contains("-") Then
                    row.ZIPCode = row.ZIPCode.Insert(5, "-")
                End If
                ' AcceptChanges on each caller row means address updates made here do not show up
                ' when btnOK_Click checks GetChanges.
                row.AcceptChanges()
            Next
            ' The working rows are synced by the same rules, so the grid shows the address as the
            ' manager left it.
            For Each row As dsAddressesAndContacts.AddressesRow In mWorkingAddresses
                If (row.AddressCrossRefID = frm.CtlAddressManager1.Address.AddressCrossRefID) _
                    Or (row.TableName = frm.CtlAddressManager1.Address.TableName AndAlso row.TableKey = frm.CtlAddressManager1.Address.TableKey AndAlso row.AddressType.ToUpper = frm.CtlAddressManager1.Address.AddressType.ToUpper) Then
                    row.ItemArray = frm.CtlAddressManager1.Address.ItemArray
                Else
                    If row.AddressID = frm.CtlAddressManager1.Address.AddressID Then
                        If row.AddressCrossRefID <> frm.CtlAddressManager1.Address.AddressCrossRefID Then
                            'it's a different crossref that is using the same address -- NO SOUP FOR YOU!
                            Dim crContent As String = SystemServices.GetAddressCrossRef(row.AddressCrossRefID)
                            Dim tempRefID As New DRALENIA.BPDS.DataAccess.Translator
                            Dim crRow As New AddressCrossRef
                            tempRefID.fromXML(crContent, CType(crRow, Object))
                            If crRow.AddressID <> CType(row.AddressID, Double) Then
                                row.AddressID = crRow.AddressID
                            Else
                                row.Address1 = frm.CtlAddressManager1.Address.Address1
                                row.Address2 = frm.CtlAddressManager1.Address.Address2
                                row.City = frm.CtlAddressManager1.Address.City
                                row.StateCd = frm.CtlAddressManager1.Address.StateCd
                                row.ZIPCode = frm.CtlAddressManager1.Address.ZIPCode
                            End If
                        Else
                            'same crossref that is using the same address -- CHANGE AWAY the address entries into nothingness
                            'takes into account adding a 'MAIL' and 'PHYS' address that are exactly the same
                            row.Address1 = frm.CtlAddressManager1.Address.Address1
                            row.Address2 = frm.CtlAddressManager1.Address.Address2
                            row.City = frm.CtlAddressManager1.Address.City
                            row.StateCd = frm.CtlAddressManager1.Address.StateCd
                            row.ZIPCode = frm.CtlAddressManager1.Address.ZIPCode
                        End If
                    End If
                End If
                If row.ZIPCode.Length > 0 AndAlso Not row.ZIPCode.Contains("-") Then
                    row.ZIPCode = row.ZIPCode.Insert(5, "-")
                End If
                row.AcceptChanges()
            Next
        Else
            ' On a cancelled edit, only the first matching working row is restored, because both
            ' branches leave the loop.
            For Each row As dsAddressesAndContacts.AddressesRow In mWorkingAddresses
                If (row.AddressCrossRefID = frm.CtlAddressManager1.Address.AddressCrossRefID) _
                    Or (row.TableName = frm.CtlAddressManager1.Address.TableName AndAlso row.TableKey = frm.CtlAddressManager1.Address.TableKey AndAlso row.AddressType.ToUpper = frm.CtlAddressManager1.Address.AddressType.ToUpper) Then
                    ' A negative cross reference ID marks a StuffAddresses placeholder.
                    If row.AddressCrossRefID < 0 Then
                        'since this is a NEW address, set the ID and clear out the info the user 
                        'may have entered while the mgr was up
                        row.AddressID = 0
                        row.Address1 = ""
                        row.Address2 = ""
                        row.City = ""
                        row.StateCd = ""
                        row.ZIPCode = ""
                        row.AcceptChanges()
                        Exit For
                    Else
                        'since changes were already made here and commited to the DB, reset the contents 
                        'back to what they were when the grid was loaded
                        'take into account adding a 'MAIL' and 'PHYS' address that are exactly the same
                        Dim crContent As String = SystemServices.GetAddress(CInt(row.AddressID))
                        Dim tempRefID As New DRALENIA.BPDS.DataAccess.Translator
                        Dim addyRow As New WIC.Common.Address
                        tempRefID.fromXML(crContent, CType(addyRow, Object))
                        row.AddressID = addyRow.AddressID
                        row.Address1 = addyRow.Address1
                        row.Address2 = addyRow.Address2
                        row.City = addyRow.City
                        row.StateCd = addyRow.StateCd
                        row.ZIPCode = addyRow.ZIPCode
                        Exit For
                    End If
                End If
            Next
            'This insert the dash into the zipcode if needed.
            For Each row As dsAddressesAndContacts.AddressesRow In mWorkingAddresses
                ' Restores the display dash on every working row and accepts each of them, so the
                ' reload and blanking above do not stay as pending changes.
                If Not IsDBNull(row.ZIPCode) Then
                    If row.ZIPCode.Length > 0 AndAlso Not row.ZIPCode.Contains("-") Then
                        row.ZIPCode = row.ZIPCode.Insert(5, "-")
                    End If
                    row.AcceptChanges()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Replaces the working contact with one picked in the lookup dialog. If that contact's
    ''' ContactID is already among CurrentOwners, a message is shown and nothing changes.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Dim uContactLookup As New WIC.Windows.Common.frmContactLookup("Contact")
        uContactLookup.Icon = Me.Icon

        If uContactLookup.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If Not mCurrentOwners Is Nothing Then
                'Check to see if the contact is already in the list of the parent's owners.
                For Each orow As dsAddressesAndContacts.ContactsRow In mCurrentOwners
                    If orow.ContactID = uContactLookup.SelectedRecord.Item("ContactID") Then
                        MsgBox("The contact has already been added as Corporate Parent Owner.", MsgBoxStyle.Exclamation, Me.Text)
                        uContactLookup.Dispose()
                        Exit Sub
                    End If
                Next
            End If

            'Get the type of object.
            Dim oneContactType As Type = mWorkingContacts.Item(0).GetType()
            'Get all of the properties of the object.
            Dim contactParamArray() As System.Reflection.PropertyInfo = oneContactType.GetProperties()
            Dim contactProperty As System.Reflection.PropertyInfo

            ' Pending control edits are committed before the row is overwritten column by column.
            Me.BindingContext(mWorkingContacts).EndCurrentEdit()
            ' Reflection copies each writable property of the typed contact row whose name is also
            ' a column of the selected record. Properties without a matching column keep their
            ' values, and each assignment marks the row as changed for btnOK_Click.
            For i As Integer = 0 To contactParamArray.Length - 1
                contactProperty = contactParamArray.GetValue(i)
                'Check to see if the objecgt has a setter property.
                If contactProperty.CanWrite Then
                    'Check to see if the property is in the selected record dataset.
                    If uContactLookup.SelectedRecord.Table.Columns.Contains(contactProperty.Name) Then
                        'The value may be null. This must be handled.
                        If Not IsDBNull(uContactLookup.SelectedRecord.Item(contactProperty.Name)) Then
                            'The property is a decimal don't assign the string value it is a type conversion error.
                            Select Case contactProperty.PropertyType.ToString
                                ' Values are converted to the property's type first: Decimal,
                                ' Int32 and DateTime properties get CDec, CInt and CDate, and
                                ' every other type gets CStr.
                                Case GetType(Decimal).ToString
                                    mWorkingContacts.Item(0).Item(contactProperty.Name) = CDec(uContactLookup.SelectedRecord.Item(contactProperty.Name))
                                Case GetType(Int32).ToString
                                    mWorkingContacts.Item(0).Item(contactProperty.Name) = CInt(uContactLookup.SelectedRecord.Item(contactProperty.Name))
                                Case GetType(DateTime).ToString
                                    mWorkingContacts.Item(0).Item(contactProperty.Name) = CDate(uContactLookup.SelectedRecord.Item(contactProperty.Name))
                                Case Else
                                    mWorkingContacts.Item(0).Item(contactProperty.Name) = CStr(uContactLookup.SelectedRecord.Item(contactProperty.Name))
                            End Select
                        Else
                            ' A null in the selected record clears the working column to DBNull.
                            mWorkingContacts.Item(0).Item(contactProperty.Name) = DBNull.Value
                        End If
                    End If
                End If
            Next i

        End If
        ' Runs whether or not the lookup was accepted, as does the Dispose below.
        Me.BindingContext(mWorkingContacts).Position = 1
        uContactLookup.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps Tag equal to the displayed description. Verify borrows Tag for the control name and
    ''' puts the text back only when all checks pass.
    ''' </summary>
    Private Sub cboTitle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTitle.SelectedIndexChanged
        'Sets the value of the code to the tag.
        Me.cboTitle.Tag = Me.cboTitle.Text
    End Sub

    ''' <summary>
    ''' When the address-grid click saved a new contact early, this deletes that contact and the
    ''' working addresses again through the same save service.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If mAddedContact Then
            Dim saveDataSet As New dsAddressesAndContacts
            ' AcceptChanges first makes every row Unchanged. Delete on an Added row would drop it
            ' outright and send nothing, while on an Unchanged row it marks the row Deleted for
            ' the save call.
            mWorkingContacts.AcceptChanges()
            mWorkingAddresses.AcceptChanges()
            saveDataSet.Contacts.Merge(mWorkingContacts)
            saveDataSet.Addresses.Merge(mWorkingAddresses)
            saveDataSet.AcceptChanges()

            ' Marks each contact and address row Deleted, walking backwards by index.
            For index As Integer = saveDataSet.Contacts.Rows.Count - 1 To 0 Step -1
                saveDataSet.Contacts.Rows(index).Delete()
            Next
            For index As Integer = saveDataSet.Addresses.Rows.Count - 1 To 0 Step -1
                saveDataSet.Addresses.Rows(index).Delete()
            Next
            ' The deletions go out through the same SaveAddressesAndContacts call that the save
            ' paths use.
            saveDataSet = DirectCast(FromXMLToObject(SystemServices.SaveAddressesAndContacts(FromObjectToXML(saveDataSet)), saveDataSet.GetType), dsAddressesAndContacts)
        End If
    End Sub
End Class
