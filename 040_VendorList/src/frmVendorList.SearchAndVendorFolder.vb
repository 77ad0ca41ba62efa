' Vendor search and launch logic for the vendor list form. Search reads the criteria controls and
' requires at least one of vendor ID, ZIP, phone or SSN. It queries the vendor search service,
' keeps one row per vendor ID, and retries once with leading zeros stripped when a typed vendor ID
' found nothing. It then fills missing city names and binds the result to dgVendorList.
' OpenVendorFolder and OpenTelephoneCall act on the grid's current row, so they rely on the grid's
' DataSource being the VendorListItems collection that Search assigned. The remaining handlers
' check staff permissions where they need to, show admin dialogs modally and dispose them after
' they close.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WIC.Windows.Vendor

Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Methods"

#Region "Methods - Vendor List"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Execute Search
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub Search()
        Dim lCountyCode As String
        Dim lCorporateParentId As Integer
        Dim lFiscalYear As Integer
        Dim lFilters As Filters
        Dim lBusinessName As String
        Dim lFirstName As String
        Dim lMiddleName As String
        Dim lLastName As String
        Dim lPhoneNumber As String
        Dim lPeerGroupCode As String
        Dim lSnapNumber As String
        Dim lStampNumber As String
        Dim lZip As String
        Dim lCityName As String
        Dim lEndDate As String
        Dim lSSN As String
        Dim lVendorID As String
        Dim lSb As System.Text.StringBuilder
        Dim lTranslator As Translator
        Dim lItems As VendorListItems
        Dim lStatus As String
        Dim lVendorListItem As VendorListItem
        Dim lMinimumVendorIDLength As Integer

        ' Builds the criteria from the form controls, checks them, calls the search service,
        ' merges the results without duplicates and binds them to the grid. It shows a message
        ' when no vendor matched, and it raises FormVerificationException when the criteria break
        ' any rule.
        Try
            lTranslator = New Translator()
            lItems = New VendorListItems()
            lVendorID = umeVendorID.Text.Trim()
            ' When the combo is disabled, lCorporateParentId keeps its Integer default of 0, which
            ' is the same value passed for "no parent chosen".
            If (cboCorporateParent.Enabled) Then
                ' Index 0 counts as no selection, so only entries from index 1 onward filter by
                ' corporate parent.
                If (cboCorporateParent.SelectedIndex > 0) Then
                    lCorporateParentId = CInt(cboCorporateParent.SelectedValue)
                Else
                    lCorporateParentId = 0
                End If
            End If
            lLastName = txtLastName.Text.Trim()
            lFirstName = txtFirstName.Text.Trim()
            ' Only the middle initial is sent, so "Anne" becomes "A".
            If (txtMiddleName.Text.Trim.Length > 0) Then
                lMiddleName = txtMiddleName.Text.Trim.Substring(0, 1)
            Else
                lMiddleName = ""
            End If
            lZip = umeZIP.Text.Trim()


            ' Raw mask mode returns the typed characters without the mask literals, so an empty
            ' mask gives an empty string and the required-field check below treats the phone as
            ' not entered.
            lPhoneNumber = umePhone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim()
            lBusinessName = txtName.Text
            lStampNumber = umeStampNumber.Text
            lSnapNumber = txtSNAPNumber.Text
            ' The city combo accepts index 0 as a real choice, unlike the county combo below,
            ' which ignores index 0.
            If (cboCity.SelectedIndex > -1 AndAlso cboCity.SelectedValue <> "") Then
                lCityName = CStr(cboCity.SelectedValue)
            Else
                lCityName = ""
            End If
            ' Several peer groups may be selected, and they are sent as one comma-joined string of
            ' their PeerGroupCode values.
            If (lstPeerGroup.SelectedItems.Count > 0) Then
                lPeerGroupCode = Me.GetSelectedValues(lstPeerGroup)
            Else
                lPeerGroupCode = ""
            End If
            If (cboCounty.SelectedIndex > 0 AndAlso cboCounty.SelectedValue <> "") Then
                lCountyCode = CStr(cboCounty.SelectedValue)
            Else
                lCountyCode = ""
            End If
            ' The dashes are removed so "123-45-6789" is sent as "123456789".
            lSSN = umeSSN.Text.Replace("-", "").Trim()


            lSb = New System.Text.StringBuilder()
            lFiscalYear = 0

            ' Status is a multi-select list joined the same way as peer groups. An empty selection
            ' sends "".
            If (Me.lbStatus.SelectedItems.Count > 0) Then
                lStatus = Me.GetSelectedValues(Me.lbStatus)
            Else
                lStatus = ""
            End If
            lEndDate = Date.Today.ToShortDateString

            'Check for at least one of the required fieds on user interface
            'If none of conditions from Vendor ID, Zip Code, Phone Nmbr and SSN is set, stop the process. 
            If (lVendorID.Length = 0 And lZip.Length = 0 And lPhoneNumber.Length = 0 And lSSN.Length = 0) Then
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10241D), "", ""))
            End If

            Verify()
            ' Any broken rule stops the search before the service is called. The exception carries
            ' the whole rule list.
            If (mBrokenRules.Count > 0) Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            mVendorListItems = Nothing
            ' The last argument is always passed as an empty string.
            mVendorListItems = Instance.VendorServicesAgent.SearchForVendorListItems(lCorporateParentId, lFirstName, lLastName, lMiddleName, lStatus, lZip, lCityName, lCountyCode, lBusinessName, lPeerGroupCode, lSnapNumber, lStampNumber, lVendorID, lPhoneNumber, lSSN, "")

            ' Add each vendor to the result list only once.
            For Each lVendorListItem In mVendorListItems
                ' A new single-condition filter is built for each item, matching on the vendor ID
                ' column. Contains then tells whether a row for that vendor is already in lItems.
                ' Two result rows for vendor "123" leave only the first one.
                lFilters = New Filters()
                lFilters.Add(New Filter(VendorIDMappingColumn, OperatorType.EqualTo, lVendorListItem.VendorId), ComparerType.And)
                If Not (lItems.Contains(lFilters)) Then
                    lItems.Add(lVendorListItem)
                End If
            Next

            'When there is an entry in the vendor ID text box and 
            'there is no vendor lis item based on the vendor id, then try searching with slightly changing vendor ID.
            If (lVendorID.Trim().Length > 0 AndAlso lItems.Count() = 0) Then
                mVendorListItems = Nothing

                lMinimumVendorIDLength = 0

                'Get the minimum length of Vendor ID from the database. 
                lMinimumVendorIDLength = WIC.ServiceAgents.ServiceInstance.VendorServices.GetMinimumVendorIDLength()

                'If the minimum vendor ID length is less than the vendor ID length, remove the leading zeros
                If (lMinimumVendorIDLength <> VendorIDLength And lMinimumVendorIDLength < VendorIDLength) Then
                    lVendorID = lVendorID.TrimStart("0"c)
                End If
                'end code that removes leading Zeros from VendorID

                mVendorListItems = Instance.VendorServicesAgent.SearchForVendorListItems(lCorporateParentId, lFirstName, lLastName, lMiddleName, lStatus, lZip, lCityName, lCountyCode, lBusinessName, lPeerGroupCode, lSnapNumber, lStampNumber, lVendorID, lPhoneNumber, lSSN, "")
                ' Retry results go through the same duplicate check, added to the still-empty
                ' lItems.
                For Each lVendorListItem In mVendorListItems
                    lFilters = New Filters()
                    lFilters.Add(New Filter(VendorIDMappingColumn, OperatorType.EqualTo, lVendorListItem.VendorId), ComparerType.And)
                    If Not (lItems.Contains(lFilters)) Then
                        lItems.Add(lVendorListItem)
                    End If
                Next
            End If

            If (lItems.Count > 0) Then
                'First enumerate through the results and gather the city names for 
                'display once we refactor to return a CityName column.


                For Each lVendorListItem In lItems

                    ' A city name that is already present is kept. Otherwise the physical city
                    ' code is copied in, and when there is no code either, the vendor's full
                    ' details are fetched.
                    If String.IsNullOrEmpty(lVendorListItem.PhysicalCityName) Then
                        If String.IsNullOrEmpty((lVendorListItem.PhysicalCityCode)) Then
                            ' get the city name by calling vendor object 
                            Dim lXMLString As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorInfo(lVendorListItem.VendorId)
                            Dim lVendorInfo As VendorInfo = Utilities.FromXMLToObject(lXMLString, GetType(VendorInfo))

                            lXMLString = Nothing
                            ' get the physical address city name 
                            ' only for PHYS type 
                            For Each lDr As WIC.Utilities.dsAddressesAndContacts.AddressesRow In lVendorInfo.Vendor.AddressesAndContacts.Addresses
                                If lDr.AddressType = "PHYS" Then
                                    lVendorListItem.PhysicalCityName = lDr.City
                                    Exit For
                                End If
                            Next
                            lVendorInfo = Nothing

                        Else

                            lVendorListItem.PhysicalCityName = lVendorListItem.PhysicalCityCode
                        End If
                    End If
                Next
                ' The grid binds to the de-duplicated lItems, not to mVendorListItems.
                ' OpenVendorFolder and OpenTelephoneCall read rows back from this collection.
                Me.dgVendorList.DataSource = lItems

                ' Sort data grid
                mSortColumn = Nothing
                GuiUtils.SortDataGrid(dgVendorList, VendorNameMappingColumn, mSortColumn, mSortDirection)
                ' Select the first row.
                Me.dgVendorList.Select(0)
                ToggleFolderCommands(True)
            Else
                ' With no rows, the folder commands are disabled so they cannot read a row that
                ' does not exist.
                ToggleFolderCommands(False)
                MsgBox(mResourceManager.GetString(10641D), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Formats the data grid control to display the proper column header captions.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub AddSearchColumnsToDataGrid()
        ' Builds the single table style for dgVendorList. The style only applies when
        ' TableMappingName matches the name the grid uses for the bound list.
        Dim lTableStyle As New DataGridTableStyle()

        lTableStyle.RowHeadersVisible = False
        lTableStyle.MappingName = TableMappingName

        'Grid column: Status
        GuiUtils.AddColumnToTableStyle(lTableStyle, "Status", "Status", 75, "", HorizontalAlignment.Left, False)

        ' The columns appear in the order they are added, and each mapping name must match a
        ' property of VendorListItem for its values to show.
        GuiUtils.AddColumnToTableStyle(lTableStyle, PeerGroupMappingColumn, PeerGroupHeaderText, 200, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(lTableStyle, VendorIDMappingColumn, VendorIDHeaderText, 75, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(lTableStyle, VendorNameMappingColumn, VendorNameHeaderText, 200, "", HorizontalAlignment.Left, False)


        GuiUtils.AddColumnToTableStyle(lTableStyle, CityNameMappingColumn, CityNameHeaderText, 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(lTableStyle, ZipCdMappingColumn, ZipCdHeaderText, 75, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(lTableStyle, NameMappingColumn, NameHeaderText, NameColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(lTableStyle, AddressMappingColumn, AddressHeaderText, 100, "", HorizontalAlignment.Left, False)

        ' The old styles are cleared first so the grid never holds two styles competing for the
        ' same mapping name.
        Me.dgVendorList.TableStyles.Clear()
        Me.dgVendorList.TableStyles.Add(lTableStyle)
        Me.dgVendorList.AllowSorting = True
        ' Navigation is off, so rows cannot expand into child lists.
        Me.dgVendorList.AllowNavigation = False
        lTableStyle = Nothing
    End Sub
    
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Loads the list box with a list of available peer group selections.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Sub LoadPeerGroup()

        Dim lLocalReferenceData As LocalReferenceData
        lLocalReferenceData = New LocalReferenceData()
        Try
            ' Fills the mPeerGroups field from the local reference cache, using the peer group
            ' column mappings.
            lLocalReferenceData.GetData(LocalReferenceData.TableEnum.PeerGroup, WIC.Vendor.Mapping.PeerGroupMapping.GetMappings(), mPeerGroups, Nothing, False)
            mPeerGroups.Sort("Description", SortDirection.Ascending)
            With Me.lstPeerGroup
                ' A fresh BindingContext keeps this list box's position and selection apart from
                ' any other control bound to mPeerGroups.
                .BindingContext = New BindingContext()
                ' ValueMember has to be PeerGroupCode, because GetSelectedValues reads that member
                ' to build the peer group filter.
                .ValueMember = "PeerGroupCode"
                .DisplayMember = "Description"
                .DataSource = mPeerGroups

            End With
            lstPeerGroup.Refresh()
            ' The index is reset to -1 after binding, because binding would otherwise preselect
            ' the first item and Search would filter by it.
            lstPeerGroup.SelectedIndex = -1

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Sorts the vendor list items and formats their physical zip codes.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub BindGrid()
        Dim lVendorListItem As VendorListItem
        Try

            ' Sorts mVendorListItems by vendor name in place and then rewrites each non-empty
            ' physical ZIP in its display form. Empty ZIPs are skipped.
            mVendorListItems.Sort(VendorNameMappingColumn, SortDirection.Ascending)

            For Each lVendorListItem In mVendorListItems

                If Not String.IsNullOrEmpty(lVendorListItem.PhysicalZipCode) Then
                    'Always display zip with dash.
                    lVendorListItem.PhysicalZipCode = Utilities.FormatZipUniversal(lVendorListItem.PhysicalZipCode)
                End If

            Next

        Catch ex As Exception
            Throw ex
        Finally
            lVendorListItem = Nothing
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Opens the Online Vendor Application for applicants in progress,
    ''' otherwise the vendor folder.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub OpenVendorFolder()
        Dim lVendorID As String
        Dim lVendorName As String = String.Empty
        Dim lVendorStampNum As String = String.Empty
        Dim lVendorStatus As String
        Dim lCorporateID As Integer = 0
        Dim lTimesTamp As Integer
        Dim lCommRequestURL As String
        Dim lUserName As String
        Dim oCrypto As DRALENIA.BPDS.Security.CryptographicProvider
        Dim lWinUserIDKey As String
        Dim lWinUserIDInitVector As String
        Dim oPr As Process
        Dim lGroupVendorID As Nullable(Of Integer) = Nothing

        Try
            ' The five reads index the bound collection by the current cell's row number, so a
            ' grid that was sorted or bound to another list after Search would give a different
            ' vendor.
            lVendorID = CType(CType(dgVendorList.DataSource, VendorListItems).Item(dgVendorList.CurrentCell.RowNumber), VendorListItem).VendorId
            lVendorName = CType(CType(dgVendorList.DataSource, VendorListItems).Item(dgVendorList.CurrentCell.RowNumber), VendorListItem).TradeName
            lVendorStampNum = CType(CType(dgVendorList.DataSource, VendorListItems).Item(dgVendorList.CurrentCell.RowNumber), VendorListItem).StampNumber
            lCorporateID = CType(CType(dgVendorList.DataSource, VendorListItems).Item(dgVendorList.CurrentCell.RowNumber), VendorListItem).CorporateParentId
            lVendorStatus = CType(CType(dgVendorList.DataSource, VendorListItems).Item(dgVendorList.CurrentCell.RowNumber), VendorListItem).CurrentStatus

            ' mVendorIDCollection maps each vendor ID to the time its folder was last opened from
            ' this form. It stops a second open of the same vendor within PhoneLength seconds.
            If Not mVendorIDCollection.Contains(lVendorID) Then
                'Add selected record's VendorID into a Collection. 
                mVendorIDCollection.Add(lVendorID, Now)
            Else
                'Check that PhoneLength # seconds have occured before opening
                'another folder (the timestamp is updated).
                lTimesTamp = DateDiff(DateInterval.Second, CDate(mVendorIDCollection(lVendorID)), Now)
                If lTimesTamp > PhoneLength Then
                    mVendorIDCollection(lVendorID) = Now
                Else
                    MsgBox("Another copy of folder for this Vendor is already opened. Please use the existing folder.", MsgBoxStyle.Information, "Vendor Folder")
                    Exit Sub
                End If
            End If

            ' The timestamp is recorded before this empty-ID check, so an empty ID is also entered
            ' in the collection.
            If lVendorID.Trim.Length = 0 Then
                Exit Sub
            End If

            Dim lCurrentAccessLevel As String

            ' In-progress applicants are opened in the Online Vendor Application and never get a
            ' vendor folder.
            If lVendorStatus = VendorStatusEnum.InProgressApplicant Then
                ' Add permission maps to Edit mode and Read permission to View. Without either,
                ' the mode is None and the browser is not launched.
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, WIC.Security.FeatureTypeEnum.OnlineVendorApplication) Then
                    lCurrentAccessLevel = "Edit"
                ElseIf ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.OnlineVendorApplication) Then
                    lCurrentAccessLevel = "View"
                Else
                    lCurrentAccessLevel = "None"
                End If

                ' if the user has no access at all, we will not show the telephone dialog
                If lCurrentAccessLevel <> "None" Then
                    'call the Authentication Token Webservice

                    lCommRequestURL = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCommRequestURL("VOA")
                    lUserName = ApplicationManager.CurrentStaffMember.Identity.Name.ToString
                    oCrypto = New DRALENIA.BPDS.Security.CryptographicProvider()
                    lWinUserIDKey = ""
                    lWinUserIDInitVector = ""
                    ' GetParts fills the key and the initialization vector by reference. Both must
                    ' be set before Encrypt runs.
                    Utilities.GetParts(lWinUserIDKey, lWinUserIDInitVector)
                    lUserName = oCrypto.Encrypt(lUserName, lWinUserIDKey, lWinUserIDInitVector)

                    ' The URL is built as base?UserId=<encrypted
                    ' name>&VendorID=<id>&Event=View&Mode=<Edit or View>.
                    lCommRequestURL = lCommRequestURL.ToString & _
                                      "?UserId=" & lUserName & _
                                      "&VendorID=" & lVendorID & _
                                      "&Event=View&Mode=" & lCurrentAccessLevel

                    oPr = New Process()
                    Process.Start("iexplore.exe", lCommRequestURL)

                    Exit Sub
                Else
                    MsgBox("You do not have sufficient permission to access Online Application.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
            Else
                ' Vendor alerts are shown before the folder opens. No group vendor ID is ever
                ' passed from here.
                VendorAlerts.Alert.Display(lVendorID, lVendorName, lVendorStampNum, lCorporateID, lGroupVendorID)

                WIC.Shared.FolderManager.OpenVendorFolder(WIC.Shared.FolderManager.CallerLocation.VendorList, lVendorID)
            End If

        Catch ex As Exception
            ' Errors are reported here and not raised to the caller.
            HandleException(ex, InitialWindowTitle)
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Opens the Online Vendor Application to apply as a new vendor.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub ShowApplicantInfomationDialog()
        Try
            'call the Authentication Token Webservice
            Dim lCommRequestURL As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCommRequestURL("VOA")

            Dim lUserName As String = ApplicationManager.CurrentStaffMember.Identity.Name.ToString
            Dim oCrypto As DRALENIA.BPDS.Security.CryptographicProvider = New DRALENIA.BPDS.Security.CryptographicProvider()
            Dim lWinUserIDKey As String = ""
            Dim lWinUserIDInitVector As String = ""
            Utilities.GetParts(lWinUserIDKey, lWinUserIDInitVector)
            ' The user name is encrypted with the key and vector that GetParts supplies, the same
            ' way as in OpenVendorFolder.
            lUserName = oCrypto.Encrypt(lUserName, lWinUserIDKey, lWinUserIDInitVector)
            lCommRequestURL = lCommRequestURL.ToString & _
                              "?UserId=" & lUserName & _
                              "&VendorID=&Event=Apply&Mode=Add&FederalTaxNumber="

            Dim oPr As Process
            oPr = New Process

            'start IE and pass it the Applicant start page
            Process.Start("iexplore.exe", lCommRequestURL)
        Catch ex As Exception
            Throw ex

        Finally
        End Try
    End Sub

#End Region

#Region "Methods - Private"


    Private Sub umeZIP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZIP.LostFocus
        ' Only a text of exactly five characters is touched. It is copied through a StringBuilder
        ' and assigned back as is.
        If umeZIP.Text.Length = 5 Then
            Dim lSB As New System.Text.StringBuilder
            With lSB
                .Append(umeZIP.Text)
            End With
            umeZIP.Text = lSB.ToString
            lSB = Nothing
        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Instantiate the vendor reports dialog and show it.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub ShowGenerateReportsDialog()
        ' The wait cursor is set before the dialog is created, and the Finally block always
        ' restores it and disposes the dialog, even if construction fails.
        Me.Cursor = Cursors.WaitCursor
        Dim lfrmMenuList As frmVendorReports = Nothing

        Try
            lfrmMenuList = New frmVendorReports(Me.Icon)
            lfrmMenuList.ShowDialog()

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            If (Not lfrmMenuList Is Nothing) Then
                lfrmMenuList.Dispose()
                lfrmMenuList = Nothing
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Opens the Telephone Call screen for the vendor
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub OpenTelephoneCall()
        Dim lFrmTelephoneCall As frmTelephoneCall = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The telephone call form receives the VendorListItem in the grid's current row, so a
            ' row must be selected and the DataSource must be the Search result collection.
            lFrmTelephoneCall = New frmTelephoneCall(CType(dgVendorList.DataSource, VendorListItems).Item(dgVendorList.CurrentCell.RowNumber))
            lFrmTelephoneCall.Mode = FormModeTypeEnum.Add
            ' The title comes from the menu text with ampersands and "..." removed, so "&Telephone
            ' Call..." becomes "Telephone Call".
            lFrmTelephoneCall.Text = miTelephoneCall.Text.Replace("&", "").Replace("...", "")

            ' The dialog is shown only when the form reports that its preconditions are met.
            ' Otherwise it is just disposed.
            If lFrmTelephoneCall.CheckPreConditionsOK() Then
                lFrmTelephoneCall.ShowDialog()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default

            If Not (lFrmTelephoneCall Is Nothing) Then
                lFrmTelephoneCall.Dispose()
                lFrmTelephoneCall = Nothing
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Joins the ValueMember values of the selected items with commas, trimming each one, so " A "
    ''' and "B" give "A,B". Returns Nothing, not "", when nothing is selected or no item is a
    ''' BusinessObject, DataRowView or DataRow. Items of any other type are skipped.
    ''' </summary>
    Private Function GetSelectedValues(ByVal oListBox As ListBox) As String
        Dim lSelectedValCommaList As String = Nothing
        Dim lSelectedItem As Object
        Dim lValue As String

        If oListBox IsNot Nothing AndAlso oListBox.SelectedItems IsNot Nothing AndAlso oListBox.SelectedItems.Count > 0 Then
            For Each lSelectedItem In oListBox.SelectedItems
                lValue = Nothing
                If TypeOf lSelectedItem Is DRALENIA.BPDS.BusinessObject Then
                    lValue = Trim(CStr(CType(lSelectedItem, DRALENIA.BPDS.BusinessObject).GetValue(oListBox.ValueMember)))
                ElseIf TypeOf lSelectedItem Is DataRowView Then
                    ' NOTE: if we had unbound datarowviews they would not be V2 bound data rowview.
                    ' bound datarowviews do not support index lookup by propertyname so no need to catch the possible index out of range exception
                    lValue = Trim(lSelectedItem(oListBox.ValueMember))
                ElseIf TypeOf lSelectedItem Is DataRow Then
                    lValue = Trim(lSelectedItem(oListBox.ValueMember))
                End If

                If lValue IsNot Nothing Then
                    If lSelectedValCommaList Is Nothing Then
                        ' The first value starts the list, so the result has no leading comma.
                        lSelectedValCommaList = (lValue)
                    Else
                        lSelectedValCommaList &= "," & (lValue)
                    End If
                End If
            Next
        End If

        Return lSelectedValCommaList
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Shows the UPC/MAR Management Dialog
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub miUPCMARManagement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miUPCMARManagement.Click
        Dim lInstance As frmMARManagement = Nothing
        Try
            ' Even to view this dialog, the staff member needs Add permission on UPCMARManagement.
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, WIC.Security.FeatureTypeEnum.UPCMARManagement) Then
                lInstance = New frmMARManagement(Me.Icon)
                lInstance.ShowDialog()
            Else
                MsgBox("You do not have sufficient permission to view Manage UPC MAR.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If lInstance IsNot Nothing Then
                lInstance.Dispose()
                lInstance = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates a Manage Corp Parent form and shows it in a modal manner.
    ''' </summary>
    ''' <param name="sender">The object that received the event.</param>
    ''' <param name="e">The contextual parameters of the event.</param>
    Private Sub miManageCorporateOwners_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miManageCorporateOwners.Click
        Dim lInstance As frmCorporateParents


        ' Read permission on CorporateParentManagement is enough to open this dialog. There is no
        ' Try block here, so the form is disposed only when ShowDialog returns normally.
        If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.CorporateParentManagement) Then
            lInstance = New frmCorporateParents
            lInstance.ShowDialog()
            lInstance.Dispose()
        Else
            MsgBox("You do not have sufficient permission to view Manage Corporate Owners.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub
    Private Sub miGeographicAreaManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miGeographicAreaManagement.Click

        ' Add permission on GeographicAreaManagement is required to open the geographic area
        ' wizard.
        If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, WIC.Security.FeatureTypeEnum.GeographicAreaManagement) Then
            Dim lInstance As New frmGeographicAreaWizard(Me.Icon)
            lInstance.ShowDialog()
            lInstance.Dispose()
        Else
            MsgBox("You do not have sufficient permission to view Manage Geographic Areas. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    ''' ----------------------------------------------------------------------------- 
    ''' <summary>
    ''' Process Monitoring Visit Management  
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub miMonitoringVisitManagement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miMonitoringVisitManagement.Click
        Dim lfrmMVManagement As frmMonitoringVisitManagement = Nothing
        Try
            ' The dialog title is the menu text with "..." and ampersands removed.
            lfrmMVManagement = New frmMonitoringVisitManagement(Me.Icon, miMonitoringVisitManagement.Text.Replace("...", "").Replace("&", ""))
            ' The dialog gets its own copy of this form's icon, or Nothing when this form has no
            ' icon.
            lfrmMVManagement.Icon = CType(Me.Icon?.Clone(), System.Drawing.Icon)
            lfrmMVManagement.ShowDialog()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not (lfrmMVManagement Is Nothing) Then
                lfrmMVManagement.Dispose()
                lfrmMVManagement = Nothing
            End If
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------- 
    ''' <summary>
    ''' Process the System Letters menu admin request to create a new letter template. 
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub miCreateLetterTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCreateLetterTemplate.Click
        Dim lfrmCreateNewTemplate As frmCreateNewTemplate = Nothing
        Dim lMenuName As String = Nothing

        Try
            ' Only the first ampersand is removed, followed by every "...". For example, "&Create
            ' Letter Template..." becomes "Create Letter Template", and the result serves as the
            ' dialog caption and the error title.
            lMenuName = Replace(Replace(miCreateLetterTemplate.Text, "&", "", 1, 1), "...", "")
            Me.Cursor = Cursors.WaitCursor


            lfrmCreateNewTemplate = New frmCreateNewTemplate(Me.Icon, lMenuName)
            lfrmCreateNewTemplate.ShowDialog()

        Catch ex As Exception
            ' If the failure comes before lMenuName is set, the error title is Nothing.
            HandleException(ex, lMenuName)
        Finally
            Me.Cursor = Cursors.Default
            If Not (lfrmCreateNewTemplate Is Nothing) Then
                lfrmCreateNewTemplate.Dispose()
                lfrmCreateNewTemplate = Nothing
            End If
        End Try
    End Sub

    ''' ----------------------------------------------------------------------------- 
    ''' <summary>
    ''' Process the System Letters menu admin request to capture the vendor management signature.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub miCaptureVendorManagerSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCaptureVendorManagerSignature.Click
        Dim lfrmCaptureVendorMgrSignature As frmCaptureVendorManagerSignature = Nothing
        Dim lMenuName As String = Nothing
        Try

            ' The caption is built the same way as for the letter template dialog: first ampersand
            ' removed, then every "...".
            lMenuName = Replace(Replace(miCaptureVendorManagerSignature.Text, "&", "", 1, 1), "...", "")
            Me.Cursor = Cursors.WaitCursor

            lfrmCaptureVendorMgrSignature = New frmCaptureVendorManagerSignature(Me.Icon, lMenuName)

            lfrmCaptureVendorMgrSignature.ShowDialog()


        Catch ex As Exception
            HandleException(ex, lMenuName)
        Finally
            Me.Cursor = Cursors.Default

            If Not (lfrmCaptureVendorMgrSignature Is Nothing) Then
                lfrmCaptureVendorMgrSignature.Dispose()
                lfrmCaptureVendorMgrSignature = Nothing
            End If

        End Try
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Processes Manage Certification Steps menu selection
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub miManageCertificationSteps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miManageCertificationSteps.Click
        Dim lFrmCertificationSteps As frmVendorCertificationSteps

        ' Read permission on AuthorizationStepManagement opens the certification steps dialog.
        If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.AuthorizationStepManagement) Then
            lFrmCertificationSteps = New frmVendorCertificationSteps()
            lFrmCertificationSteps.ShowDialog()
            lFrmCertificationSteps.Dispose()
        Else
            MsgBox("You do not have sufficient permission to view Manage Authorization Steps. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub
    Private Sub miTelephoneCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miTelephoneCall.Click
        Try
            ' OpenTelephoneCall handles its own errors and resets the cursor itself, so the
            ' Finally block here only restores the cursor again.
            Me.Cursor = Cursors.WaitCursor
            Me.OpenTelephoneCall()
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


End Class
