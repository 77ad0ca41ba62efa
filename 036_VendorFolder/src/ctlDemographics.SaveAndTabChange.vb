#Region " Imports "

Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports Wic.Common
Imports Wic.Windows.Common
Imports Wic.Vendor
Imports Wic.Windows.Vendor
Imports Wic.LocalCache

Imports Wic.ServiceAgents

Imports DRALENIA.BPDS.dsBasicCodesAndTranslations
Imports Wic.Utilities
Imports DRALENIA.BPDS.DataAccess

Imports System.Windows.Forms

#End Region

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Vendor.ctlTabBase

    'Variable to track whether the Primary Agency box is enabled (Enabled = True)
    'Or if it is disabled which mean the Clinic box is enabled.  Either way whichever box is enables
    'will change the way we handle inserting the assigned items into mVendorInfo.VendorAgencies or
    'mVendorInfo.VendorClinics.  The issue is with the the Primary Agency (or Part-Time Coverage)
    'why we need to check, the mVendorAgencies collection will be empty when we are trying to 
    'pull the item out of the cbo box that is assigned as primary agency (default first row)

#Region " Save Handler "

    ''' <summary>To save changes made to the Vendor.</summary>
    ''' <returns> True if saved sucessfully.</returns>
    ''' <remarks>
    ''' </remarks>
    Private Function SaveChanges(Optional ByVal Formclosing As Boolean = False) As Boolean
        ' The default of False is what the caller gets when an exception is handled below.
        SaveChanges = False
        Try
            Dim isSaved As Boolean = True

            'added bit of logic to return back to the page we were previously on when
            'the user clicks on cancel rather than working on/saving data on a different page/tab
            If Not Me.CancelSaveOnMoveToAnotherTab Then

                Dim result As Integer
                Dim dataXml As String
                Dim vendorInfoOld As WIC.Vendor.VendorInfo
                Dim saveXml As String = ""

                ' create non-persistent vendor to capture most current data
                vendorInfoOld = New WIC.Vendor.VendorInfo

                CtlStoreInfo.lblAnnualWICPercent.Visible = True

                'mSelectedTabPage - is showing the current page; which because it has changed
                'This is where we need to get data from the gui that we have put in it
                Select Case mSelectedTabPage
                    ' mSelectedTabPage still holds the page being left, because TabChange
                    ' updates it only after this returns True. The controls of that page are
                    ' pulled into mVendorInfo here so that VendorChanged, which inspects
                    ' objects rather than controls, sees the edits.
                    Case utpPage1.Tab.Index
                        Me.GetPageOneControlValues()
                    Case utpPage2.Tab.Index
                        Me.GetPageTwoControlValues()
                    Case utpPage3.Tab.Index
                        Me.GetPageThreeControlValues()
                End Select

                'This is for the 3 different tabs on the Demographics tab
                If Me.VendorChanged Then

                    ' present action message (3 options yes, no, or cancel)
                    result = MessageBox.Show("Do you want to save your changes to this vendor?", _
                                             "Demographics" & " - " & _
                                             utcDemographics.Tabs(mSelectedTabPage).Text, _
                                             MessageBoxButtons.YesNoCancel)

                    Me.ParentForm.Update()

                    If result = DialogResult.Yes Then

                        ' if yes then save vendor
                        ' commit records to db
                        ' revising this part of the code as well to just clear the halo and it
                        ' will go to the gui that is already set for the demographics tab
                        Me.ParentForm.ClearHalo()

                        ' Only the page being left is verified, matching the page whose
                        ' control values were read above.
                        If Me.utpPage1.Tab.Index = mSelectedTabPage Then
                            Me.PageOneVerify()
                        ElseIf Me.utpPage2.Tab.Index = mSelectedTabPage Then
                            Me.PageTwoVerify()
                        ElseIf Me.utpPage3.Tab.Index = mSelectedTabPage Then
                            Me.PageThreeVerify()
                        End If

                        'Compact Vendor agencies, clinics, events, notes and other programs collections before save
                        mVendorInfo.VendorAgencies.Compact()
                        mVendorInfo.VendorClinics.Compact()
                        mVendorInfo.VendorEvents.Compact()
                        mVendorInfo.VendorNotes.Compact()
                        mVendorInfo.OtherWicProgramsServedListItems.Compact()

                        ' convert data object to xml
                        saveXml = Utilities.FromObjectToXML(mVendorInfo)

                        ' call vendor service
                        dataXml = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveVendorInfo(saveXml)

                        ' convert xml back to data object
                        mVendorInfo = Utilities.FromXMLToObject(dataXml, mVendorInfo.GetType)

                        ' copy vendor data back to revert copy
                        mOldVendorInfo = mVendorInfo.Copy()

                        SetListboxSelectedIndices()
                        SelectingTab()

                    ElseIf result = DialogResult.No Then

                        ' if no then revert to original data

                        Me.ParentForm.ClearHalo()

                        ' make sure the vendor events on the Org tab
                        ' are left alone if the user is working on the Demo or Food tab and the
                        ' vendor events change (ex: a vendor event was deleted on the Org tab and saved)
                        If Not mVendorInfo.VendorEvents Is Nothing Then
                            ' copy vendor events to revert copy
                            mOldVendorInfo.VendorEvents = mVendorInfo.VendorEvents.Copy()
                        End If

                        'Vendor Notes get saved directly as data object, so the state of the data object and the dataview
                        'are same at all times.  Therefore, we don't need to revert the VendorNotes here
                        Dim notes As New WIC.Vendor.VendorNotes

                        ' copy vendor notes to revert copy
                        notes = mVendorInfo.VendorNotes
                        If Not notes Is Nothing Then
                            mOldVendorInfo.VendorNotes = notes
                        End If

                        ' copy vendor data back to revert copy
                        mVendorInfo = mOldVendorInfo.Copy()
                        mVendorInfo.Vendor.RevertFixed()

                        Me.OnSetControlValues()
                        SelectingTab()

                    ElseIf result = DialogResult.Cancel Then
                        ' Returning False stops TabChange from advancing mSelectedTabPage.
                        ' ReturnToTabPage then puts the user back on the page that holds the
                        ' unsaved edits.
                        isSaved = False
                        Me.ReturnToTabPage()
                    End If
                End If
            Else
                ' The flag is consumed here so that the next tab move prompts normally.
                Me.CancelSaveOnMoveToAnotherTab = False
                isSaved = False
                Me.ReturnToTabPage()
            End If

            SaveChanges = isSaved

        Catch ex As Exception
            ' HandleException handles the error here, so the caller gets the initial False and
            ' treats the move as not saved.
            Me.HandleException(ex)
        End Try
    End Function

    ''' <summary>To return to the tab page.</summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub ReturnToTabPage()

        'When the user clicks cancel we need to set the structure back to where we were so we can 
        'be exactly were we were on the correct tab when we press cancel

        If utpPage1.Tab.Index = mSelectedTabPage Then
            utcDemographics.SelectedTab = utpPage1.Tab
        ElseIf utpPage2.Tab.Index = mSelectedTabPage Then
            utcDemographics.SelectedTab = utpPage2.Tab
        ElseIf utpPage3.Tab.Index = mSelectedTabPage Then
            utcDemographics.SelectedTab = utpPage3.Tab
        Else
            ' An index that matches no page falls back to page 1.
            utcDemographics.SelectedTab = utpPage1.Tab
        End If

    End Sub

#Region " Change Checks "

    ''' <summary>Checks if the vendor has been changed.</summary>
    ''' <returns>True if changed, false if not changed.</returns>
    ''' <remarks>
    ''' </remarks>
    Private Function VendorChanged() As Boolean
        VendorChanged = False

        '-----------------------------------------
        ' check current tab to see if data entered
        ' then check each vendor object changed
        '-----------------------------------------
        Try
            ' if vendor tab one
            If Me.utpPage1.Tab.Index = mSelectedTabPage Then
                ' if there is no vendor then nothing changed
                If mVendorInfo.Vendor Is Nothing Then Exit Function
                ' if vendor is new then vendor changed
                If mVendorInfo.Vendor.IsNew Then
                    Return True
                End If
                ' check if vendor changed
                If mVendorInfo.Vendor.PropertyValuesHaveChanged Then
                    Return True
                End If

                ' if vendor tab two
            ElseIf Me.utpPage2.Tab.Index = mSelectedTabPage Then
                If Not mVendorInfo.Vendor Is Nothing Then
                    ' if vendor is new then vendor changed
                    If mVendorInfo.Vendor.IsNew Then
                        Return True
                    End If
                    ' check if vendor changed
                    If mVendorInfo.Vendor.PropertyValuesHaveChanged Then
                        Return True
                    End If
                End If
                If VendorChanged Then Exit Function
                If Not mVendorInfo.StoreHours Is Nothing Then
                    If mVendorInfo.StoreHours.PropertyValuesHaveChanged Then
                        Return True
                    End If
                End If

                ' if vendor tab three
            ElseIf utpPage3.Tab.Index = mSelectedTabPage Then

                ' Other WIC programs count toward a change only when the business rule enables
                ' them.
                If WIC.LocalCache.BusinessRules.GetOtherWICProgramsServed And Not mVendorInfo.OtherWicProgramsServedListItems Is Nothing Then

                    'if any of the OtherWIcProgramsServedLIstItem has changed then return with TRue
                    For Each oWpl As WIC.Vendor.OtherWicProgramsServedListItem In mVendorInfo.OtherWicProgramsServedListItems
                        If oWpl.IsNew Then
                            Return True
                        End If
                        If oWpl.PropertyValuesHaveChanged Then
                            Return True
                        End If
                    Next

                    'now check if any object was deleted
                    If Not mVendorInfo.OtherWicProgramsServedListItems.DeletedItems Is Nothing Then
                        Return True
                    End If

                    'now check if the OtherWicProgramsServedListItemcollection count has changed
                    If mVendorInfo.OtherWicProgramsServedListItems.Count <> mOldVendorInfo.OtherWicProgramsServedListItems.Count Then
                        Return True
                    End If
                End If

                ' Agencies are checked only while the primary agency box is enabled, and
                ' clinics only while it is disabled, so just one of the two collections is
                ' considered.
                If Me.mIsPrimaryAgencyEnabled And Not mVendorInfo.VendorAgencies Is Nothing Then

                    'if any of the Vendor Agencies VendorAgency has changed then return with True
                    For Each vAgency As WIC.Vendor.VendorAgency In mVendorInfo.VendorAgencies
                        If vAgency.IsNew Then
                            Return True
                        End If
                        If vAgency.PropertyValuesHaveChanged Then
                            Return True
                        End If
                    Next

                    'now check if any object was deleted
                    If Not mVendorInfo.VendorAgencies.DeletedItems Is Nothing Then
                        Return True
                    End If

                    'now check if the VendorAgencies collection count has changed
                    If mVendorInfo.VendorAgencies.Count <> mOldVendorInfo.VendorAgencies.Count Then
                        Return True
                    End If
                End If

                If Not Me.mIsPrimaryAgencyEnabled And Not mVendorInfo.VendorClinics Is Nothing Then

                    'if any of the Vendor Clinics VendorClinicAssociation has changed then return with True
                    For Each vClinicAssociation As WIC.Vendor.VendorClinicAssociation In mVendorInfo.VendorClinics
                        If vClinicAssociation.IsNew Then
                            Return True
                        End If
                        If vClinicAssociation.PropertyValuesHaveChanged Then
                            Return True
                        End If
                    Next

                    'now check if any object was deleted
                    If Not mVendorInfo.VendorClinics.DeletedItems Is Nothing Then
                        Return True
                    End If

                    'now check if the VendorClinics collection count has changed
                    If mVendorInfo.VendorClinics.Count <> mOldVendorInfo.VendorClinics.Count Then
                        Return True
                    End If
                End If

                If Not mVendorInfo.Vendor Is Nothing Then
                    ' if vendor is new then vendor changed
                    If mVendorInfo.Vendor.IsNew Then
                        Return True
                    End If
                    ' check if vendor changed
                    If mVendorInfo.Vendor.PropertyValuesHaveChanged Then
                        Return True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' This runs on every exit, including the early Returns. Each change check
            ' therefore reapplies the selected tab and refreshes pages 2 and 3 before the save
            ' prompt appears.
            Me.SelectingTab()
        End Try
    End Function

#End Region

#Region " Tab Change "

    ''' <summary>Handles the movement from one tab to another.</summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub TabChange()

        Try
            CtlStoreInfo.lblAnnualWICPercent.Visible = True

            ' if tab text not page one, save changes
            If utcDemographics.SelectedTab.Index <> mSelectedTabPage Then
                ' The page index advances only when the save prompt ends in Yes or No, or when
                ' nothing changed. Cancel and exceptions keep the old page.
                If SaveChanges() Then
                    'update page number
                    mSelectedTabPage = utcDemographics.SelectedTab.Index
                Else
                    Me.SelectingTab()
                End If
            End If
            SelectingTab()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Tab Selection: Page 1, Page2, Page 3 "

    Private Sub SelectingTab()

        ' activate the selected tab

        'If we clicked on the demographic tab the page we go to shoud be page 1. 
        If utcDemographics.SelectedTab.Text = "Page1" Then
            utcDemographics.SelectedTab = utpPage1.Tab

        ElseIf utcDemographics.SelectedTab.Text = "Page2" Then
            utcDemographics.SelectedTab = utpPage2.Tab
            SetDemographicsPage2()

        ElseIf utcDemographics.SelectedTab.Text = "Page3" Then
            utcDemographics.SelectedTab = utpPage3.Tab
            SetDemographicsPage3()
        End If

    End Sub

