' Loads, filters, checks and saves a vendor's corporate business details. OnSetControlValues fills
' the fields from the shared mVendorInfo.Vendor, and OnGetControlValues writes the non-blank trade
' name, telephone, fax and email back to it. Verify checks the entries as a whole and raises any
' failures together in one FormVerificationException. KeyPress handlers screen keystrokes field by
' field, and leaving the zip box pads a five-digit zip to nine digits so it passes Verify's length
' check. Errors in the data and event handlers go to the parent form's HandleException, so the
' parent must be a DRALENIA.BPDS.Windows.Forms.Form.
#Region " Imports "

Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Windows.Common

#End Region

Public Class ctlCorporationBusiness
    Inherits AppWizUserControlBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region " Control Event Handlers "

    ''' <summary>
    ''' Copies only fields that hold something, so a blank field leaves the vendor's existing value
    ''' unchanged. The blank test trims, but the untrimmed text is what gets stored.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()

        Try

            'Trade Name
            If txtTradeName.Text.Trim <> String.Empty Then
                mVendorInfo.Vendor.TradeName = txtTradeName.Text
            End If

            'Telephone
            If umeTelephoneNo.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length Then
                ' Raw mode returns the typed digits without mask literals. The Length in the If is
                ' converted to Boolean, so any nonzero count, even one digit, triggers the copy.
                mVendorInfo.Vendor.Telephone = umeTelephoneNo.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            End If

            'FaxNumber
            If umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length Then
                mVendorInfo.Vendor.FaxNumber = umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            End If

            'Email
            If txtEmail.Text.Trim <> String.Empty Then
                mVendorInfo.Vendor.Email = txtEmail.Text
            End If

        Catch ex As Exception

            ' The parent form must derive from DRALENIA.BPDS.Windows.Forms.Form, or this cast
            ' fails.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' If mVendorInfo or its Vendor is Nothing, nothing is assigned and the fields keep whatever
    ''' they already show.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()

        Try

            If Not mVendorInfo Is Nothing AndAlso Not mVendorInfo.Vendor Is Nothing Then

                txtTradeName.Text = mVendorInfo.Vendor.TradeName

                umeTelephoneNo.Value = mVendorInfo.Vendor.Telephone

                umeFaxNumber.Value = mVendorInfo.Vendor.FaxNumber

                txtEmail.Text = mVendorInfo.Vendor.Email

            End If

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

#End Region

