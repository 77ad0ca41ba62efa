' Dialog for adding or editing one owner/partner contact of a vendor, together with its physical
' and mailing addresses. The caller sets AddressesAndContacts, VendorID and VendorName, and
' usually ContactCrossRefID and ProgramMode, before showing it. On load, InitializeInterface
' copies the dataset, blanks contact columns that hold their defaults, hyphenates ZIP codes, adds
' placeholder address rows and binds the controls. All edits go into that working copy: the grid's
' edit button passes one address to an address manager dialog, and Lookup fills the contact from a
' lookup dialog. OK runs Verify, restores column defaults, saves the changed contact and then each
' changed address through SystemServices as XML, and closes with DialogResult OK.
Imports System.Windows.Forms
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports WIC.Security
Imports WIC.Common
Imports WIC.Common.Utilities
Imports System.Globalization
Imports WIC.Windows.Common
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.Utilities
Imports WIC.Vendor.BusinessObjects

''' <summary>
''' ClearHalo and HandleException are called on Me, so they come from the inherited form class.
''' Verify reports problems by throwing FormVerificationException, which btnOK_Click passes to
''' HandleException.
''' </summary>
Public Class frmOwnerInfo
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class constants"
    ''' <summary>
    ''' Window titles: InitializeInterface uses AddOwner only in Add mode and EditOwner for every
    ''' other mode, View included.
    ''' </summary>
    Private Const AddOwner As String = "Add Owner/Partner"
    Private Const EditOwner As String = "Edit Owner/Partner"
#End Region

#Region "Class variables"
    ''' <summary>
    ''' Starts in View. ProgramMode's setter runs a permission check before it stores a new mode.
    ''' </summary>
    Private mProgramMode As WIC.Windows.Common.FormModeTypeEnum = FormModeTypeEnum.View
    ''' <summary>
    ''' The caller's dataset. This code only reads it, copying it into mWorkingDataset in
    ''' InitializeInterface, so it must be set before the form loads.
    ''' </summary>
    Private mAddressesAndContacts As dsAddressesAndContacts
    ''' <summary>
    ''' InitializeInterface replaces this with the copy. The New instance here only keeps the field
    ''' from being Nothing before Load.
    ''' </summary>
    Private mWorkingDataset As New dsAddressesAndContacts
    ''' <summary>
    ''' Shortcuts into mWorkingDataset. All contact bindings and reads use row 0 of
    ''' mWorkingContacts, so the copied dataset must hold at least one contact row.
    ''' </summary>
    Private mWorkingContacts As dsAddressesAndContacts.ContactsDataTable
    ''' <summary>
    ''' Bound to dgvAddresses. Rows created on this form carry negative AddressCrossRefIDs until
    ''' they are saved.
    ''' </summary>
    Private mWorkingAddresses As dsAddressesAndContacts.AddressesDataTable
    ''' <summary>
    ''' Written into TableKey of placeholder addresses. When OK saves the contact, it is overwritten
    ''' with the ContactCrossRefID the service returns, so the caller can read that value back after
    ''' the dialog closes.
    ''' </summary>
    Private mContactCrossRefID As Integer
    ''' <summary>
    ''' Compared with "RefUtil" in Load to choose the help file.
    ''' </summary>
    Dim mExecutableName As String
    ''' <summary>
    ''' VendorID and VendorName are shown trimmed in the header labels. InitializeInterface calls
    ''' Trim on both, so neither may be Nothing when the form loads.
    ''' </summary>
    Dim mVendorID As String
    Dim mVendorName As String

#End Region

