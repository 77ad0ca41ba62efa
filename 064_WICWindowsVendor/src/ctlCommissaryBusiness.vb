' Provides a wizard step for a vendor's business details: it loads trade name, telephone, fax and
' email from mVendorInfo.Vendor, filters keystrokes in several text boxes, pads the ZIP, and
' validates required fields and lengths. OnSetControlValues first binds the state list and then
' fills the fields. The user edits, and Verify gathers broken rules and throws them as one
' FormVerificationException. OnGetControlValues writes four values back to mVendorInfo.Vendor, but
' only in MasterAddWizard mode. State shared across these calls lives in mVendorInfo, mWizardMode
' and mBrokenRules.
Option Explicit On 
Option Strict On

Imports WIC.LocalCache
Imports WIC.Common
Imports DRALENIA.BPDS
Imports System.Text

Partial Public Class ctlCommissaryBusiness
    Inherits AppWizUserControlBase

    Private mUtil As WIC.Common.Utilities
#Region "IsSpecialChar"
    ''' <summary>
    ''' True means the key is allowed: backspace (8), space (32), '#' (35), '&amp;' (38), apostrophe
    ''' (39), 44 to 57 (comma, hyphen, period, slash and digits), and A to Z and a to z. Any other
    ''' code returns False, so the address KeyPress handlers block it; '@' (64), for example, is
    ''' rejected.
    ''' </summary>
    Private Function IsSpecialChar(ByVal keyAscii As Integer) As Boolean
        Try
            Select Case keyAscii
                Case 8, 32, 35, 39, 44 To 57, 65 To 90, 97 To 122, 38
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function
#End Region
#Region "BindState"
    ''' <summary>
    ''' Loads the state dictionary into cboMailingState, using ExternalID as both stored value and
    ''' shown text. Errors go to the parent form's handler.
    ''' </summary>
    Private Sub BindState()
        Dim StatesData As DictionaryListItems
        Try
            StatesData = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.State, False, False)
            With cboMailingState
                ' A fresh BindingContext keeps this combo's current position separate from any
                ' other control bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = StatesData
                .ValueMember = "ExternalID"
                .DisplayMember = "ExternalID"
                ' With an index of -1, no state is preselected after binding.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            StatesData = Nothing
        End Try
    End Sub 'BindState
#End Region
#Region "SetValues"


#Region "OnGetControlValues"
    ''' <summary>
    ''' Raw mask mode returns only the typed characters without mask literals, so "(555) 123-4567"
    ''' is stored as "5551234567". Email is trimmed, but the trade name is not. In any other wizard
    ''' mode, or when mVendorInfo is Nothing, nothing is written back.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()
        If mWizardMode = WIC.Windows.Common.FormModeTypeEnum.MasterAddWizard AndAlso Not mVendorInfo Is Nothing Then
            mVendorInfo.Vendor.TradeName = Me.txtTradeNameofBusiness.Text
            mVendorInfo.Vendor.Telephone = Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            mVendorInfo.Vendor.FaxNumber = Me.umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            mVendorInfo.Vendor.Email = Me.txtEmail.Text.Trim
        End If
    End Sub
#End Region
#Region "OnSetControlValues"
    ''' <summary>
    ''' BindState runs on every call, so the state list is rebuilt each time values are set.
    ''' ViewControls never reads its flag, so Add and MasterAddWizard load the same fields, and any
    ''' other mode loads none.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()
        Call BindState()
        If mWizardMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
            Call ViewControls(True)
        ElseIf mWizardMode = WIC.Windows.Common.FormModeTypeEnum.MasterAddWizard Then
            Call ViewControls(False)
        End If
    End Sub
#End Region
#Region "ViewControls"
    Private Sub ViewControls(ByVal flag As Boolean)
        Dim localData As New LocalReferenceData


        Try
            ' When either object is Nothing, the boxes keep whatever text they already hold.
            If Not mVendorInfo Is Nothing AndAlso Not mVendorInfo.Vendor Is Nothing Then

                Me.txtTradeNameofBusiness.Text = mVendorInfo.Vendor.TradeName
                Me.umeTelephone.Text = mVendorInfo.Vendor.Telephone
                Me.umeFaxNumber.Text = mVendorInfo.Vendor.FaxNumber
                Me.umeTelephone.Text = mVendorInfo.Vendor.Telephone
                Me.umeFaxNumber.Text = mVendorInfo.Vendor.FaxNumber
                Me.txtEmail.Text = mVendorInfo.Vendor.Email

            End If
        Catch ex As System.Exception
            ' Errors go to the parent form's handler. This cast assumes the control is hosted on a
            ' DRALENIA.BPDS form.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            localData = Nothing
        End Try
    End Sub
