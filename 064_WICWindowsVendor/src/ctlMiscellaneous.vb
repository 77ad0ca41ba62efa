' Wizard page for a vendor's miscellaneous details: it fills the staff, agency or clinic, and
' other-program lists from services and local reference data, shows the current vendor's stored
' values in them, and writes the user's choices back into mVendorInfo. OnSetControlValues loads
' every list first and then calls ViewControls, because SelectedValue can only pick an item that
' is already bound. BusinessRules.GetPrimaryAgency decides, in both directions, whether the shared
' list holds Agency items or ServiceSite items. OnGetControlValues writes back only in add mode.
' Verify raises a FormVerificationException carrying any broken rules, and the add-wholesaler
' buttons open a dialog and select the new record on OK.
Imports WIC.Windows.Common
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.LocalCache
Imports WIC.Windows
Imports WIC.Vendor

Public Class ctlMiscellaneous
    Inherits AppWizUserControlBase

    Private mUtil As WIC.Common.Utilities
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Searched by the milk/pharmacy edit button to find the full wholesaler record for the
    ''' selected id. It starts empty, and while it has no items that button opens the dialog without
    ''' a preset wholesaler and reselects nothing afterwards.
    ''' </summary>
    Private mWholesalers As Wholesalers = New Wholesalers

#Region " Update Object Code "

    ''' <summary>
    ''' Brings mVendorInfo's other-program rows in line with the list box selection. It adds a row
    ''' for each newly selected program, then collects the ids of rows whose program is no longer
    ''' selected and deletes those rows. With nothing selected, every row is deleted.
    ''' </summary>
    Private Sub UpdateOtherWICProgramsServed()
        Dim owp As OtherWicProgramsServedListItem
        Dim i As Integer
        Dim otherWicProgramIds() As String
        Dim found As Boolean
        Dim j As Integer
        Dim wicIndex As Integer

        Try

            If lstOtherWicProgram.SelectedIndices.Count > 0 Then
                'Update or create information based on the current state of the screen
                Dim f As Filters
                For Each i In lstOtherWicProgram.SelectedIndices
                    f = New Filters
                    ' Existing rows are matched on both program id and vendor id, so a row is
                    ' added only when this vendor has no row for that program, and reselecting a
                    ' saved program creates no duplicate.
                    f.Add(New Filter("OtherProgramId", OperatorType.Equal, CType(lstOtherWicProgram.Items(i), WIC.Vendor.OtherWicProgram).OtherProgramId), ComparerType.[And])
                    f.Add(New Filter("VendorId", OperatorType.Equal, mVendorInfo.Vendor.VendorId), ComparerType.[And])
                    If Not mVendorInfo.OtherWicProgramsServedListItems.Contains(f) Then
                        owp = New OtherWicProgramsServedListItem
                        owp.OtherProgramId = CType(lstOtherWicProgram.Items(i), WIC.Vendor.OtherWicProgram).OtherProgramId
                        owp.VendorId = mVendorInfo.Vendor.VendorId
                        mVendorInfo.OtherWicProgramsServedListItems().Add(owp)
                    End If
                Next

                'Adjust the existing information based on what is currently on the screen.
                ReDim otherWicProgramIds(mVendorInfo.OtherWicProgramsServedListItems.Count)
                ' j counts the stale ids written into otherWicProgramIds. Unused slots stay
                ' Nothing, which VB compares equal to "", so the deletion loop below skips them.
                j = 0
                ' A row is stale when its program id matches none of the selected items. For
                ' example, rows for programs 3 and 5 with only 5 selected put "3" into slot 0.
                For Each owp In mVendorInfo.OtherWicProgramsServedListItems()
                    found = False
                    For Each i In lstOtherWicProgram.SelectedIndices
                        If owp.OtherProgramId = CType(lstOtherWicProgram.Items(i), WIC.Vendor.OtherWicProgram).OtherProgramId Then
                            found = True
                            Exit For
                        End If
                    Next
                    If Not found Then
                        otherWicProgramIds(j) = CStr(owp.OtherProgramId)
                        j = j + 1
                    End If
                Next
                wicIndex = -1
                If otherWicProgramIds.Length > 0 Then
                    For i = 0 To otherWicProgramIds.Length - 1
                        If otherWicProgramIds(i) <> "" Then
                            f = New Filters
                            ' Deletion re-finds each stale row by program id alone, takes the
                            ' first search match and deletes it by its index. Doing this in a
                            ' separate pass keeps the collection unchanged while the For Each
                            ' above is still enumerating it.
                            f.Add(New Filter("OtherProgramId", OperatorType.Equal, otherWicProgramIds(i)), ComparerType.[And])
                            mVendorInfo.OtherWicProgramsServedListItems.Delete(mVendorInfo.OtherWicProgramsServedListItems.IndexOf(mVendorInfo.OtherWicProgramsServedListItems.Search(f)(0)))
                        End If
                    Next
                    Exit Sub
                End If
            Else
                ' Counting down means each Delete leaves the lower indices that are still to be
                ' visited unchanged.
                For i = mVendorInfo.OtherWicProgramsServedListItems.Count - 1 To 0 Step -1
                    mVendorInfo.OtherWicProgramsServedListItems.Delete(i)
                Next
            End If

        Catch ex As Exception
            ' Errors go to the parent form's handler instead of being rethrown, so
            ' OnGetControlValues carries on even if the rows were only partly updated.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Brings mVendorInfo.VendorAgencies in line with the shared list and the primary combo. It
    ''' adds rows for newly selected agencies and removes deselected ones, except the primary, which
    ''' is kept. It then sets the primary flag only on rows whose id equals the combo's value, and
    ''' adds a primary row if none exists.
    ''' </summary>
    Private Sub UpdateVendorAgencies()
        Try
            Dim iAgency As Agency
            Dim tmpFilters As Filters = New Filters
            Dim wasPrimaryAgency As Boolean = False
            Dim vAgency As VendorAgency
            ' SelectedValue is Nothing when no primary agency is picked, and CStr keeps it
            ' Nothing, so the final block adds no primary row in that case.
            Dim primaryAgency As String = CStr(cboPrimaryAgency.SelectedValue)
            Dim i As Integer

            For Each i In lstSharedLocalClinics.SelectedIndices
                iAgency = CType(lstSharedLocalClinics.Items(i), Agency)
                ' One Filters object is reused for every item, so it must be cleared before each
                ' agency id condition is added; otherwise the conditions from earlier agencies
                ' would pile up.
                tmpFilters.Clear()
                tmpFilters.Add(New Filter("AgencyId", OperatorType.Equal, iAgency.AgencyId), ComparerType.[And])
                If Not mVendorInfo.VendorAgencies.Contains(tmpFilters) Then
                    vAgency = New VendorAgency
                    vAgency.VendorId = mVendorInfo.Vendor.VendorId
                    vAgency.AgencyId = iAgency.AgencyId
                    mVendorInfo.VendorAgencies.Add(vAgency)
                End If
            Next

            Dim found As Boolean = False

            ' Counts down because Delete removes by index; counting up would skip the item that
            ' shifts into the deleted slot.
            For i = mVendorInfo.VendorAgencies.Count - 1 To 0 Step -1
                found = False
                For Each idx As Integer In lstSharedLocalClinics.SelectedIndices
                    iAgency = CType(lstSharedLocalClinics.Items(idx), Agency)
                    If mVendorInfo.VendorAgencies(i).AgencyId = iAgency.AgencyId Then
                        found = True
                        Exit For
                    End If
                Next

                If Not found Then
                    ' A deselected agency that is the combo's primary stays in the collection with
                    ' the primary flag set, and wasPrimaryAgency then stops the final block from
                    ' adding a second row for it.
                    If mVendorInfo.VendorAgencies(i).AgencyId = primaryAgency Then
                        mVendorInfo.VendorAgencies(i).IsPrimaryAgency = True
                        wasPrimaryAgency = True
                    Else
                        mVendorInfo.VendorAgencies.Delete(i)
                    End If
                End If

            Next

            found = False

            ' The flag is worked out again for every remaining row, so an agency that used to be
            ' primary loses the flag when the combo now names a different one.
            For Each vAgency In mVendorInfo.VendorAgencies
                If primaryAgency = vAgency.AgencyId Then
                    found = True
                    vAgency.IsPrimaryAgency = True
                Else
                    vAgency.IsPrimaryAgency = False
                End If
            Next

            ' A new row is added only when a primary was chosen and no existing row has that id.
            ' For example, sharing agencies 2 and 4 with primary 7 ends with rows 2 and 4 not
            ' flagged and a new row 7 flagged primary.
            If Not wasPrimaryAgency And primaryAgency IsNot Nothing Then
                If Not found Then
                    vAgency = New VendorAgency
                    vAgency.VendorId = mVendorInfo.Vendor.VendorId
                    vAgency.AgencyId = primaryAgency
                    vAgency.IsPrimaryAgency = True
                    mVendorInfo.VendorAgencies.Add(vAgency)
                End If
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Copies control values into mVendorInfo only in add mode and only when vendor info exists; in
    ''' every other mode this method writes nothing back.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()
        ' GROCERY SUPPLIER ID ( PRIMARY GROCERY WICWHOLESALER )
        Dim vendorLocalAgencies As New VendorAgencies
        Dim vendorVendorClinics As New VendorClinicAssociations
        Dim vendorOtherWicProgramsServed As New OtherWicProgramsServedListItems
        Dim vendorAgency As VendorAgency
        Dim vendorClinicAssociation As VendorClinicAssociation
        Dim otherWicProgramsServed As OtherWicProgramsServedListItem

        Try

            If mWizardMode = FormModeTypeEnum.AddMode Then
                If Not mVendorInfo Is Nothing Then

                    ' CInt of a Nothing SelectedValue gives 0, so an empty wholesaler combo stores
                    ' 0 as the id.
                    mVendorInfo.Vendor.GrocerySupplierId = CInt(cboPrimaryGroceryWholesaler.SelectedValue)
                    mVendorInfo.Vendor.FormulaWholesalerId = CInt(cboFormulaWholesaler.SelectedValue)
                    mVendorInfo.Vendor.UserId = CStr(cboStaffMemberAssigned.SelectedValue)
                    mVendorInfo.Vendor.Directions = txtStore.Text

                    ' With primary agency on, the list holds Agency items and goes through
                    ' UpdateVendorAgencies. Otherwise it holds ServiceSite items, and the clinic
                    ' rows are rebuilt from scratch.
                    If BusinessRules.GetPrimaryAgency() Then
                        UpdateVendorAgencies()
                    Else
                        ' Clearing first makes the current selection the complete set of clinics,
                        ' so deselected clinics simply disappear. The Contains check below only
                        ' guards against duplicates within the selection.
                        mVendorInfo.VendorClinics.Clear()
                        For i As Integer = 0 To lstSharedLocalClinics.SelectedItems.Count - 1
                            vendorClinicAssociation = New VendorClinicAssociation
                            vendorClinicAssociation.VendorId = mVendorInfo.Vendor.VendorId
                            vendorClinicAssociation.ServiceSiteId = CType(lstSharedLocalClinics.SelectedItems(i), ServiceSite).ServiceSiteId
                            ' Each association stores the agency that owns its own service site,
                            ' so one vendor can be linked to clinics from several agencies.
                            vendorClinicAssociation.AgencyId = CStr(CType(lstSharedLocalClinics.SelectedItems(i), ServiceSite).AgencyId)
                            If Not mVendorInfo.VendorClinics.Contains(mVendorInfo.Vendor.VendorId, vendorClinicAssociation.AgencyId, vendorClinicAssociation.ServiceSiteId) Then
                                mVendorInfo.VendorClinics.Add(vendorClinicAssociation)
                            End If
                        Next i
                    End If

                    ' The same rule gates loading the program list in OnSetControlValues, so
                    ' program rows are touched only when that list was shown and filled.
                    If BusinessRules.GetOtherWICProgramsServed Then
                        UpdateOtherWICProgramsServed()
                    End If
                End If
            End If

        Catch exp As Exception
            Throw exp
        Finally
            vendorLocalAgencies = Nothing
            vendorVendorClinics = Nothing
            vendorOtherWicProgramsServed = Nothing
            vendorAgency = Nothing
            otherWicProgramsServed = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Every list is filled before ViewControls runs, because assigning SelectedValue can only
    ''' select an item that is already bound.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()

        ' Get list of wholesalers

        If BusinessRules.GetFormulaWholesalerEnabled Then
            Me.cboFormulaWholesaler.Enabled = True
            BindWholeSalers(True, True, True)
            btnAddFormulaWholesaler.Enabled = True
        Else
            Me.cboFormulaWholesaler.Enabled = False
            btnAddFormulaWholesaler.Enabled = False
            btnEditFormulaWholesaler.Enabled = False
            BindWholeSalers(True, True, False)
        End If

        LoadStaffMemberAssigned()

        ' The shared list has two uses. With primary agency off it shows service-site clinics and
        ' the primary combo is hidden; with it on it shows agencies next to the primary combo. The
        ' caption changes to match, and OnGetControlValues must read the list by the same rule.
        If Not BusinessRules.GetPrimaryAgency Then
            lstSharedLocalClinics.Visible = True
            cboPrimaryAgency.Visible = False
            grpSharedLocalClinics.Text = "Shared Local Clinics"
            LoadLocalClinics()
            lblPrimaryAgency.Visible = False
        Else
            If BusinessRules.GetPrimaryAgency Then
                lstSharedLocalClinics.Visible = True
                cboPrimaryAgency.Visible = True
                lblPrimaryAgency.Visible = True
                LoadPrimaryAgency()
                grpSharedLocalClinics.Text = "Shared Agencies"
                LoadSharedAgency()
            End If
        End If

        ' The other-program group is shown and loaded only when this rule is on.
        If BusinessRules.GetOtherWICProgramsServed() Then
            grpWicProgram.Visible = True
            LoadOtherWicProgramEntity()
        Else
            grpWicProgram.Visible = False
        End If


        ' Set the visible status of the controls
        If mWizardMode = FormModeTypeEnum.ViewMode Then
            ' View mode passes True, which disables the edit and formula controls. Add mode
            ' enables each edit button according to its combo's selection. Any other mode skips
            ' ViewControls, so the stored values are not selected at all.
            ViewControls(True)
        ElseIf mWizardMode = FormModeTypeEnum.AddMode Then
            ViewControls(False)
        End If
    End Sub

    ''' <summary>
    ''' Selects the vendor's stored wholesalers, staff member, agencies or clinics, other programs
    ''' and directions in the controls that are already bound. It then sets the buttons: a flag of
    ''' True locks the edit and formula controls, while False enables each edit button only when its
    ''' combo has a selection.
    ''' </summary>
    Private Sub ViewControls(ByVal flag As Boolean)
        Dim vAgency As VendorAgency
        Dim vAssoc As VendorClinicAssociation
        Dim i As Integer
        If Not mVendorInfo Is Nothing Then
            If Not mVendorInfo.Vendor Is Nothing Then
                cboPrimaryGroceryWholesaler.SelectedValue = mVendorInfo.Vendor.GrocerySupplierId
                cboFormulaWholesaler.SelectedValue = mVendorInfo.Vendor.FormulaWholesalerId

                If Not mVendorInfo.Vendor.UserId Is Nothing Then
                    ' Assigned only when a user id exists, so a vendor with no assigned user
                    ' leaves the staff combo at the -1 index set by LoadStaffMemberAssigned.
                    cboStaffMemberAssigned.SelectedValue = mVendorInfo.Vendor.UserId
                End If

                If BusinessRules.GetPrimaryAgency() Then
                    If Not mVendorInfo.VendorAgencies Is Nothing Then
                        For Each vAgency In mVendorInfo.VendorAgencies
                            If vAgency.IsPrimaryAgency Then
                                ' The primary agency goes into the combo, and each other agency is
                                ' selected by id in the shared list.
                                cboPrimaryAgency.SelectedValue = vAgency.AgencyId
                            Else
                                lstSharedLocalClinics.SelectedValue = vAgency.AgencyId
                            End If
                        Next
                    End If
                Else
                    If Not mVendorInfo.VendorClinics Is Nothing Then
                        For Each vAssoc In mVendorInfo.VendorClinics
                            ' Clinics are matched by ServiceSiteId rather than through
                            ' SelectedValue, because the list's value member is AgencyId and
                            ' several sites can share one agency id; SelectedValue would land on
                            ' the first of them.
                            For i = 0 To lstSharedLocalClinics.Items.Count - 1
                                If vAssoc.ServiceSiteId = CType(lstSharedLocalClinics.Items(i), ServiceSite).ServiceSiteId Then
                                    lstSharedLocalClinics.SelectedIndex = i
                                End If
                            Next i
                        Next
                    End If
                End If

                If BusinessRules.GetOtherWICProgramsServed() Then
                    If Not mVendorInfo.OtherWicProgramsServedListItems Is Nothing Then
                        Dim pps As OtherWicProgramsServedListItem
                        For Each pps In mVendorInfo.OtherWicProgramsServedListItems
                            ' Each stored program is selected by its OtherProgramId, which is the
                            ' value member set in LoadOtherWicProgramEntity.
                            lstOtherWicProgram.SelectedValue = pps.OtherProgramId
                        Next
                    End If
                End If

                txtStore.Text = mVendorInfo.Vendor.Directions
            End If
        End If

        If Not flag Then
            ' Index 0 counts as no selection for the milk/pharmacy and grocery edit buttons, while
            ' the formula edit button only needs the index to be other than -1.
            If Me.cboMilkOrPharmacyWholesaler.SelectedIndex > 0 Then
                Me.btnEditMilkPharmacyWholesaler.Enabled = True
            Else
                Me.btnEditMilkPharmacyWholesaler.Enabled = False
            End If
            If Me.cboFormulaWholesaler.SelectedIndex <> -1 Then
                Me.btnEditFormulaWholesaler.Enabled = True
            Else
                Me.btnEditFormulaWholesaler.Enabled = False
            End If
            If Me.cboPrimaryGroceryWholesaler.SelectedIndex > 0 Then
                Me.btnEditGroceryWholesaler.Enabled = True
            Else
                Me.btnEditGroceryWholesaler.Enabled = False
            End If
        Else
            Me.btnEditMilkPharmacyWholesaler.Enabled = False
            Me.btnEditFormulaWholesaler.Enabled = False
            Me.btnEditGroceryWholesaler.Enabled = False

            Me.cboFormulaWholesaler.Enabled = False
            btnAddFormulaWholesaler.Enabled = False
        End If

    End Sub

    ' Ensure the data entered is valid for add/edit
    ' Create Broken rules collection and throw exception
    Public Overrides Sub Verify()
        ' Broken rules are collected and thrown together from Finally, so an exception raised
        ' inside the checks is also turned into a rule and reported through
        ' FormVerificationException.
        Dim brokenRules As Rules
        Dim lResourceManager As New ResourceManager
        brokenRules = New Rules

        Try
            ' Formula Wholesaler (when the store type requires it and the control is enabled)
            If mVendorInfo.Vendor.StoreTypeId <> 11 Then
                ' Vendors with StoreTypeId 11 skip this check. Otherwise an empty formula combo
                ' breaks only when the combo is enabled, so with the formula rule off, or in view
                ' mode, an empty combo passes.
                If (cboFormulaWholesaler.Text.Trim = String.Empty) And cboFormulaWholesaler.Enabled Then
                    ' The resource message has its {Control Label} placeholder replaced with the
                    ' group box caption, and the combo's Tag is passed as the rule's last
                    ' argument.
                    brokenRules.Add(Rule.LevelTypeEnum.Break, lResourceManager.GetString(10032).Replace("{Control Label}", Me.grpFormulaWholesaler.Text), "", CStr(cboFormulaWholesaler.Tag))
                End If
            End If

        Catch ex As Exception
            brokenRules.Add(Rule.LevelTypeEnum.Break, ex.Message, "", "")
        Finally
            lResourceManager = Nothing
            If brokenRules.Count > 0 Then
                Throw New FormVerificationException(brokenRules)
            End If
            brokenRules = Nothing
        End Try
    End Sub