#Region "Public Properties"

    Public Property AddressesAndContacts() As dsAddressesAndContacts
        Get
            Return mAddressesAndContacts
        End Get

        Set(ByVal Value As dsAddressesAndContacts)
            mAddressesAndContacts = Value

        End Set
    End Property

    Public Property ContactCrossRefID() As Integer
        Get
            Return mContactCrossRefID
        End Get

        Set(ByVal Value As Integer)
            mContactCrossRefID = Value

        End Set
    End Property

    ''' <summary>
    ''' Add and Edit both require the Edit access level, View requires View, and any other value is
    ''' checked at None. The mode is stored after the check and must be set before Load, so that
    ''' InitializeInterface picks the right title.
    ''' </summary>
    Public Property ProgramMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mProgramMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)

            Select Case Value

                Case FormModeTypeEnum.Add
                    CheckPreConditionsOK(AccessLevelTypeEnum.Edit)

                Case FormModeTypeEnum.Edit
                    CheckPreConditionsOK(AccessLevelTypeEnum.Edit)

                Case FormModeTypeEnum.View
                    CheckPreConditionsOK(AccessLevelTypeEnum.View)

                Case Else
                    CheckPreConditionsOK(AccessLevelTypeEnum.None)

            End Select

            mProgramMode = Value

        End Set

    End Property

    Public Property ExecutableName() As String
        Get
            Return mExecutableName
        End Get
        Set(ByVal Value As String)
            mExecutableName = Value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal Value As String)
            mVendorID = Value
        End Set
    End Property

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal Value As String)
            mVendorName = Value
        End Set
    End Property


#End Region

#Region "Class methods"

    ''' <summary>
    ''' Asks the current staff member for the given access level on the RetailerVendor feature. When
    ''' access is denied, it raises an Abort business exception whose message names the verb (add,
    ''' edit, view or access) for "Owner", then returns False. It returns True only when the
    ''' permission is held.
    ''' </summary>
    Public Function CheckPreConditionsOK(ByVal AccessLevel As AccessLevelTypeEnum) As Boolean

        If (Not WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevel, FeatureTypeEnum.RetailerVendor)) Then
            Select Case AccessLevel

                ' This case is reached only when a caller passes Add directly, because ProgramMode
                ' maps Add mode to the Edit level.
                Case AccessLevelTypeEnum.Add
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, String.Format(CultureInfo.CurrentCulture, _
                                                           ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.FeatureAccessDenied), "add", "Owner"), "", "")

                Case AccessLevelTypeEnum.Edit
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, String.Format(CultureInfo.CurrentCulture, _
                                                           ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.FeatureAccessDenied), "edit", "Owner"), "", "")
                Case AccessLevelTypeEnum.View
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, String.Format(CultureInfo.CurrentCulture, _
                                                           ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.FeatureAccessDenied), "view", "Owner"), "", "")
                Case Else
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, String.Format(CultureInfo.CurrentCulture, _
                                                           ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.FeatureAccessDenied), "access", "Owner"), "", "")

            End Select
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Builds the editable state from mAddressesAndContacts and binds every control to it. Load
    ''' calls it once; a second call would throw, because a control property can hold only one data
    ''' binding. The order matters: the dataset is copied, values are blanked and ZIP codes
    ''' hyphenated, placeholder addresses are added, and only then are controls bound, so the user
    ''' first sees the prepared data.
    ''' </summary>
    Public Sub InitializeInterface()

        If mProgramMode = FormModeTypeEnum.Add Then
            Me.Text = AddOwner
        Else
            Me.Text = EditOwner
        End If

        ' Trim throws NullReferenceException if VendorID or VendorName was never set, and Load
        ' catches that exception.
        Me.lblVendorIdVal.Text = VendorID.Trim()
        Me.LblVendorNameVal.Text = VendorName.Trim()

        Me.txtEmail.Pattern = BusinessRules.GetEmailPattern
        txtEmail.MaxLength = 100
        txtEmail.ReadOnly = False

        'Right justify the numericupdown boxes
        Me.umeNumberOfNonWICStoresOwned.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
        Me.umeNumberOfWICStoresOwned.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

        ' Copy the data to the local Dataset so that it isn't touched unless the OK button is clicked.
        mWorkingDataset = CType(mAddressesAndContacts.Copy(), Global.WIC.Utilities.dsAddressesAndContacts)
        ' Every later binding and save uses these two tables from the copy, not the caller's
        ' dataset.
        mWorkingContacts = mWorkingDataset.Contacts
        mWorkingAddresses = mWorkingDataset.Addresses

        ' set the address sort order so that addresses sort from top to bottom by PHYS then MAIL
        mWorkingAddresses.DefaultView.Sort = "AddressType DESC"

        'Set the default values of the working contacts.
        Dim ctlIndex As Integer = 0
        Dim addr As dsAddressesAndContacts.AddressesRow
        Dim addrType As Global.WIC.LocalCache.DictionaryListItems

        ' Sets each contact column whose value equals its column default to DBNull, so the bound
        ' control shows a blank instead of the default; btnOK_Click writes the defaults back into
        ' any DBNull column. WICStores and NonWICStores are skipped, so the store counts keep
        ' their stored value even when it matches the default. For example, a column whose default
        ' is 0 and whose value is 0 becomes DBNull here.
        For ctlIndex = 0 To mWorkingContacts.Columns.Count - 1
            Select Case mWorkingContacts.Columns(ctlIndex).ColumnName
                Case "WICStores", "NonWICStores"
                Case Else
                    ' For an Unchanged row, AcceptChanges after the blanking keeps this
                    ' display-only change from marking the contact as modified, so OK does not
                    ' send an untouched contact.
                    If mWorkingContacts(0).RowState = DataRowState.Unchanged Then
                        If (Not IsDBNull(mWorkingContacts(0).Item(ctlIndex))) AndAlso _
                            (mWorkingContacts(0).Item(ctlIndex) = mWorkingContacts.Columns(ctlIndex).DefaultValue) Then
                            mWorkingContacts(0).Item(ctlIndex) = DBNull.Value
                        End If
                        mWorkingContacts.AcceptChanges()
                    Else
                        ' An Added or Modified row is blanked without AcceptChanges, so its
                        ' pending state, and the save it leads to, is kept.
                        If (Not IsDBNull(mWorkingContacts(0).Item(ctlIndex))) AndAlso _
                                                mWorkingContacts(0).Item(ctlIndex) = mWorkingContacts.Columns(ctlIndex).DefaultValue Then
                            mWorkingContacts(0).Item(ctlIndex) = DBNull.Value
                        End If
                    End If

            End Select

        Next
        ' Inserts a hyphen at position 5 of every ZIP code for display, e.g. "123456789" becomes
        ' "12345-6789" and "12345" becomes "12345-". It assumes stored values carry no hyphen and
        ' have at least five characters; a shorter value makes Insert throw. Unchanged rows are
        ' accepted again so the formatting does not count as an edit. btnOK_Click and the address
        ' editor strip the hyphen again.
        For Each addr In mWorkingAddresses.Rows

            If (addr.RowState = DataRowState.Unchanged) Then
                addr.ZIPCode = addr.ZIPCode.Insert(5, "-")
                addr.AcceptChanges()
            Else
                addr.ZIPCode = addr.ZIPCode.Insert(5, "-")
            End If
        Next


        ' Ensures the grid has a physical and a mailing row. With no rows, both are added. With
        ' one row, a Mail row is added when the existing type is PHYS (in any case), and a Phys
        ' row otherwise. Each placeholder points at the contact cross reference through TableName
        ' and TableKey.
        If mWorkingAddresses.Rows.Count < 2 Then
            addrType = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.AddressType, True, False)
            Dim r As Integer
            Dim c As Integer
            If mWorkingAddresses.Rows.Count = 0 Then
                addr = mWorkingAddresses.NewAddressesRow
                addr.AddressType = "Phys"

                ' AddressTypeDesc comes from the AddressType dictionary entry whose ExternalID is
                ' PHYS; if no entry matches, it is left unset.
                For s As Integer = 0 To addrType.Count - 1
                    If addrType(s).ExternalID = "PHYS" Then
                        addr.AddressTypeDesc = addrType(s).Description
                        Exit For
                    End If
                Next

                ' A negative ID marks a row that is not yet in the database: Verify counts only
                ' positive IDs as real addresses, and btnOK_Click replaces any ID below 1 with the
                ' column default before saving. The grid edit handler finds rows by this ID, so -1
                ' (Phys) and -2 (Mail) must stay distinct.
                addr.AddressCrossRefID = -1 * 1
                addr.TableName = "CONTACTXR"
                addr.TableKey = mContactCrossRefID.ToString().Trim()
                mWorkingAddresses.AddAddressesRow(addr)

                addr = mWorkingAddresses.NewAddressesRow
                addr.AddressType = "Mail"

                For r = 0 To addrType.Count - 1
                    If addrType(r).ExternalID = "MAIL" Then
                        addr.AddressTypeDesc = addrType(r).Description
                        Exit For
                    End If
                Next

                addr.AddressCrossRefID = -1 * 2
                addr.TableName = "CONTACTXR"
                addr.TableKey = mContactCrossRefID.ToString().Trim()
                mWorkingAddresses.AddAddressesRow(addr)
            Else
                If UCase(mWorkingAddresses(0).AddressType) = "PHYS" Then
                    addr = mWorkingAddresses.NewAddressesRow
                    addr.AddressType = "Mail"

                    For c = 0 To addrType.Count - 1
                        If addrType(c).ExternalID = "MAIL" Then
                            addr.AddressTypeDesc = addrType(c).Description
                            Exit For
                        End If
                    Next

                    addr.AddressCrossRefID = -1 * 2
                    addr.TableName = "CONTACTXR"
                    addr.TableKey = mContactCrossRefID.ToString().Trim()
                    mWorkingAddresses.AddAddressesRow(addr)
                Else
                    addr = mWorkingAddresses.NewAddressesRow
                    addr.AddressType = "Phys"
                    For x As Integer = 0 To addrType.Count - 1
                        If addrType(x).ExternalID = "PHYS" Then
                            addr.AddressTypeDesc = addrType(x).Description
                            Exit For
                        End If
                    Next
                    addr.AddressCrossRefID = -1 * 1
                    addr.TableName = "CONTACTXR"
                    addr.TableKey = mContactCrossRefID.ToString().Trim()
                    mWorkingAddresses.AddAddressesRow(addr)

                End If
            End If

            ' Makes the placeholders Unchanged, so they stay out of GetChanges and are saved only
            ' if the user edits them through the address dialog. It accepts every row in the
            ' table, so a pending change on the one existing row is accepted as well.
            mWorkingAddresses.AcceptChanges()
        End If

        ' The salutation combo stores the ExternalID and shows the Description; its SelectedValue
        ' is bound to the Salutation column.
        Me.cboSalutation.DataSource = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Salutation, True, False)
        Me.cboSalutation.ValueMember = "ExternalID"
        Me.cboSalutation.DisplayMember = "Description"
        Me.cboSalutation.DataBindings.Add("SelectedValue", mWorkingContacts, mWorkingContacts.SalutationColumn.ColumnName)

        Me.txtFirstName.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.FirstNameColumn.ColumnName)
        Me.txtMiddleName.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.MiddleInitialColumn.ColumnName)
        Me.txtLastName.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.LastNameColumn.ColumnName)

        ' setting the properties in the designer didn't work so I did it here
        Me.umeSocialSecurityNumber.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        ' Raw data mode puts only the typed characters into the bound column, while the control
        ' displays them together with the mask literals. Verify measures lengths on this raw text.
        Me.umeSocialSecurityNumber.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

        Me.umeSocialSecurityNumber.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.SSNColumn.ColumnName)
        ' setting the properties in the designer didn't work so I did it here
        Me.umeTelephoneNumber.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeTelephoneNumber.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

        Me.umeTelephoneNumber.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.TelephoneColumn.ColumnName)

        ' setting the properties in the designer didn't work so I did it here
        Me.umeCellPhone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeCellPhone.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

        Me.umeCellPhone.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.CellNumberColumn.ColumnName)

        ' setting the properties in the designer didn't work so I did it here
        Me.umeFax.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeFax.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

        Me.umeFax.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.FaxNumberColumn.ColumnName)
        Me.txtEmail.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.EmailAddress1Column.ColumnName)

        Me.uccBirthDate.DataBindings.Add("Value", mWorkingContacts, mWorkingContacts.DateOfBirthColumn.ColumnName)

        ' setting the properties in the designer didn't work so I did it here
        Me.umeNumberOfWICStoresOwned.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeNumberOfWICStoresOwned.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

        Me.umeNumberOfWICStoresOwned.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.WicStoresColumn.ColumnName)

        ' setting the properties in the designer didn't work so I did it here
        Me.umeNumberOfNonWICStoresOwned.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.umeNumberOfNonWICStoresOwned.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth

        Me.umeNumberOfNonWICStoresOwned.DataBindings.Add("Text", mWorkingContacts, mWorkingContacts.NonWICStoresColumn.ColumnName)

        ' force the control to bind it's data
        Me.BindingContext(mWorkingContacts).Position = 1

        ' Columns are declared in the designer and mapped by name here; turning
        ' AutoGenerateColumns off stops the grid from adding a column for every table field.
        ' colAddressCrossRefID must stay mapped, because the edit handler reads it to find the
        ' row.
        dgvAddresses.AutoGenerateColumns = False
        Me.colAddressCrossRefID.DataPropertyName = "AddressCrossRefID"
        Me.colAddressType.DataPropertyName = "AddressType"
        Me.colAddressTypeDesc.DataPropertyName = "AddressTypeDesc"
        Me.colAddress1.DataPropertyName = "Address1"
        Me.colAddress2.DataPropertyName = "Address2"
        Me.colAddressCity.DataPropertyName = "City"
        Me.colAddressState.DataPropertyName = "StateCd"
        Me.colAddressZip.DataPropertyName = "ZIPCode"

        ' Binding happens last, so the grid shows the hyphenated ZIP codes and the placeholders in
        ' the Phys-before-Mail sort set above.
        dgvAddresses.DataSource = mWorkingAddresses

    End Sub

    ''' <summary>
    ''' Collects every failed check as an Abort rule and throws a single FormVerificationException
    ''' holding all of them, so the user sees every problem at once. It returns normally only when
    ''' no rule was added. An empty field fails only when FieldParameterManager marks it required
    ''' under "Owner Information"; a filled field is checked for format whatever that setting is.
    ''' The last argument of each rule.Add is the Tag or field name tied to that rule.
    ''' </summary>
    Private Sub Verify()
        Dim rule As New DRALENIA.BPDS.Rules
        Try
            Dim FieldParameters As FieldParameterManager
            Dim ex As Exception

            ' Any exception raised during the checks, for example by FieldParameterManager,
            ' becomes one more Abort rule carrying its message, so the caller receives a
            ' FormVerificationException instead of the raw exception.
            Try

                FieldParameters = New FieldParameterManager

                If cboSalutation.Text.Trim() = String.Empty Then
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireSalutation") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                             Replace("{Control Label}", Me.lblSalutation.Text), "", cboSalutation.Tag)
                    End If
                End If
                If txtFirstName.Text.Trim() = String.Empty Then
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireFirstName") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                             Replace("{Control Label}", Me.lblFirstName.Text), "", "FirstName")
                    End If
                End If
                If txtMiddleName.Text.Trim() = String.Empty Then
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireMiddleName") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                             Replace("{Control Label}", Me.lblMiddleName.Text), "", "MiddleName")
                    End If
                End If
                If txtLastName.Text.Trim() = String.Empty Then
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireLastName") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                               Replace("{Control Label}", Me.lblLastName.Text), "", "LastName")
                    End If
                End If

                ' The SSN is measured in raw mode, without mask literals. Fewer than 9 characters
                ' fails: for example, 7 typed digits give length 7 and an EnterAllNumbers rule. A
                ' blank SSN is an error only when RequireSSN is set.
                If umeSocialSecurityNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) <> String.Empty Then
                    If umeSocialSecurityNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9 Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, _
                                 ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.EnterAllNumbers). _
                                 Replace("{control label}", lblSocialSecurityNumber.Text), _
                                 "", "SSN")

                    End If
                Else
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireSSN") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                               Replace("{Control Label}", Me.lblSocialSecurityNumber.Text), "", "SSN")

                    End If
                End If

                ' Phone, cell and fax follow the same pattern with a 10-character minimum, so
                ' seven typed digits fail. Unlike the SSN check, the emptiness test here trims
                ' first.
                If umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim() <> String.Empty Then
                    If umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, _
                                 ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.EnterAllNumbers). _
                                 Replace("{control label}", lblTelephoneNumber.Text), "", "TelephoneNumber")

                    End If
                Else
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireHomePhone") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                          Replace("{Control Label}", Me.lblTelephoneNumber.Text), "", "TelephoneNumber")
                    End If
                End If

                If umeCellPhone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim() <> String.Empty Then
                    If umeCellPhone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, _
                                 ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.EnterAllNumbers). _
                                 Replace("{control label}", lblCellPhone.Text), "", "CellPhone")

                    End If

                Else
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireCellPhone") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                          Replace("{Control Label}", Me.lblCellPhone.Text), "", "CellPhone")
                    End If
                End If

                If umeFax.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim() <> String.Empty Then
                    If umeFax.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, _
                                 ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.EnterAllNumbers). _
                                 Replace("{control label}", lblFax.Text), "", "Fax")

                    End If
                Else
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireFax") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                          Replace("{Control Label}", Me.lblFax.Text), "", "Fax")
                    End If
                End If

                ' The email is trimmed before testing. A non-empty value must pass
                ' IsEmailAddressValid; an empty one fails only when RequireEmail is set.
                If txtEmail.Text.Trim.Length > 0 Then
                    If Not (WIC.Common.Utilities.IsEmailAddressValid(txtEmail.Text.Trim())) Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.InvalidFormat). _
                             Replace("{Control Label}", Me.lblEmail.Text), "", txtEmail.Tag)
                    End If
                Else
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireEmail") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                              Replace("{Control Label}", Me.lblEmail.Text), "", txtEmail.Tag)

                    End If
                End If

                ' A birth date later than today fails. Today itself is allowed, because only a
                ' strictly greater date is rejected.
                If uccBirthDate.Value IsNot DBNull.Value Then
                    If uccBirthDate.Value > Today.Date Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FutureDateNotPermitted). _
                         Replace("{0}", Me.lblBirthDate.Text), "", uccBirthDate.Tag)

                    End If
                Else
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireDOB") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty). _
                            Replace("{Control Label}", Me.lblBirthDate.Text), "", uccBirthDate.Tag)
                    End If

                End If

                ' The store counts compare the control's Text, not the raw text, and are checked
                ' only for emptiness, and only when required.
                If umeNumberOfWICStoresOwned.Text = String.Empty Then
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireNumberOfWicStores") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty).Replace("{Control Label}", lblNumberOfWICStoresOwned.Text), "", "WicCount")
                    End If
                End If

                If umeNumberOfNonWICStoresOwned.Text = String.Empty Then
                    If FieldParameters.IsFieldRequired("Owner Information", "RequireNumberOfNonWicStores") Then
                        rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty).Replace("{Control Label}", lblNumberOfNonWICStoresOwned.Text), "", "NonWicCount")
                    End If
                End If

                ' Addresses fail as empty only when no row has a positive AddressCrossRefID and no
                ' address change is pending.
                If mWorkingAddresses.Select("AddressCrossRefID > 0").Length = 0 AndAlso _
                    IsNothing(mWorkingAddresses.GetChanges) Then
                    ' Example: with only the two untouched placeholders (-1 and -2), no ID is
                    ' positive and GetChanges is Nothing, so this rule is added. Editing a
                    ' placeholder through the address dialog makes it a pending change and lets
                    ' the check pass.
                    rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FieldCannotBeEmpty).Replace("{Control Label}", "Addresses"), "", dgvAddresses.Tag)
                End If

            Catch ex
                rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Abort, ex.Message, "", "")
            End Try

        Finally
            ' The Throw leaves the Finally block at once, so ClearHalo runs only when verification
            ' passed.
            If rule.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rule)
            End If
            Me.ClearHalo()
            rule = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Chooses the help file and topic by ExecutableName: RefUtil.chm for "RefUtil" and Vendor.chm
    ''' otherwise. Both are read from the help folder under the parent of the application's base
    ''' directory, and topics are opened by ID.
    ''' </summary>
    Private Sub frmOwnerInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.ExecutableName = "RefUtil" Then
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
            Me.HelpProvider1.SetHelpKeyword(Me, "401000")

        Else
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            Me.HelpProvider1.SetHelpKeyword(Me, "13")

        End If

        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        Try
            ' The Tag is set only after InitializeInterface succeeds; Verify's empty-addresses
            ' rule passes this Tag.
            InitializeInterface()

            dgvAddresses.Tag = dgvAddresses.Name

        Catch ex As Exception

            ' On failure, every top-level control is disabled and then Cancel is re-enabled, so
            ' the user can only close the dialog. The error goes to HandleException with the
            ' window title.
            For Each ctl As System.Windows.Forms.Control In Me.Controls
                ctl.Enabled = False
            Next
            Me.btnCancel.Enabled = True


            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Saves in a fixed order: finish the current binding edit, verify, restore defaults, save the
    ''' contact, save the addresses one by one, and only then set DialogResult OK. Any exception,
    ''' including Verify's FormVerificationException, goes to HandleException and leaves the dialog
    ''' open with the working data as it stands.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Pushes values still held in the bound controls into row 0, so the row that gets
            ' saved carries the latest edits and not only the controls.
            Me.BindingContext(mWorkingContacts).EndCurrentEdit()

            Me.Verify()

            ' This reverses the blanking done when the form loads. Any column left DBNull gets its
            ' column default back before saving, unless that default is itself DBNull. A blank box the user passed
            ' through counts as left so: Mono's binding writes its "" back where Windows Forms writes only a changed value.
            For ctlIndex As Integer = 0 To mWorkingContacts.Columns.Count - 1
                ' Example: a column blanked on load because its value equalled a default of 0 is
                ' written back as 0 if the user left it blank, so the saved row matches its value
                ' before load.
                If (IsDBNull(mWorkingContacts(0).Item(ctlIndex)) OrElse "".Equals(mWorkingContacts(0).Item(ctlIndex))) AndAlso (Not IsDBNull(mWorkingContacts.Columns(ctlIndex).DefaultValue)) Then
                    mWorkingContacts(0).Item(ctlIndex) = mWorkingContacts.Columns(ctlIndex).DefaultValue
                End If
            Next
            ' at this point everthing has passed verification, now save the changes to the local mAddressAndContacts
            Dim CurrentChanges As New dsAddressesAndContacts

            ' first save the contact info if needed
            If mWorkingContacts(0).RowState <> DataRowState.Unchanged Then
                ' Only a changed contact is sent. The service receives a fresh dataset holding
                ' just this row, and the first contact row of the reply is copied back over row 0;
                ' accepting it then marks the row as saved.
                CurrentChanges.Clear()
                CurrentChanges.AcceptChanges()

                ' ImportRow copies the row together with its current Added or Modified state.
                CurrentChanges.Contacts.ImportRow(mWorkingContacts(0))

                ' Round trip: the dataset is serialized with FromObjectToXML and sent to
                ' SaveAddressesAndContacts, and the XML reply is turned back into a
                ' dsAddressesAndContacts. The reply must contain a contact row, or the index on
                ' the next line throws.
                CurrentChanges = CType(FromXMLToObject(SystemServices().SaveAddressesAndContacts _
                                                       (FromObjectToXML(CurrentChanges)), CurrentChanges.GetType), dsAddressesAndContacts)

                mWorkingContacts(0).ItemArray = CurrentChanges.Contacts(0).ItemArray
                mWorkingContacts.AcceptChanges()

                ' This must be captured before addresses are saved, because they are linked to it.
                ' For a new owner whose ContactCrossRefID was 0 at load, the placeholders were
                ' keyed "0", and the address loop replaces that key with this value.
                mContactCrossRefID = mWorkingContacts(0).ContactCrossRefID
            End If

            ' second, save the addresses if needed
            If Not IsNothing(mWorkingAddresses.GetChanges) Then
                ' Addresses are sent only when some row has a pending change. GetChanges returns
                ' copies, so the TableKey and ZIP adjustments below change those copies and the
                ' rows collected in AddrChanges, not mWorkingAddresses.
                CurrentChanges.Clear()
                CurrentChanges.AcceptChanges()

                Dim AddrChanges As New dsAddressesAndContacts.AddressesDataTable
                ' iterate the changed address rows to ensure they are in the correct form to send to the addresses process
                For Each addr As dsAddressesAndContacts.AddressesRow In mWorkingAddresses.GetChanges.Rows
                    ' Rows not yet tied to a contact (TableKey empty or "0") are linked to the
                    ' contact's cross reference from the save above, and ZIP codes lose the
                    ' display hyphen, e.g. "12345-6789" goes back to "123456789".
                    If addr.TableKey = "" OrElse addr.TableKey = "0" Then
                        addr.TableKey = mContactCrossRefID
                        addr.TableName = "ContactXR"
                    End If
                    If addr.ZIPCode.Contains("-") Then
                        addr.ZIPCode = addr.ZIPCode.Replace("-", "")
                    End If
                    AddrChanges.ImportRow(addr)
                Next

                ' iterate each address row in the collection of changes to ensure that the AddressCrossRefIDs are trapped
                ' for each add
                For r As Integer = 0 To AddrChanges.Rows.Count - 1
                    ' Each address is saved in its own call, with CurrentChanges holding exactly
                    ' that row at index 0. The Clear and AcceptChanges at the end of the loop
                    ' empty it for the next row.
                    CurrentChanges.Addresses.ImportRow(AddrChanges(r))
                    ' Placeholder IDs such as -1 and -2 are not sent; the row gets the column's
                    ' default ID instead.
                    If CurrentChanges.Addresses(0).AddressCrossRefID < 1 Then
                        CurrentChanges.Addresses(0).AddressCrossRefID = CurrentChanges.Addresses.AddressCrossRefIDColumn.DefaultValue
                    End If
                    CurrentChanges = CType(FromXMLToObject(SystemServices().SaveAddressesAndContacts _
                                (FromObjectToXML(CurrentChanges)), CurrentChanges.GetType), dsAddressesAndContacts)
                    ' The saved values, including any IDs the reply carries, are written into row
                    ' r of AddrChanges, which the later rows are compared against.
                    AddrChanges(r).ItemArray = CurrentChanges.Addresses(0).ItemArray
                    ' A later unsaved row (AddressID still at its default) with the same Address1,
                    ' Address2, City, StateCd and ZIP as the row just saved takes that row's
                    ' AddressID. For example, if Phys and Mail are entered identically, the Mail
                    ' cross reference is saved against the AddressID returned for Phys. The last
                    ' row has no rows after it, so it is skipped.
                    If r < AddrChanges.Rows.Count - 1 Then
                        Dim lastAddr As Global.WIC.Utilities.dsAddressesAndContacts.AddressesRow = AddrChanges.Item(r)
                        For x As Integer = r + 1 To AddrChanges.Rows.Count - 1
                            If AddrChanges.Item(x).AddressID = AddrChanges.AddressIDColumn.DefaultValue AndAlso _
                               AddrChanges.Item(x).Address1 = lastAddr.Address1 AndAlso _
                               AddrChanges.Item(x).Address2 = lastAddr.Address2 AndAlso _
                               AddrChanges.Item(x).City = lastAddr.City AndAlso _
                               AddrChanges.Item(x).StateCd = lastAddr.StateCd AndAlso _
                               AddrChanges.Item(x).ZIPCode = lastAddr.ZIPCode Then
                                AddrChanges.Item(x).AddressID = lastAddr.AddressID
                            End If
                        Next
                        lastAddr = Nothing
                    End If
                    CurrentChanges.Clear()
                    CurrentChanges.AcceptChanges()
                Next
            End If
            ' Reached only when Verify passed and every service call returned. Setting
            ' DialogResult closes the modal dialog.
            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes with Cancel. Edits held only in the working copy are dropped, while anything an
        ' earlier OK attempt already sent to the service stays saved.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Only a click on the edit column of a data row opens the address manager; header clicks
    ''' (RowIndex -1) and other columns are ignored.
    ''' </summary>
    Private Sub dgvAddresses_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAddresses.CellContentClick

        If e.RowIndex <> -1 Then
            If e.ColumnIndex <> Me.colAddressEdit.Index Then
                Exit Sub
            End If

            ' The row is found through the AddressCrossRefID shown in the grid, so every row needs
            ' a distinct ID, placeholders included. Select(...)(0) throws if no row matches.
            Dim AddrRow As WIC.Utilities.dsAddressesAndContacts.AddressesRow = _
             CType(mWorkingAddresses.Select("AddressCrossRefID = " & dgvAddresses(colAddressCrossRefID.Index, e.RowIndex).Value)(0), WIC.Utilities.dsAddressesAndContacts.AddressesRow)

            ' This Dataset will be used to prepopulate the new address record therefore it must contain all valid records.
            Dim addrDS As New WIC.Utilities.dsAddressesAndContacts

            ' this is to permit the user to test against all records that are currently on this screen.
            addrDS.Merge(Me.mWorkingAddresses)

            ' The dialog works on addrDS, a merged copy of all working addresses, and its title
            ' uses the first and last names as currently typed.
            Dim frmAddress As New WIC.Windows.Common.frmAddressManager(addrDS, "Owner/Partner", txtFirstName.Text.Trim & " " & txtLastName.Text.Trim, Icon)

            ' With SavesToDatabase set to False, the dialog's changes stay in memory; they reach
            ' the service only when OK on this form saves them.
            frmAddress.CtlAddressManager1.SavesToDatabase = False
            frmAddress.CtlAddressManager1.Address = AddrRow

            ' The display type follows the row's type, ignoring case; any type other than PHYS or
            ' MAIL uses the Contact layout.
            Select Case UCase(AddrRow.AddressType)
                Case "PHYS"
                    frmAddress.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.Phys
                Case "MAIL"
                    frmAddress.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.Mail
                Case Else
                    frmAddress.CtlAddressManager1.DisplayType = ctlAddressManager.DisplayTypes.Contact
            End Select

            ' database contains a unformatted zip code, therefore the frmaddressmanager is designed from the ground up (dogfood) type of 
            ' form and expects an unformatted zip code
            If AddrRow.RowState = DataRowState.Unchanged Then
                If AddrRow.ZIPCode.Contains("-") Then
                    AddrRow.ZIPCode = AddrRow.ZIPCode.Replace("-", "")
                    AddrRow.AcceptChanges()
                End If
            Else
                If AddrRow.ZIPCode.Contains("-") Then
                    AddrRow.ZIPCode = AddrRow.ZIPCode.Replace("-", "")
                End If
            End If

            ' The snapshot is taken after the hyphen is stripped, so a Cancel restores the
            ' unhyphenated values and then re-adds the hyphen below.
            Dim oldValues As Object() = AddrRow.ItemArray
            Dim oldState As DataRowState = AddrRow.RowState
            ' Any halo still shown is cleared before the dialog opens.
            ClearHalo()
            If frmAddress.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

                ' After OK, every working row is reconciled with the dialog's edited address. A
                ' row with the same AddressCrossRefID, or with the same TableName, TableKey and
                ' AddressType, takes all of the dialog's values. Another row sharing the edited
                ' AddressID counts as a second cross reference to the same address: its address
                ' fields follow the edit, unless its stored cross reference shows it originally
                ' used a different address, in which case that original AddressID is put back.
                For Each addr As WIC.Utilities.dsAddressesAndContacts.AddressesRow In mWorkingAddresses.Rows
                    If addr.AddressCrossRefID = frmAddress.CtlAddressManager1.Address.AddressCrossRefID Or _
                        (addr.TableName = frmAddress.CtlAddressManager1.Address.TableName AndAlso _
                         addr.TableKey = frmAddress.CtlAddressManager1.Address.TableKey AndAlso _
                         addr.AddressType = frmAddress.CtlAddressManager1.Address.AddressType) Then
                        ' this check below must be code up as "WRONG" because of the way ZIPCode is compiled (always blank)
                        ' grid Zip field with insert in the grid refresh code
                        addr.ItemArray = frmAddress.CtlAddressManager1.Address.ItemArray
                    Else
                        If addr.AddressID = frmAddress.CtlAddressManager1.Address.AddressID Then
                            If addr.AddressCrossRefID <> frmAddress.CtlAddressManager1.Address.AddressCrossRefID Then
                                ' retrieve a copy of the Address from the database.
                                Dim oldContent As String = SystemServices.GetAddressCrossRef(addr.AddressCrossRefID)
                                Dim xlator As New DRALENIA.BPDS.DataAccess.Translator
                                Dim origContent As New AddressCrossRef
                                xlator.fromXML(oldContent, CType(origContent, DRALENIA.BPDS.BusinessObject))
                                ' check to see if this is the same address as was there orginally. If so restore the fields that are unique to this particular crossref record
                                If origContent.AddressID <> addr.AddressID Then
                                    addr.AddressID = origContent.AddressID
                                Else
                                    addr.Address1 = frmAddress.CtlAddressManager1.Address.Address1
                                    addr.Address2 = frmAddress.CtlAddressManager1.Address.Address2
                                    addr.City = frmAddress.CtlAddressManager1.Address.City
                                    addr.StateCd = frmAddress.CtlAddressManager1.Address.StateCd
                                    addr.ZIPCode = frmAddress.CtlAddressManager1.Address.ZIPCode
                                End If
                            Else
                                addr.Address1 = frmAddress.CtlAddressManager1.Address.Address1
                                addr.Address2 = frmAddress.CtlAddressManager1.Address.Address2
                                addr.City = frmAddress.CtlAddressManager1.Address.City
                                addr.StateCd = frmAddress.CtlAddressManager1.Address.StateCd
                                addr.ZIPCode = frmAddress.CtlAddressManager1.Address.ZIPCode
                            End If

                        End If
                    End If
                    ' Every row that has a ZIP code without a hyphen gets the hyphen back for
                    ' display, e.g. "123456789" shows as "12345-6789". A ZIP code shorter than
                    ' five characters would make Insert throw.
                    If addr.ZIPCode.Length > 0 AndAlso Not addr.ZIPCode.Contains("-") Then
                        addr.ZIPCode = addr.ZIPCode.Insert(5, "-")
                    End If
                Next

            Else
                ' On Cancel, the edited row gets back its values from before the dialog, with its
                ' hyphen, and keeps any change confirmed earlier pending.
                AddrRow.ItemArray = oldValues
                If AddrRow.ZIPCode.Length > 0 AndAlso Not AddrRow.ZIPCode.Contains("-") Then
                    AddrRow.ZIPCode = AddrRow.ZIPCode.Insert(5, "-")
                End If
                If oldState = DataRowState.Unchanged Then AddrRow.AcceptChanges()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled to True drops the key. First and last names use IsNameValid, while the
    ''' middle name uses IsAlphaCharacter.
    ''' </summary>
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        e.Handled = Not (IsNameValid(AscW(e.KeyChar)))
    End Sub

    Private Sub txtMiddleName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleName.KeyPress
        e.Handled = Not (IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        e.Handled = Not (IsNameValid(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' The SSN box and the three phone boxes apply the same IsSpecialChar test to each key.
    ''' </summary>
    Private Sub umeSSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeSocialSecurityNumber.KeyPress
        e.Handled = Not (IsSpecialChar(AscW(e.KeyChar)))
    End Sub

    Private Sub umeTelephoneNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeTelephoneNumber.KeyPress
        e.Handled = Not (IsSpecialChar(AscW(e.KeyChar)))
    End Sub

    Private Sub umeCellPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeCellPhone.KeyPress
        e.Handled = Not (IsSpecialChar(AscW(e.KeyChar)))
    End Sub

    Private Sub umeFax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeFax.KeyPress
        e.Handled = Not (IsSpecialChar(AscW(e.KeyChar)))
    End Sub


    Private Sub umePercentOwned_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = Not (IsNumericCharacter(AscW(e.KeyChar)))
    End Sub


    ''' <summary>
    ''' Copies the chosen contact from the lookup dialog into row 0 by reflection. Each writable
    ''' property of the typed row whose name is also a column of the selected record's table gets
    ''' the value converted by the property's type (Decimal, Integer, Date, otherwise String). The
    ''' value is written through the contact column of the same name, so a matching property must
    ''' also be a column of the contact table. Columns missing from the lookup record keep their
    ''' current values, and the bound controls show the new ones.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Dim dlg As New Common.frmContactLookup("Contact")

        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim itemTypes() As System.Reflection.PropertyInfo = Me.mWorkingContacts(0).GetType.GetProperties
            For r As Integer = 0 To itemTypes.Length - 1
                If itemTypes(r).CanWrite AndAlso dlg.SelectedRecord.Table.Columns.Contains(itemTypes(r).Name) Then
                    If Not IsDBNull(dlg.SelectedRecord(itemTypes(r).Name)) Then
                        ' PropertyType.ToString gives names such as "System.Decimal", which are
                        ' matched against the same text for each listed type.
                        Select Case itemTypes(r).PropertyType.ToString
                            Case GetType(Decimal).ToString
                                Me.mWorkingContacts(0)(itemTypes(r).Name) = CDec(dlg.SelectedRecord(itemTypes(r).Name))
                            Case GetType(Integer).ToString
                                Me.mWorkingContacts(0)(itemTypes(r).Name) = CInt(dlg.SelectedRecord(itemTypes(r).Name))
                            Case GetType(Date).ToString
                                Me.mWorkingContacts(0)(itemTypes(r).Name) = CDate(dlg.SelectedRecord(itemTypes(r).Name))
                            Case Else
                                Me.mWorkingContacts(0)(itemTypes(r).Name) = CStr(dlg.SelectedRecord(itemTypes(r).Name))
                        End Select
                    Else
                        ' The integration server returns empty string or "null" depending on the field datatype.
                        ' This will insure that empty values are properly passed as Null values
                        Me.mWorkingContacts(0)(itemTypes(r).Name) = DBNull.Value

                    End If
                End If

            Next

        End If
        ' The dialog is disposed whether or not OK was chosen.
        dlg.Dispose()

    End Sub

#End Region


End Class
