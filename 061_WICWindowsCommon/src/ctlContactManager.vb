' Edits one contact row in a user control by copying the caller's row into a private one-row table
' and binding the name, phone, e-mail and store-count controls to that copy. Edits reach the
' caller's row only through btnOK_Click or Verify, which first run Internal_DataValidation and let
' the host veto through DataValidating. Then they restore column defaults, copy the values back,
' optionally save through the system service and raise DataValidated and DataApplied. The host
' must assign Contact before either path runs, because both read and write the first working row
' and the caller's row. DisplayType decides which required-field keys are asked of
' FieldParameterManager during validation.
Imports System.Reflection
Imports WIC.Utilities.dsAddressesAndContacts
Imports WIC.Utilities
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS
Imports WIC.Common
Public NotInheritable Class ctlContactManager

    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Kinds of contact the control can be shown for; only WicContact, AuthorizedAgent and
    ''' Corporate change validation, through the screen name and GetRequiredFeature.
    ''' </summary>
    Public Enum DisplayTypes
        [General]
        AuthorizedAgent
        WicContact
        Alternate
        Corporate
        NewCorporate
        Owner
        President
        Proxy
        Secretary
        Shareholder
        Treasurer
        VicePresident
        WicContactWithTypeChoice
        AuthorizedAgentWithTypeChoice
        NewVendorContactWithTypeChoice
        NewVendorContact
        ''' <summary>
        ''' An alias with the same underlying value as Corporate, so every Select Case branch for
        ''' Corporate also matches EmployeeContact.
        ''' </summary>
        EmployeeContact = Corporate

        ''' <summary>
        ''' An alias of WicContact, so it gets the "RequirePrimary" feature keys and the "Business
        ''' Information" screen.
        ''' </summary>
        WICAgent = WicContact
    End Enum

    ''' <summary>
    ''' Raise order on a successful apply is DataValidating (cancellable by the host), then
    ''' DataValidated, then DataApplied; DataCancelled is raised instead when there is nothing to
    ''' apply or Cancel is clicked.
    ''' </summary>
    Public Event DataApplied(ByVal sender As Object)
    Public Event DataCancelled(ByVal sender As Object)
    Public Event DataValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    Public Event DataValidated(ByVal sender As Object)
    Public Event ContactFound(ByVal sender As Object)

    ''' <summary>
    ''' The caller's row; it is written only by whole ItemArray copies from the working row, plus
    ''' the ContactID set after a lookup.
    ''' </summary>
    Private mContact As ContactsRow
    ''' <summary>
    ''' A one-row scratch table that every bound control edits, so the caller's row stays untouched
    ''' until the edit is applied; this instance is never replaced, so bindings made once keep
    ''' serving later contacts.
    ''' </summary>
    Private mWorkingTable As New ContactsDataTable
    Private mDisplayType As DisplayTypes = DisplayTypes.General
    Private mContactTypes As DictionaryListItems
    Private mVendorContactTypes As DictionaryListItems
    ''' <summary>
    ''' When True, applying also sends the row to SaveAddressesAndContacts and takes back the
    ''' service's version of it.
    ''' </summary>
    Private mSavesToDatabase As Boolean = False
    Private mRequiredParameters As New Dictionary(Of String, String)


    ''' <summary>
    ''' Hidden from designer serialization so the form designer never writes a row into generated
    ''' code.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Contact() As ContactsRow
        Get
            Return mContact
        End Get
        Set(ByVal Value As ContactsRow)

            ' The reference is stored before the Nothing check, so assigning Nothing clears
            ' Contact but leaves the previous working row and bindings in place.
            mContact = Value

            If IsNothing(Value) Then Exit Property

            ' Clear then AcceptChanges leaves an empty table with no pending deletions before the
            ' new row goes in.
            mWorkingTable.Clear()
            mWorkingTable.AcceptChanges()

            ' A new or detached row is copied into a fresh working row by value; the Lookup button
            ' is offered only for these, so an existing contact cannot be swapped for another.
            If Value.RowState = DataRowState.Detached OrElse Value.RowState = DataRowState.Added Then

                mWorkingTable.AddContactsRow(mWorkingTable.NewContactsRow)
                mWorkingTable.Item(0).ItemArray = Value.ItemArray

                btnLookup.Visible = True

            Else

                ' ImportRow keeps the row's state and original values, so the working row starts
                ' out with the same state as the caller's saved row.
                mWorkingTable.ImportRow(Value)
                btnLookup.Visible = False

            End If

            '-- display blank instead of the column's default value
            If mWorkingTable.Rows.Count > 0 Then

                Dim iCol As Integer
                For iCol = 0 To mWorkingTable.Columns.Count - 1

                    ' Example: if a column's default is 0 and the row holds 0, the bound control
                    ' shows empty instead of 0; btnOK_Click and Verify put the default back before
                    ' copying to the caller.
                    If Not IsDBNull(mWorkingTable.Item(0)(iCol)) AndAlso mWorkingTable.Item(0)(iCol) = mWorkingTable.Columns(iCol).DefaultValue Then

                        mWorkingTable.Item(0)(iCol) = DBNull.Value

                    End If
                Next

                ' Accepting here makes the blanking count as the starting point, so GetChanges and
                ' RowState later reflect only the user's own edits.
                mWorkingTable.AcceptChanges()

            End If

            ' Bindings are added only the first time; once the working table has a binding
            ' manager, later Contact assignments reuse the same bindings on the same table.
            If Not Me.BindingContext.Contains(mWorkingTable) Then

                Dim iCtr As Integer
                For iCtr = 0 To mWorkingTable.Columns.Count - 1

                    ' Columns with no matching control are not bound; lookups and the save
                    ' round-trip still carry them through the whole-row ItemArray copies.
                    Select Case iCtr
                        Case mWorkingTable.TitleCdColumn.Ordinal
                            cboTitle.DataBindings.Add("SelectedValue", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.SalutationColumn.Ordinal
                            cboSalutation.DataBindings.Add("SelectedValue", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.FirstNameColumn.Ordinal
                            txtFirstName.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.MiddleInitialColumn.Ordinal
                            txtMiddleName.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.LastNameColumn.Ordinal
                            txtLastName.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.SuffixColumn.Ordinal
                            cboSuffix.DataBindings.Add("SelectedValue", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.DateOfBirthColumn.Ordinal
                            uccDateOfBirth.DataBindings.Add("Value", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.SSNColumn.Ordinal
                            mtbSSN.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.TelephoneColumn.Ordinal
                            mtbTelephone.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.ExtensionColumn.Ordinal
                            txtExtension.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.CellNumberColumn.Ordinal
                            mtbCellPhone.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.FaxNumberColumn.Ordinal
                            mtbFaxLine.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.EmailAddress1Column.Ordinal
                            txtEMailAddress1.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.EmailAddress2Column.Ordinal
                            txtEMailAddress2.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.WicStoresColumn.Ordinal
                            txtNumberWICStores.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                        Case mWorkingTable.NonWICStoresColumn.Ordinal
                            txtNumberNonWICStores.DataBindings.Add("Text", mWorkingTable, mWorkingTable.Columns(iCtr).ColumnName)
                    End Select
                Next

            End If

            Me.BindingContext(mWorkingTable).Position = 1

        End Set
    End Property

    ''' <summary>
    ''' The value is stored for validation, but the setter applies the same layout for every value:
    ''' it resets all three combo selections and hides the suffix, DOB, SSN, extension, second
    ''' e-mail and store controls as well as the OK and Cancel buttons.
    ''' </summary>
    Public Property DisplayType() As DisplayTypes
        Get
            Return mDisplayType
        End Get
        Set(ByVal value As DisplayTypes)

            mDisplayType = value

            If Not Contact Is Nothing Then

                ' The type label is filled only when a contact is already assigned, so DisplayType
                ' should be set after Contact for the label to show.
                lblContactTypeVal.Text = Contact.ContactTypeDesc.Trim

            End If

            PnlContactType.Visible = True

            cboSalutation.SelectedIndex = -1
            cboSuffix.SelectedIndex = -1
            cboTitle.SelectedIndex = -1

            pnlTitle.Visible = True
            pnlSalutation.Visible = True
            pnlFirstName.Visible = True

            pnlMiddleName.Visible = True
            pnlLastName.Visible = True
            pnlSuffix.Visible = False

            pnlDOB.Visible = False

            pnlSSN.Visible = False

            PnlTelephone.Visible = True
            PnlExt.Visible = False

            mtbCellPhone.Visible = True

            mtbFaxLine.Visible = True

            txtEMailAddress1.Visible = True
            txtEMailAddress1.Enabled = True

            pnlEmailAddress2.Visible = False

            grpWICStores.Visible = False

            pnlButtons.Visible = True
            btnOK.Visible = False
            btnCancel.Visible = False

        End Set
    End Property

    Public Property SavesToDatabase() As Boolean
        Get
            Return mSavesToDatabase
        End Get
        Set(ByVal value As Boolean)
            mSavesToDatabase = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the title, salutation and suffix lists from the local cache dictionary, with
    ''' ExternalID as the bound value, and loads the contact types.
    ''' </summary>
    Public Sub New()


        InitializeComponent()

        Dim listDictItems As DictionaryListItems = Nothing

        '==========================================
        'THE TITLES =================================
        listDictItems = Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Titles, True, False)
        cboTitle.ValueMember = "ExternalID"
        cboTitle.DisplayMember = "Description"
        cboTitle.DataSource = listDictItems


        '===========================================
        'VALID SALUTATIONS ==========================
        listDictItems = Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Salutations, True, False)
        cboSalutation.ValueMember = "ExternalID"
        cboSalutation.DisplayMember = "Description"
        cboSalutation.DataSource = listDictItems
        '===========================================

        'VALID SUFFIXES ==========================
        listDictItems = Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Suffixes, True, False)
        cboSuffix.ValueMember = "ExternalID"
        cboSuffix.DisplayMember = "Description"
        cboSuffix.DataSource = listDictItems
        '===========================================

        mContactTypes = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ContactTypes, True, False)
        ' Only contact types whose ExternalID is AUTHAGENT or WICCONTACT are kept in this vendor
        ' subset.
        mVendorContactTypes = New DictionaryListItems()

        For Each ct As DictionaryListItem In mContactTypes

            If ct.ExternalID = "AUTHAGENT" OrElse _
               ct.ExternalID = "WICCONTACT" Then

                mVendorContactTypes.Add(ct)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Tagging runs on Load, so every control's Tag holds its name before any validation rule
    ''' refers to it.
    ''' </summary>
    Private Sub ctlContactManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        TagControls()

        ' Both e-mail boxes use the business-rule pattern and a 100-character limit.
        txtEMailAddress1.Pattern = BusinessRules.GetEmailPattern
        txtEMailAddress1.MaxLength = 100
        txtEMailAddress2.Pattern = BusinessRules.GetEmailPattern
        txtEMailAddress2.MaxLength = 100

    End Sub

    Private Sub ctlContactManager_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then

            cboTitle.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Applies the working row to the caller's row; any failure, including the
    ''' FormVerificationException thrown by validation, ends in the Catch and goes to the parent
    ''' form's HandleException.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            'apply pending edits to the working table
            BindingContext(mWorkingTable).EndCurrentEdit()

            Dim ea As New ComponentModel.CancelEventArgs

            'validate
            Internal_DataValidation(ea)

            If ea.Cancel Then Exit Sub

            RaiseEvent DataValidating(Me, ea)

            If ea.Cancel Then Exit Sub

            ' An existing contact with no user edits is treated as cancelled; a detached contact
            ' is always applied, even if nothing changed.
            If mContact.RowState <> DataRowState.Detached AndAlso IsNothing(mWorkingTable.GetChanges) Then

                RaiseEvent DataCancelled(Me)

            Else

                Dim iCtr As Integer

                For iCtr = 0 To mWorkingTable.Columns.Count - 1

                    ' Puts column defaults back into the cells that were blanked for display, so
                    ' the caller never receives DBNull where the column has a default.
                    If IsDBNull(mWorkingTable.Item(0)(iCtr)) AndAlso Not IsDBNull(mWorkingTable.Columns(iCtr).DefaultValue) Then

                        mWorkingTable.Item(0)(iCtr) = mWorkingTable.Columns(iCtr).DefaultValue
                    End If

                Next

                ' The caller's row gets these values before DataValidated, so handlers of that
                ' event can already read them.
                mContact.ItemArray = mWorkingTable.Item(0).ItemArray

                RaiseEvent DataValidated(Me)

                For iCtr = 0 To mWorkingTable.Columns.Count - 1

                    ' The same default restoration runs again on the working row after the
                    ' DataValidated handlers return, before anything is saved.
                    If IsDBNull(mWorkingTable.Item(0)(iCtr)) AndAlso Not IsDBNull(mWorkingTable.Columns(iCtr).DefaultValue) Then

                        mWorkingTable.Item(0)(iCtr) = mWorkingTable.Columns(iCtr).DefaultValue
                    End If

                Next

                If mSavesToDatabase Then

                    Dim ColumnSet As New dsAddressesAndContacts

                    ColumnSet.Contacts.ImportRow(mWorkingTable.Item(0))

                    ' The row is sent as XML in a fresh dataset, and the XML that comes back is
                    ' read into a dataset of the same type; its first Contacts row then replaces
                    ' the working row.
                    ColumnSet = CType(WIC.Common.Utilities.FromXMLToObject(ServiceAgents.ServiceInstance.SystemServices.SaveAddressesAndContacts(WIC.Common.Utilities.FromObjectToXML(ColumnSet)), ColumnSet.GetType), dsAddressesAndContacts)
                    mWorkingTable.Item(0).ItemArray = ColumnSet.Contacts(0).ItemArray

                    ' Accepting marks the saved values as unchanged, so a second OK with no edits
                    ' takes the DataCancelled path.
                    mWorkingTable.AcceptChanges()

                End If

                ' A second copy so that the caller's row also holds whatever the save returned.
                mContact.ItemArray = mWorkingTable.Item(0).ItemArray

                RaiseEvent DataApplied(Me)

            End If

        Catch ex As Exception

            DirectCast(ParentForm, Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Cancelling copies nothing back, so the caller's row keeps its values; only the parent form's
    ''' halo is cleared.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        DirectCast(ParentForm, Form).ClearHalo()
        RaiseEvent DataCancelled(Me)

    End Sub

    Private Sub ctlContactManager_DataValidated() Handles Me.DataValidated

    End Sub

    ''' <summary>
    ''' Does the same apply steps as btnOK_Click for hosts that drive the control without its
    ''' buttons. It returns False when validation fails, the host cancels or an exception occurs,
    ''' and True otherwise, including when nothing changed.
    ''' </summary>
    Public Function Verify() As Boolean

        Verify = True

        Try

            BindingContext(mWorkingTable).EndCurrentEdit()

            Dim ea As New ComponentModel.CancelEventArgs

            'validate
            Internal_DataValidation(ea)

            If ea.Cancel Then Return False

            RaiseEvent DataValidating(Me, ea)

            If ea.Cancel Then Return False

            ' Unlike btnOK_Click, this checks only the working row's state, so an untouched row
            ' counts as cancelled even when the contact is new.
            If mWorkingTable.Item(0).RowState = DataRowState.Unchanged Then

                RaiseEvent DataCancelled(Me)

            Else

                Dim iCtr As Integer
                For iCtr = 0 To mWorkingTable.Columns.Count - 1

                    If IsDBNull(mWorkingTable.Item(0)(iCtr)) AndAlso Not IsDBNull(mWorkingTable.Columns(iCtr).DefaultValue) Then

                        mWorkingTable.Item(0)(iCtr) = mWorkingTable.Columns(iCtr).DefaultValue
                    End If

                Next

                mContact.ItemArray = mWorkingTable.Item(0).ItemArray

                RaiseEvent DataValidated(Me)

                For iCtr = 0 To mWorkingTable.Columns.Count - 1

                    If IsDBNull(mWorkingTable.Item(0)(iCtr)) AndAlso Not IsDBNull(mWorkingTable.Columns(iCtr).DefaultValue) Then

                        mWorkingTable.Item(0)(iCtr) = mWorkingTable.Columns(iCtr).DefaultValue
                    End If

                Next

                ' The title's display text is stored alongside its code only when an item is
                ' selected.
                If cboTitle.SelectedIndex > -1 Then

                    mWorkingTable(0).Title = cboTitle.Text

                End If

                ' Dashes are removed from the phone numbers, e.g. "555-123-4567" becomes
                ' "5551234567"; these fixes come after DataValidated, so only the final copy below
                ' gives them to the caller.
                mWorkingTable(0).Telephone = mWorkingTable(0).Telephone.Replace("-", "")
                mWorkingTable(0).CellNumber = mWorkingTable(0).CellNumber.Replace("-", "")
                mWorkingTable(0).FaxNumber = mWorkingTable(0).FaxNumber.Replace("-", "")

                ' Every contact applied through Verify is marked active.
                mWorkingTable(0).Active = "Y"

                If mSavesToDatabase Then

                    Dim ColumnSet As New dsAddressesAndContacts

                    ColumnSet.Contacts.ImportRow(mWorkingTable.Item(0))

                    ColumnSet = CType(WIC.Common.Utilities.FromXMLToObject(ServiceAgents.ServiceInstance.SystemServices.SaveAddressesAndContacts(WIC.Common.Utilities.FromObjectToXML(ColumnSet)), ColumnSet.GetType), dsAddressesAndContacts)
                    mWorkingTable.Item(0).ItemArray = ColumnSet.Contacts(0).ItemArray

                    mWorkingTable.AcceptChanges()

                End If

                mContact.ItemArray = mWorkingTable.Item(0).ItemArray

                RaiseEvent DataApplied(Me)

            End If

        Catch ex As Exception

            DirectCast(ParentForm, Form).HandleException(ex, ParentForm.Text)
            Verify = False

        End Try

    End Function

    ''' <summary>
    ''' Collects one rule for each failing field and throws them together as a
    ''' FormVerificationException, so callers see failures as an exception rather than through e.
    ''' </summary>
    Private Sub Internal_DataValidation(ByRef e As System.ComponentModel.CancelEventArgs)

        Dim rules As New Rules

        Try

            Dim fpm As New FieldParameterManager
            Dim scrn As String = String.Empty

            ' Only three display types name a screen; the others leave scrn empty, and
            ' GetRequiredFeature also returns an empty key for them.
            Select Case DisplayType
                Case DisplayTypes.WicContact
                    scrn = "Business Information"
                Case DisplayTypes.AuthorizedAgent
                    scrn = "Business Information"
                Case DisplayTypes.Corporate
                    scrn = "Owner Information"
            End Select

            '-- TITLE

            If cboTitle.Visible AndAlso cboTitle.SelectedIndex = -1 Then

                ' Each empty, visible field is reported only when the field parameters mark the
                ' screen and feature key as required; the rule carries the control's Tag, which
                ' TagControls set to the control name.
                If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Title")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblContactTitle.Text), "", CType(cboTitle.Tag, String))

                End If

            End If


            '-- SALUTATION

            If cboSalutation.Visible AndAlso cboSalutation.SelectedIndex = -1 Then

                If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Salutation")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblSalutation.Text), "", CType(cboSalutation.Tag, String))

                End If

            End If


            '-- FIRST NAME

            If txtFirstName.Visible AndAlso txtFirstName.Text.Length = 0 Then

                If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "FirstName")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblFirstName.Text), "", CType(txtFirstName.Tag, String))

                End If

            End If


            '-- MIDDLE INITIAL

            If txtMiddleName.Visible AndAlso txtMiddleName.Text.Length = 0 Then

                If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "MiddleInitial")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblMiddleName.Text), "", CType(txtMiddleName.Tag, String))

                End If

            End If


            '-- LAST NAME

            If txtLastName.Visible AndAlso txtLastName.Text.Length = 0 Then

                If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "LastName")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblLastName.Text), "", CType(txtLastName.Tag, String))

                End If

            End If


            '-- SUFFIX

            If cboSuffix.Visible AndAlso cboSuffix.SelectedIndex = -1 Then

                If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Suffix")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblSuffix.Text), "", CType(cboSuffix.Tag, String))

                End If

            End If


            '-- DATE OF BIRTH

            If uccDateOfBirth.Visible Then

                If IsDBNull(uccDateOfBirth) OrElse (uccDateOfBirth.Value = Nothing AndAlso fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "DOB"))) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblDateOfBirth.Text), "", CType(uccDateOfBirth.Tag, String))

                ElseIf CType(uccDateOfBirth.Value, Date) = Nothing OrElse _
                        CType(uccDateOfBirth.Value, Date) > Today Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateMustBeValid).Replace("{Control Label}", lblDateOfBirth.Text), "", CType(uccDateOfBirth.Tag, String))

                End If

            End If


            '-- SSN

            If mtbSSN.Visible AndAlso mtbSSN.MaskFull = False Then

                If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "SSN")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblSSN.Text), "", CType(mtbSSN.Tag, String))

                End If

            End If


            '-- TELEPHONE

            If mtbTelephone.Visible Then

                ' Raw mode returns only the typed characters without mask literals, so an
                ' untouched phone box trims to zero length.
                If mtbTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 AndAlso _
                    fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Telephone")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblTelephone.Text), "", CType(mtbTelephone.Tag, String))

                End If

                ' Between 1 and 9 typed digits counts as incomplete; e.g. 7 digits fails, 0 is
                ' left to the required check, and 10 passes.
                If mtbTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 0 AndAlso _
                    mtbTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 10 Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.PhoneMustBeCompleted).Replace("{control label}", lblTelephone.Text), "", CType(mtbTelephone.Tag, String))

                End If

            End If


            '-- EXTENSION

            If txtExtension.Visible AndAlso txtExtension.Text.Length = 0 Then

                If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Extension")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblExt.Text), "", CType(txtExtension.Tag, String))

                End If

            End If


            '-- CELL PHONE

            If mtbCellPhone.Visible Then

                If mtbCellPhone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 AndAlso _
                    fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Cell")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblCellPhone.Text), "", CType(mtbCellPhone.Tag, String))

                End If

                If mtbCellPhone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 0 AndAlso _
                    mtbCellPhone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 10 Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.PhoneMustBeCompleted).Replace("{control label}", lblCellPhone.Text), "", CType(mtbCellPhone.Tag, String))

                End If

            End If


            '-- FAX

            If mtbFaxLine.Visible Then

                If mtbFaxLine.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 AndAlso _
                    fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Fax")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblFaxLine.Text), "", CType(mtbFaxLine.Tag, String))

                End If

                If mtbFaxLine.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 0 AndAlso _
                    mtbFaxLine.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 10 Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.PhoneMustBeCompleted).Replace("{control label}", lblFaxLine.Text), "", CType(mtbFaxLine.Tag, String))

                End If

            End If


            '-- E-MAIL

            If txtEMailAddress1.Text.Trim.Length = 0 AndAlso _
                fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Email")) Then

                rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblEMailAddress1.Text), "", CType(txtEMailAddress1.Tag, String))

            End If

            If txtEMailAddress1.Text.Trim.Length > 0 Then

                If Not WIC.Common.Utilities.IsEmailAddressValid(txtEMailAddress1.Text.Trim) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateMustBeValid).Replace("{Control Label}", lblEMailAddress1.Text), "", CType(txtEMailAddress1.Tag, String))

                End If

            End If


            '-- E-MAIL 2

            If txtEMailAddress2.Visible Then

                If txtEMailAddress2.Text.Trim.Length = 0 AndAlso _
                    fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "Email2")) Then

                    rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblEMailAddress2.Text), "", CType(txtEMailAddress2.Tag, String))

                End If

                If txtEMailAddress2.Text.Trim.Length > 0 Then

                    If Not WIC.Common.Utilities.IsEmailAddressValid(txtEMailAddress2.Text.Trim) Then

                        rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateMustBeValid).Replace("{Control Label}", lblEMailAddress2.Text), "", CType(txtEMailAddress2.Tag, String))

                    End If

                End If

            End If


            '-- NUMBER WIC STORES

            If txtNumberWICStores.Visible Then

                ' A store count is either required when empty, depending on the field parameters,
                ' or else must pass IsNumeric.
                If txtNumberWICStores.Text.Length = 0 Then

                    If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "NumberWicStores")) Then

                        rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblNumberWICStores.Text), "", CType(txtNumberWICStores.Tag, String))

                    End If

                Else
                    If Not IsNumeric(txtNumberWICStores.Text) Then

                        rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateMustBeValid).Replace("{Control Label}", lblNumberWICStores.Text), "", CType(txtNumberWICStores.Tag, String))

                    End If

                End If

            End If

            '-- NUMBER NON-WIC STORES

            If txtNumberNonWICStores.Visible Then

                If txtNumberNonWICStores.Text.Length = 0 Then

                    If fpm.IsFieldRequired(scrn, GetRequiredFeature(Me.DisplayType, "NumberNonWicStores")) Then

                        rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredText).Replace("{Control Label}", lblNumberNonWICStores.Text), "", CType(txtNumberNonWICStores.Tag, String))

                    End If

                Else
                    If Not IsNumeric(txtNumberNonWICStores.Text) Then

                        rules.Add(0, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateMustBeValid).Replace("{Control Label}", lblNumberNonWICStores.Text), "", CType(txtNumberNonWICStores.Tag, String))

                    End If

                End If

            End If


            ' Cancel is set whenever any rule was collected, before the Finally block throws.
            If rules.Count > 0 Then

                e.Cancel = True

            End If

        Catch ex As Exception

            ' An unexpected error becomes one more rule, so it is reported through the same
            ' FormVerificationException.
            rules.Add(0, ex.Message, "", "")

        Finally

            If rules.Count > 0 Then

                ' Throwing from Finally skips the lines below it, so the halo is cleared only when
                ' every check passed.
                Throw New FormVerificationException(rules)

            End If

            DirectCast(ParentForm, Form).ClearHalo()

            rules = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Builds the required-field feature key from the display type and field name; e.g. WicContact
    ''' with "Email" gives "RequirePrimaryEmail", AuthorizedAgent with "Fax" gives
    ''' "RequireAuthAgentFax", and other types give an empty key.
    ''' </summary>
    Private Function GetRequiredFeature(ByVal dispType As DisplayTypes, ByVal field As String) As String

        Select Case dispType
            Case DisplayTypes.WicContact
                Return "RequirePrimary" & field
            Case DisplayTypes.AuthorizedAgent
                Return "RequireAuthAgent" & field

            ' Corporate keys are "Require" plus the field, e.g. "RequireSSN", except that the
            ' middle initial maps to "RequireMiddleName" and the telephone to "RequireHomePhone".
            Case DisplayTypes.Corporate
                Select Case field
                    Case "MiddleInitial"
                        Return "RequireMiddleName"
                    Case "Telephone"
                        Return "RequireHomePhone"
                    Case Else
                        Return "Require" & field
                End Select

            Case Else
                Return String.Empty
        End Select

    End Function

    ''' <summary>
    ''' Starts from the child controls, so every descendant's Tag becomes its Name while the user
    ''' control's own Tag is left unchanged.
    ''' </summary>
    Private Sub TagControls()

        Dim ctl As Control

        For Each ctl In Me.Controls

            TagControls(ctl)

        Next

    End Sub

    ''' <summary>
    ''' Children are tagged before the control itself; the recursion goes as deep as the control
    ''' tree.
    ''' </summary>
    Private Sub TagControls(ByVal c As Control)

        Dim ctl As Control

        For Each ctl In c.Controls

            TagControls(ctl)

        Next

        c.Tag = c.Name

    End Sub
    ''' <summary>
    ''' Sets the same visibility on the control and on every descendant, recursively.
    ''' </summary>
    Private Sub ChangeVisibility(ByVal c As Control, ByVal Visible As Boolean)

        Dim ctl As Control

        c.Visible = Visible

        For Each ctl In c.Controls

            ChangeVisibility(ctl, Visible)

        Next

    End Sub

    ''' <summary>
    ''' Opens a modal contact search and, on OK, overwrites the working row with the chosen record's
    ''' values.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.Click

        Dim contactLookup As New frmContactLookup("Contact")

        contactLookup.Icon = ParentForm.Icon

        If contactLookup.ShowDialog = DialogResult.OK Then

            Dim classProps() As PropertyInfo
            Dim classProp As PropertyInfo

            ' The typed row's public properties are used to find column names; only writable
            ' properties whose names are also columns of the selected record are copied.
            classProps = mWorkingTable.Item(0).GetType.GetProperties

            ' Committing pending control edits first keeps a later EndCurrentEdit from pushing
            ' stale control text over the looked-up values.
            BindingContext(mWorkingTable).EndCurrentEdit()
            Dim iCtr As Integer

            For iCtr = 0 To classProps.Length - 1

                classProp = classProps(iCtr)

                If classProp.CanWrite AndAlso _
                   contactLookup.SelectedRecord.Table.Columns.Contains(classProp.Name) Then

                    If Not IsDBNull(contactLookup.SelectedRecord(classProp.Name)) Then

                        ' Values are converted by the property's type; every type other than
                        ' Decimal, Integer and Date is copied as a String, and a DBNull source
                        ' clears the cell.
                        Select Case classProp.PropertyType.ToString
                            Case GetType(Decimal).ToString
                                mWorkingTable.Item(0)(classProp.Name) = CType(contactLookup.SelectedRecord(classProp.Name), Decimal)
                            Case GetType(Integer).ToString
                                mWorkingTable.Item(0)(classProp.Name) = CType(contactLookup.SelectedRecord(classProp.Name), Integer)
                            Case GetType(Date).ToString
                                mWorkingTable.Item(0)(classProp.Name) = CType(contactLookup.SelectedRecord(classProp.Name), Date)
                            Case Else
                                mWorkingTable.Item(0)(classProp.Name) = CType(contactLookup.SelectedRecord(classProp.Name), String)
                        End Select

                    Else
                        mWorkingTable.Item(0)(classProp.Name) = DBNull.Value
                    End If

                End If

            Next

            Me.BindingContext(mWorkingTable).Position = 1

            ' ContactID goes straight onto the caller's row as well, so the host can read it in
            ' the ContactFound handler before the edit is applied.
            Contact.ContactID = CType(contactLookup.SelectedRecord("ContactID"), String)

            RaiseEvent ContactFound(Me)

        End If

        ' The lookup form is disposed whether or not a record was chosen.
        contactLookup.Dispose()

    End Sub

    ''' <summary>
    ''' Setting Handled to True drops the keystroke, so only characters that IsNameValid accepts
    ''' reach the box.
    ''' </summary>
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress

        Try

            e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))

        Catch ex As Exception

            DirectCast(ParentForm, Form).HandleException(ex, ParentForm.Text)

        End Try

    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress

        Try

            e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))

        Catch ex As Exception

            DirectCast(ParentForm, Form).HandleException(ex, ParentForm.Text)

        End Try

    End Sub

    Private Sub txtMiddleName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleName.KeyPress

        Try

            ' The middle-name box accepts only characters that IsAlphaCharacter accepts.
            e.Handled = Not WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))

        Catch ex As Exception

            DirectCast(ParentForm, Form).HandleException(ex, ParentForm.Text)

        End Try

    End Sub

    Private Sub txtExtension_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExtension.KeyPress

        Try

            ' The extension box accepts only characters that IsNumericCharacter accepts.
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))

        Catch ex As Exception

            DirectCast(ParentForm, Form).HandleException(ex, ParentForm.Text)

        End Try

    End Sub

End Class
