''' <summary>
''' Shows a vendor's owners in a list view inside a wizard step and lets the user add, edit or
''' delete them. The base class's wizard mode and vendor info drive it: OnSetControlValues calls
''' ViewControls in View and CreateFromWizard modes, and ViewControls rebuilds the list from
''' mVendorInfo.Owners with formatted zip codes and phone numbers. Add and Edit open frmOwnerInfo
''' with a contacts dataset, reload the vendor's addresses and contacts from the service when the
''' dialog returns OK, and then rebuild the list. Delete removes each selected owner through the
''' vendor service and from the Owners collection. Edit and Delete rely on each list item's index
''' matching its owner's position in Owners, and stay disabled in View mode.
''' </summary>
Public Class ctlPartnershipOwner
    Inherits AppWizUserControlBase
    Dim mUtil As WIC.Common.Utilities
    Dim mBrokenRules As New DRALENIA.BPDS.Rules

#Region " Overridden Methods "
    Protected Overrides Sub OnGetControlValues()
        Dim owner As New WIC.Vendor.Owners

        If mWizardMode = Common.FormModeTypeEnum.CreateFromWizard Then
            If mVendorInfo.Owners.Count = 0 Then
            End If
        End If

        owner = Nothing

    End Sub
    Public Overrides Sub Verify()
    End Sub

    Protected Overrides Sub OnSetControlValues()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only View and CreateFromWizard fill the list; in any other mode the list keeps
            ' whatever it held. Errors go to the parent form's handler, so the parent must be a
            ' DRALENIA.BPDS form for the cast to succeed.
            If mWizardMode = Common.FormModeTypeEnum.View Then
                ViewControls(True)
            ElseIf mWizardMode = Common.FormModeTypeEnum.CreateFromWizard Then
                ViewControls(True)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region