#End Region

    Private Sub BindWholeSalers(ByVal primaryFlag As Boolean, ByVal pharmacyFlag As Boolean, ByVal formulaFlag As Boolean)
    End Sub


    ''' <summary>
    ''' Asks the system service for the staff of the signed-in staff member's agency and clinic,
    ''' parses the XML reply into StaffMembers and binds it to the combo. If no staff come back, the
    ''' combo is left as it was.
    ''' </summary>
    Private Sub LoadStaffMemberAssigned()
        Dim staffMembers As StaffMembers
        Dim usp As String
        Dim translator As New Translator
        staffMembers = New StaffMembers
        Try
            usp = WIC.ServiceAgents.ServiceInstance.SystemServices.GetClinicStaffMembers(WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId, WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.ClinicId)
            translator.fromXML(usp, CType(staffMembers, BusinessObjectCollection))

            If staffMembers.Count > 0 Then
                ' Bind Staff
                With cboStaffMemberAssigned
                    ' A fresh BindingContext gives this combo its own currency manager, so its
                    ' position is not shared with any other control bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = staffMembers
                    .ValueMember = "UserProfileId"
                    .DisplayMember = "Name"
                    ' Binding selects the first item automatically; -1 clears that, so no staff
                    ' member appears chosen until ViewControls sets one.
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            Throw ex
        Finally
            staffMembers = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads from local reference data the service sites of agencies flagged hidden ("Y"), or
    ''' fetches service sites with no filter when there are no such agencies. It then prefixes each
    ''' name with its site id and binds the sites to the shared list with AgencyId as the value.
    ''' </summary>
    Private Sub LoadLocalClinics()
        Dim lData As LocalReferenceData = New LocalReferenceData
        Dim lclinics As ServiceSites = New ServiceSites
        Dim lAgencies As Agencies
        Dim lfilter As Filters
        Dim lClinicsCounter As Integer
        Dim lAgencyFilter As Filters
        Dim larrayOfServiceSites() As String
        Dim lServiceSite As ServiceSite

        Try
            lAgencies = New Agencies
            lfilter = New Filters
            lfilter.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "Y"), ComparerType.[And])

            lData.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, lAgencies, lfilter, False)
            ' Now get the list of the clinics of these agencies
            If lAgencies.Count > 0 Then
                ' The array holds one agency id per hidden agency and feeds an IsInArray filter.
                ' For example, agencies 3 and 8 give the condition AgencyId in {3, 8}.
                ReDim larrayOfServiceSites(lAgencies.Count - 1)

                For lClinicsCounter = 0 To lAgencies.Count - 1
                    larrayOfServiceSites(lClinicsCounter) = lAgencies(lClinicsCounter).AgencyId
                Next
                lAgencyFilter = New Filters
                lAgencyFilter.Add(New Filter("AgencyId", OperatorType.IsInArray, larrayOfServiceSites), ComparerType.[And])
                lData.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, lclinics, lAgencyFilter, False)
                lAgencyFilter = Nothing
            Else
                lData.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, lclinics, Nothing, False)
            End If
            lfilter = Nothing
            For Each lServiceSite In lclinics
                ' The name is changed in place before binding, so the list shows, for example, "12
                ' - Main" for site 12 named Main.
                lServiceSite.Name = lServiceSite.ServiceSiteId.ToString & " - " & lServiceSite.Name.ToString
            Next
            ' Bind Shared Local Clinics
            With lstSharedLocalClinics
                .BindingContext = New BindingContext
                .DisplayMember = "Name"
                .ValueMember = "AgencyId"
                .DataSource = lclinics
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            lclinics = Nothing
            lData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the non-hidden agencies ("N") to the primary combo with AgencyId as the value and
    ''' nothing preselected.
    ''' </summary>
    Private Sub LoadPrimaryAgency()
        Dim lAgencies As New Agencies
        Dim lfilter As Filters
        Dim lData As LocalReferenceData = New LocalReferenceData

        lfilter = New Filters
        lfilter.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.[And])
        lData.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, lAgencies, lfilter, False)

        ' Bind Primary Agency
        With cboPrimaryAgency
            .BindingContext = New BindingContext
            .DisplayMember = "Name"
            .ValueMember = "AgencyId"
            .DataSource = lAgencies
            .SelectedIndex = -1
        End With

        lData = Nothing
        lAgencies = Nothing
    End Sub

    ''' <summary>
    ''' Rebinds the shared list to the same non-hidden agency query used for the primary combo. The
    ''' two selection handlers below use the combo's index directly as a list index, so they need
    ''' both controls to hold the agencies in the same order.
    ''' </summary>
    Private Sub LoadSharedAgency()
        Dim lAgencies As New Agencies
        Dim lfilter As Filters
        Dim lData As LocalReferenceData = New LocalReferenceData

        lfilter = New Filters
        lfilter.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.[And])
        lData.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, lAgencies, lfilter, False)

        ' Clearing DataSource first detaches any earlier binding before the display and value
        ' members are reset.
        Me.lstSharedLocalClinics.DataSource = Nothing

        ' Bind Shared Agencies
        With Me.lstSharedLocalClinics
            .BindingContext = New BindingContext
            .DisplayMember = "Name"
            .ValueMember = "AgencyId"
            .DataSource = lAgencies
            .SelectedIndex = -1
        End With

        lData = Nothing
        lAgencies = Nothing
    End Sub
    ''' <summary>
    ''' Gets the available programs from the vendor service as XML, parses them into
    ''' OtherWicPrograms and binds them with OtherProgramId as the value.
    ''' UpdateOtherWICProgramsServed later reads these items back by index and casts them to
    ''' OtherWicProgram.
    ''' </summary>
    Private Sub LoadOtherWicProgramEntity()
        Dim lData As LocalReferenceData
        Dim mauService As WIC.Vendor.OtherWicPrograms
        Dim usp As String
        Dim translator As New Translator
        lData = New LocalReferenceData
        mauService = New WIC.Vendor.OtherWicPrograms

        Try
            ' 307 - WICAtt (Other programs) MultiSelection
            usp = WIC.ServiceAgents.ServiceInstance.VendorServices.GetAvailableWicPrograms(True)
            translator.fromXML(usp, CType(mauService, BusinessObjectCollection))

            ' Bind Other WIC Programs
            With lstOtherWicProgram
                .BindingContext = New BindingContext
                .DisplayMember = "Name"
                .ValueMember = "OtherProgramId"
                .DataSource = mauService
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            mauService = Nothing
            lData = Nothing
            translator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' In view mode the button stays as ViewControls left it; otherwise the grocery edit button
    ''' follows whether any item is selected.
    ''' </summary>
    Private Sub cboPrimaryGroceryWholesaler_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPrimaryGroceryWholesaler.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        Try

            If Not WizardMode = FormModeTypeEnum.ViewMode Then
                If Me.cboPrimaryGroceryWholesaler.SelectedIndex <> -1 Then
                    Me.btnEditGroceryWholesaler.Enabled = True
                Else
                    Me.btnEditGroceryWholesaler.Enabled = False
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same rule as for grocery: outside view mode, the milk/pharmacy edit button is enabled
    ''' whenever the combo's index is not -1.
    ''' </summary>
    Private Sub cboMilkOrPharmacyWholesaler_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboMilkOrPharmacyWholesaler.SelectedIndexChanged
        Cursor = Cursors.WaitCursor

        Try
            If Not WizardMode = FormModeTypeEnum.ViewMode Then
                If Me.cboMilkOrPharmacyWholesaler.SelectedIndex <> -1 Then
                    Me.btnEditMilkPharmacyWholesaler.Enabled = True
                Else
                    Me.btnEditMilkPharmacyWholesaler.Enabled = False
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same rule for the formula combo and its edit button.
    ''' </summary>
    Private Sub cboFormulaWholesaler_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFormulaWholesaler.SelectedIndexChanged
        Cursor = Cursors.WaitCursor

        Try
            If Not WizardMode = FormModeTypeEnum.ViewMode Then
                If Me.cboFormulaWholesaler.SelectedIndex <> -1 Then
                    Me.btnEditFormulaWholesaler.Enabled = True
                Else
                    Me.btnEditFormulaWholesaler.Enabled = False
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the wholesaler dialog in add mode with the grocery type and, on OK, selects the new
    ''' record's id in the grocery combo. The selection takes effect only if that id is among the
    ''' combo's items.
    ''' </summary>
    Private Sub btnAddGroceryWholesaler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddGroceryWholesaler.Click
        Dim lFrmWholeSaler As New frmWholesaler
        Cursor = Cursors.WaitCursor

        Try
            lFrmWholeSaler.ProgramMode = FormModeTypeEnum.AddMode
            lFrmWholeSaler.WholesalerType = WholesalerTypeEnum.Grocery

            If lFrmWholeSaler.ShowDialog = DialogResult.OK Then
                'Don't reselect the formula or milk/pharmacy wholesalers
                BindWholeSalers(True, False, False)
                cboPrimaryGroceryWholesaler.SelectedValue = lFrmWholeSaler.Wholesaler.WholesalerId
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub btnEditGroceryWholesaler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditGroceryWholesaler.Click

    End Sub

    ''' <summary>
    ''' Opens the wholesaler dialog in add mode and, on OK, selects the new record's id in the
    ''' milk/pharmacy combo.
    ''' </summary>
    Private Sub btnAddMilkPharmacyWholesaler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddMilkPharmacyWholesaler.Click
        Dim lFrmWholeSaler As New frmWholesaler
        Cursor = Cursors.WaitCursor

        Try
            lFrmWholeSaler.ProgramMode = FormModeTypeEnum.AddMode

            If lFrmWholeSaler.ShowDialog = DialogResult.OK Then
                'Dont reselect the Grocery wholeSaler
                BindWholeSalers(False, True, False)
                cboMilkOrPharmacyWholesaler.SelectedValue = lFrmWholeSaler.Wholesaler.WholesalerId
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Looks up the selected wholesaler in mWholesalers by id, hands the first match to the dialog
    ''' in edit mode and, after OK, selects that id again. While mWholesalers is empty, wholesalers
    ''' stays as the empty collection created above, so nothing is reselected.
    ''' </summary>
    Private Sub btnEditMilkPharmacyWholesaler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditMilkPharmacyWholesaler.Click
        Dim filters As Filters
        Dim lFrmWholeSaler As New frmWholesaler
        Dim wholesaler As New Wholesaler
        Dim translator As New Translator
        filters = New Filters
        Dim wholesalers As New Wholesalers
        Cursor = Cursors.WaitCursor

        Try
            lFrmWholeSaler.ProgramMode = FormModeTypeEnum.EditMode
            ' Get wholesaler
            filters.Add(New Filter("WholesalerId", OperatorType.Equal, CStr(cboMilkOrPharmacyWholesaler.SelectedValue)), ComparerType.[And])
            If mWholesalers.Count > 0 Then
                wholesalers = CType(mWholesalers.Search(filters), Wholesalers)
                lFrmWholeSaler.Wholesaler = wholesalers(0)
            End If

            If lFrmWholeSaler.ShowDialog = DialogResult.OK Then
                BindWholeSalers(False, True, False)
                If wholesalers.Count > 0 Then
                    cboMilkOrPharmacyWholesaler.SelectedValue = wholesalers(0).WholesalerId
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the dialog in add mode with the formula type and, on OK, selects the new record's id
    ''' in the formula combo.
    ''' </summary>
    Private Sub btnAddFormulaWholesaler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddFormulaWholesaler.Click
        Dim lFrmWholeSaler As New frmWholesaler
        Cursor = Cursors.WaitCursor

        Try
            lFrmWholeSaler.ProgramMode = FormModeTypeEnum.AddMode
            lFrmWholeSaler.WholesalerType = WholesalerTypeEnum.Formula

            If lFrmWholeSaler.ShowDialog = DialogResult.OK Then
                BindWholeSalers(False, False, True)
                cboFormulaWholesaler.SelectedValue = lFrmWholeSaler.Wholesaler.WholesalerId
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub btnEditFormulaWholesaler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditFormulaWholesaler.Click

    End Sub

    ''' <summary>
    ''' Keeps the primary agency out of the shared selection: after any selection change, the list
    ''' item at the combo's index is deselected. The handler is detached around SetSelected so that
    ''' the change it raises does not run this method again.
    ''' </summary>
    Private Sub lstSharedLocalClinics_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstSharedLocalClinics.SelectedIndexChanged
        If BusinessRules.GetPrimaryAgency() Then
            If Me.cboPrimaryAgency.SelectedIndex > -1 Then
                RemoveHandler lstSharedLocalClinics.SelectedIndexChanged, AddressOf lstSharedLocalClinics_SelectedIndexChanged
                lstSharedLocalClinics.SetSelected(cboPrimaryAgency.SelectedIndex, False)
                AddHandler lstSharedLocalClinics.SelectedIndexChanged, AddressOf lstSharedLocalClinics_SelectedIndexChanged
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same deselection when the combo loses focus, which covers a primary chosen after
    ''' the shared agencies were picked. The list's handler that fires here repeats the deselect
    ''' with itself detached, so it cannot loop.
    ''' </summary>
    Private Sub cboPrimaryAgency_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboPrimaryAgency.LostFocus
        If Me.cboPrimaryAgency.SelectedIndex > -1 Then
            lstSharedLocalClinics.SetSelected(cboPrimaryAgency.SelectedIndex, False)
        End If
    End Sub

End Class