#End Region
#End Region
#Region "Verify"

    ''' <summary>
    ''' Reused across calls; Verify clears it first so rules from an earlier run do not carry over.
    ''' </summary>
    Dim mBrokenRules As New Rules
    ''' <summary>
    ''' Required fields are trade name, agent first and last name, first address line, ZIP and city;
    ''' each empty one adds message 10032 with the label text replacing "{Control Label}". The
    ''' control's Tag goes with each rule so it can be tied back to its field.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim resourceMgr As New WIC.Common.ResourceManager

        Try
            mBrokenRules.Clear()

            'Verification for Trade of Name'
            If Me.txtTradeNameofBusiness.Text.Trim = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblTradeNameofBusiness.Text), "", CStr(Me.txtTradeNameofBusiness.Tag))
            End If

            'Verification for First Name Agent'
            If Me.txtAgentFirstName.Text.Trim = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblAgentFirstName.Text), "", CStr(Me.txtAgentFirstName.Tag))
            End If

            'Verification for Last Agent'
            If Me.txtAgentLastName.Text.Trim = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblAgentLastName.Text), "", CStr(Me.txtAgentLastName.Tag))
            End If

            'Verification for Mailing Address'
            If Me.txtMailingAddress1.Text.Trim = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblMailingAddress.Text), "", CStr(Me.txtMailingAddress1.Tag))
            End If

            'Verification for Mailing ZIP'
            If Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblMailingZIP.Text), "", CStr(Me.umeZip.Tag))
            End If

            'Verification of Mailing City'
            If Me.txtMailingCity.Text.Trim = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblMailingCity.Text), "", CStr(Me.txtMailingCity.Tag))
            End If

            ' Telephone and fax may be empty, but if filled they need at least 10 raw characters;
            ' "555123" (6) adds message 10202. That message uses the lowercase "{control label}"
            ' placeholder.
            If Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then

                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10202D).Replace("{control label}", Me.lblTelephoneNumber.Text), "", CStr(Me.umeTelephone.Tag))
            End If
            If Me.umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And Me.umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then

                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10202D).Replace("{control label}", Me.lblFaxNumber.Text), "", CStr(Me.umeFaxNumber.Tag))
            End If
            ' ZIP needs 9 raw characters once filled. A five-digit ZIP normally passes because
            ' umeZip_Leave pads it, but seven digits still fails. An empty ZIP only triggers the
            ' required-field rule above.
            If Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resourceMgr.GetString(10202D).Replace("{control label}", Me.lblMailingZIP.Text), "", CStr(Me.umeZip.Tag))

            End If
        Catch ex As System.Exception
            ' An unexpected exception becomes one more rule, and any rules already added are kept.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resourceMgr = Nothing
            ' Because this check sits in Finally, Verify ends by throwing whenever any rule is
            ' broken, so callers learn of failures only through the exception.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

#End Region
#Region "Form Events"

    ''' <summary>
    ''' The Try block is empty, so loading does no work beyond switching the wait cursor on and off.
    ''' </summary>
    Private Sub ctlCommissaryBusiness_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As System.Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region
    ''' <summary>
    ''' A second '@' is refused: when '@' is typed and the text already has one, such as "ab@c", the
    ''' key is marked handled. Every other key, including a first '@', is judged by
    ''' Utilities.IsEmailCharacter.
    ''' </summary>
    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress
        Try
            Dim EmailFlag As Boolean
            If e.KeyChar = "@"c Then

                For Each ch As Char In Me.txtEmail.Text.ToCharArray
                    If ch = "@"c Then
                        EmailFlag = True
                        Exit For
                    End If
                Next

            End If
            If Not EmailFlag Then
                e.Handled = Not WIC.Common.Utilities.IsEmailCharacter(AscW(e.KeyChar))

            Else
                e.Handled = True
            End If

        Catch ex As System.Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Both address lines use this control's own IsSpecialChar, so only the characters it lists can
    ''' be typed.
    ''' </summary>
    Private Sub txtMailingAddress1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingAddress1.KeyPress
        e.Handled = Not IsSpecialChar(AscW(e.KeyChar))


    End Sub

    Private Sub txtMailingAddress2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingAddress2.KeyPress


        e.Handled = Not IsSpecialChar(AscW(e.KeyChar))


    End Sub

    ''' <summary>
    ''' City, title and salutation boxes call the shared Utilities.IsSpecialChar instead, so their
    ''' allowed keys follow that method rather than the local list.
    ''' </summary>
    Private Sub txtMailingCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingCity.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar))

    End Sub

    Private Sub txtContactTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactTitle.KeyPress

        e.Handled = Not WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar))

    End Sub

    Private Sub txtContactSalutation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactSalutation.KeyPress

        e.Handled = Not WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar))

    End Sub

    Private Sub txtAgentTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAgentTitle.KeyPress

        e.Handled = Not WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar))

    End Sub

    Private Sub txtAgentSalutation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAgentSalutation.KeyPress

        e.Handled = Not WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' When the raw ZIP is exactly five characters on leaving, "0000" is appended, so "12345"
    ''' becomes "123450000" and meets the nine-character check in Verify. Any other length is left
    ''' as typed.
    ''' </summary>
    Private Sub umeZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZip.Leave
        Me.Cursor = Cursors.WaitCursor
        Dim sBuilder As StringBuilder
        Try
            If Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                sBuilder = New StringBuilder()
                With sBuilder
                    .Append(umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .Append("0000")
                End With
                Me.umeZip.Text = sBuilder.ToString
                sBuilder = Nothing
            End If


        Catch ex As System.Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