#End Region

    Private Sub UpdateVendorAgencies()
        Try
            ' if primary agency changed and primary agency selected
            ' then add VendorAgency
            Dim isChanged As Boolean = False
            Dim primaryAgencyId As String
            Dim newVendorAgencies As WIC.Vendor.VendorAgencies
            Dim newVendorAgency As WIC.Vendor.VendorAgency
            Dim primaryAgencyAdded As Boolean
            Dim i As Integer

            'just setting a default variable to hold the information
            primaryAgencyId = Me.cboPrimaryAgency.SelectedValue

            ' if list changed or primary agency selected then update
            If IsListboxChanged(colSelectedVendorAgencies, lstSharedAgencies.SelectedIndices) _
                                Or cboPrimaryAgency.SelectedIndex > -1 Then

                primaryAgencyId = Me.cboPrimaryAgency.SelectedValue

                newVendorAgencies = New WIC.Vendor.VendorAgencies
                primaryAgencyAdded = False
                For Each i In lstSharedAgencies.SelectedIndices
                    newVendorAgency = New WIC.Vendor.VendorAgency
                    newVendorAgency.VendorId = mVendorInfo.Vendor.VendorId
                    newVendorAgency.AgencyId = CType(lstSharedAgencies.Items(i), WIC.Utilities.Agency).AgencyId
                    If CType(lstSharedAgencies.Items(i), WIC.Utilities.Agency).AgencyId = primaryAgencyId Then

                        'Problem = 91219 
                        'Summary: we had a problem in not being able to edit the primary agency selected
                        'after the fact.
                        'Resolution: was able to resolve this issue by text comparison not bool comapraison seemed to fix
                        'the problem.  

                        newVendorAgency.IsPrimaryAgency = True

                        primaryAgencyAdded = True
                    End If
                    newVendorAgencies.Add(newVendorAgency)
                Next

                ' if pimary agency not added then add it
                If Not primaryAgencyAdded And (cboPrimaryAgency.SelectedIndex > -1) Then
                    ' add primary agency
                    Dim primaryAgency As WIC.Utilities.Agency = CType(Me.cboPrimaryAgency.SelectedItem, WIC.Utilities.Agency)
                    newVendorAgency = New WIC.Vendor.VendorAgency
                    newVendorAgency.VendorId = mVendorInfo.Vendor.VendorId
                    newVendorAgency.AgencyId = primaryAgency.AgencyId
                    newVendorAgency.IsPrimaryAgency = True
                    newVendorAgencies.Add(newVendorAgency)
                End If

                ' always update if new item
                ' check each item
                Dim changed As Boolean = False

                'problem number = 91826
                'Summary: There was a code error that occured in the loop below
                'Resoltion: This error message was occuring because the two arrays we were looping through because both the arraries
                'were not the same size which is the reuqirement for a loop of this kind.  I preformed logic to make sure that the arrays
                'were indeed the same size so that the loop can occur.

                If mVendorInfo.VendorAgencies.Count = newVendorAgencies.Count Then
                    Dim changeAdded As Boolean

                    Dim n As Integer
                    Dim x As Integer

                    For n = 0 To newVendorAgencies.Count - 1
                        changeAdded = False
                        For x = 0 To mVendorInfo.VendorAgencies.Count - 1
                            If newVendorAgencies(n).AgencyId = mVendorInfo.VendorAgencies(x).AgencyId AndAlso newVendorAgencies(n).IsPrimaryAgency = mVendorInfo.VendorAgencies(x).IsPrimaryAgency Then
                                changeAdded = True
                                Exit For
                            End If
                        Next
                        If Not changeAdded Then
                            changed = True
                            Exit For
                        End If
                    Next
                Else
                    changed = True
                End If

                ' if changed then update
                If changed Then
                    ' copy newVendorAgencies back to vendor info
                    mVendorInfo.VendorAgencies = newVendorAgencies
                End If
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub UpdateVendorClinics()
        Try
            If Me.IsListboxChanged(colSelectedVendorClinics, lstSharedLocalClinics.SelectedIndices) Then

                If lstSharedLocalClinics.SelectedIndices.Count > 0 Then

                    ' table populated by user
                    'update selected

                    Dim vendorClinics As New VendorClinicAssociations
                    Dim vendorClinic As VendorClinicAssociation
                    Dim i As Integer
                    For Each i In lstSharedLocalClinics.SelectedIndices
                        vendorClinic = New VendorClinicAssociation
                        vendorClinic.ServiceSiteId = CType(lstSharedLocalClinics.Items(i), WIC.Utilities.ServiceSite).ServiceSiteId
                        vendorClinic.VendorId = mVendorInfo.Vendor.VendorId
                        vendorClinic.AgencyId = CType(lstSharedLocalClinics.Items(i), WIC.Utilities.ServiceSite).AgencyId
                        vendorClinics.Add(vendorClinic)
                    Next

                    ' always update if new item
                    ' check each item
                    Dim changed As Boolean = False

                    If mVendorInfo.VendorClinics.Count = vendorClinics.Count Then
                        Dim isFound As Boolean
                        Dim i2, i3 As Integer
                        For i2 = 0 To vendorClinics.Count - 1
                            isFound = False
                            For i3 = 0 To mVendorInfo.VendorClinics.Count - 1
                                ' A clinic matches only when both ServiceSiteId and AgencyId
                                ' are equal.
                                If vendorClinics(i2).ServiceSiteId = mVendorInfo.VendorClinics(i3).ServiceSiteId AndAlso vendorClinics(i2).AgencyId = mVendorInfo.VendorClinics(i3).AgencyId Then
                                    isFound = True
                                    Exit For
                                End If
                            Next
                            If Not isFound Then
                                changed = True
                                Exit For
                            End If
                        Next
                    Else
                        changed = True
                    End If

                    ' if changed then update
                    If changed Then
                        ' copy vendorClinics back to vendor info
                        mVendorInfo.VendorClinics = vendorClinics
                    End If
                Else
                    'remove existing clinics
                    Dim i4 As Integer
                    ' The loop walks from the end so each index is still valid if Delete
                    ' removes the item.
                    For i4 = mVendorInfo.VendorClinics.Count - 1 To 0 Step -1
                        mVendorInfo.VendorClinics.Delete(i4)
                    Next
                End If
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub UpdateOtherWICProgramsServed()
        Try

            If Me.IsListboxChanged(colSelectedWicPrograms, lstOtherWICPrograms.SelectedIndices) Then
                If lstOtherWICPrograms.SelectedIndices.Count > 0 Then
                    ' table populated by user
                    'update selected

                    Dim otherWicPrograms As New WIC.Vendor.OtherWicProgramsServedListItems
                    Dim otherWicProgramItem As WIC.Vendor.OtherWicProgramsServedListItem
                    Dim i As Integer
                    For Each i In lstOtherWICPrograms.SelectedIndices
                        otherWicProgramItem = New WIC.Vendor.OtherWicProgramsServedListItem
                        otherWicProgramItem.OtherProgramId = CType(Me.lstOtherWICPrograms.Items(i), WIC.Vendor.OtherWicProgram).OtherProgramId
                        otherWicProgramItem.VendorId = mVendorInfo.Vendor.VendorId
                        otherWicPrograms.Add(otherWicProgramItem)
                    Next

                    ' always update if new item
                    ' check each item
                    Dim changed As Boolean = False

                    If mVendorInfo.OtherWicProgramsServedListItems.Count = otherWicPrograms.Count Then
                        Dim isFound As Boolean
                        Dim i2, i3 As Integer
                        For i2 = 0 To otherWicPrograms.Count - 1
                            isFound = False
                            For i3 = 0 To mVendorInfo.OtherWicProgramsServedListItems.Count - 1
                                ' Programs are matched by OtherProgramId only. Equal counts
                                ' with the same ids leave the existing collection in place.
                                If otherWicPrograms(i2).OtherProgramId = _
                                   mVendorInfo.OtherWicProgramsServedListItems(i3).OtherProgramId Then
                                    isFound = True
                                    Exit For
                                End If
                            Next
                            If Not isFound Then
                                changed = True
                                Exit For
                            End If
                        Next
                    Else
                        changed = True
                    End If

                    ' if changed then update
                    If changed Then
                        ' copy otherWicPrograms back to vendor info
                        mVendorInfo.OtherWicProgramsServedListItems = otherWicPrograms
                    End If
                Else
                    'remove existing other WIC programs
                    Dim i4 As Integer
                    ' The loop walks from the end so each index is still valid if Delete
                    ' removes the item.
                    For i4 = mVendorInfo.OtherWicProgramsServedListItems.Count - 1 To 0 Step -1
                        mVendorInfo.OtherWicProgramsServedListItems.Delete(i4)
                    Next
                End If
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Public Sub RefreshDemographicsTab()
        ' The baseline is copied before the pages are populated, and it is copied even when
        ' there is no vendor.
        mOldVendorInfo = CType(mVendorInfo.Copy, WIC.Vendor.VendorInfo)

        Try
            ' The pages are populated only when a vendor is loaded.
            If Not Me.mVendorInfo.Vendor Is Nothing Then
                SetDemographicsPage1()
                SetDemographicsPage2()
                SetDemographicsPage3()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ReloadAddressesAndContacts()
        mVendorInfo.Vendor.AddressesAndContacts = Utilities.FromXMLToObject(WIC.ServiceAgents.ServiceInstance.SystemServices().GetAddressesAndContactsDataSet("Vendor", VendorInfo.Vendor.VendorId), GetType(WIC.Utilities.dsAddressesAndContacts))
        ' This assigns the same dataset object to both copies, not a duplicate. Edits to
        ' addresses and contacts are therefore shared by the revert copy and are not undone by
        ' the No branch of SaveChanges.
        mOldVendorInfo.Vendor.AddressesAndContacts = mVendorInfo.Vendor.AddressesAndContacts

        BindContacts()
        BindAddresses()
    End Sub

    Private Sub BindAddresses()
        Dim i As Integer, strAddressType As String, strAddressTypeDesc As String
        Dim list As DictionaryListItems
        Dim y As Integer
        Dim workingAddressesRow As WIC.Utilities.dsAddressesAndContacts.AddressesRow
        Dim x As Integer

        mWorkingAddresses = New WIC.Utilities.dsAddressesAndContacts.AddressesDataTable

        ' The filter is left set on the shared table's DefaultView. ToTable copies only the
        ' filtered VENDOR rows into the working table.
        mVendorInfo.Vendor.AddressesAndContacts.Addresses.DefaultView.RowFilter = "TableName = 'VENDOR'"
        mWorkingAddresses.Merge(mVendorInfo.Vendor.AddressesAndContacts.Addresses.DefaultView.ToTable)

        For i = 0 To mWorkingAddresses.Rows.Count - 1
            If mWorkingAddresses(i).ZIPCode.Length = 9 Then
                ' Worked example: "123456789" becomes "12345-6789". Any other length is left
                ' as stored.
                mWorkingAddresses(i).ZIPCode = mWorkingAddresses(i).ZIPCode.Insert(5, "-")
            End If
        Next

        ' Accepting before the placeholders are added leaves the ZIP reformatting as Unchanged
        ' rows. The placeholder rows added below keep the Added state.
        mWorkingAddresses.AcceptChanges()

        list = WIC.LocalCache.Dictionary.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.DictionaryCategoryAddressType, True, False)

        strAddressTypeDesc = ""

        list.Sort("SortValue", SortDirection.Ascending)
        For i = 0 To list.Count - 1
            strAddressType = list(i).ExternalID
            strAddressTypeDesc = list(i).Description
            If mWorkingAddresses.Select("AddressType = '" & strAddressType & "'").Length = 0 Then

                workingAddressesRow = mWorkingAddresses.NewAddressesRow()
                workingAddressesRow.AddressType = strAddressType
                workingAddressesRow.AddressTypeDesc = strAddressTypeDesc
                workingAddressesRow.TableName = "VENDOR"
                workingAddressesRow.TableKey = mVendorInfo.Vendor.VendorId
                ' The ids come from the position in the sorted type list, so they are distinct
                ' within this table. Position 0 gets 0, position 2 gets -2.
                workingAddressesRow.AddressCrossRefID = -1 * i
                workingAddressesRow.AddressID = -1 * i

                For x = 0 To mWorkingAddresses.Columns.Count - 1
                    ' A placeholder column that still holds its column default is blanked to
                    ' DBNull so the grid shows it empty. The two id columns keep their
                    ' position-based values.
                    If Not IsDBNull(workingAddressesRow(x)) AndAlso x <> mWorkingAddresses.AddressCrossRefIDColumn.Ordinal AndAlso x <> mWorkingAddresses.AddressIDColumn.Ordinal AndAlso (workingAddressesRow(x) = mWorkingAddresses.Columns(x).DefaultValue) Then
                        workingAddressesRow(x) = System.DBNull.Value
                    End If
                Next

                mWorkingAddresses.AddAddressesRow(workingAddressesRow)

            End If
        Next

        mWorkingAddresses.DefaultView.Sort = "AddressType DESC"
        ' A grid bound to a DataTable shows its DefaultView, so the descending AddressType
        ' sort set above applies to the display.
        dgvAddresses.DataSource = mWorkingAddresses

    End Sub

    Private Sub BindContacts()
        Try
            mWorkingContacts = New WIC.Utilities.dsAddressesAndContacts.ContactsDataTable

            ' Only AuthAgent and WicContact rows for the VENDOR table are edited here. The
            ' filter stays set on the shared table's DefaultView.
            mVendorInfo.Vendor.AddressesAndContacts.Contacts.DefaultView.RowFilter = "ContactType IN ('AuthAgent', 'WicContact') AND TableName = 'VENDOR'"
            mWorkingContacts.Merge(mVendorInfo.Vendor.AddressesAndContacts.Contacts.DefaultView.ToTable)

            Dim workingContactsRow As WIC.Utilities.dsAddressesAndContacts.ContactsRow
            Dim x As Integer

            ' At most one WicContact placeholder is added, and only when none exists, so the
            ' grid always offers a WIC contact row.
            If mWorkingContacts.Select("ContactType = 'WicContact'").Length = 0 Then

                workingContactsRow = mWorkingContacts.NewContactsRow()
                workingContactsRow.ContactType = "WicContact"
                workingContactsRow.ContactTypeDesc = "WIC CONTACT"
                workingContactsRow.TableName = "VENDOR"
                workingContactsRow.TableKey = mVendorInfo.Vendor.VendorId
                workingContactsRow.ContactCrossRefID = -1
                workingContactsRow.ContactID = -1
                workingContactsRow.Active = "Y"

                For x = 0 To mWorkingContacts.Columns.Count - 1
                    If Not IsDBNull(workingContactsRow(x)) AndAlso x <> mWorkingContacts.ContactCrossRefIDColumn.Ordinal AndAlso x <> mWorkingContacts.ContactIDColumn.Ordinal AndAlso (workingContactsRow(x) = mWorkingContacts.Columns(x).DefaultValue) Then
                        workingContactsRow(x) = System.DBNull.Value
                    End If
                Next

                mWorkingContacts.AddContactsRow(workingContactsRow)

            End If

            Dim i As Integer

            For i = 0 To mWorkingContacts.Rows.Count - 1
                If mWorkingContacts(i).Telephone.Length = TelephoneLength Then
                    ' Worked example: "5551234567" becomes "555-1234567" after the first
                    ' insert, then "555-123-4567". The second index is 7, not 6, because it
                    ' counts the dash already inserted. Only exactly 10-character values are
                    ' reformatted.
                    mWorkingContacts(i).Telephone = mWorkingContacts(i).Telephone.Insert(3, "-").Insert(7, "-")
                End If

                If mWorkingContacts(i).CellNumber.Length = TelephoneLength Then
                    mWorkingContacts(i).CellNumber = mWorkingContacts(i).CellNumber.Insert(3, "-").Insert(7, "-")
                End If

                If mWorkingContacts(i).FaxNumber.Length = TelephoneLength Then
                    mWorkingContacts(i).FaxNumber = mWorkingContacts(i).FaxNumber.Insert(3, "-").Insert(7, "-")
                End If

            Next

            mWorkingContacts.DefaultView.Sort = "LastName ASC"
            ' Accepting here, after the WicContact placeholder was added, leaves every row
            ' Unchanged, including the placeholder and the dashed phone numbers. BindAddresses
            ' accepts before adding its placeholders, so those placeholder rows stay Added.
            mWorkingContacts.AcceptChanges()
            dgvContacts.DataSource = mWorkingContacts

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

#End Region

End Class
