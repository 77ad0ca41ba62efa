#Region "Imports Statements"

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Utilities
Imports Infragistics.Win.UltraWinMaskedEdit
Imports WIC.Windows.Common
Imports Infragistics.Win.UltraWinTabControl
Imports WIC.Windows.Vendor
Imports WIC.LocalCache


#End Region

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Vendor.ctlTabBase

#Region " Private Sub-routines and Functions "

    ''' <summary>
    ''' Enables or disables the Child controls of the parent control passed in by recursively
    ''' calling itself. 
    ''' </summary>
    ''' <param name="oControl">The parent control to enable/disable</param>
    ''' <param name="value">True to enable; false to disable.</param>
    ''' <remarks></remarks>
    Private Sub EnableDisableControl(ByVal oControl As System.Windows.Forms.Control, ByVal value As Boolean)
        ' Only the control types listed below change state themselves. Any other control, such
        ' as a panel, group box or button, is left as it is and only its children are visited.
        Dim ctlChildControl As System.Windows.Forms.Control

        'Loop thru the controls, and set the appropriate state
        'The purpose is to provide the ability to disable the control on the fly to eliminate user input during run time!
        'Modify as needed for different controls!
        For Each ctlChildControl In oControl.Controls
            'Controls other than labels or panels have a different container
            'recursively call this procedure passing it in so its own sub-controls and change the state
            If TypeOf ctlChildControl Is CheckBox Then
                DirectCast(ctlChildControl, CheckBox).Enabled = value
            ElseIf TypeOf ctlChildControl Is ComboBox Then
                DirectCast(ctlChildControl, ComboBox).Enabled = value
            ElseIf TypeOf ctlChildControl Is WIC.Windows.Common.UltraMaskedEditControl Then
                DirectCast(ctlChildControl, WIC.Windows.Common.UltraMaskedEditControl).Enabled = value
            ElseIf TypeOf ctlChildControl Is WIC.Windows.Common.UltraNumericEditorControl Then
                DirectCast(ctlChildControl, WIC.Windows.Common.UltraNumericEditorControl).Enabled = value
            ElseIf TypeOf ctlChildControl Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo Then
                DirectCast(ctlChildControl, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).Enabled = value
            ElseIf TypeOf ctlChildControl Is ListBox Then
                ' List boxes and text boxes also get a background colour so disabled ones look
                ' read-only.
                DirectCast(ctlChildControl, ListBox).Enabled = value

                If value Then
                    DirectCast(ctlChildControl, ListBox).BackColor = System.Drawing.SystemColors.Window
                Else
                    DirectCast(ctlChildControl, ListBox).BackColor = System.Drawing.SystemColors.Control
                End If

            ElseIf TypeOf ctlChildControl Is RadioButton Then
                DirectCast(ctlChildControl, RadioButton).Enabled = value
            ElseIf TypeOf ctlChildControl Is TextBox Then
                DirectCast(ctlChildControl, TextBox).Enabled = value
                If value Then
                    DirectCast(ctlChildControl, TextBox).BackColor = System.Drawing.SystemColors.Window
                Else
                    DirectCast(ctlChildControl, TextBox).BackColor = System.Drawing.SystemColors.Control
                End If
            ElseIf TypeOf ctlChildControl Is DataGridView Then
                'Set the read only property of the grid control.
                'This code does not enable/disable, but features read-only property.
                DirectCast(ctlChildControl, DataGridView).ReadOnly = Not value

                'go thru each column in the grid and set the appropriate state for each column
                Dim oColumn As DataGridViewColumn
                ' Button columns follow the form mode rather than the value passed in, so they
                ' stay clickable in Update mode even while the grid is being set read-only.
                ' Every other column is always read-only, and grid cells are never edited in
                ' place.
                For Each oColumn In DirectCast(ctlChildControl, DataGridView).Columns
                    If TypeOf oColumn Is DataGridViewButtonColumn Then
                        If Me.Mode = FormModeTypeEnum.Update Then
                            oColumn.ReadOnly = False
                        Else
                            oColumn.ReadOnly = True
                        End If
                    Else
                        oColumn.ReadOnly = True
                    End If

                Next
            Else
                EnableDisableControl(ctlChildControl, value)
            End If
        Next ctlChildControl
    End Sub

    Private Sub SetDemographicsPage1()
        Try
            ' set the control values

            txtVendorName.Text = Me.mVendorInfo.Vendor.TradeName
            umeTelephoneNumber.Text = Me.mVendorInfo.Vendor.Telephone

            txtEmailAddress.Text = Me.mVendorInfo.Vendor.Email

            'Some versions of XP do not properly trim the MaxLength property based on the Pattern property
            '(Part of the ValueList object). Therefore, we must set the value of the MaxLength here so that
            'the character limit is not exceeded based on the Pattern property.
            txtEmailAddress.Pattern = WIC.LocalCache.BusinessRules.GetEmailPattern()

            ' This must stay after the Pattern assignment so the 100-character limit is the
            ' one that applies.
            txtEmailAddress.MaxLength = 100

            umeFaxNumber.Text = Me.mVendorInfo.Vendor.FaxNumber

            'Set up two grids, one for vendor addresses and other for 
            'vendor contacts.
            'tie properties of each column to the datasource tables
            Me.dgvAddresses.AutoGenerateColumns = False
            ' Column names must match the bound table's column names exactly.
            ' AutoGenerateColumns is off, so only these mapped columns appear. The mapping has
            ' to come before BindAddresses.
            Me.colAddressCrossRefID.DataPropertyName = "AddressCrossRefID"
            Me.colAddressType.DataPropertyName = "AddressType"
            Me.colAddressTypeDesc.DataPropertyName = "AddressTypeDesc"
            Me.colAddress1.DataPropertyName = "Address1"
            Me.colAddress2.DataPropertyName = "Address2"
            Me.colAddressCity.DataPropertyName = "City"
            Me.colAddressCounty.DataPropertyName = "CountyName"
            Me.colAddressState.DataPropertyName = "StateCd"
            Me.colAddressZip.DataPropertyName = "ZIPCode"

            Me.BindAddresses()

            Me.lblOwnershipTypeVal.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorOwnerShipStructures, Me.mVendorInfo.Vendor.OwnershipStructureCode, False)

            ' Ownership is matched on the dictionary description text with a case-sensitive
            ' comparison. If a description is renamed, these branches stop matching and no
            ' owners load.
            If lblOwnershipTypeVal.Text.Equals("Commissary") Then
                If Me.cboOwner.SelectedIndex = -1 Then
                    btnEditOwner.Enabled = False
                End If
            End If

            If Me.mVendorInfo.Vendor.CurrentStatus = String.Empty Then
                Me.lblStatusVal.Text = ""
            Else
                Me.lblStatusVal.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorStatuses, Me.mVendorInfo.Vendor.CurrentStatus, False)
            End If

            ' A pending disqualification date of today or later adds a suffix unless the
            ' vendor is already disqualified. For example, the status "Active" becomes
            ' "Active-Pending Disqualification".
            If Me.mVendorInfo.Vendor.DisqualificationPendingDate >= Date.Today AndAlso Me.mVendorInfo.Vendor.CurrentStatus <> WIC.Vendor.VendorStatusEnum.Disqualified Then
                Me.lblStatusVal.Text = Me.lblStatusVal.Text.Trim & "-Pending Disqualification"
            End If

            'Set up contacts tab
            'tie properties of each column to the datasource tables
            'and load data into a datasource object.
            Me.dgvContacts.AutoGenerateColumns = False
            ' Same as the address grid: the mapping must match the contact table's column
            ' names and come before BindContacts.
            Me.colContactCrossRefID.DataPropertyName = "ContactCrossRefID"
            Me.colContactType.DataPropertyName = "ContactType"
            Me.colContactTypeDesc.DataPropertyName = "ContactTypeDesc"
            Me.colTitle.DataPropertyName = "Title"
            Me.colSalutation.DataPropertyName = "Salutation"
            Me.colFirstName.DataPropertyName = "FirstName"
            Me.colLastName.DataPropertyName = "LastName"
            Me.colTelephone.DataPropertyName = "Telephone"
            Me.colEmail.DataPropertyName = "EmailAddress1"

            Me.BindContacts()

            ' Stamp Number Info
            Me.lblStampNumberVal.Text = Me.mVendorInfo.Vendor.StampNumber
            ' An unset Date equals Nothing (its default value) and is shown as blank rather
            ' than formatted.
            If Me.mVendorInfo.Vendor.ContractStartDate <> Nothing Then
                Me.lblContractStartDateVal.Text = Format(Me.mVendorInfo.Vendor.ContractStartDate, "MM/dd/yyyy")
            Else
                Me.lblContractStartDateVal.Text = String.Empty
            End If
            If Me.mVendorInfo.Vendor.ContractEndDate <> Nothing Then
                Me.lblContractEndDateVal.Text = Format(Me.mVendorInfo.Vendor.ContractEndDate, "MM/dd/yyyy")
            Else
                Me.lblContractEndDateVal.Text = String.Empty
            End If

            ' Ownership Information
            If Me.lblOwnershipTypeVal.Text.Equals("Sole Ownership") Or Me.lblOwnershipTypeVal.Text.Equals("Partnership") Then
                Me.LoadOwners()
            ElseIf Me.lblOwnershipTypeVal.Text.Equals("Corporation") Then
                Me.LoadCorporateOwner()
            End If

            ' Enable the group boxes based on the current form mode
            EnableDisableControl(utpPage1, Me.Mode = FormModeTypeEnum.Update)

            'help file changes
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
            ' Each page sets the help keyword on the same control, so F1 opens the topic of
            ' whichever page was set up last.
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "15")

        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    Private Sub SetDemographicsPage2()
        Try
            ' Initialize the AppWizUserControlBase.Mode property prior to calling 
            ' the AppWizUserControlBase.VendorInfo property so that the user control
            ' will know what tables it should be expecting to load.
            Me.CtlStoreInfo.WizardMode = If(Me.Mode = FormModeTypeEnum.Update, FormModeTypeEnum.Add, FormModeTypeEnum.Display)
            Me.CtlStoreInfo.lblAnnualWICPercent.Visible = True
            Me.CtlStoreInfo.lblFood.Text = "WIC"
            Me.CtlStoreInfo.lblOtherFood.Text = "Other Food"

            ' set up the VendorInfo object in the user control so that the control
            ' will use the existing dataset.
            Me.CtlStoreInfo.VendorInfo = Me.mVendorInfo

            ' Controls are only disabled here and never re-enabled. In Update mode, the store
            ' control's own WizardMode decides what is editable.
            If Me.Mode <> FormModeTypeEnum.Update Then
                EnableDisableControl(utpPage2, False)
            End If
            'help file changes
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "25")

        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    Private Sub SetDemographicsPage3()
        Try
            'Read the demographics page 3 info only once.
            Me.ParentForm.Update()
            ' Lookup lists on this page are loaded once per control instance. The selections
            ' below are reapplied on every call. The flag is set only after all loads finish,
            ' so a failure here leads to a full reload on the next visit.
            If mIsDemographicsPage3Loaded = False Then
                Me.LoadGroceryWholesaler(False)
                Me.LoadPharmacyWholesaler(False)
                Me.LoadFormulaWholesaler(False)
                Me.LoadMilkWholesaler(False)
                Me.LoadPeerGroup()
                Me.LoadStaffMembers()
                Me.LoadAplType()
                'Management of Primary Agency is a "client option" on a state by state basis
                'The option is set in the client options.xls file and is to be read in using the client options access module
                If mIsPrimaryAgencyEnabled Then
                    ' With the primary agency option on, the clinic list is hidden and the
                    ' agencies list and primary agency combo are shown. Agencies rather than
                    ' clinics are saved.
                    Me.lstSharedLocalClinics.Visible = False
                    Me.lblSharedLocalClinics.Text = "Shared Agencies"
                    Me.lstSharedAgencies.Visible = True
                    Me.lblPrimaryAgency.Visible = True
                    Me.cboPrimaryAgency.Visible = True
                    Me.LoadAgency()
                Else
                    ' The Static text label control which labels the list box for these Vendors don't display so readjust the
                    ' remaining controls visibility and enabled state.
                    Me.cboPrimaryAgency.Visible = False
                    Me.lblPrimaryAgency.Visible = False
                    Me.lstSharedAgencies.Visible = False
                    Me.lblSharedLocalClinics.Text = "Shared Local Clinics"
                    Me.lstSharedLocalClinics.Visible = True
                    Me.LoadSharedLocalClinics()
                End If
                'Enable/Disable based on the client option "Other WIC Program Served"
                If BusinessRules.GetOtherWICProgramsServed() Then
                    Me.lstOtherWICPrograms.Enabled = True
                    Me.LoadOtherWicPrograms()
                Else
                    Me.lstOtherWICPrograms.Enabled = False
                End If
                'Enable/Disable based on the Formula Wholesaler Client Option validations
                If BusinessRules.GetFormulaWholesalerEnabled() Then
                    ' With the option off, the add and edit buttons are disabled along with
                    ' the combo.
                    Me.cboFormulaWholesaler.Enabled = True
                Else
                    Me.cboFormulaWholesaler.Enabled = False
                    Me.btnAddFormulaWholesaler.Enabled = False
                    Me.btnEditFormulaWholesaler.Enabled = False
                End If
                mIsDemographicsPage3Loaded = True
            End If
            ' When a stored id is not in the bound list, the combo ends up with no selection.
            ' The SelectedIndex checks below catch that case.
            Me.cboGroceryWholesaler.SelectedValue = Me.mVendorInfo.Vendor.GrocerySupplierId
            Me.cboMilkWholesaler.SelectedValue = Me.mVendorInfo.Vendor.MilkWholesalerId
            Me.cboPharmacyWholesaler.SelectedValue = Me.mVendorInfo.Vendor.PharmacyWholesalerId
            Me.cboFormulaWholesaler.SelectedValue = Me.mVendorInfo.Vendor.FormulaWholesalerId
            Me.cboPeerGroup.SelectedValue = Me.mVendorInfo.Vendor.PeerGroupCode
            Me.cboStaffMembersAssigned.SelectedValue = Me.mVendorInfo.Vendor.UserId
            ' An empty APL type leaves whatever selection the combo already had.
            If mVendorInfo.Vendor.APLType <> "" Then
                Me.cbAPLType.SelectedValue = Me.mVendorInfo.Vendor.APLType
            End If


            ' Edit buttons are only ever disabled here, never re-enabled, so a button stays
            ' disabled once a combo has been seen empty.
            If Me.cboFormulaWholesaler.SelectedIndex = -1 Then
                Me.btnEditFormulaWholesaler.Enabled = False
            End If

            If Me.cboMilkWholesaler.SelectedIndex = -1 Then
                Me.btnEditMilkWholesaler.Enabled = False
            End If

            If Me.cboPharmacyWholesaler.SelectedIndex = -1 Then
                Me.btnEditPharmacyWholesaler.Enabled = False
            End If
            If Me.cboGroceryWholesaler.SelectedIndex = -1 Then
                Me.btnEditGroceryWholesaler.Enabled = False
            End If

            ' Directions are stored with the two-character sequence "\n" in place of line
            ' breaks, and this turns them back into CRLF. Save reverses it, so "Turn
            ' left\nPark in back" shows as two lines. A literal backslash-n typed by the user
            ' also comes back as a line break on the next load.
            Me.txtDirections.Text = Me.mVendorInfo.Vendor.Directions.Replace("\n", vbCrLf)

            '--------------------------------------------------------------------------------
            ' Get Previously Selected Shared Local Clinic List Box or Agency List Box Items
            '--------------------------------------------------------------------------------
            Me.SetListboxSelectedIndices()

            'Disable the controls on Demographic page 3 if the form mode is not "Update"
            If Me.Mode <> FormModeTypeEnum.Update Then
                ' This only disables controls and never re-enables them. The agency, program
                ' and formula controls keep the enabled state set during the one-time load.
                EnableDisableControl(utpPage3, False)
            End If
            'Helpfile changes
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "35")

        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    ''' <summary>
    ''' Gets the Demographics Page 1 control values
    ''' </summary>
    ''' <remarks>Reads them from demographics page 1 into the common vendorinfo dataset </remarks>
    Public Sub GetPageOneControlValues()
        Try
            'fill the values in vendor table
            Me.mVendorInfo.Vendor.TradeName = Me.txtVendorName.Text.Trim
            ' Raw mask mode drops literal and prompt characters, so only the entered digits
            ' are stored. For example, "(555) 123-4567" is stored as "5551234567".
            Me.mVendorInfo.Vendor.Telephone = Me.umeTelephoneNumber.GetText(MaskMode.Raw).Trim
            Me.mVendorInfo.Vendor.Email = Me.txtEmailAddress.Text.Trim
            Me.mVendorInfo.Vendor.FaxNumber = Me.umeFaxNumber.GetText(MaskMode.Raw).Trim

        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    ''' <summary>
    ''' Gets the Demographics Page 2 control values
    ''' </summary>
    ''' <remarks>Reads them from demographics page 2 into the common vendorinfo dataset </remarks>
    Public Sub GetPageTwoControlValues()
        Try
            ' Only the vendor and store hours tables are taken back from the store control.
            ' The other tables in mVendorInfo stay as they were.
            Me.CtlStoreInfo.lblAnnualWICPercent.Visible = True
            ' copy the vendor and store hours tables from the user control
            ' back into the common dataset.
            Me.mVendorInfo.Vendor = Me.CtlStoreInfo.VendorInfo.Vendor
            Me.mVendorInfo.StoreHours = Me.CtlStoreInfo.VendorInfo.StoreHours
        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    ''' <summary>
    ''' Gets the Demographics Page 3 control values
    ''' </summary>
    ''' <remarks>Reads them from demographics page 3 into the common vendorinfo dataset </remarks>
    Public Sub GetPageThreeControlValues()
        Try

            ' A combo with no selection leaves the stored id unchanged, so clearing a combo
            ' never clears the vendor's value. SelectedValue must convert to the target type
            ' or the cast throws.
            If Me.cboGroceryWholesaler.SelectedIndex > -1 Then Me.mVendorInfo.Vendor.GrocerySupplierId = CType(cboGroceryWholesaler.SelectedValue, Integer)
            If Me.cboMilkWholesaler.SelectedIndex > -1 Then Me.mVendorInfo.Vendor.MilkWholesalerId = CType(cboMilkWholesaler.SelectedValue, Integer)
            If Me.cboFormulaWholesaler.SelectedIndex > -1 Then Me.mVendorInfo.Vendor.FormulaWholesalerId = CType(cboFormulaWholesaler.SelectedValue, Integer)
            If Me.cboPharmacyWholesaler.SelectedIndex > -1 Then Me.mVendorInfo.Vendor.PharmacyWholesalerId = CType(cboPharmacyWholesaler.SelectedValue, Integer)
            If Me.cboPeerGroup.SelectedIndex > -1 Then Me.mVendorInfo.Vendor.PeerGroupCode = CType(cboPeerGroup.SelectedValue, Integer)
            If Me.cboStaffMembersAssigned.SelectedIndex > -1 Then Me.mVendorInfo.Vendor.UserId = CType(cboStaffMembersAssigned.SelectedValue, String)
            If Me.cbAPLType.SelectedIndex > -1 Then Me.mVendorInfo.Vendor.APLType = CType(cbAPLType.SelectedValue, String)

            ' Replace any carriage returns in the Directions textbox object with the 
            ' string literal "\n" for proper storage.
            Me.mVendorInfo.Vendor.Directions = Me.txtDirections.Text.Trim.Replace(vbNewLine, "\n")
            ' Other WIC programs are written only when the client option is on, matching the
            ' load on page 3.
            If BusinessRules.GetOtherWICProgramsServed() Then
                'Update the Other WIC Programs Served
                Me.UpdateOtherWICProgramsServed()
            End If
            'update vendor agencies
            If mIsPrimaryAgencyEnabled Then Me.UpdateVendorAgencies()
            'update vendor clinic table
            If Not mIsPrimaryAgencyEnabled Then Me.UpdateVendorClinics()
        Catch exp As Exception
            Throw exp
        End Try
    End Sub


    ''' <summary>
    ''' Checks the demographics Vendor Page 1 controls validation (required fields check).
    ''' </summary>
    ''' <remarks>Page 1 controls for validation and shows user the broken business rules if the control values are not valid</remarks>
    Public Sub PageOneVerify()
        ' All failing checks are collected before anything is thrown. Each failure moves the
        ' focus, so the last failing field ends up focused.
        Dim rmResourceManager As New WIC.Common.ResourceManager()
        Try
            Dim oVendorFieldParameterManager As New WIC.Windows.Common.FieldParameterManager

            'Clear out the mBrokenRules objects so that we can add the rules
            'that are broken in each pass thru the Page Validate method
            mBrokenRules.Clear()

            'TradeName must be entered
            If Me.txtVendorName.Text.Trim = "" AndAlso oVendorFieldParameterManager.IsFieldRequired("Business Information", "RequireTradeName") Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10032).Replace("{Control Label}", Me.lblVendorId.Text), "", CType(Me.txtVendorName.Tag, String))
                Me.txtVendorName.Focus()
            End If

            'Validate length of the telephone number
            'Telephone can partially/fully filled out or left blank
            If Me.umeTelephoneNumber.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length > 0 And Me.umeTelephoneNumber.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length < TelephoneLength Then
                ' Dashes are removed before counting. A partly typed number (1 to
                ' TelephoneLength-1 characters) is always an error. An empty number is an
                ' error only when the field parameter requires it, and anything
                ' TelephoneLength or longer passes.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10202).Replace("{control label}", Me.umeTelephoneNumber.Tag), "", CType(Me.umeTelephoneNumber.Tag, String))
                Me.umeTelephoneNumber.Focus()
            ElseIf Me.umeTelephoneNumber.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length = 0 Then
                If oVendorFieldParameterManager.IsFieldRequired("Business Information", "RequireVendorTelephone") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10024).Replace("{Control Label}", CStr(Me.umeTelephoneNumber.Tag)), "", CType(Me.umeTelephoneNumber.Tag, String))
                    Me.umeTelephoneNumber.Focus()
                End If
            End If

            ' Same rule as the telephone number: partly filled is always an error, and blank
            ' only when required.
            If Me.umeFaxNumber.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length < TelephoneLength And Me.umeFaxNumber.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length > 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10202).Replace("{control label}", Me.umeFaxNumber.Tag), "", CType(Me.umeFaxNumber.Tag, String))
                Me.umeFaxNumber.Focus()

            ElseIf Me.umeFaxNumber.GetText(MaskMode.Raw).Trim.Replace("-", "").Trim.Length = 0 Then
                If oVendorFieldParameterManager.IsFieldRequired("Business Information", "RequireVendorFax") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10024).Replace("{Control Label}", CStr(Me.umeFaxNumber.Tag)), "", CType(Me.umeFaxNumber.Tag, String))
                    Me.umeFaxNumber.Focus()
                End If
            End If

            'Validate Email Address
            'Does it confirm to standard email address nomenclatures?
            If Me.txtEmailAddress.Text.Trim.Length > 0 Then
                If WIC.Common.Utilities.IsEmailAddressValid(Me.txtEmailAddress.Text.Trim) = False Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.EmailAddress).Replace("{Control Label}", CStr(Me.lblEmailAddress.Text)), "", CType(Me.txtEmailAddress.Tag, String))
                    ' Email is the last check, so leaving here skips nothing. Finally still
                    ' raises the collected rules.
                    Exit Sub
                End If
            ElseIf (Me.txtEmailAddress.Text.Trim.Length = 0 AndAlso oVendorFieldParameterManager.IsFieldRequired("Business Information", "RequireVendorEmail")) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10024).Replace("{Control Label}", CStr(Me.lblEmailAddress.Text)), "", CType(Me.txtEmailAddress.Tag, String))
                Me.txtEmailAddress.Focus()
            End If

        Catch ex As Exception
            ' Any exception raised while checking is turned into a broken rule, so callers get
            ' a FormVerificationException from Finally instead of the raw exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Finally runs even after the Exit Sub on an invalid email. It switches to page 1
            ' before throwing so the failing fields are visible.
            If mBrokenRules.Count > 0 Then
                Me.utcDemographics.SelectedTab = utpPage1.Tab
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Checks the demographics Vendor Page 2 controls validation (required fields check).
    ''' </summary>
    ''' <remarks>Page 2 of the Demographics is the Store Information Tab (UserControl ctlStoreInfo)
    ''' The verification is done in the UserControl class itself.
    ''' </remarks>
    Public Sub PageTwoVerify()

        ' This relies on CtlStoreInfo.Verify throwing when rules are broken. If it throws
        ' while its BrokenRules is empty, the exception is swallowed and verification passes.
        ' The mBrokenRules cleared here is not used by this page.
        Try
            ' Clear out the mBrokenRules objects so that we can add the rules
            ' that are broken in each pass thru the Page Validate method
            mBrokenRules.Clear()

            Me.CtlStoreInfo.Verify()

        Catch

            If Me.CtlStoreInfo.BrokenRules.Count > 0 Then
                Me.utcDemographics.SelectedTab = Me.utpPage2.Tab
                Throw New FormVerificationException(Me.CtlStoreInfo.BrokenRules)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Checks the demographics Vendor Page 3 controls validation (required fields check).
    ''' </summary>
    ''' <remarks>Page 3 of the Demographics has Wholesaler,PeerGroup Info etc. Broken rules are thrown and shown to the user.</remarks>
    Public Sub PageThreeVerify()

        Dim rmResourceManager As New WIC.Common.ResourceManager()
        Try
            'Clear out the mBrokenRules objects so that we can add the rules
            'that are broken in each pass thru the Page Validate method
            mBrokenRules.Clear()
            ' Because of AndAlso, the required-field lookup runs only when a field is actually
            ' empty.
            Dim oVendorFieldParameterManager As New WIC.Windows.Common.FieldParameterManager

            ' Grocer Wholesaler 
            If Me.cboGroceryWholesaler.Text = String.Empty AndAlso oVendorFieldParameterManager.IsFieldRequired("Wholesaler Information", "RequireGroceryWholesaler") Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10041).Replace("{Control Label}", CStr(Me.grpPrimaryGroceryWholesaler.Text)), "", CType(Me.cboGroceryWholesaler.Tag, String))
            End If
            'Milk Wholesaler
            If Me.cboMilkWholesaler.Text = String.Empty AndAlso oVendorFieldParameterManager.IsFieldRequired("Wholesaler Information", "RequireMilkWholesaler") Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10041).Replace("{Control Label}", CStr(Me.grpMilkWholesaler.Text)), "", CType(Me.cboMilkWholesaler.Tag, String))
            End If
            'Pharmacy Wholesaler
            If Me.cboPharmacyWholesaler.Text = String.Empty AndAlso oVendorFieldParameterManager.IsFieldRequired("Wholesaler Information", "RequirePharmacyWholesaler") Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10041).Replace("{Control Label}", CStr(Me.grpPharmacyWholesaler.Text)), "", CType(Me.cboPharmacyWholesaler.Tag, String))
            End If
            'Formula Wholesaler - Make it required per client option
            If Me.cboFormulaWholesaler.Text = String.Empty OrElse Me.cboFormulaWholesaler.SelectedValue = 0 OrElse Me.cboFormulaWholesaler.SelectedIndex = -1 Then
                ' Formula wholesaler counts as empty when it has no text, no selection, or a
                ' selected value of 0. It is an error only when the field parameter requires
                ' it.
                If oVendorFieldParameterManager.IsFieldRequired("Wholesaler Information", "RequireFormulaWholesaler") Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10041).Replace("{Control Label}", CStr(Me.grpFormulaWholesaler.Text)), "", CType(Me.cboFormulaWholesaler.Tag, String))
                End If
            End If
            'Peer Group - PeerGroup has to be selected only if it is enabled- otherwise it gives an error
            If (Me.cboPeerGroup.Enabled And (Me.cboPeerGroup.SelectedIndex = -1 Or Me.cboPeerGroup.SelectedValue = 0)) AndAlso oVendorFieldParameterManager.IsFieldRequired("Peer Group Assignment", "RequirePeerGroup") Then
                ' Peer group is checked only while its combo is enabled, and a value of 0
                ' counts as no selection.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10041).Replace("{Control Label}", CStr(Me.lblPeerGroup.Text)), "", CType(Me.cboPeerGroup.Tag, String))
            End If

            'Primary Agency 
            If Me.cboPrimaryAgency.Visible And Me.cboPrimaryAgency.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10041).Replace("{Control Label}", CStr(Me.lblPrimaryAgency.Text)), "", CType(Me.cboPrimaryAgency.Tag, String))
            End If
            'Validation added for Vendor Direction Enhancement-16230
            If Me.txtDirections.Text.Trim.Length = 0 AndAlso oVendorFieldParameterManager.IsFieldRequired("Business Information", "RequireDirections") Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, rmResourceManager.GetString(WIC.Common.ResourceManager.MessageKeysEnum.EB_10024).Replace("{Control Label}", CStr(Me.lblDirectionsToTheStore.Text)), "", CType(Me.txtDirections.Tag, String))
                Me.txtDirections.Focus()
            End If

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally

            rmResourceManager = Nothing

            ' This switches to page 3 before throwing so the user sees the fields in error.
            If mBrokenRules.Count > 0 Then
                Me.utcDemographics.SelectedTab = Me.utpPage3.Tab
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub


#End Region
End Class
