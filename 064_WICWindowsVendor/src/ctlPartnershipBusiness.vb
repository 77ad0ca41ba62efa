' A wizard page for a vendor's trade name, federal tax number, phone, fax, email, physical address
' and main contact, all kept in mVendorInfo.Vendor. OnSetControlValues fills the controls from the
' vendor and the matching rows of its AddressesAndContacts tables, and OnGetControlValues copies
' the edits back the same way. Verify checks which values are required and how long they must be,
' and reports every failure at once by throwing a FormVerificationException. KeyPress handlers
' block unwanted characters as they are typed. The ZIP Leave handler pads a five-digit ZIP to nine
' digits so that it passes Verify's length rule.
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessLogic
Imports WIC.LocalCache
Imports Infragistics.Win.UltraWinMaskedEdit


Public Class ctlPartnershipBusiness
    Inherits AppWizUserControlBase


#Region "UserControlBase Methods"

    ''' <summary>
    ''' Writes the controls back to mVendorInfo.Vendor, to the first Addresses row with AddressType
    ''' 'Phys' and to the first Contacts row with ContactType 'WICContact'. A value is written only
    ''' when its field is not blank, so clearing a field on screen leaves the stored value as it
    ''' was.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()
        Try

            If txtTradeName.Text.Trim <> String.Empty Then
                mVendorInfo.Vendor.TradeName = txtTradeName.Text
            End If
            ' Masked fields are read in Raw mode, which drops the mask's literal characters, so
            ' only the typed characters are stored and counted.
            If umeFederalID.GetText(MaskMode.Raw).Length > 0 Then
                mVendorInfo.Vendor.FederalTaxNumber = umeFederalID.GetText(MaskMode.Raw)
            End If

            Dim rows() As dsAddressesAndContacts.AddressesRow
            ' rows(0) below assumes there is at least one 'Phys' row. With none, the index throws
            ' and the Catch reports it, while the vendor fields already set above stay changed.
            rows = CType(mVendorInfo.Vendor.AddressesAndContacts.Addresses.Select("AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())

            If txtAddress1.Text.Trim <> String.Empty Then
                rows(0).Address1 = txtAddress1.Text
            End If
            If txtAddress2.Text.Trim <> String.Empty Then
                rows(0).Address2 = txtAddress2.Text
            End If
            If txtCity.Text.Trim <> String.Empty Then
                rows(0).City = txtCity.Text
            End If
            If umeZip.GetText(MaskMode.Raw).Length > 0 Then
                rows(0).ZIPCode = umeZip.GetText(MaskMode.Raw)
            End If
            If umeTelephoneNo.GetText(MaskMode.Raw).Length > 0 Then
                mVendorInfo.Vendor.Telephone = umeTelephoneNo.GetText(MaskMode.Raw)
            End If
            If umeFaxNumber.GetText(MaskMode.Raw).Length > 0 Then
                mVendorInfo.Vendor.FaxNumber = umeFaxNumber.GetText(MaskMode.Raw)
            End If

            If txtEmail.Text.Trim <> String.Empty Then
                mVendorInfo.Vendor.Email = txtEmail.Text
            End If

            Dim contactsrow() As dsAddressesAndContacts.ContactsRow
            ' contactsrow(0) needs a 'WICContact' row in the same way; without one, the address
            ' values set above are kept and the contact fields are skipped.
            contactsrow = CType(mVendorInfo.Vendor.AddressesAndContacts.Contacts.Select("ContactType = 'WICContact'"), dsAddressesAndContacts.ContactsRow())

            If txtTitle.Text.Trim <> String.Empty Then
                contactsrow(0).Title = txtTitle.Text
            End If
            If txtSalutation.Text.Trim <> String.Empty Then
                contactsrow(0).Salutation = txtSalutation.Text
            End If
            If txtFirstName.Text.Trim <> String.Empty Then
                contactsrow(0).FirstName = txtFirstName.Text
            End If
            If txtLastName.Text.Trim <> String.Empty Then
                contactsrow(0).LastName = txtLastName.Text
            End If

        Catch ex As Exception
            ' This cast requires the hosting form to be a DRALENIA.BPDS.Windows.Forms.Form.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the controls from mVendorInfo and does nothing when mVendorInfo or its Vendor is
    ''' Nothing. When no matching address or contact row exists, those controls keep whatever they
    ''' held.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()

        Dim objVendorBo As New LocalMunicipalities
        Dim ovjVendorProxy As New LocalMunicipalities
        Dim objRefData As New LocalReferenceData
        Dim ObjFilter As New Filters

        Try

            'Updating Vendor Information
            If Not mVendorInfo Is Nothing Then
                If Not mVendorInfo.Vendor Is Nothing Then
                    txtTradeName.Text = mVendorInfo.Vendor.TradeName
                    umeFederalID.Value = mVendorInfo.Vendor.FederalTaxNumber
                    umeTelephoneNo.Value = mVendorInfo.Vendor.Telephone
                    umeFaxNumber.Value = mVendorInfo.Vendor.FaxNumber
                    txtEmail.Text = mVendorInfo.Vendor.Email

                    Dim rows() As dsAddressesAndContacts.AddressesRow
                    rows = CType(mVendorInfo.Vendor.AddressesAndContacts.Addresses.Select("AddressType = 'Phys'"), dsAddressesAndContacts.AddressesRow())
                    ' Unlike OnGetControlValues, this checks the row count first. Reading through
                    ' the column-name indexer and then ToString turns a DBNull value into an empty
                    ' string, where the typed properties can throw instead.
                    If rows.Length > 0 Then
                        txtAddress1.Text = rows(0)("Address1").ToString
                        txtAddress2.Text = rows(0)("Address2").ToString
                        txtCity.Text = rows(0)("City").ToString
                        umeZip.Value = rows(0)("ZIPCode").ToString
                    End If

                    Dim contactsrow() As dsAddressesAndContacts.ContactsRow
                    contactsrow = CType(mVendorInfo.Vendor.AddressesAndContacts.Contacts.Select("ContactType = 'WICContact'"), dsAddressesAndContacts.ContactsRow())
                    If contactsrow.Length > 0 Then
                        txtTitle.Text = contactsrow(0)("Title").ToString
                        txtSalutation.Text = contactsrow(0)("Salutation").ToString
                        txtFirstName.Text = contactsrow(0)("FirstName").ToString
                        txtLastName.Text = contactsrow(0)("LastName").ToString
                    End If
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try


    End Sub

    ''' <summary>
    ''' Gathers every failure into one Rules list instead of stopping at the first one, then throws
    ''' them together from Finally; a normal return means every check passed. Message 10032 is used
    ''' for missing values and 10202 for values that are too short. Each message's label placeholder
    ''' is replaced by the field's label text, and the last argument names the field. The two
    ''' messages use placeholders with different case, and String.Replace is case-sensitive.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim rcResource As New ResourceManager
        Dim rules As New Rules
        Try

            'Make sure that the Trade Name entered by user.
            If txtTradeName.Text.Trim = String.Empty Then
                rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10032D).Replace("{Control Label}", lblTradeName.Text), , "TradeName")
            End If

            'Make sure that the Federal ID is entered by the user.
            If Not mVendorInfo.Vendor.StoreTypeId = 11 Then
                If umeFederalID.GetText(MaskMode.Raw).Length = 0 Then
                    rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10032D).Replace("{Control Label}", lblFederalID.Text), , "FederalID")
                End If
            End If

            'Make sure that Vendor's address is entered properly.
            If txtAddress1.Text.Trim = String.Empty Then
                rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10032D).Replace("{Control Label}", lblVendorAddress.Text), , "Address1")
            End If

            'Make sure that Vendor's city is entered properly.
            If txtCity.Text.Trim = String.Empty Then
                rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10032D).Replace("{Control Label}", lblCity.Text), , "City")
            End If

            'Make sure that Vendor Zip is entered by the user.
            If umeZip.GetText(MaskMode.Raw).Length = 0 Then
                rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10032D).Replace("{Control Label}", lblZip.Text), , "Zip")
            End If

            'Check federal ID number is correctly entered. Make sure that ID has atleast 9 numbers in it.
            If Not mVendorInfo.Vendor.StoreTypeId = 11 Then
                ' An entered ID shorter than nine raw characters fails: 12345678 (eight
                ' characters) fails and 123456789 passes. An empty ID is left to the required
                ' check above.
                If ((umeFederalID.GetText(MaskMode.Raw).Length > 0) And (umeFederalID.GetText(MaskMode.Raw).Length < 9)) Then
                    rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10202D).Replace("{control label}", lblFederalID.Text), , "FederalID")
                End If
            End If

            'Vendot Zip code entered. Make sure that zip is correct.
            If (umeZip.GetText(MaskMode.Raw).Length > 0) And (umeZip.GetText(MaskMode.Raw).Length < 9) Then
                rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10202D).Replace("{control label}", lblZip.Text), , "Zip")
            End If

            'Vendor Telephone number entered. Make sure that number entered is correct.
            If (umeTelephoneNo.GetText(MaskMode.Raw).Length > 0) And (umeTelephoneNo.GetText(MaskMode.Raw).Length < 10) Then
                rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10202D).Replace("{control label}", lblTelephoneNo.Text), , "TelephoneNo")
            End If

            'Vendor Fax Number entered. Make sure that number is entered correctly.
            If (umeFaxNumber.GetText(MaskMode.Raw).Length > 0) And (umeFaxNumber.GetText(MaskMode.Raw).Length < 10) Then
                rules.Add(Rule.LevelTypeEnum.Error, rcResource.GetString(10202D).Replace("{control label}", lblFaxNumber.Text), , "FaxNumber")
            End If

        Catch ex As Exception
            ' An unexpected error becomes one more rule, so it reaches the caller through the same
            ' FormVerificationException as the validation failures.
            rules.Add(Rule.LevelTypeEnum.Error, ex.Message)
        Finally
            rcResource = Nothing

            ' Finally runs whether or not the checks finished, so rules gathered before an error
            ' are still reported together with it.
            If rules.Count > 0 Then
                Throw New FormVerificationException(rules)
            Else
                rules = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for backspace, space, apostrophe and codes 44 to 47, which are comma, hyphen,
    ''' period and slash. The name and city handlers combine it with IsAlphaCharacter.
    ''' </summary>
    Private Function IsSpecialCharacters(ByVal keyAscii As Integer) As Boolean

        Try

            Select Case keyAscii
                Case 8, 32, 39, 44 To 47 ' backspace, space, apostrophe, comma, hyphen, periods and slashes
                    Return True
                Case Else
                    Return False
            End Select

        Catch ex As Exception
            Throw ex

        End Try

    End Function

#End Region

#Region "Control Events"

    ''' <summary>
    ''' Setting Handled to True throws the keystroke away, so only characters that IsAddressValid
    ''' accepts reach the trade name; both address lines use the same filter.
    ''' </summary>
    Private Sub txtTradeName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTradeName.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtAddress1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtAddress2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress2.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Title, salutation, first name, last name and city accept letters plus the characters
    ''' IsSpecialCharacters allows. Backspace (8) is among those, so deleting still works in these
    ''' boxes.
    ''' </summary>
    Private Sub txtTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtSalutation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalutation.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Allows at most one '@'. A typed '@' is dropped when the box already holds one, and any other
    ''' key is filtered by IsEmailCharacter.
    ''' </summary>
    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress
        Try
            Dim ch As Char

            Dim isAt As Boolean = False

            ' Only an '@' keystroke starts the scan. The scan covers the whole text, including any
            ' selected part the key would replace.
            If e.KeyChar = "@"c Then
                For Each ch In txtEmail.Text.ToCharArray
                    If ch = "@"c Then
                        isAt = True
                        Exit For
                    End If
                Next
            End If

            If Not isAt Then
                e.Handled = Not WIC.Common.Utilities.IsEmailCharacter(AscW(e.KeyChar))
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the field, a ZIP of exactly five raw characters gets '0000' appended, so 12345
    ''' becomes 123450000 and meets Verify's nine-character rule. Other lengths are left unchanged
    ''' for Verify to report.
    ''' </summary>
    Private Sub umeZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZip.Leave
        ' The wait cursor is put back in Finally, even when the padding fails.
        Me.Cursor = Cursors.WaitCursor
        Try

            If umeZip.GetText(MaskMode.Raw).Length = 5 Then
                Dim s As New System.Text.StringBuilder
                With s
                    .Append(umeZip.GetText(MaskMode.Raw))
                    .Append("0000")
                End With
                umeZip.Text = s.ToString
                s = Nothing
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Constructors"

    ''' <summary>
    ''' InitializeComponent builds the designer's controls, which every other method here reads, so
    ''' it must run before anything else touches them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

End Class