#Region " ViewControls Functions"
    ''' <summary>
    ''' Rebuilds the list from scratch, one item per owner, in the same order as mVendorInfo.Owners.
    ''' The edit and delete handlers depend on this order to map a list index back to an owner. When
    ''' mVendorInfo or Owners is Nothing, the list is left empty and the buttons are not touched.
    ''' </summary>
    Private Sub ViewControls(ByVal flag As Boolean)
        Dim lvi As ListViewItem

        Try
            If flag Then
                Dim owner As WIC.Vendor.Owner

                lvwPartnerInformation.Items.Clear()

                If Not mVendorInfo Is Nothing AndAlso Not mVendorInfo.Owners Is Nothing Then
                    For Each owner In mVendorInfo.Owners
                        ' The name column reads last, first, then middle initial, joined by single
                        ' spaces.
                        lvi = New ListViewItem(New System.Text.StringBuilder(owner.LastName).Append(" ").Append(owner.FirstName).Append(" ").Append(owner.MiddleInitial).ToString)

                        ' Reading Length and IndexOf below means ZipCode and Telephone must not be
                        ' Nothing. The And operator evaluates both sides, so IndexOf is called
                        ' even when the length test fails.
                        lvi.SubItems.Add(owner.Address1 + " " + owner.Address2)
                        lvi.SubItems.Add(owner.City)

                        ' Only a nine-character value with no hyphen is reformatted, and it must
                        ' parse as a number or the cast throws. For example, 123456789 is shown as
                        ' 12345-6789. Any other value is shown
                        ' as stored.
                        If owner.ZipCode.Length = 9 And owner.ZipCode.IndexOf("-") = -1 Then
                            lvi.SubItems.Add(CType(owner.ZipCode, Double).ToString("00000-0000"))
                        Else
                            lvi.SubItems.Add(owner.ZipCode)
                        End If
                        ' A phone number with no hyphen must parse as a number. Seven characters
                        ' are formatted as ###-####, so 5551234 becomes 555-1234. Any other length
                        ' uses ###-###-####, so 8005551234 becomes 800-555-1234.
                        If owner.Telephone.Length > 0 And owner.Telephone.IndexOf("-") = -1 Then
                            lvi.SubItems.Add(CType(owner.Telephone, Double).ToString(CStr(IIf(owner.Telephone.Length = 7, "###-####", "###-###-####"))))
                        Else
                            lvi.SubItems.Add(owner.Telephone)
                        End If

                        lvwPartnerInformation.Items.Add(lvi)
                        lvwPartnerInformation.Refresh()
                    Next

                    ' The first owner is selected and highlighted only in View mode. Setting
                    ' HideSelection to False keeps that highlight visible even when focus moves
                    ' elsewhere.
                    If lvwPartnerInformation.Items.Count > 0 And mWizardMode = Common.FormModeTypeEnum.View Then
                        lvwPartnerInformation.Focus()
                        lvwPartnerInformation.HideSelection = False
                        lvwPartnerInformation.Items(0).Selected = True
                        lvwPartnerInformation.Select()
                    End If

                    If mWizardMode = Common.FormModeTypeEnum.View Then
                        btnAdd.Enabled = False
                    Else
                        btnAdd.Enabled = True
                    End If
                    ' Edit and Delete stay off after every rebuild until the user selects a row,
                    ' which fires SelectedIndexChanged.
                    btnDelete.Enabled = False
                    btnEdit.Enabled = False
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            lvi = Nothing
        End Try
    End Sub
#End Region

    Private Sub ctlPartnershipOwner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        ' With FullRowSelect, clicking any column selects the whole owner row.
        lvwPartnerInformation.FullRowSelect = True
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmOwnerInfo As New frmOwnerInfo
        Dim contactsRow As WIC.Utilities.dsAddressesAndContacts.ContactsRow
        Me.Cursor = Cursors.WaitCursor

        Try
            ' A new owner starts from a fresh dataset holding one contact row keyed to this vendor
            ' with type OWNER. ContactCrossRefID 0 marks the dialog as having no existing contact
            ' record.
            frmOwnerInfo.ProgramMode = Common.FormModeTypeEnum.Add

            frmOwnerInfo.AddressesAndContacts = New WIC.Utilities.dsAddressesAndContacts

            contactsRow = frmOwnerInfo.AddressesAndContacts.Contacts.NewContactsRow
            contactsRow.TableName = "VENDOR"
            contactsRow.TableKey = mVendorInfo.Vendor.VendorId
            contactsRow.ContactType = "OWNER"
            frmOwnerInfo.AddressesAndContacts.Contacts.AddContactsRow(contactsRow)

            frmOwnerInfo.ContactCrossRefID = 0

            ' On OK, the vendor's full addresses-and-contacts dataset is fetched again as XML and
            ' deserialized. The list is then rebuilt from Owners whatever the dialog returned.
            If frmOwnerInfo.ShowDialog = DialogResult.OK Then
                mVendorInfo.Vendor.AddressesAndContacts = CType(Wic.Common.Utilities.FromXMLToObject( _
                    Wic.ServiceAgents.ServiceInstance.SystemServices.GetAddressesAndContactsDataSet( _
                    "VENDOR", mVendorInfo.Vendor.VendorId), GetType(Wic.Utilities.dsAddressesAndContacts)),  _
                    WIC.Utilities.dsAddressesAndContacts)
            End If

            ViewControls(True)
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
        ' Dispose runs after the Try block, so the dialog is released whether or not an error was
        ' handled.
        frmOwnerInfo.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Dim index As Integer
        If lvwPartnerInformation.SelectedIndices.Count = 0 Then
            MsgBox("Select a Record in the List", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim frmOwnerInfo As New frmOwnerInfo

        Try
            ' The selected item's index is used directly as the position in mVendorInfo.Owners.
            ' That owner's OwnerId becomes the cross-reference ID used to load its contact data.
            index = lvwPartnerInformation.SelectedItems.Item(0).Index

            frmOwnerInfo.ProgramMode = Common.FormModeTypeEnum.Edit

            frmOwnerInfo.ContactCrossRefID = mVendorInfo.Owners(index).OwnerId

            frmOwnerInfo.AddressesAndContacts = CType(Wic.Common.Utilities.FromXMLToObject( _
                Wic.ServiceAgents.ServiceInstance.SystemServices.GetVendorContactDataByCrossRefID(frmOwnerInfo.ContactCrossRefID),  _
                GetType(Wic.Utilities.dsAddressesAndContacts)), WIC.Utilities.dsAddressesAndContacts)

            If frmOwnerInfo.ShowDialog = DialogResult.OK Then
                mVendorInfo.Vendor.AddressesAndContacts = CType(Wic.Common.Utilities.FromXMLToObject( _
                    Wic.ServiceAgents.ServiceInstance.SystemServices.GetAddressesAndContactsDataSet( _
                    "VENDOR", mVendorInfo.Vendor.VendorId), GetType(Wic.Utilities.dsAddressesAndContacts)), _
                    WIC.Utilities.dsAddressesAndContacts)
            End If

            ViewControls(True)

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
        frmOwnerInfo.Dispose()

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Dim resMsg As New WIC.Common.ResourceManager
        Try
            If lvwPartnerInformation.SelectedItems.Count > 0 Then
                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete
                ' anything.
                If MsgBox(resMsg.GetString(10312D), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.ParentForm.Text) = MsgBoxResult.Yes Then
                    Dim i As ListViewItem
                    For Each i In lvwPartnerInformation.SelectedItems
                        'Sets the empid so conditions can be based on this later
                        Dim empId As String = mVendorInfo.Owners(i.Index).OwnerId

                        ' The server delete comes before the local RemoveAt. If the service call
                        ' throws, the owner stays in Owners, and the error goes to the parent
                        ' form's handler.
                        Wic.ServiceAgents.ServiceInstance.VendorServices.DeletePartnershipOwner(CType(empId, Integer))

                        mVendorInfo.Owners.RemoveAt(i.Index)
                    Next 'end for loop

                    ViewControls(True) 'refresh list
                End If
            End If

            ' Once the list is empty, nothing can be selected, so Edit and Delete are turned off.
            If lvwPartnerInformation.Items.Count = 0 Then
                btnDelete.Enabled = False
                btnEdit.Enabled = False
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        resMsg = Nothing
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub lvwPartnerInformation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwPartnerInformation.SelectedIndexChanged
        If lvwPartnerInformation.SelectedItems.Count > 0 Then
            ' Selecting a row never enables Edit or Delete in View mode, so that mode stays
            ' read-only.
            If mWizardMode <> Common.FormModeTypeEnum.View Then
                btnDelete.Enabled = True
                btnEdit.Enabled = True
            End If
        End If
    End Sub

End Class
