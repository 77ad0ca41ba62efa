' Gathers and edits the sole ownership business details of a vendor inside the vendor wizard:
' trade name, federal ID, phone, fax, email, residence and mailing addresses. OnSetControlValues
' first fills the two state lists and then copies the non-empty fields of the shared
' mVendorInfo.Vendor into the boxes, while OnGetControlValues copies the boxes back, in Insert
' mode only. The state, county and city combos cascade: choosing a state reloads the counties, and
' choosing a county reloads the cities, all read from the local reference cache. Verify collects
' every failed check into a rule set and throws it as one FormVerificationException. Key press
' handlers filter what may be typed, and leaving a zip box pads a five digit zip to nine.
Imports DRALENIA.BPDS.DataAccess
Imports System.Text

Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Utilities


Public Class ctlSoleOwnershipBusiness


    '************************************************************************************
    'Form Name:	    ctlSoleOwnershipBusiness                                          
    'Description:	This usercontrol is used to display Sole Ownership Business     
    '               information. This is grouped within the Grouping Vendor          
    '               Information. This usercontrol will be used for Pulling Vendor Existing
    '               Vendor Information as well as Insert new Vendor Information in    
    '               Wizard Screen.                                                
    '************************************************************************************


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Runs only when the wizard is in Insert mode; in any other mode the vendor object is left
    ''' untouched. A box that is blank (after trimming) or has no raw digits leaves the vendor's
    ''' existing value in place rather than clearing it. Masked boxes are read in Raw mode so only
    ''' the typed characters are stored, without the mask's literals. Trade name and email are
    ''' stored as typed, untrimmed, even though the test trims them.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()
        Try
            If Me.WizardMode = WIC.Windows.Common.FormModeTypeEnum.Insert Then

                If txtTradeName.Text.Trim <> String.Empty Then
                    mVendorInfo.Vendor.TradeName = txtTradeName.Text
                End If

                If umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 Then
                    mVendorInfo.Vendor.FederalTaxNumber = umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                End If

                If umeTelephoneNo.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 Then
                    mVendorInfo.Vendor.Telephone = umeTelephoneNo.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                End If

                If umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 Then
                    mVendorInfo.Vendor.FaxNumber = umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                End If

                If txtEmail.Text.Trim <> String.Empty Then
                    mVendorInfo.Vendor.Email = txtEmail.Text
                End If

            End If

        Catch ex As Exception
            ' Any failure is passed to the hosting form's handler, which assumes the parent form
            ' is a DRALENIA.BPDS.Windows.Forms.Form; the method then returns normally.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text) 'Calling form level Exception Handler when an error occurs
        End Try

    End Sub

    ''' <summary>
    ''' The state lists must be bound before the vendor values are shown; both loaders leave the
    ''' selection at -1, so neither state combo is set from the vendor here.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()
        Try

            ' LoadState detaches cboState's change handler while binding, so this load does not
            ' cascade into a county or city reload.
            LoadState()
            LoadMailingState()


            '---------------------------------------------------------------------------------------
            ' Populate the control values with persisted value from mvendor object
            '---------------------------------------------------------------------------------------
            If Not mVendorInfo Is Nothing Then
                ' A vendor field equal to the empty string is skipped, so whatever the box already
                ' holds stays on screen.
                If Not mVendorInfo.Vendor Is Nothing Then
                    If mVendorInfo.Vendor.TradeName <> String.Empty Then
                        txtTradeName.Text = mVendorInfo.Vendor.TradeName
                    End If
                    If mVendorInfo.Vendor.FederalTaxNumber <> String.Empty Then
                        umeFederalID.Text = mVendorInfo.Vendor.FederalTaxNumber
                    End If
                    If mVendorInfo.Vendor.Telephone <> String.Empty Then
                        ' Phone and fax are assigned through Value, while the federal ID goes
                        ' through Text; either way the stored raw digits are laid into the mask.
                        umeTelephoneNo.Value = mVendorInfo.Vendor.Telephone
                    End If
                    If mVendorInfo.Vendor.FaxNumber <> String.Empty Then
                        umeFaxNumber.Value = mVendorInfo.Vendor.FaxNumber
                    End If
                    If mVendorInfo.Vendor.Email <> String.Empty Then
                        txtEmail.Text = mVendorInfo.Vendor.Email
                    End If

                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text) 'Calling form level Exception Handler when an error occurs
        End Try
    End Sub

    ''' <summary>
    ''' Every check runs in turn and adds a Severe rule for each failure, keyed by a field name such
    ''' as "Zip", so one call can report many problems at once. Nothing is thrown from the checks
    ''' themselves; the Finally block throws a FormVerificationException holding all rules when at
    ''' least one was added, after moving focus to this control. Returning without an exception
    ''' means the control passed verification.
    ''' </summary>
    Public Overrides Sub Verify()
        Const DATA_REQUIRED_MESSAGE As Integer = 10032 'Data Required Message Number
        Const INVALID_SELECTION_MESSAGE As Integer = 10122 'Invalid Selection Message Number
        Const DATA_INVALID_MESSAGE As Integer = 10202 'Data Invalid Message Number
        Dim stringManaager As New WIC.Common.ResourceManager
        Dim rules As New DRALENIA.BPDS.Rules


        Try

            '---------------------------------------------------------------------------------------
            ' Check for data validity
            '---------------------------------------------------------------------------------------

            If txtTradeName.Text.Trim = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_REQUIRED_MESSAGE).Replace("{Control Label}", lblTradeName.Text), String.Empty, "TradeName")
            End If
            ' The federal ID is required only when the vendor's StoreTypeId is anything other than
            ' 11; with 11 both this check and the length check below are skipped. This reads
            ' mVendorInfo.Vendor, so a missing vendor object raises an error that the Catch turns
            ' into a rule.
            If mVendorInfo.Vendor.StoreTypeId <> 11 _
            AndAlso umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 0 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_REQUIRED_MESSAGE).Replace("{Control Label}", lblFederalID.Text), String.Empty, "FederalID")
            End If

            If txtAddress1.Text.Trim = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_REQUIRED_MESSAGE).Replace("{Control Label}", lblVendorAddress.Text), String.Empty, "Address1")
            End If

            ' An empty residence zip is reported here as required; a zip that is partly filled is
            ' reported by the length check further down, so one box never gets both messages.
            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 0 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_REQUIRED_MESSAGE).Replace("{Control Label}", lblZip.Text), String.Empty, "Zip")
            End If
            If txtMailingAddress1.Text.Trim = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_REQUIRED_MESSAGE).Replace("{Control Label}", lblMailAddr.Text), String.Empty, "MailingAddress1")
            End If
            If txtMailingCity.Text.Trim = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_REQUIRED_MESSAGE).Replace("{Control Label}", lblMailingCity.Text), String.Empty, "MailingCity")
            End If
            If cboMailingState.SelectedIndex = -1 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_REQUIRED_MESSAGE).Replace("{Control Label}", lblMailingState.Text), String.Empty, "MailingState")
            End If
            If umeMailingZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 0 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_REQUIRED_MESSAGE).Replace("{Control Label}", lblMailingZip.Text), String.Empty, "MailingZip")
            End If

            ' The three combos report an invalid selection message instead of the required one;
            ' SelectedIndex -1 is the value the loaders leave after rebinding, so a state change
            ' with no new county chosen fails here.
            If cboState.SelectedIndex = -1 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(INVALID_SELECTION_MESSAGE).Replace("{Control Label}", lblState.Text), String.Empty, "State")
            End If
            If cboCounty.SelectedIndex = -1 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(INVALID_SELECTION_MESSAGE).Replace("{Control Label}", lblCounty.Text), String.Empty, "County")
            End If
            If cboCity.SelectedIndex = -1 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(INVALID_SELECTION_MESSAGE).Replace("{Control Label}", lblCity.Text), String.Empty, "City")
            End If

            ' A federal ID is valid at nine raw digits; for example "12345" (length 5) is reported
            ' invalid, while an empty box was already reported as required above.
            If mVendorInfo.Vendor.StoreTypeId <> 11 _
             AndAlso (umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And umeFederalID.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9) Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_INVALID_MESSAGE).Replace("{control label}", lblFederalID.Text), String.Empty, "FederalID")
            End If

            ' The telephone number is optional, but once anything is entered it needs at least ten
            ' raw digits; "555123" fails, an empty box passes.
            If (umeTelephoneNo.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And umeTelephoneNo.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10) Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_INVALID_MESSAGE).Replace("{control label}", lblTelephoneNo.Text), String.Empty, "TelephoneNo")
            End If

            ' Fax works like the telephone check: blank passes, and any entry shorter than ten raw
            ' digits is invalid.
            If umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length <> 0 Then
                If (umeFaxNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10) Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_INVALID_MESSAGE).Replace("{control label}", lblFaxNumber.Text), String.Empty, "FaxNumber")
                End If
            End If

            ' Both zips need nine raw digits; the Leave handler pads a five digit entry such as
            ' "12345" to "123450000", so only lengths 1 to 4 and 6 to 8 normally reach this rule.
            If (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9) Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_INVALID_MESSAGE).Replace("{control label}", lblZip.Text), String.Empty, "Zip")
            End If

            If (umeMailingZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 0 And umeMailingZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9) Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, stringManaager.GetString(DATA_INVALID_MESSAGE).Replace("{control label}", lblMailingZip.Text), String.Empty, "MailingZip")
            End If

        Catch ex As Exception
            ' An unexpected error during the checks becomes one more Severe rule carrying the
            ' exception text, so the caller still receives a FormVerificationException rather than
            ' a raw exception.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, ex.Message, String.Empty, String.Empty)

        Finally
            stringManaager = Nothing

            ' Throwing from Finally means the verification exception replaces any other outcome of
            ' the Try block.
            If rules.Count > 0 Then
                Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            rules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboCounty with the counties of the state shown in cboState. The full county table is
    ''' read from the local reference cache and then narrowed by a StateCode filter equal to
    ''' cboState.Text, which is the state's ExternalID because that is the combo's display member.
    ''' </summary>
    Private Sub LoadCounty()
        'Description: Purpose is to Load the County list
        Dim county As New Counties
        Try
            Dim countyFilters As Filters
            Dim countyList As Counties
            Dim localRefData As LocalCache.LocalReferenceData
            Try
                ' Detaching the handler keeps the rebinding below, and its reset to -1, from
                ' firing cboCounty_SelectedIndexChanged and loading cities for a county the user
                ' never chose.
                RemoveHandler cboCounty.SelectedIndexChanged, AddressOf cboCounty_SelectedIndexChanged
                localRefData = New LocalCache.LocalReferenceData
                countyList = New Counties
                localRefData.GetData(LocalCache.LocalReferenceData.TableEnum.County, WIC.Utilities.Mapping.CountyMapping.GetMappings, countyList, Nothing, False)
                countyFilters = New Filters
                countyFilters.Add(New Filter("StateCode", OperatorType.Equal, cboState.Text), ComparerType.And)
                county = countyList.Search(countyFilters)
                localRefData = Nothing
                countyFilters = Nothing


                With cboCounty
                    ' A fresh BindingContext gives the combo its own currency manager, so its
                    ' position does not move with other controls bound to a list from the same
                    ' source.
                    .BindingContext = New BindingContext
                    .DataSource = county
                    .ValueMember = "CountyCode"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1 'Setting to Empty Value
                End With
                ' The handler is reattached only when loading succeeds; after an error the combo
                ' stays detached until the next successful load.
                AddHandler cboCounty.SelectedIndexChanged, AddressOf cboCounty_SelectedIndexChanged
            Catch ex As Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End Try

        Finally
            county = Nothing

        End Try
    End Sub
    ''' <summary>
    ''' Binds cboState to the State dictionary list with ExternalID as both value and display text,
    ''' leaving nothing selected.
    ''' </summary>
    Private Sub LoadState()
        'Description: Purpose is to Load the State list
        Dim stateList As DictionaryListItems

        Try
            RemoveHandler cboState.SelectedIndexChanged, AddressOf cboState_SelectedIndexChanged
            stateList = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)

            With cboState
                .BindingContext = New BindingContext
                .DataSource = stateList
                .ValueMember = "ExternalID"
                .DisplayMember = "ExternalID"
                .SelectedIndex = -1 'Setting to Empty Value
            End With

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ' Reattaching in Finally restores the cascade even when the list could not be read.
            AddHandler cboState.SelectedIndexChanged, AddressOf cboState_SelectedIndexChanged
            stateList = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Binds cboMailingState to its own copy of the State list and BindingContext, so choosing a
    ''' mailing state does not move the residence state. No change handler is detached here because
    ''' the mailing state has none in this control.
    ''' </summary>
    Private Sub LoadMailingState()
        'Description: Purpose is to Load the State list
        Dim stateList As DictionaryListItems

        Try

            stateList = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)


            With cboMailingState
                .BindingContext = New BindingContext
                .DataSource = stateList
                .ValueMember = "ExternalID"
                .DisplayMember = "ExternalID"
                .SelectedIndex = -1 'Setting to Empty Value
            End With


        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            stateList = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Fills cboCity with the local municipalities whose CountyCode equals the selected county's
    ''' value (the combo's ValueMember is CountyCode), read from the full municipality table in the
    ''' local reference cache. Cities are shown by Name and carry LocalMunicipalityId as their
    ''' value; the selection starts empty.
    ''' </summary>
    Private Sub LoadCity()
        'Description: Purpose is to Load the City list based on the selected County
        Dim localMunicipality As New LocalMunicipalities
        Dim localMunicipalityList As New LocalMunicipalities
        Dim localRefData As New LocalCache.LocalReferenceData
        Dim cityFilters As New Filters
        Try

            'displaying City based on selected county
            localRefData.GetData(LocalCache.LocalReferenceData.TableEnum.LocalMunicipality, WIC.Utilities.Mapping.LocalMunicipalityMapping.GetMappings, localMunicipalityList, Nothing, False)
            ' CStr of the selected value turns it into the text compared against each
            ' municipality's CountyCode.
            cityFilters.Add(New Filter("CountyCode", OperatorType.Equal, CStr(cboCounty.SelectedValue)), ComparerType.And)
            localMunicipality = localMunicipalityList.Search(cityFilters)
            localRefData = Nothing
            cityFilters = Nothing


            With cboCity
                .BindingContext = New BindingContext
                .DataSource = localMunicipality
                .ValueMember = "LocalMunicipalityId"
                .DisplayMember = "Name"
                .SelectedIndex = -1 'Setting to Empty Value
            End With

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            localMunicipality = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Decides by ASCII code whether a typed key is allowed in the title and salutation boxes. It
    ''' accepts backspace (8), space (32), apostrophe (39), codes 44 to 57 (comma, hyphen, period,
    ''' slash and the digits), and the letters A to Z and a to z; every other code returns False.
    ''' </summary>
    Private Function IsSpecialCharacters(ByVal keyAscii As Integer) As Boolean
        'Description: This function is used to check whether the user has entered the valid character like underscore,
        '             single quotes and space.
        Try
            Select Case keyAscii
                Case 8
                    Return True
                Case 32
                    Return True
                Case 39
                    Return True
                Case 44 To 57
                    Return True
                Case 65 To 90
                    Return True
                Case 97 To 122
                    Return True
                Case Else
                    Return False
            End Select

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Sub txtTradeName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTradeName.KeyPress
    End Sub

    ''' <summary>
    ''' Setting Handled to True swallows the key, so only characters that IsAddressValid accepts
    ''' ever reach the box.
    ''' </summary>
    Private Sub txtAddress1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtAddress2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress2.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Cascades a county choice into the city list: a real selection loads its cities, while -1
    ''' disables the city combo and its label. The city controls are enabled only in Insert mode; in
    ''' other modes the cities are still reloaded but the combo keeps its current enabled state.
    ''' </summary>
    Private Sub cboCounty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCounty.SelectedIndexChanged
        'Description: To load the cities based on selected County
        Try
            With Me
                ' If a county is selected, enable the City combobox and label.
                If cboCounty.SelectedIndex > -1 Then
                    If Me.WizardMode = WIC.Windows.Common.FormModeTypeEnum.Insert Then
                        lblCity.Enabled = True
                        cboCity.Enabled = True
                    End If
                    LoadCity()
                Else
                    cboCity.Enabled = False
                    lblCity.Enabled = False
                End If
            End With
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub txtMailingAddress1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingAddress1.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    Private Sub txtMailingAddress2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingAddress2.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' A key is kept when either utility check accepts it, so the box takes the union of special
    ''' and alphabetic characters.
    ''' </summary>
    Private Sub txtMailingCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailingCity.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not (WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))

    End Sub

    Private Sub txtTitle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not IsSpecialCharacters(AscW(e.KeyChar))
    End Sub


    Private Sub txtSalutation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalutation.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not IsSpecialCharacters(AscW(e.KeyChar))
    End Sub


    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not (WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        e.Handled = Not (WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' A new state clears and disables the city combo before reloading counties, because the
    ''' counties, and so the cities, depend on the state. LoadCounty leaves the county selection at
    ''' -1 with its handler detached, so the city combo stays disabled until the user picks a
    ''' county. County is enabled only in Insert mode; clearing the state disables both county and
    ''' city.
    ''' </summary>
    Private Sub cboState_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboState.SelectedIndexChanged
        Try
            With Me
                If cboState.SelectedIndex > -1 Then
                    'If a state is selected, enable the County combobox and label
                    If Me.WizardMode = WIC.Windows.Common.FormModeTypeEnum.Insert Then
                        cboCounty.Enabled = True
                    End If
                    cboCity.SelectedIndex = -1
                    cboCity.Enabled = False
                    LoadCounty()
                Else
                    cboCounty.Enabled = False
                    cboCity.Enabled = False
                End If
            End With
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the residence address into the mailing boxes; the mailing city is a free text box, so
    ''' it gets the city combo's display text.
    ''' </summary>
    Private Sub btnSameAsResidence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSameAsResidence.Click
        '  Description: This event occurs when the operator Clicks on the "Same As Residence" button
        Try
            Me.txtMailingAddress1.Text = Me.txtAddress1.Text
            Me.txtMailingAddress2.Text = Me.txtAddress2.Text
            Me.txtMailingCity.Text = Me.cboCity.Text
            ' The state is copied by index, which works because both state combos were bound from
            ' the same State list call and hold the states in the same order; with no residence
            ' state, the mailing state is left as it is.
            If cboState.SelectedIndex <> -1 Then
                Me.cboMailingState.SelectedIndex = Me.cboState.SelectedIndex
            End If

            ' The zip is copied through Text, so whatever the mask currently shows is laid into
            ' the mailing zip's mask.
            Me.umeMailingZip.Text = Me.umeZip.Text


        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Allows at most one @ in the address: typing @ when the text already holds one is swallowed.
    ''' For example, with "ab@c" in the box a second @ is rejected, while any other key, or the
    ''' first @, goes through IsEmailCharacter.
    ''' </summary>
    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress
        'Description: To handle the key press events and make it in allowed literals
        Dim Flag As Boolean
        Dim character As Char
        Try
            If e.KeyChar = "@"c Then

                For Each character In txtEmail.Text.ToCharArray
                    If character = "@"c Then
                        Flag = True
                        Exit For
                    End If
                Next

            End If

            If Flag = False Then
                e.Handled = Not WIC.Common.Utilities.IsEmailCharacter(AscW(e.KeyChar))
            Else
                e.Handled = True
            End If


        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Handles leaving either zip box and pads a five digit raw entry with "0000", so "12345"
    ''' becomes "123450000" and passes the nine digit check in Verify. The residence zip is tested
    ''' first; only when it does not hold exactly five digits is the mailing zip examined, so each
    ''' leave pads at most one box. The wait cursor is put back to the default in Finally, even
    ''' after an error.
    ''' </summary>
    Private Sub umeZip_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeZip.Leave, umeMailingZip.Leave
        'Description: Provides zero for the ZIP+4 field
        Dim strBuilder As StringBuilder
        Dim strBuilder2 As StringBuilder
        'Added this line for Hour Glass cursor
        Me.Cursor = Cursors.WaitCursor

        Try
            'Providing ZIP+4 zeroes when tab or enter does not occur
            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                strBuilder = New StringBuilder
                With strBuilder
                    .Append(umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .Append("0000")
                End With
                umeZip.Text = strBuilder.ToString
                strBuilder = Nothing

            ElseIf umeMailingZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                strBuilder2 = New StringBuilder
                With strBuilder2
                    .Append(umeMailingZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .Append("0000")
                End With
                umeMailingZip.Text = strBuilder2.ToString
                strBuilder2 = Nothing
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            'Added this line for Default cursor
            Me.Cursor = Cursors.Default
        End Try
    End Sub


End Class
