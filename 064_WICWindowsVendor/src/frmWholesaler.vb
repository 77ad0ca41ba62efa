' A dialog that adds a new wholesaler or edits an existing one, and saves it through the vendor
' service. On load it sets up help and the icon, then InitializeInterface fills the state list and
' either clears every field (add) or copies the Wholesaler's values in and selects its stored
' types (edit). When OK is clicked, Verify gathers every broken input rule and raises them
' together. Only if nothing is broken are the fields copied back, serialized to XML and sent to
' SaveWholesaler. The returned XML then replaces the Wholesaler property. Throughout, the types
' list box is read by position: the item at index N is the wholesaler type whose enum value is N +
' 1.
Imports WIC.LocalCache
Imports WIC.Vendor
Imports WIC.Common
Imports WIC.Windows.Common
#Region " Namespace Imports "
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents

#End Region

''' <summary>
''' ProgramMode, Wholesaler, WholesalerType, EditMode and ExecutableName are all read during the
''' Load event, so a caller must set them before showing the form.
''' </summary>
Public Class frmWholesaler
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Member Variables "
    Const AddWholesaler As String = "Add Wholesaler"
    Const EditWholesaler As String = "Edit Wholesaler"

    ''' <summary>
    ''' Nothing gives the enum's zero value. In add mode, any value other than None preselects that
    ''' type and later requires it to stay selected.
    ''' </summary>
    Private mWholesalerType As WholesalerTypeEnum = Nothing
    ''' <summary>
    ''' In edit mode the caller replaces this with the wholesaler being edited. After a successful
    ''' save it holds the object rebuilt from the service's reply.
    ''' </summary>
    Private mWholesaler As Wholesaler = New Wholesaler
    Private mProgramMode As FormModeTypeEnum = Nothing
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' These flags are set from the list selection in btnOK_Click, and are then passed to SaveWholesaler.
    ''' </summary>
    Private mGrocery As Boolean = False
    ''' <summary>
    ''' The WasSelected flags record the types stored for the wholesaler when the form opened.
    ''' GetWholesalerTypes sets them, in edit mode only, and Verify reads them to check a type that
    ''' was cleared.
    ''' </summary>
    Private mGroceryWasSelected As Boolean = False
    Private mPharmacy As Boolean = False
    Private mPharmacyWasSelected As Boolean = False
    Private mFormula As Boolean = False
    Private mFormulaWasSelected As Boolean = False
    Private mMilk As Boolean = False
    Private mMilkWasSelected As Boolean = False
    Private mExecutableName As String = ""
    ''' <summary>
    ''' Verify compares this value with the exact type names "Grocery", "Pharmacy", "Formula" and
    ''' "Milk". A match blocks that type from being cleared even when the service reports no linked
    ''' vendors.
    ''' </summary>
    Private mEditMode As String = "" 'used when editing a wholesaler that is currently associated with a vendor
#End Region

#Region " Properties "

    Public Property WholesalerType() As WholesalerTypeEnum
        Get
            Return mWholesalerType
        End Get
        Set(ByVal Value As WholesalerTypeEnum)
            mWholesalerType = Value
        End Set
    End Property

    Public Property Wholesaler() As Wholesaler
        Get
            Return mWholesaler
        End Get
        Set(ByVal Value As Wholesaler)
            mWholesaler = Value
        End Set
    End Property

    Public Property ProgramMode() As FormModeTypeEnum
        Get
            Return mProgramMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mProgramMode = Value
        End Set
    End Property

    Public Property Grocery() As Boolean
        Get
            Return mGrocery
        End Get
        Set(ByVal Value As Boolean)
            mGrocery = Value
        End Set
    End Property

    Public Property Pharmacy() As Boolean
        Get
            Return mPharmacy
        End Get
        Set(ByVal Value As Boolean)
            mPharmacy = Value
        End Set
    End Property

    Public Property Formula() As Boolean
        Get
            Return mFormula
        End Get
        Set(ByVal Value As Boolean)
            mFormula = Value
        End Set
    End Property

    Public Property Milk() As Boolean
        Get
            Return mMilk
        End Get
        Set(ByVal Value As Boolean)
            mMilk = Value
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

    Public Property EditMode() As String
        Get
            Return mEditMode
        End Get
        Set(ByVal Value As String)
            mEditMode = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Exceptions are rethrown to the Load handler. LoadState runs first so the state combo is
    ''' bound before edit mode sets its SelectedValue.
    ''' </summary>
    Public Sub InitializeInterface()
        Dim myTranslator As New Translator
        Dim IgnoreIsCard As Boolean = False

        Try

            LoadState()

            ' Any mode other than Add is treated as editing.
            If mProgramMode = FormModeTypeEnum.Add Then
                Me.Text = AddWholesaler
                ' The license fields start hidden here, even when the preset type is Formula.
                ' Within this form they only appear through GetWholesalerTypes or a click on the
                ' types list.
                txtLicenseNumber.Visible = False
                lblLicenseNumber.Visible = False
                txtAddress1.Text = ""
                txtAddress2.Text = ""
                txtCity.Text = ""
                txtContactFirstName.Text = ""
                txtContactLastName.Text = ""
                txtName.Text = ""
                umeTelephoneNumber.Text = ""
                umeZip.Text = ""
                cboState.SelectedIndex = -1
                txtContactSalutation.Text = ""
                txtContactTitle.Text = ""

                If WholesalerType <> WholesalerTypeEnum.None Then
                    ' The enum value minus one is the list index. For example, a preset type with
                    ' value 1 selects item 0.
                    lbWholesalerTypes.SetSelected(WholesalerType - 1, True)
                End If

            Else
                Me.Text = EditWholesaler
                txtAddress1.Text = mWholesaler.Address1
                txtAddress2.Text = mWholesaler.Address2
                txtCity.Text = mWholesaler.City
                txtContactFirstName.Text = mWholesaler.ContactFirstName
                txtContactLastName.Text = mWholesaler.ContactLastName
                txtName.Text = mWholesaler.Name
                umeTelephoneNumber.Text = mWholesaler.Telephone
                umeZip.Text = mWholesaler.ZipCode
                ' This matches against the combo's ValueMember, ExternalID. If the code is not in
                ' the list, the combo is left with no state and Verify will report it.
                cboState.SelectedValue = mWholesaler.StateCode
                txtLicenseNumber.Text = mWholesaler.LicenseNumber
                txtContactSalutation.Text = mWholesaler.ContactSalutation
                txtContactTitle.Text = mWholesaler.ContactTitle

                GetWholesalerTypes()
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Runs only in edit mode. It selects each stored type in the list, notes which ones were
    ''' originally selected, and shows the license fields when Formula is among them. Selections
    ''' already in the list are kept, so the list reflects the stored types only if it starts empty.
    ''' </summary>
    Public Sub GetWholesalerTypes()
        Dim WholesalerTypes As New DataSet
        Dim aRow As DataRow
        Dim ListIndex As Integer

        WholesalerTypes = ServiceAgents.ServiceInstance.VendorServices().GetWholesalerTypesForWholesaler(mWholesaler.WholesalerId)

        ' A null DataSet or an empty first table leaves the list untouched and every WasSelected
        ' flag false.
        If WholesalerTypes IsNot Nothing Then
            If WholesalerTypes.Tables(0).Rows.Count > 0 Then
                For Each aRow In WholesalerTypes.Tables(0).Rows
                    ' Stored type values are 1-based. A row holding 3 gives index 2, which sets
                    ' mFormulaWasSelected through the case below.
                    ListIndex = aRow("WholesalerType") - 1

                    lbWholesalerTypes.SetSelected(ListIndex, True)

                    Select Case ListIndex
                        Case 0
                            mGroceryWasSelected = True
                        Case 1
                            mPharmacyWasSelected = True
                        Case 2
                            mFormulaWasSelected = True
                        Case 3
                            mMilkWasSelected = True
                    End Select

                    If aRow("WholesalerType") = WholesalerTypeEnum.Formula Then
                        txtLicenseNumber.Visible = True
                        lblLicenseNumber.Visible = True
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every check runs, even after one fails, so the user sees all problems at once. Nothing is
    ''' returned: the rules leave through the exception raised in Finally.
    ''' </summary>
    Private Sub Verify()
        Dim rm As New ResourceManager
        Dim rules As New DRALENIA.BPDS.Rules


        Try
            If txtName.Text.Trim() = String.Empty Then
                ' Each message takes its resource text and puts the label's current caption in
                ' place of the "{Control Label}" placeholder.
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblName.Text), "", "Name")
            End If
            If txtAddress1.Text.Trim() = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblAddress.Text), "", "Address1")
            End If
            If txtCity.Text.Trim() = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblCity.Text), "", "City")
            End If

            ' Raw mode leaves out the mask's literal and prompt characters, so only typed
            ' characters are counted. For example, six typed digits give a length of 6, which is
            ' below 10, so resource 10202 is used instead of 10032.
            If umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblTelephoneNumber.Text), "", "TelephoneNumber")
            ElseIf umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                ' This message's placeholder is lower-case "{control label}", unlike the other
                ' messages.
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10202).Replace("{control label}", lblTelephoneNumber.Text), "", "TelephoneNumber")

            End If

            If cboState.SelectedIndex = -1 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10041).Replace("{Control Label}", lblState.Text), "", "State")
            End If
            ' An empty zip gets the required-field message. A non-empty zip that the masked
            ' control itself rejects gets the invalid-value message instead.
            If umeZip.Text.Trim().Length = 0 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblZIP.Text), "", "Zip")
            ElseIf Not umeZip.IsValid() Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10202).Replace("{control label}", lblZIP.Text), "", "Zip")
            End If
            ' At least one wholesaler type must be selected.
            If Me.lbWholesalerTypes.SelectedItems.Count = 0 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10603).Replace("{0}", Me.LblWholesalerType.Text), "", "Type")
            Else
                Dim selectedItem As String

                Dim selectedGrocery As Boolean = False
                Dim selectedPharmacy As Boolean = False
                Dim selectedFormula As Boolean = False
                Dim selectedMilk As Boolean = False

                ' Each item is read as a String and matched by its exact text, so an item with any
                ' other caption sets none of the four flags.
                For Each selectedItem In Me.lbWholesalerTypes.SelectedItems
                    Select Case selectedItem
                        Case "Grocery"
                            selectedGrocery = True
                        Case "Pharmacy"
                            selectedPharmacy = True
                        Case "Formula"
                            selectedFormula = True
                        Case "Milk"
                            selectedMilk = True
                    End Select
                Next

                ' In add mode, the only type rule is that the preset WholesalerType stays
                ' selected. With None preset, any selection passes.
                If Me.ProgramMode = FormModeTypeEnum.Add Then
                    If Not (Me.WholesalerType = WholesalerTypeEnum.None) Then
                        Dim errMsg As String

                        errMsg = "You are adding a {0} wholesaler. {0} must remain selected as a Wholesaler Type."

                        Select Case Me.WholesalerType
                            Case WholesalerTypeEnum.Grocery
                                If Not (selectedGrocery = True) Then _
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errMsg.Replace("{0}", "Grocery"), "", "Type")
                            Case WholesalerTypeEnum.Pharmacy
                                If Not (selectedPharmacy = True) Then _
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errMsg.Replace("{0}", "Pharmacy"), "", "Type")
                            Case WholesalerTypeEnum.Formula
                                If Not (selectedFormula = True) Then _
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errMsg.Replace("{0}", "Formula"), "", "Type")
                            Case WholesalerTypeEnum.Milk
                                If Not (selectedMilk = True) Then _
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errMsg.Replace("{0}", "Milk"), "", "Type")
                        End Select
                    End If
                Else
                    ' In edit mode, a type that was stored at open and is now cleared is checked
                    ' with the service. Types that were never stored, or are still selected, need
                    ' no call.
                    Dim relatedVendors As New DataSet
                    Dim errorMessage As String

                    errorMessage = ("The wholesaler is in use as a {0} wholesaler. " + _
                                        "{0} must remain selected as a Wholesaler Type.")

                    ' Example: the wholesaler opened as Grocery and Milk, and the user clears
                    ' Milk. The Grocery block is skipped. The Milk block asks for vendors linked
                    ' by Milk, and the error is added if any rows return or EditMode is "Milk".
                    If mGroceryWasSelected Then
                        If Not (selectedGrocery = True) Then
                            relatedVendors = ServiceAgents.ServiceInstance.VendorServices().GetVendorsForWholesalerByType(WholesalerTypeEnum.Grocery, _
                                                                                                            mWholesaler.WholesalerId)
                            If relatedVendors.Tables(0).Rows.Count > 0 Or _
                            Me.EditMode = "Grocery" Then
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorMessage.Replace("{0}", "Grocery"), "", "Type")
                            End If
                        End If
                    End If

                    If mPharmacyWasSelected Then
                        If Not (selectedPharmacy = True) Then
                            relatedVendors = ServiceAgents.ServiceInstance.VendorServices().GetVendorsForWholesalerByType(WholesalerTypeEnum.Pharmacy, _
                                                                                                            mWholesaler.WholesalerId)
                            If relatedVendors.Tables(0).Rows.Count > 0 Or _
                            Me.EditMode = "Pharmacy" Then
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorMessage.Replace("{0}", "Pharmacy"), "", "Type")
                            End If
                        End If
                    End If

                    If mFormulaWasSelected Then
                        If Not (selectedFormula = True) Then
                            relatedVendors = ServiceAgents.ServiceInstance.VendorServices().GetVendorsForWholesalerByType(WholesalerTypeEnum.Formula, _
                                                                                                            mWholesaler.WholesalerId)
                            If relatedVendors.Tables(0).Rows.Count > 0 Or _
                            Me.EditMode = "Formula" Then
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorMessage.Replace("{0}", "Formula"), "", "Type")
                            End If
                        End If
                    End If

                    If mMilkWasSelected Then
                        If Not (selectedMilk = True) Then
                            relatedVendors = ServiceAgents.ServiceInstance.VendorServices().GetVendorsForWholesalerByType(WholesalerTypeEnum.Milk, _
                                                                                                            mWholesaler.WholesalerId)
                            If relatedVendors.Tables(0).Rows.Count > 0 Or _
                            Me.EditMode = "Milk" Then
                                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorMessage.Replace("{0}", "Milk"), "", "Type")
                            End If
                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            ' Any failure during the checks, including a service call, becomes one more error rule
            ' carrying the exception message, so it reaches the caller through the same
            ' verification exception.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            rm = Nothing
            ' The throw sits in Finally so that it also runs after the Catch above. The caller
            ' gets a single FormVerificationException holding every broken rule.
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            rules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the state combo to the State dictionary list, showing and storing ExternalID. A
    ''' failure is reported here and not rethrown, so the rest of InitializeInterface still runs.
    ''' </summary>
    Private Sub LoadState()
        Dim stateList As New DictionaryListItems
        Try
            stateList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.State, False, False)
            ' An empty list leaves the combo unbound, so no state can be chosen and Verify always
            ' reports the State rule.
            If stateList.Count > 0 Then
                With Me.cboState
                    ' A fresh BindingContext gives the combo its own position in the list, apart
                    ' from other controls bound to the same data.
                    .BindingContext = New BindingContext
                    .DataSource = stateList
                    .ValueMember = "ExternalID"
                    .DisplayMember = "ExternalID"
                    ' Starts with no state chosen. Add mode relies on this, and edit mode then
                    ' sets SelectedValue.
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            stateList = Nothing
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' The help file is found in a help folder next to the application's base directory, and the
    ''' choice depends on ExecutableName. InitializeInterface runs last, so the properties set by
    ''' the caller are in place by then.
    ''' </summary>
    Private Sub frmPrimaryGroceryWholesaler_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Me.Load

        ' Set up the help provider for this instance of the form

        If ExecutableName = "RefUtil" Then
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Else
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        End If

        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "34900")

        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Vendor)

        Me.InitializeInterface()
    End Sub

    ''' <summary>
    ''' Verify runs first and throws when any rule is broken. In that case nothing is copied or
    ''' saved, control passes to HandleException, and DialogResult is not set to OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim myWholesalerXML As String = String.Empty
        Dim myTranslator As New Translator()
        Dim resultsWholesalerXML As String = String.Empty

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Verify builds its own rule list, so clearing this one has no effect on the checks
            ' below.
            Me.mBrokenRules.Clear()
            Verify()

            ' The raw telephone digits are stored without mask characters, while the zip below is
            ' stored as its displayed text.
            If umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 Then
                mWholesaler.Telephone = umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            End If

            If umeZip.Text.Length > 0 Then
                mWholesaler.ZipCode = umeZip.Text
            End If

            With mWholesaler
                .ContactTitle = txtContactTitle.Text
                .ContactSalutation = txtContactSalutation.Text
                .ContactLastName = txtContactLastName.Text
                .ContactFirstName = txtContactFirstName.Text
                .Address1 = txtAddress1.Text
                .Address2 = txtAddress2.Text
                .City = txtCity.Text
                .StateCode = cboState.SelectedValue
                .Name = txtName.Text
                ' The license number is copied even while its field is hidden, so any text typed
                ' before Formula was deselected is still sent.
                .LicenseNumber = txtLicenseNumber.Text
            End With

            ' Each flag reads the list item at the enum value minus one, and so reflects the final
            ' selection rather than what was stored at open.
            mGrocery = Me.lbWholesalerTypes.GetSelected(WholesalerTypeEnum.Grocery - 1)

            mPharmacy = Me.lbWholesalerTypes.GetSelected(WholesalerTypeEnum.Pharmacy - 1)

            mFormula = Me.lbWholesalerTypes.GetSelected(WholesalerTypeEnum.Formula - 1)

            mMilk = Me.lbWholesalerTypes.GetSelected(WholesalerTypeEnum.Milk - 1)

            ' The translator fills myWholesalerXML through its second argument.
            myTranslator.toXML(mWholesaler, myWholesalerXML)

            ' The service takes the flags in the order Formula, Grocery, Milk, Pharmacy, which
            ' differs from their field order. Keep this order when editing the call.
            resultsWholesalerXML = ServiceAgents.ServiceInstance.VendorServices().SaveWholesaler(myWholesalerXML, _
                                                                                    Me.Formula, _
                                                                                    Me.Grocery, _
                                                                                    Me.Milk, _
                                                                                    Me.Pharmacy)

            ' The property is replaced by a fresh object filled from the reply XML, so the caller
            ' sees the wholesaler as the service returned it, not the object that was edited.
            Wholesaler = New Wholesaler
            myTranslator.fromXML(resultsWholesalerXML, Wholesaler)

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtAddress1_KeyPress(
    ByVal sender As System.Object,
    ByVal e As System.Windows.Forms.KeyPressEventArgs) _
     Handles txtAddress1.KeyPress
        Try
            ' Setting Handled to true drops the key, so only characters that the address rule
            ' accepts reach the text box. The same pattern is used for the second address line,
            ' with the city rule for the city and the name rule for the contact fields.
            e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub txtAddress2_KeyPress(
     ByVal sender As System.Object,
     ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles txtAddress2.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub txtCity_KeyPress(
     ByVal sender As System.Object,
     ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles txtCity.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsCityValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub txtContactTitle_KeyPress(
     ByVal sender As System.Object,
     ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles txtContactTitle.KeyPress
        ' Unlike the other key handlers, the title and salutation handlers have no Try block, so
        ' an exception from the name check is not handled here.
        e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtContactSalutation_KeyPress(
     ByVal sender As System.Object,
     ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles txtContactSalutation.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtContactFirstName_KeyPress(
     ByVal sender As System.Object,
     ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles txtContactFirstName.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub txtContactLastName_KeyPress(
     ByVal sender As System.Object,
     ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles txtContactLastName.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the license fields only while Formula, at index Formula minus one, is selected. Hiding
    ''' them does not clear txtLicenseNumber.
    ''' </summary>
    Private Sub lbWholesalerTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbWholesalerTypes.Click

        If Me.lbWholesalerTypes.GetSelected(WholesalerTypeEnum.Formula - 1) Then
            txtLicenseNumber.Visible = True
            lblLicenseNumber.Visible = True
        Else
            txtLicenseNumber.Visible = False
            lblLicenseNumber.Visible = False
        End If
    End Sub
#End Region


End Class
