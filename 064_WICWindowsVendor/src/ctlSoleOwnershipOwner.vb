' A wizard page that edits a vendor's single owner, always the first entry of the Owners list.
' OnSetControlValues binds the state list and copies Owners(0) into the controls.
' OnGetControlValues writes the controls back in Edit mode, updating Owners(0) or appending a new
' owner. Verify gathers every failed check into mBrokenRules and throws them together, while
' key-press and Leave handlers filter typed characters and pad a five-digit ZIP.
Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Common

Public Class ctlSoleOwnershipOwner
    Inherits AppWizUserControlBase
    Dim mUtil As WIC.Common.Utilities
    ''' <summary>
    ''' Reused across calls; Verify clears it first, so each verification reports only its own
    ''' failures.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules


#Region "  Methods  "
    ''' <summary>
    ''' Runs only in Edit mode with vendor data loaded; in any other mode the controls are read but
    ''' nothing is stored.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()
        Try
            If mWizardMode = FormModeTypeEnum.Edit Then
                If (Not mVendorInfo Is Nothing) Then
                    If (mVendorInfo.Owners.Count() > 0) Then
                        mVendorInfo.Owners(0).FirstName = txtFirstName.Text
                        mVendorInfo.Owners(0).MiddleInitial = txtMiddleName.Text
                        mVendorInfo.Owners(0).LastName = txtLastName.Text
                        mVendorInfo.Owners(0).Salutation = txtSalutation.Text
                        ' Telephone and ZIP are assigned only when their raw digits are non-empty,
                        ' so blanking them keeps the owner's previous value; SSN is always
                        ' assigned, even when empty.
                        If (umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0) Then
                            mVendorInfo.Owners(0).Telephone = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                        End If
                        mVendorInfo.Owners(0).SSN = umeSocialSecurityNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                        mVendorInfo.Owners(0).Address1 = txtMailingAddress.Text
                        mVendorInfo.Owners(0).City = txtMailingCity.Text
                        mVendorInfo.Owners(0).StateCode = CStr(cboMailingState.SelectedValue())
                        If (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0) Then
                            mVendorInfo.Owners(0).ZipCode = umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                        End If
                    Else
                        ' With no owner yet, a new one is linked to the current vendor's id and
                        ' appended, so the next call updates it as Owners(0).
                        Dim lOwner As New WIC.Vendor.Owner()
                        lOwner.VendorId = mVendorInfo.Vendor.VendorId
                        lOwner.FirstName = txtFirstName.Text
                        lOwner.MiddleInitial = txtMiddleName.Text
                        lOwner.LastName = txtLastName.Text
                        lOwner.Salutation = txtSalutation.Text
                        If (umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0) Then
                            lOwner.Telephone = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                        End If
                        lOwner.SSN = umeSocialSecurityNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                        lOwner.Address1 = txtMailingAddress.Text
                        lOwner.City = txtMailingCity.Text
                        lOwner.StateCode = CStr(cboMailingState.SelectedValue())
                        If (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0) Then
                            lOwner.ZipCode = umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                        End If

                        mVendorInfo.Owners.Add(lOwner)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Verify finishes every check before reporting, so the user sees all problems at once.
    ''' </summary>
    Public Overrides Sub Verify()

        Dim lResourceManager As New WIC.Common.ResourceManager()
        Try
            'Resetting the BrokenRules list
            mBrokenRules.Clear()

            ' Required fields: first name, last name, address, ZIP, city and state; message 10032
            ' gets the field's label in place of "{Control Label}".
            If (txtFirstName.Text.Trim() = String.Empty) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10032D).Replace("{Control Label}", lblFirstName.Text), String.Empty, CStr(txtFirstName.Tag))
            End If

            If (txtLastName.Text.Trim() = String.Empty) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10032D).Replace("{Control Label}", lblLastName.Text), String.Empty, CStr(txtLastName.Tag))
            End If
            If (txtMailingAddress.Text.Trim() = String.Empty) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10032D).Replace("{Control Label}", lblMailingAddress.Text), String.Empty, CStr(txtMailingAddress.Tag))
            End If
            If (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 0) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10032D).Replace("{Control Label}", lblMailingZIP.Text), String.Empty, CStr((umeZip.Tag)))
            End If
            If (txtMailingCity.Text.Trim() = String.Empty) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10032D).Replace("{Control Label}", lblMailingCity.Text), String.Empty, CStr(txtMailingCity.Tag))
            End If
            If (cboMailingState.SelectedIndex = -1) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10032D).Replace("{Control Label}", lblMailingState.Text), String.Empty, CStr(cboMailingState.Tag))
            End If

            '''''''''''' Masked Controls validation

            If (umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And _
               umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10202D).Replace("{control label}", lblTelephoneNumber.Text), String.Empty, CStr(umeTelephone.Tag))
            End If
            If (umeSocialSecurityNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And _
               umeSocialSecurityNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10202D).Replace("{control label}", lblSocialSecurityNumber.Text), String.Empty, CStr(umeSocialSecurityNumber.Tag))
            End If

            ' A full ZIP must have 9 raw digits; a 5-digit ZIP passes because umeZip_Leave pads it
            ' to 9 digits when the field loses focus.
            If (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And _
               umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, lResourceManager.GetString(10202D).Replace("{control label}", lblMailingZIP.Text), String.Empty, CStr(umeZip.Tag))
            End If

        Catch ex As Exception
            ' An error during checking is reported as one more broken rule instead of escaping as
            ' a different exception type.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, ex.Message, String.Empty, String.Empty)
        Finally
            ' Throwing from Finally means the caller always gets a FormVerificationException
            ' carrying every rule, including one added by the Catch above.
            If (mBrokenRules.Count > 0) Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
            lResourceManager = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' BindState must come before ViewControls, because selecting the owner's state by value needs
    ''' the state list already bound.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()
        'Data Binding Section
        txtFirstName.Focus()
        BindState()

        ViewControls(True)
    End Sub

    ''' <summary>
    ''' Passing False leaves the controls untouched; only True copies Owners(0) into them, and only
    ''' when an owner exists.
    ''' </summary>
    Private Sub ViewControls(ByVal flag As Boolean)
        If (flag = True) Then
            If (Not mVendorInfo Is Nothing) Then
                If Not mVendorInfo.Owners Is Nothing Then
                    If (mVendorInfo.Owners.Count > 0) Then

                        txtFirstName.Text = mVendorInfo.Owners(0).FirstName
                        txtMiddleName.Text = mVendorInfo.Owners(0).MiddleInitial
                        txtLastName.Text = mVendorInfo.Owners(0).LastName
                        txtSalutation.Text = mVendorInfo.Owners(0).Salutation
                        umeTelephone.Text = mVendorInfo.Owners(0).Telephone
                        umeSocialSecurityNumber.Text = mVendorInfo.Owners(0).SSN
                        txtMailingAddress.Text = mVendorInfo.Owners(0).Address1
                        txtMailingCity.Text = mVendorInfo.Owners(0).City

                        ' With no state code the combo stays at index -1 from BindState, so Verify
                        ' reports the state as missing.
                        If mVendorInfo.Owners(0).StateCode IsNot Nothing Then
                            cboMailingState.SelectedValue = mVendorInfo.Owners(0).StateCode
                        End If
                        umeZip.Text = mVendorInfo.Owners(0).ZipCode

                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads the state list from the local cache into the mailing-state combo and clears the
    ''' selection.
    ''' </summary>
    Private Sub BindState()
        Dim lDictionaryList As WIC.LocalCache.DictionaryListItems
        Try
            lDictionaryList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)

            With cboMailingState
                ' A fresh BindingContext gives this combo its own position in the list, so its
                ' selection is not tied to other controls bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = lDictionaryList
                ' Value and display both use ExternalID, so the code shown is the same code stored
                ' in the owner's StateCode.
                .ValueMember = "ExternalID"
                .DisplayMember = "ExternalID"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            ' Errors are reported through the host form, which must be a
            ' DRALENIA.BPDS.Windows.Forms.Form.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            lDictionaryList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for keys allowed in a street address: backspace, space, '#', '&amp;',
    ''' apostrophe (39), codes 44 to 57 (comma, hyphen, period, slash, digits) and letters; '@'
    ''' (64), for example, returns False.
    ''' </summary>
    Private Function IsMailingAddress(ByVal keyAscii As Integer) As Boolean
        Try
            Select Case keyAscii
                Case 8 ' Backspace 
                    Return True
                Case 32 'Space()
                    Return True
                Case 35 ' #
                    Return True
                Case 38 '&
                    Return True
                Case 39
                    Return True
                Case 44 To 57 ' , - . / 0 1 2 3 4 5 6 7 8 9 
                    Return True
                Case 65 To 90 ' Alphabets Capital letters
                    Return True
                Case 97 To 122 'Alphabets
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same rule as IsMailingAddress but without '#' and '&amp;'.
    ''' </summary>
    Private Function IsMailingCity(ByVal keyAscii As Integer) As Boolean

        Try
            Select Case keyAscii
                Case 8 ' Backspace
                    Return True
                Case 32 'Space()
                    Return True
                Case 39
                    Return True
                Case 44 To 57 ' , - . / 0 1 2 3 4 5 6 7 8 9 
                    Return True
                Case 65 To 90 ' Alphabets Capital letters
                    Return True
                Case 97 To 122 'Alphabets
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub txtSalutation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalutation.KeyPress
        ' Setting Handled to True discards the character, so a key is kept only when IsSpecialChar
        ' returns True for its code.
        e.Handled = Not (WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar)))
    End Sub

    Private Sub txtMailingAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingAddress.KeyPress
        ' Characters outside the set allowed by IsMailingAddress are dropped before they reach the
        ' text box.
        e.Handled = Not (IsMailingAddress(AscW(e.KeyChar)))
    End Sub

    Private Sub txtMailingCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingCity.KeyPress
        ' Characters outside the set allowed by IsMailingCity are dropped before they reach the
        ' text box.
        e.Handled = Not (IsMailingCity(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Pads a five-digit ZIP to nine digits when the field loses focus, for example 12345 becomes
    ''' 123450000, so Verify's 9-digit check passes. Any other length is left as typed.
    ''' </summary>
    Private Sub umeZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZip.Leave
        Me.Cursor = Cursors.WaitCursor

        Try

            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then

                Dim sb As New System.Text.StringBuilder()
                With sb
                    .Append(umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .Append("0000")
                End With
                umeZip.Text = sb.ToString()
                sb = Nothing
            End If

        Catch ex As Exception
            ' Errors go to the host form's handler, so the host form must be a
            ' DRALENIA.BPDS.Windows.Forms.Form.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ' Restores the cursor in Finally so the wait cursor is cleared even when padding
            ' fails.
            Me.Cursor = Cursors.Default
        End Try

    End Sub


#End Region 'End of Methods
End Class
