' Lets a vendor wizard page pick the owning corporate parent from a name-sorted combo box, filling
' the corporation fields from the chosen parent and writing its id back to the vendor.
' OnSetControlValues loads the list from the vendor service, then selects the vendor's current
' parent, which raises the selection handler that copies name, tax number, address and telephone
' into the form. Add and Edit open frmCorporateParent, and on OK reload the list and reselect by
' id. OnGetControlValues copies the selection back, Verify rejects an empty selection, and
' mWizardMode Browse turns off every editing control.
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Public Class ctlCorporationOwner
    Inherits WIC.Windows.Vendor.AppWizUserControlBase

#Region " Member Variables "

    ''' <summary>
    ''' List bound to cboCorporateParent. Each load replaces it, and the selection handler and Edit
    ''' search it by CorporateParentId.
    ''' </summary>
    Private mCorporateParents As New CorporateParents

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Rebuilds the combo from the service. The selection handler is detached first so clearing and
    ''' rebinding do not fill the fields from a half-built list. The Finally block reattaches it
    ''' even when loading fails.
    ''' </summary>
    Private Sub LoadCorporateParents()

        Dim localMunicipalities As LocalMunicipalities = New LocalMunicipalities
        Dim localCache As WIC.LocalCache.LocalReferenceData = New WIC.LocalCache.LocalReferenceData
        Dim businessObjectsFromXML As String
        Dim uTrans As New Translator

        Try
            'disconnect from selected index changed
            RemoveHandler cboCorporateParent.SelectedIndexChanged, AddressOf cboCorporateParent_SelectedIndexChanged

            mCorporateParents.Clear()
            businessObjectsFromXML = ServiceAgents.ServiceInstance.VendorServices.GetCorporateParents
            ' The deserialized collection replaces the cleared one, so the combo gets a new object
            ' on every load. Sorting by Name fixes the display order.
            mCorporateParents = CType(WIC.Common.Utilities.FromXMLToObject(businessObjectsFromXML, mCorporateParents.GetType), CorporateParents)
            mCorporateParents.Sort("Name", SortDirection.Ascending)

            cboCorporateParent.DataSource = Nothing

            'Load corporate parents
            With cboCorporateParent
                ' A new BindingContext gives the combo its own currency manager, so its position
                ' is not shared with other controls bound through the form's context.
                .BindingContext = New BindingContext
                .BindingContext = New BindingContext
                .DataSource = mCorporateParents
                .ValueMember = "CorporateParentId"
                .DisplayMember = "Name"
                ' Nothing is selected after binding. Callers set SelectedValue afterwards, and the
                ' handler is still detached here, so this reset fills no fields.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            ' Errors are reported through the parent form, which must be a
            ' DRALENIA.BPDS.Windows.Forms.Form for this cast to succeed.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            'Connect the selected index changed
            AddHandler cboCorporateParent.SelectedIndexChanged, AddressOf cboCorporateParent_SelectedIndexChanged
            localMunicipalities = Nothing
            localCache = Nothing
        End Try

    End Sub

#End Region

#Region " Protected Methods "

    Protected Overrides Sub OnGetControlValues()
        Try
            ' With no selection the vendor's existing CorporateParentId is left unchanged.
            If cboCorporateParent.SelectedIndex <> -1 AndAlso cboCorporateParent.SelectedIndex <> -1 Then
                mVendorInfo.Vendor.CorporateParentId = CType(cboCorporateParent.SelectedItem, CorporateParent).CorporateParentId
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    Protected Overrides Sub OnSetControlValues()
        Try
            ' Reloads every time the page is shown, so parents added elsewhere appear.
            LoadCorporateParents()

            If cboCorporateParent.SelectedIndex = -1 Then
                btnEdit.Enabled = False
            Else
                btnEdit.Enabled = True
            End If

            If Not mVendorInfo Is Nothing Then
                If Not mVendorInfo.Vendor Is Nothing Then
                    ' The handler is attached again by now, so this assignment fills the
                    ' corporation fields for the vendor's current parent.
                    cboCorporateParent.SelectedValue = mVendorInfo.Vendor.CorporateParentId
                End If
            End If

            ' Edit state is recomputed after SelectedValue is set, because only then is it known
            ' whether a parent matched.
            If mWizardMode = FormModeTypeEnum.Browse Then
                btnEdit.Enabled = False
                btnAdd.Enabled = False
                cboCorporateParent.Enabled = False
            Else
                cboCorporateParent.Enabled = True
                btnAdd.Enabled = True
                btnEdit.Enabled = (cboCorporateParent.SelectedIndex <> -1)
            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Collects failures as rules and throws FormVerificationException from the Finally block. An
    ''' unexpected exception is turned into an error rule and also surfaces as a verification
    ''' failure.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim rm As New WIC.Common.ResourceManager
        Dim rules As New Rules

        Try

            If cboCorporateParent.SelectedIndex = -1 Then
                ' Resource message 10032 has its {Control Label} placeholder replaced by the group
                ' box caption, so the error names the field.
                rules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", grpCorporateParent.Text), "", "CorporateParent")
            End If

        Catch ex As Exception
            rules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            rm = Nothing

            If rules.Count > 0 Then
                Throw New FormVerificationException(rules)
            End If

            rules = Nothing
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub cboCorporateParent_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCorporateParent.SelectedIndexChanged
        Dim mFilters As New Filters
        Dim matchingParents As New CorporateParents

        Try

            ' SelectedIndex is -1 while the list is cleared or nothing is chosen. In that case the
            ' fields are left as they are.
            If cboCorporateParent.SelectedIndex > -1 Then
                ' Edit follows the selection but stays off in Browse mode.
                btnEdit.Enabled = (mWizardMode <> FormModeTypeEnum.Browse)
                'create a filter for corporate parent for our selected corporate parent
                mFilters.Add(New Filter("CorporateParentId", OperatorType.Equal, CStr(cboCorporateParent.SelectedValue)), ComparerType.And)

                'get the selected corporate
                If mCorporateParents.Count > 0 Then
                    ' Only the first match is used. If the search returns nothing, the index below
                    ' throws and the error goes to HandleException.
                    matchingParents = mCorporateParents.Search(mFilters)

                    'Put the CorporateParent Name into the Corporation name field.
                    Me.txtNameOfCorporation.Text = matchingParents(0).Name

                    'Put the CorporateParent Federal ID into the box.
                    Me.umeFederalID.Text = matchingParents(0).FederalTaxNumber

                    'Put the CorporateParent's contact fields into the corporation fields on the form.
                    Dim address As dsAddressesAndContacts.AddressesRow
                    ' The mailing address supplies the address lines, city, ZIP and state, while
                    ' the telephone comes from the parent itself.
                    address = matchingParents(0).GetMailingAddress(Nothing)
                    Me.txtAddress1.Text = address.Address1
                    Me.txtAddress2.Text = address.Address2
                    Me.txtCity.Text = address.City
                    Me.umeZip.Value = address.ZIPCode
                    Me.umeTelephoneNo.Value = matchingParents(0).Telephone
                    Me.txtState.Text = address.StateCd
                End If
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            mFilters = Nothing
            matchingParents = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Opens the parent dialog in Add mode. On OK it reloads the list and selects the new parent by
    ''' id, which raises the handler that fills the fields.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmCorporateParent As frmCorporateParent = New frmCorporateParent

        Me.Cursor = Cursors.WaitCursor

        Try
            frmCorporateParent.ProgramMode = FormModeTypeEnum.Add

            If frmCorporateParent.ShowDialog(Me) = DialogResult.OK Then
                'Reload the corporate parents
                LoadCorporateParents()
                cboCorporateParent.SelectedValue = frmCorporateParent.CorporateParent.CorporateParentId
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

        ' Runs after the Catch has handled any error, so the wait cursor is always cleared.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the dialog in Edit mode, prefilled from the selected parent. On OK it reloads the list
    ''' and reselects by the id the dialog returns.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim frmCorporateParent As frmCorporateParent = New frmCorporateParent
        Dim editParent As New CorporateParent
        Dim uTrans As New Translator
        Dim mFilters As New Filters
        Dim matchingParents As New CorporateParents

        Me.Cursor = Cursors.WaitCursor

        Try
            frmCorporateParent.ProgramMode = FormModeTypeEnum.Edit
            mFilters.Add(New Filter("CorporateParentId", OperatorType.Equal, CStr(cboCorporateParent.SelectedValue)), ComparerType.And)
            'get the selected corporate
            If mCorporateParents.Count > 0 Then
                matchingParents = mCorporateParents.Search(mFilters)

                ' Only id, name, federal tax number and telephone are copied into the dialog's
                ' CorporateParent before it is shown.
                With frmCorporateParent.CorporateParent
                    .CorporateParentId = matchingParents(0).CorporateParentId
                    .Name = matchingParents(0).Name
                    Dim addresses() As dsAddressesAndContacts.ContactsRow = matchingParents(0).GetContacts("AuthAgent")
                    .FederalTaxNumber = matchingParents(0).FederalTaxNumber
                    .Telephone = matchingParents(0).Telephone
                End With
            End If

            ' With any result other than OK, the list and selection stay untouched.
            If frmCorporateParent.ShowDialog(Me) = DialogResult.OK Then
                'Reload the corporate parents
                LoadCorporateParents()
                cboCorporateParent.SelectedValue = frmCorporateParent.CorporateParent.CorporateParentId
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the mode-dependent enabled state on load, before OnSetControlValues runs, so the
    ''' controls are correct when the page first appears.
    ''' </summary>
    Private Sub ctlCorporationOwner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            MakeAllControlsReadonly()

            If mWizardMode = FormModeTypeEnum.Browse Then
                btnEdit.Enabled = False
                btnAdd.Enabled = False
                cboCorporateParent.Enabled = False
            Else
                cboCorporateParent.Enabled = True
                btnAdd.Enabled = True
                btnEdit.Enabled = (cboCorporateParent.SelectedIndex <> -1)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
#End Region

End Class