#Region " Overridable Methods "

    ''' <summary>
    ''' Checks every field before reporting, so the user sees all problems at once. Each rule
    ''' carries the field key ("TradeName", "Zip" and so on) as its last argument. Message 10032
    ''' fills "{Control Label}" and 10202 fills "{control label}". Replace is case-sensitive, so
    ''' each resource string must use the matching case for the label to appear.
    ''' </summary>
    Public Overrides Sub Verify()

        Dim objResourceManager As New ResourceManager()
        Dim objRules As New DRALENIA.BPDS.Rules

        Try

            If txtTradeName.Text.Trim = String.Empty Then
                objRules.Add(Rule.LevelTypeEnum.Business, objResourceManager.GetString(10032).Replace("{Control Label}", Me.lblTradeName.Text), "", "TradeName")
            End If

            If txtAddress1.Text.Trim = String.Empty Then
                objRules.Add(Rule.LevelTypeEnum.Business, objResourceManager.GetString(10032).Replace("{Control Label}", Me.lblVendorAddress.Text), "", "Address1")
            End If

            If txtCity.Text.Trim = String.Empty Then
                objRules.Add(Rule.LevelTypeEnum.Business, objResourceManager.GetString(10032).Replace("{Control Label}", Me.lblCity.Text), "", "City")
            End If

            ' An empty zip is reported as missing. The next check covers one that is present but
            ' short.
            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 0 Then
                objRules.Add(Rule.LevelTypeEnum.Business, objResourceManager.GetString(10032).Replace("{Control Label}", Me.lblZip.Text), "", "Zip")
            End If

            ' A zip with 1 to 8 raw digits is flagged. For example, "1234" fails. A five-digit
            ' "12345" normally reaches this check as nine digits, because umeZip_Leave pads it.
            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 _
            And umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9 Then
                objRules.Add(Rule.LevelTypeEnum.Business, objResourceManager.GetString(10202).Replace("{control label}", Me.lblZip.Text), "", "Zip")
            End If

            'Telephone
            If umeTelephoneNo.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 _
            And umeTelephoneNo.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                ' Telephone is optional: no digits passes, but 1 to 9 digits fail. For example,
                ' the seven digits "5551234" fail, while ten digits pass.
                objRules.Add(Rule.LevelTypeEnum.Business, objResourceManager.GetString(10202).Replace("{control label}", Me.lblTelephoneNo.Text), "", "TelephoneNo")
            End If

            'FaxNumber
            If umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 _
            And umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                objRules.Add(Rule.LevelTypeEnum.Business, objResourceManager.GetString(10202).Replace("{control label}", Me.lblFaxNumber.Text), "", "FaxNumber")
            End If

        Catch ex As Exception

            ' An unexpected error becomes a rule with no field key, so it is reported through the
            ' same verification exception.
            objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Business, ex.Message, "", "")

        Finally

            objResourceManager = Nothing

            ' Throwing here in Finally raises the collected rules after either the Try or the
            ' Catch has finished. With zero rules, Verify returns normally.
            If objRules.Count > 0 Then
                Throw New FormVerificationException(objRules)
            End If
            objRules = Nothing

        End Try

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Accepts backspace (Keys.Back, 8), space (Keys.Space, 32), apostrophe (39) and the range 44
    ''' to 46 (comma, dash, period). Every other code returns False.
    ''' </summary>
    Public Shared Function IsSpecialCharacters(ByVal keyAscii As Integer) As Boolean

        Dim blnReturn As Boolean
        Try

            Select Case keyAscii

                Case System.Windows.Forms.Keys.Back
                    blnReturn = True

                Case System.Windows.Forms.Keys.Space
                    blnReturn = True

                Case 39          'Single Quote Mark
                    blnReturn = True

                Case 44 To 46         'Comma , Dash , Period
                    blnReturn = True

                Case Else
                    blnReturn = False

            End Select

        Catch ex As Exception
            Throw ex

        End Try

        Return blnReturn

    End Function
#End Region

#Region " Control Event Handlers "

    Private Sub txtTradeName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTradeName.KeyPress
        ' Setting Handled to True discards the keystroke, so only characters that IsAlphaCharacter
        ' accepts reach the trade name box.
        e.Handled = Not WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))
    End Sub

    Private Sub txtAddress1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtAddress2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress2.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtTitle_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        ' Title, salutation, first name, last name and city take a character if either
        ' IsSpecialCharacters or IsAlphaCharacter accepts it. This lets names such as "O'Neil" or
        ' "St. Paul" be typed.
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtSalutation_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalutation.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtCity_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress
        e.Handled = Not (IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Allows at most one "@" in the email box. The current text is scanned only when the key
    ''' pressed is "@".
    ''' </summary>
    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress

        Dim sendeeemail As Boolean
        Dim email As Char

        Try

            If e.KeyChar = CChar("@") Then

                For Each email In txtEmail.Text.ToCharArray
                    If email.Equals(CChar("@")) Then
                        sendeeemail = True
                        Exit For
                    End If
                Next

            End If

            ' Without a prior "@", IsEmailCharacter decides. For example, typing "@" into "a@b"
            ' finds the existing "@", so the key is discarded.
            If Not sendeeemail Then
                e.Handled = Not WIC.Common.Utilities.IsEmailCharacter(AscW(e.KeyChar))
            Else
                e.Handled = True

            End If
        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try

    End Sub
    ''' <summary>
    ''' Pads exactly five raw digits with "0000", so "12345" becomes "123450000" and meets Verify's
    ''' nine-digit rule. Any other length is left unchanged and judged by Verify. The wait cursor is
    ''' restored in Finally even when an error occurs.
    ''' </summary>
    Private Sub umeZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZip.Leave

        Me.Cursor = Cursors.WaitCursor
        Try

            If Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then

                Dim stringBuilder As New System.Text.StringBuilder

                With stringBuilder
                    .Append(Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .Append("0000")
                End With

                ' The raw digits are assigned to Text, and the mask places them into its format.
                Me.umeZip.Text = stringBuilder.ToString

                stringBuilder = Nothing

            End If

        Catch ex As Exception

            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
