' Handles user actions on the vendor demographics tab: it builds and sends a vendor profile report
' for a chosen date range, keeps wholesaler and shared-agency selections in step with the vendor
' record, and opens or deletes address and contact entries. The handlers read and write the shared
' mVendorInfo.Vendor object, and deleting a contact also points mOldVendorInfo at the saved
' addresses and contacts. Edit, add and delete paths call CheckPermission before doing any work,
' and every exception inside those handlers goes to HandleException. CheckPreConditionsOK checks
' the staff member's read-only access to Demographics and hides the control when that access is
' missing.
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Windows.Vendor
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Reporting
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.Common.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Security.Principal

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Vendor.ctlTabBase

#Region " Class Level Variables "

#Region " Private Variables "

#End Region

#Region " Constants "

#End Region

#Region " Controls "

#End Region

#End Region

#Region " DataForm Method Overrides "

#Region " Property Overrides "

#End Region

#Region " Method Overrides "

#End Region

    
#End Region

#Region " Event Handlers (Report) "
    ''' <summary>
    ''' Asks for a date range and an output destination, then fetches the vendor profile for that
    ''' range as XML and fills a VendorProfileListItem from it. The item, its four child lists and
    ''' four named report parameters go into a VendorProfileReportDefinition, which is sent to the
    ''' printer, a file or the viewer. When the item has no VendorID, resource string 10204 is shown
    ''' and no report is built.
    ''' </summary>
    Private Sub btnPrintProfile_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles btnPrintProfile.Click

        Dim setup As New WIC.Windows.Participant.frmReportDialogBaseDateRange
        Dim reportparameter As New ReportParameter
        Dim reportparameters As ReportParameter()
        Dim toPrint As New VendorProfileListItem
        Dim resManager As New WIC.Common.ResourceManager
        ' Starts at 0, so a profile with no sanction log items reports 0 total points.
        Dim totalSanctionPoints As Integer

        'Original creation 3.51
        Try
            setup.Text = VendorProfileTitle

            setup.CheckIsDateGreater = True
            setup.HelpNameSpace = "..\help\Vendor.chm"
            setup.HelpProvider = "Vendor\Generate_Vendor_Profile_Report_SCREEN.htm"

            ' Any result other than OK skips all work, but the Finally block still disposes the
            ' dialog.
            If setup.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim vendorTranslator As Translator = New Translator
                Dim serviceXML As String

                'Additional Scrutiny for Waiver Agencies 11/06/2008 -Begin
                serviceXML =
                    ServiceAgents.ServiceInstance.VendorServices.GetVendorProfile(mVendorInfo.Vendor.VendorId,
                                                                    setup.StartDate, setup.EndDate)

                ' If serviceXML is blank there is no need to call fromXML since it would ruin the existing object

                If serviceXML <> "" Then
                    vendorTranslator.fromXML(serviceXML, CObj(toPrint))
                End If

                'We need to make sure that the total sanctions shows up on the report as of the last sanctions follow up on or before the ending date requested
                'Additional Scrutiny for Waiver Agencies 11/06/2008 -End
                If toPrint.EventFALogListItems IsNot Nothing Then
                    ' Adds the cumulative value of every returned log item. For example, items
                    ' carrying 3 and 5 points give a total of 8.
                    For Each temp1 As EventFALogListItem In toPrint.EventFALogListItems
                        totalSanctionPoints += temp1.FollowupCumulativeSanctionPoints
                    Next
                End If

                ' An empty service reply leaves toPrint as it was first created, so this test
                ' decides between building the report and showing the warning message.
                If toPrint.VendorID <> "" Then
                    Dim staffuser As WIC.Security.UserProfile = New WIC.Security.UserProfile

                    vendorTranslator = New Translator
                    ' Loads the profile of the signed-in staff member by identity name, so that
                    ' the report can print that person's first and last name.
                    vendorTranslator.fromXML(
                        ServiceAgents.ServiceInstance.SystemServices.GetUserProfile(
                            CType(ApplicationManager.CurrentStaffMember, IPrincipal).Identity.Name),
                        CType(staffuser, DRALENIA.BPDS.BusinessObject))

                    ' Makes a four-slot parameter array. The slots are filled at indices 0 to 3
                    ' below, so adding a parameter means growing this array as well.
                    reportparameters = CType(Array.CreateInstance(reportparameter.GetType, 4), ReportParameter())

                    'Set to the next element
                    reportparameters(0) = New ReportParameter
                    reportparameters(0).Name = "RPTHEADING"
                    reportparameters(0).Value = BusinessRules.GetReportHeading()

                    'Set to the next element
                    reportparameters(1) = New ReportParameter
                    reportparameters(1).Name = "parUserName"
                    reportparameters(1).Value = staffuser.FirstName + " " + staffuser.LastName

                    'Set to the next element
                    reportparameters(2) = New ReportParameter
                    reportparameters(2).Name = "parPrimaryAgency"
                    ' The primary-agency flag reaches the report as the text "Y" or "N", not as a
                    ' Boolean.
                    If (BusinessRules.GetPrimaryAgency()) Then
                        reportparameters(2).Value = "Y"
                    Else
                        reportparameters(2).Value = "N"
                    End If

                    'Set to the next element
                    reportparameters(3) = New ReportParameter
                    reportparameters(3).Name = "parTotalPoints"
                    ' Passes the sum worked out in the loop above.
                    reportparameters(3).Value = totalSanctionPoints

                    'Set sub lists to report independantly
                    Dim sanctionlistitems As New EventFALogListItems
                    Dim redemptionitems As New VendorProfileRedemptionListItems
                    Dim vendorownerlistitems As New VendorOwnerListItems
                    Dim vendornotes As New VendorNotes

                    ' The copies must be made before the properties are set to Nothing below,
                    ' because the report definition takes these lists as separate arguments.
                    sanctionlistitems.AddRange(toPrint.EventFALogListItems)
                    redemptionitems.AddRange(toPrint.RedemptionItems)
                    vendorownerlistitems.AddRange(toPrint.VendorOwnerListItems)
                    vendornotes.AddRange(toPrint.Notes)

                    'clear all the sub lists set them nothing so that only distinct lists are passed
                    With toPrint
                        .EventFALogListItems = Nothing
                        .RedemptionItems = Nothing
                        .VendorOwnerListItems = Nothing
                        .Notes = Nothing
                    End With

                    'Format Sunday Open/Close time
                    If toPrint.SundayOpen.Trim.Length > 0 Then
                        ' Each open and close time is converted only when it is non-blank after
                        ' trimming. Blank times reach the report unchanged and are never passed to
                        ' ConvertStringToTime.
                        toPrint.SundayOpen = WIC.Common.Utilities.ConvertStringToTime(toPrint.SundayOpen)
                    End If

                    If toPrint.SundayClose.Trim.Length > 0 Then
                        toPrint.SundayClose = WIC.Common.Utilities.ConvertStringToTime(toPrint.SundayClose)
                    End If

                    'Format Monday Open/Close time
                    If toPrint.MondayOpen.Trim.Length > 0 Then
                        toPrint.MondayOpen = WIC.Common.Utilities.ConvertStringToTime(toPrint.MondayOpen)
                    End If

                    If toPrint.MondayClose.Trim.Length > 0 Then
                        toPrint.MondayClose = WIC.Common.Utilities.ConvertStringToTime(toPrint.MondayClose)
                    End If

                    'Format Tuesday Open/Close time
                    If toPrint.TuesdayOpen.Trim.Length > 0 Then
                        toPrint.TuesdayOpen = WIC.Common.Utilities.ConvertStringToTime(toPrint.TuesdayOpen)
                    End If

                    If toPrint.TuesdayClose.Trim.Length > 0 Then
                        toPrint.TuesdayClose = WIC.Common.Utilities.ConvertStringToTime(toPrint.TuesdayClose)
                    End If

                    'Format Wednesday Open/Close time
                    If toPrint.WednesdayOpen.Trim.Length > 0 Then
                        toPrint.WednesdayOpen = WIC.Common.Utilities.ConvertStringToTime(toPrint.WednesdayOpen)
                    End If

                    If toPrint.WednesdayClose.Trim.Length > 0 Then
                        toPrint.WednesdayClose = WIC.Common.Utilities.ConvertStringToTime(toPrint.WednesdayClose)
                    End If

                    'Format Thursday Open/Close time
                    If toPrint.ThursdayOpen.Trim.Length > 0 Then
                        toPrint.ThursdayOpen = WIC.Common.Utilities.ConvertStringToTime(toPrint.ThursdayOpen)
                    End If

                    If toPrint.ThursdayClose.Trim.Length > 0 Then
                        toPrint.ThursdayClose = WIC.Common.Utilities.ConvertStringToTime(toPrint.ThursdayClose)
                    End If

                    'Format Friday Open/Close time
                    If toPrint.FridayOpen.Trim.Length > 0 Then
                        toPrint.FridayOpen = WIC.Common.Utilities.ConvertStringToTime(toPrint.FridayOpen)
                    End If

                    If toPrint.FridayClose.Trim.Length > 0 Then
                        toPrint.FridayClose = WIC.Common.Utilities.ConvertStringToTime(toPrint.FridayClose)
                    End If

                    'Format Saturday Open/Close time
                    If toPrint.SaturdayOpen.Trim.Length > 0 Then
                        toPrint.SaturdayOpen = WIC.Common.Utilities.ConvertStringToTime(toPrint.SaturdayOpen)
                    End If

                    If toPrint.SaturdayClose.Trim.Length > 0 Then
                        toPrint.SaturdayClose = WIC.Common.Utilities.ConvertStringToTime(toPrint.SaturdayClose)
                    End If

                    ' Each destination builds its own report definition from the same data. A
                    ' destination value not listed here produces no output and no message.
                    Select Case setup.ReportDestination

                        Case OutputDestination.Printer
                            ReportManager.SendReportToPrinter(
                                New VendorProfileReportDefinition(toPrint, sanctionlistitems, redemptionitems,
                                                                  vendorownerlistitems, vendornotes, reportparameters),
                                Settings.PrinterType.StandardTractor, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
                        Case OutputDestination.File
                            ' The file destination passes Nothing as its last argument and uses
                            ' the Crystal Reports file format.
                            ReportManager.SendReportToFile(
                                New VendorProfileReportDefinition(toPrint, sanctionlistitems, redemptionitems,
                                                                  vendorownerlistitems, vendornotes, reportparameters),
                                OutputFileFormat.CrystaLReportFile, Nothing)
                        Case OutputDestination.CrystalViewer
                            ReportManager.SendReportToViewer(
                                New VendorProfileReportDefinition(toPrint, sanctionlistitems, redemptionitems,
                                                                  vendorownerlistitems, vendornotes, reportparameters),
                                Settings.PrinterType.StandardTractor, 1, PaperOrientation.Portrait, False)
                    End Select
                Else
                    ' ParentForm.Text is used as the message box title.
                    MsgBox(resManager.GetString(10204), MsgBoxStyle.Exclamation, ParentForm.Text)

                End If
            End If
        Catch ex As Exception
            ' Catches failures from the dialog, the service calls, the XML translation and report
            ' output, so the click never raises an unhandled error.
            HandleException(ex)
        Finally
            resManager = Nothing
            reportparameters = Nothing
            toPrint = Nothing
            ' Runs on every path, including Cancel and exceptions, so the dialog is always
            ' released. The Nothing assignments above it only drop local references.
            setup.Dispose()
        End Try
    End Sub
#End Region

#Region " Event Handlers "

#Region " Control Events "

    '--Original check in 1.25
    Private Sub utcDemographics_SelectedTabChanged(ByVal sender As Object, _
        ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) _
        Handles utcDemographics.SelectedTabChanged

        ' clean the tab control so it redraw as we upgraded Infragistics to 3..102 and intrduced complex tab

        Try
            Cursor = Cursors.WaitCursor
            ' Detaches this handler while TabChange and ReDrawHalo run, so any tab change they
            ' cause does not re-enter it. The Finally block reattaches the handler even after an
            ' error.
            RemoveHandler utcDemographics.SelectedTabChanged, AddressOf utcDemographics_SelectedTabChanged
            TabChange()
            ParentForm.ReDrawHalo()
        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler utcDemographics.SelectedTabChanged, AddressOf utcDemographics_SelectedTabChanged
            Cursor = Cursors.Default
        End Try
    End Sub

#Region " WholeSaler(s) "

    ''' <summary>
    ''' The edit button is enabled only when the combo has text and an item is selected. The index
    ''' check runs after the text check, so typed text with no selection still ends up disabled. The
    ''' selected id is copied to GrocerySupplierId only when it is positive and differs from the
    ''' current value, so an item with id 0 or less leaves the vendor unchanged.
    ''' </summary>
    Private Sub cboPrimaryGroceryWholesaler_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboGroceryWholesaler.SelectedIndexChanged

        If cboGroceryWholesaler.Text = String.Empty Then
            btnEditGroceryWholesaler.Enabled = False
        Else
            btnEditGroceryWholesaler.Enabled = True
        End If

        'changed for 2.14 to use wholesalerID
        If cboGroceryWholesaler.SelectedIndex = -1 Then
            btnEditGroceryWholesaler.Enabled = False
        ElseIf DirectCast(cboGroceryWholesaler.SelectedItem, Wholesaler).WholesalerId > 0 AndAlso mVendorInfo.Vendor.GrocerySupplierId <> cboGroceryWholesaler.SelectedValue Then
            mVendorInfo.Vendor.GrocerySupplierId = CType(cboGroceryWholesaler.SelectedValue, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Follows the grocery handler's pattern, but for the pharmacy combo and PharmacyWholesalerId.
    ''' </summary>
    Private Sub cboPharmacyWholesaler_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboPharmacyWholesaler.SelectedIndexChanged

        If cboPharmacyWholesaler.Text = String.Empty Then
            btnEditPharmacyWholesaler.Enabled = False
        Else
            btnEditPharmacyWholesaler.Enabled = True
        End If
        'changed for 2.14 to use wholesalerID
        If cboPharmacyWholesaler.SelectedIndex = -1 Then
            btnEditPharmacyWholesaler.Enabled = False
        ElseIf DirectCast(cboPharmacyWholesaler.SelectedItem, Wholesaler).WholesalerId > 0 AndAlso mVendorInfo.Vendor.PharmacyWholesalerId <> cboPharmacyWholesaler.SelectedValue Then
            mVendorInfo.Vendor.PharmacyWholesalerId = CType(cboPharmacyWholesaler.SelectedValue, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Follows the grocery handler's pattern, but for the milk combo and MilkWholesalerId.
    ''' </summary>
    Private Sub cboMilkWholesaler_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboMilkWholesaler.SelectedIndexChanged

        If cboMilkWholesaler.Text = String.Empty Then
            btnEditMilkWholesaler.Enabled = False
        Else
            btnEditMilkWholesaler.Enabled = True
        End If
        'changed for 2.14 to use wholesalerID
        If cboMilkWholesaler.SelectedIndex = -1 Then
            btnEditMilkWholesaler.Enabled = False
        ElseIf DirectCast(cboMilkWholesaler.SelectedItem, Wholesaler).WholesalerId > 0 AndAlso mVendorInfo.Vendor.MilkWholesalerId <> cboMilkWholesaler.SelectedValue Then
            mVendorInfo.Vendor.MilkWholesalerId = CType(cboMilkWholesaler.SelectedValue, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Follows the grocery handler's pattern, but for the formula combo and FormulaWholesalerId.
    ''' </summary>
    Private Sub cboFormulaWholesaler_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboFormulaWholesaler.SelectedIndexChanged

        If cboFormulaWholesaler.Text = String.Empty Then
            btnEditFormulaWholesaler.Enabled = False
        Else
            btnEditFormulaWholesaler.Enabled = True
        End If
        'changed for 2.14 to use wholesalerID
        If cboFormulaWholesaler.SelectedIndex = -1 Then
            btnEditFormulaWholesaler.Enabled = False
        ElseIf DirectCast(cboFormulaWholesaler.SelectedItem, Wholesaler).WholesalerId > 0 AndAlso mVendorInfo.Vendor.FormulaWholesalerId <> cboFormulaWholesaler.SelectedValue Then
            mVendorInfo.Vendor.FormulaWholesalerId = CType(cboFormulaWholesaler.SelectedValue, Integer)
        End If
    End Sub

#End Region
#Region " Shared Agencies "

    Private Sub cboPrimaryAgency_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboPrimaryAgency.LostFocus
        ' Uses the combo's index unchanged as the list index, so the two controls must list
        ' agencies in the same order. For example, primary agency index 2 clears list item 2.
        If (cboPrimaryAgency.SelectedIndex > -1) Then
            lstSharedAgencies.SetSelected(cboPrimaryAgency.SelectedIndex, False)
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause and reattaches itself here. Removing the handler around SetSelected
    ''' stops that call from raising this event again and recursing.
    ''' </summary>
    Private Sub lstSharedAgencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If (cboPrimaryAgency.SelectedIndex > -1) Then
            RemoveHandler lstSharedAgencies.SelectedIndexChanged, AddressOf lstSharedAgencies_SelectedIndexChanged
            lstSharedAgencies.SetSelected(cboPrimaryAgency.SelectedIndex, False)
            AddHandler lstSharedAgencies.SelectedIndexChanged, AddressOf lstSharedAgencies_SelectedIndexChanged
        End If
    End Sub

#End Region
#Region " Contacts "

    Private Sub btnAddContact_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddContact.Click
        Try
            ' CheckPermission runs first, so when Mode is None the contact manager is never opened
            ' with a new row.
            CheckPermission("add")
            SetupContactManager(mVendorInfo.Vendor.AddressesAndContacts.Contacts.NewContactsRow)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both grids. Clicks on the header row (RowIndex -1) are ignored. The
    ''' column index is matched against colAddressEdit first, and the sender's name then picks the
    ''' grid, so the edit column must sit at the same index in both grids.
    ''' </summary>
    Private Sub DataGridView_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) _
        Handles dgvContacts.CellContentClick, dgvAddresses.CellContentClick

        If e.RowIndex = -1 Then
            Exit Sub
        End If

        Try
            Select Case e.ColumnIndex
                Case colAddressEdit.Index
                    Select Case CType(sender.Name, String)

                        Case dgvAddresses.Name
                            CheckPermission("edit")
                            ' Finds the working row by a DataTable.Select filter; an id of 42
                            ' gives the filter "AddressCrossRefID = 42". Taking element 0 throws
                            ' when nothing matches, and the Catch below reports that error.
                            SetupAddressManager(
                                mWorkingAddresses.Select("AddressCrossRefID = " &
                                                          dgvAddresses(colAddressCrossRefID.Index, e.RowIndex).Value)(
                                    0))
                        Case dgvContacts.Name
                            CheckPermission("edit")
                            ' Same lookup as for addresses, filtered on ContactCrossRefID in
                            ' mWorkingContacts.
                            SetupContactManager(
                                mWorkingContacts.Select("ContactCrossRefID = " &
                                                         dgvContacts(colContactCrossRefID.Index, e.RowIndex).Value)(0))

                    End Select

                Case colContactDelete.Index
                    If CType(sender.Name, String) = dgvContacts.Name Then
                        If dgvContacts.CurrentRow.Index >= 0 Then
                            CheckPermission("delete")
                            ' The grid is bound to rows of the dataset, so DataBoundItem.Row is
                            ' read late-bound as a typed ContactsRow.
                            Dim contactrow As dsAddressesAndContacts.ContactsRow = dgvContacts.CurrentRow.DataBoundItem.Row

                            ' Because AndAlso short-circuits, a contact with a cross-ref id of 0
                            ' or less is never offered for deletion and no prompt appears.
                            If contactrow.ContactCrossRefID > 0 AndAlso
                                MsgBox("Are you sure you want to delete the selected Contact?", MsgBoxStyle.YesNo,
                                       ParentForm.Text) = MsgBoxResult.Yes Then
                                ' Marks every contact row in the vendor dataset that shares the
                                ' selected cross-ref id as deleted.
                                For Each row As dsAddressesAndContacts.ContactsRow In
                                    mVendorInfo.Vendor.AddressesAndContacts.Contacts.Rows
                                    If row.ContactCrossRefID = contactrow.ContactCrossRefID Then
                                        row.Delete()
                                    End If
                                Next

                                ' The grid row is removed at once. The whole AddressesAndContacts
                                ' dataset is then saved through the service as XML, and the
                                ' dataset the service returns replaces the vendor's copy.
                                dgvContacts.Rows.RemoveAt(dgvContacts.CurrentRow.Index)
                                mVendorInfo.Vendor.AddressesAndContacts =
                                    CType(
                                        FromXMLToObject(
                                            ServiceAgents.ServiceInstance.SystemServices.SaveAddressesAndContacts(
                                                FromObjectToXML(mVendorInfo.Vendor.AddressesAndContacts)),
                                            mVendorInfo.Vendor.AddressesAndContacts.GetType),
                                        dsAddressesAndContacts)

                                ' After this line the old and current vendor share the same saved
                                ' dataset instance.
                                mOldVendorInfo.Vendor.AddressesAndContacts = mVendorInfo.Vendor.AddressesAndContacts

                                ' Rebinds the grid to the dataset just returned by the save.
                                Me.BindContacts()
                            End If
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Business exceptions and any other exception raised in this handler are reported to
            ' the user.
            HandleException(ex)
        End Try
    End Sub

#End Region

#End Region

#End Region

#Region " Methods "

    ''' <summary>
    ''' Returns False when the staff member lacks ReadOnly access to the Demographics feature, and
    ''' hides the control if it is visible. The message is resource 5109 formatted with "view" and
    ''' "Demographics". Any exception from RaiseBusinessException is caught here and passed to
    ''' HandleException, so callers only ever see the Boolean.
    ''' </summary>
    Public Function CheckPreConditionsOK() As Boolean
        If Not ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadOnly, WIC.Security.FeatureTypeEnum.Demographics) Then
            If Visible Then
                Visible = False
            End If
            Dim s As String = String.Format(ResourceManager.GetString(5109), "view", "Demographics")

            Try
                RaiseBusinessException(s, Nothing)
            Catch ex As Exception
                HandleException(ex)
            End Try

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Maps the action to the form mode it needs: "delete" and "edit" need Update, "add" needs any
    ''' mode other than None, and "view" is always allowed. Any other string leaves flag False and
    ''' is refused. When refused, resource 5112 is formatted with the action and passed to
    ''' RaiseBusinessException.
    ''' </summary>
    Public Sub CheckPermission(ByVal action As String)

        Dim flag As Boolean = False

        Select Case action
            Case "delete", "edit"
                flag = (Mode = FormModeTypeEnum.Update)
            Case "add"
                flag = (Mode <> FormModeTypeEnum.None)
            Case "view"
                flag = True
        End Select

        If Not flag Then
            Dim s As String = String.Format(ResourceManager.GetString(5112), action, "Demographic")
            RaiseBusinessException(s, Nothing)
        End If
    End Sub

#End Region
End Class
