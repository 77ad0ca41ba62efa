' Handles the vendor search form's control events and fills its lookup lists. Grid clicks, field
' double-clicks and menu commands are routed here, and the search fields and folder commands are
' switched on or off as groups. Verify gathers broken rules from the search fields into
' mBrokenRules and raises them together as one FormVerificationException. The county, city,
' corporate parent and status lists are bound to collections from local reference data or vendor
' services, each left with nothing selected. dgVendorList_MouseUp stores the last click position
' and a mouse-down flag, which dgVendorList_DoubleClick later reads. ClearDataGrid empties the
' shared mVendorListItems collection and turns the folder commands off.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGrid
Imports System.Windows.Forms.DataGridColumnStyle
Imports System.Windows
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports System.Collections.ArrayList
Imports Infragistics.Win.UltraWinMaskedEdit
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Strings
Imports DRALENIA.BPDS
Imports WIC.WINDOWS.COMMON.GuiUtils
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Common.DataSetTranslator
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.Common.Utilities
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Common.ResourceManager
Imports DRALENIA.BPDS.Rules
Imports WIC.Vendor
Imports WIC.Vendor.VendorListItems
Imports WIC.Vendor.VendorListItem
Imports System.Math
Imports WIC.Vendor.CorporateParent
Imports WIC.Vendor.CorporateParents
Imports WIC.Vendor.VendorServices
Imports WIC.Common.StateProfile
Imports WIC.Common.StateProfiles
Imports WIC.LocalCache
Imports WIC.LocalCache.LocalReferenceData
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Utilities.Counties
Imports WIC.Utilities.County
Imports WIC.Utilities.LocalMunicipalities
Imports WIC.Utilities.LocalMunicipality
Imports WIC.LocalCache.Dictionary
Imports WIC.LocalCache.DictionaryListItems
Imports WIC.LocalCache.DictionaryListItem
Imports WIC.LocalCache.BusinessRules
Imports WIC.Utilities.ServiceSites
Imports WIC.Reporting
Imports WIC.Reporting.frmVRLocateBatch

Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Declarations"
#End Region

#Region "Constants"
#End Region

#Region "Controls"
#End Region

#Region "Toggle Groups and Commands"

    ''' <summary>
    ''' Enables or disables owner fields and corporate parent fields
    ''' </summary>
    ''' <param name="bOwnerFieldsEnabled">The state (enabled or disabled) of the owner i.e. parent, child fields</param>
    ''' <param name="bCorporateParentFieldsEnabled">The state (enabled or disabled) of the corporate parent fields</param>
    Private Sub ToggleSearchGroups(ByVal bOwnerFieldsEnabled As Boolean, ByVal bCorporateParentFieldsEnabled As Boolean)

        'Owner/Parent fields
        txtFirstName.Enabled = bOwnerFieldsEnabled
        ' The masked phone and SSN fields follow the same flag as the name fields, so Verify's
        ' owner check sees all of them disabled together.
        txtLastName.Enabled = bOwnerFieldsEnabled
        txtMiddleName.Enabled = bOwnerFieldsEnabled
        umePhone.Enabled = bOwnerFieldsEnabled
        umeSSN.Enabled = bOwnerFieldsEnabled

        'Corporate Parent fields
        cboCorporateParent.Enabled = bCorporateParentFieldsEnabled

    End Sub


    ''' <summary>
    ''' Enables or disables the Telephone Call, Open Vendor Folder, and Attach Document commands 
    ''' </summary>
    ''' <param name="bCommandsEnabled">State (enabled or disabled) of the telephone call, open folder, and attach document commands</param>
    Private Sub ToggleFolderCommands(ByVal bCommandsEnabled As Boolean)

        'Open Vendor Folder commands
        tbbOpenVendorFolder.Enabled = bCommandsEnabled
        ' Each toolbar button and its matching menu item are set from one flag so both routes to a
        ' command stay in step; ClearDataGrid passes False once the grid is emptied.
        tbbTelephoneCall.Enabled = bCommandsEnabled
        miOpenVendorFolder.Enabled = bCommandsEnabled
        miTelephoneCall.Enabled = bCommandsEnabled

        ' Attach Document has no toolbar button here and is switched with the folder commands.
        miAttachDocument.Enabled = bCommandsEnabled

    End Sub

#End Region

#Region "Control Events"
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' The wait cursor is set before the Try so that the Finally block restores the default
        ' cursor even when a clearing step throws.
        Cursor = Cursors.WaitCursor

        Try
            ' The halo is cleared first, then the fields, then the grid, which also disables the
            ' folder commands; focus then returns to the vendor ID field.
            ClearHalo()
            ClearAllSearchFields()

            ClearDataGrid()

            umeVendorID.Focus()

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub dgVendorList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgVendorList.DoubleClick

        Dim hti As DataGrid.HitTestInfo

        Try
            ' A double-click carries no coordinates, so the hit test uses the position that the
            ' last MouseUp stored.
            hti = dgVendorList.HitTest(mMouseXPosition, mMouseYPosition)

            ' Leaves only when a MouseUp has been recorded and it landed outside a cell, such as
            ' on a header clicked for sorting; if no MouseUp has been seen yet, the double-click
            ' goes on.
            If mIsMouseDown And hti.Type <> System.Windows.Forms.DataGrid.HitTestType.Cell Then
                Exit Sub
            End If

            If (dgVendorList.DataSource Is Nothing) = False Then

                ' Highlights the row of the current cell before OpenVendorFolder runs, so the
                ' folder opened matches the visible selection.
                dgVendorList.Select(dgVendorList.CurrentCell.RowNumber)
                OpenVendorFolder()

            End If

        Catch ex As Exception
            HandleException(ex, Text)
        End Try

    End Sub

    Private Sub dgVendorList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgVendorList.MouseUp

        'Create a Point to store the x and y coordinates
        Dim mouseClickInfo As New System.Drawing.Point(e.X, e.Y)
        Try
            'HitTestInfo stores the specific info where the user
            'has clicked with the mouse inside the DataGrid control
            Dim hT As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(mouseClickInfo)

            If (dgVendorList.DataSource Is Nothing) = False Then
                ' A MouseUp that ends a column resize is used up here: the flag is reset and no
                ' sort happens, even if the pointer is over a header.
                If dgVendorList.ColResize = True Then
                    dgVendorList.ColResize = False
                ElseIf hT.Type = DataGrid.HitTestType.ColumnHeader And CType(dgVendorList.DataSource, BusinessObjectCollection).Count > 0 Then
                    ' The clicked header's column index is turned into a field name through the
                    ' TableMappingName table style, and that name, together with the stored sort
                    ' column and direction, is passed to SortDataGrid.
                    SortDataGrid(dgVendorList, dgVendorList.TableStyles(TableMappingName).GridColumnStyles(hT.Column).MappingName, mSortColumn, mSortDirection)
                End If
            End If

            ' The position is stored even when nothing is bound, so the next DoubleClick always
            ' tests against the latest click.
            mMouseXPosition = e.X
            mMouseYPosition = e.Y
            mIsMouseDown = True

        Catch ex As Exception
            HandleException(ex, Text)
        End Try

    End Sub

    ''' <summary>
    ''' Wired to DoubleClick despite its name; it selects the whole text, as the other DoubleClick
    ''' handlers below do.
    ''' </summary>
    Private Sub umeVendorID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeVendorID.DoubleClick
        umeVendorID.Select(0, umeVendorID.Text.Length)
    End Sub

    Private Sub umePhone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umePhone.DoubleClick
        umePhone.SelectAll()
    End Sub

    Private Sub umeSSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeSSN.DoubleClick
        umeSSN.SelectAll()
    End Sub


    Private Sub umeZIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeZIP.DoubleClick
        umeZIP.SelectAll()
    End Sub

    Private Sub umeZIP_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeZIP.Validated
        ' A nine-character ZIP ending in "0000" is cut to its first five characters, so
        ' "123450000" becomes "12345", while "123456789" is kept.
        If umeZIP.Text.Trim.Length = 9 Then
            If umeZIP.Text.Substring(5, 4) = "0000" Then
                umeZIP.Text = umeZIP.Text.Substring(0, 5)
            End If
        End If
    End Sub

    Private Sub umeStampNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeStampNumber.DoubleClick
        umeStampNumber.SelectAll()
    End Sub

    Private Sub umeVendorID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeVendorID.GotFocus
        ' The sender is typed as Object, so Select and Text are resolved by late binding; focusing
        ' the field selects its whole contents.
        sender.Select(0, sender.text.length)
    End Sub


    '
    ' Return the smaller of two ints
    '
    '

    Private Function MinOf(ByVal Val1 As Integer, ByVal Val2 As Integer) As Integer
        ' Ties return Val1, so MinOf(3, 3) gives 3 and MinOf(7, 2) gives 2.
        If Val1 <= Val2 Then
            Return Val1
        Else
            Return Val2
        End If
    End Function

    Private Sub umeVendorID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeVendorID.LostFocus

    End Sub

    Private Sub miSendOnlinePriceSurvey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSendOnlinePriceSurvey.Click
        Try
            ' The survey opens only for staff with Update access to the online price survey
            ' feature; anyone else gets a message and nothing is launched.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.OnlinePriceSurvey) Then


                Dim VPSUrl As String
                ' The base address is looked up under the "VPS" key and "Default.aspx" is appended
                ' directly, so the returned base must end with its own path separator.
                VPSUrl = WIC.LocalCache.ServiceInstance.VendorServices.GetCommRequestURL("VPS")
                Dim WIC_USER As String

                WIC_USER = ApplicationManager.CurrentStaffMember.Identity.Name.ToString()
                Dim oProvider As New DRALENIA.BPDS.Security.CryptographicProvider()

                Dim pkey As String = ""
                Dim SaletKey As String = ""

                ' GetParts receives both empty strings before they are passed to Encrypt as its
                ' extra arguments.
                WIC.Common.Utilities.GetParts(pkey, SaletKey)
                ' The signed-in staff name is encrypted and sent as the UserId query value, so the
                ' plain name never appears in the URL.
                WIC_USER = oProvider.Encrypt(WIC_USER, pkey, SaletKey)
                VPSUrl = VPSUrl.ToString() + "Default.aspx?UserId=" + WIC_USER
                Dim proc As New Process()
                ' The browser executable is started with the full URL as its argument; a launch
                ' failure is reported through HandleException.
                Process.Start("iexplore.exe", VPSUrl)
            Else
                MsgBox("You do not have sufficient permission to Price Survey.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Text)
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private Function CreateAttribute(ByVal xmlDoc As Xml.XmlDocument, ByVal name As String, ByVal value As String) As Xml.XmlAttribute
        Dim attr As Xml.XmlAttribute

        ' The attribute is created from the given document but not attached to any element; the
        ' caller must append the returned object.
        attr = xmlDoc.CreateAttribute(name)
        attr.Value = value
        CreateAttribute = attr
    End Function

    Private Sub miLocateBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miLocateBatch.Click
        ' Only staff with Update access to the locate batch feature can open the dialog; others
        ' get a message and the handler returns.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.LocateBatch) Then
            Dim locateBatch As New frmVRLocateBatch

            ' The dialog result is not used; closing it by any means leads to the same cleanup.
            If locateBatch.ShowDialog() = DialogResult.OK Then

            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly.
            locateBatch.Dispose()
        Else
            MsgBox("You do not have sufficient permission to Locate Batch.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
    End Sub

#End Region

#Region "Private Methods"

    Private Sub miSendEbtVendorFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSendEbtVendorFile.Click
        Dim exceptionResult As String
        Dim dtTranslator As WIC.Common.DataSetTranslator

        Try
            ' Nothing is sent unless the user answers Yes to the confirmation prompt.
            If MessageBox.Show("Send Vendor file to EBT system now?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The service returns a string, which is passed to CheckForException; any
                ' exception that arises is reported through HandleException.
                exceptionResult = WIC.ServiceAgents.ServiceInstance.VendorServices.TransmitEBTVendorFile
                dtTranslator = New WIC.Common.DataSetTranslator
                dtTranslator.CheckForException(exceptionResult)
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    '
    'Invokes other initialization methods
    '
    '
    Private Sub InitializeInterface()

        Try

            ' Owner information is selected as the starting search mode before the grid is cleared
            ' and the lookups are read.
            radOwnerInformation.Checked = True

            ClearDataGrid()


            Dim referenceData As LocalReferenceData = New LocalReferenceData
            Dim siteList As New ServiceSites
            ' The service site list from the local cache decides whether the EBT features apply.
            referenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, siteList, Nothing, False)

            If siteList.IsStateEbtEnabled = True Then
                miUPCMARManagement.Enabled = True
            Else
                ' Without state EBT support, the UPC/MAR item is disabled and the EBT-related menu
                ' entries, MenuItem5 among them, are hidden rather than just disabled.
                miUPCMARManagement.Enabled = False
                MenuItem5.Visible = False
                miEBTRedemption.Visible = False
                miSendEbtVendorFile.Visible = False
            End If

            ' The compliance participants item is shown only when ComplianceBuyEBT returns False.
            miComplianceParticipants.Visible = Not ComplianceBuyEBT()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    '
    ' Creates an instance of an ImageList collection, loads it with
    ' our images, and then interjects it into the ToolBar.  Gets
    ' the images from a ResourceManager instance.
    '
    '
    Private Sub LoadImages()
        Dim images As ImageList

        images = New ImageList

        Try

            With images
                .ImageSize = New System.Drawing.Size(24, 24)

                ' Append the images into the ImageList collection. The list consists of
                ' Vendor Reports, System Tools, Close Application, Create New Applicant,
                ' Open Vendor Folder, and Telephone Call.  
                .Images.Add(mResourceManager.GetImage(9))
                ' The add order sets each image's index: images 9, 11, 6, 35 and 8 take indexes 0
                ' to 4, and icon 4076 takes index 5.
                .Images.Add(mResourceManager.GetImage(11))
                .Images.Add(mResourceManager.GetImage(6))
                .Images.Add(mResourceManager.GetImage(35)) 'Add image
                .Images.Add(mResourceManager.GetImage(8)) 'Add image
                .Images.Add(mResourceManager.GetIcon(4076)) 'Add image

            End With

            tbbCommon.ImageList = images

            ' These indexes must match the order of the Add calls above; adding an image in
            ' between would shift the buttons that follow it.
            tbbVendorReports.ImageIndex = 0
            tbbSystemTools.ImageIndex = 1
            tbbExitVendorApp.ImageIndex = 2
            tbbCreateNewApplicant.ImageIndex = 3
            tbbOpenVendorFolder.ImageIndex = 4
            tbbTelephoneCall.ImageIndex = 5

        Catch ex As Exception
            Throw ex

        Finally
            ' Only the local variable is cleared; the toolbar still holds the list assigned above.
            images = Nothing
        End Try

    End Sub


    '
    ' Loads the combo with the county information located
    ' in the local cache.  Since the local
    ' cache may contain information from other state
    ' codes, we compare with the current state code.  We
    ' append the state code after the name of the county
    ' if this is not the state code of the connected
    ' agency
    '
    '
    Private Sub LoadCounty()
        Dim stateProfileDetails As StateProfiles
        Dim countiesList As Counties
        Dim countyItem As County
        Dim referenceData As LocalReferenceData

        stateProfileDetails = New StateProfiles
        countiesList = New Counties
        countyItem = New County

        Try

            referenceData = New LocalReferenceData

            'state profile details are loaded so that we can compare state codes
            referenceData.GetData(LocalReferenceData.TableEnum.StateProfileDetail, StateProfileDetailMapping.GetMappings, stateProfileDetails, Nothing, False)
            ' Counties from every state in the cache are loaded; the state profile loaded first is
            ' used to tell this agency's counties apart from the others.
            referenceData.GetData(LocalReferenceData.TableEnum.County, CountyMapping.GetMappings, countiesList, Nothing, False)

            countiesList.Sort(NameMappingColumn, SortDirection.Ascending)

            ' A blank county is inserted at the top so that the list offers an empty choice.
            countyItem.CountyCode = ""
            countyItem.Name = ""
            countiesList.Insert(0, countyItem)

            If countiesList.Count > 0 Then
                If Not stateProfileDetails Is Nothing Then
                    For Each countyItem In countiesList
                        ' A county whose state code differs from the first state profile's gets
                        ' the code appended, so "Lake" with code "IN" becomes "Lake - IN" when the
                        ' profile code is "IL"; the blank entry is skipped because its name is
                        ' empty.
                        If countyItem.StateCode <> stateProfileDetails.Item(0).StateCode And _
                                  countyItem.Name <> "" Then
                            countyItem.Name = countyItem.Name & " - " & countyItem.StateCode
                        End If
                    Next
                End If

                ' The list is sorted again because the appended state codes can change the order
                ' of names.
                countiesList.Sort(NameMappingColumn, SortDirection.Ascending)

                With cboCounty
                    ' A fresh BindingContext gives the combo its own currency manager, so moving
                    ' its position does not move any other control bound to the same collection.
                    .BindingContext = New BindingContext
                    .ValueMember = "CountyCode"
                    .DisplayMember = NameMappingColumn
                    .DataSource = countiesList
                    ' Nothing is preselected; Verify treats an index of -1 or 0 as no county
                    ' criterion.
                    .SelectedIndex = -1
                End With

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadVendorStatus()

        Dim statusFilters As Filters
        Dim dll As DictionaryListItem

        statusFilters = New Filters

        Try

            ' The old binding is cleared before mDictionaryListItems is replaced with a new list.
            lbStatus.DataSource = Nothing

            mDictionaryListItems = GetList(DictionaryCategoryEnum.VendorState, False, False)

            ' The "Pending Disqualification" state is found by its description and removed, so it
            ' cannot be chosen as a search status.
            statusFilters.Add(New Filter("Description", OperatorType.Equal, "Pending Disqualification"), ComparerType.AndOp)

            ' The first match of the filter search is the item taken out.
            dll = mDictionaryListItems.Search(statusFilters)(0)

            mDictionaryListItems.Remove(dll)

            ' Display order follows each item's SortValue rather than its description.
            mDictionaryListItems.Sort("SortValue", SortDirection.Ascending)

            lbStatus.DataSource = mDictionaryListItems
            lbStatus.DisplayMember = "Description"
            ' Selected statuses give ExternalID values, while the list shows descriptions.
            lbStatus.ValueMember = "ExternalID"

            lbStatus.Refresh()

            ' The list starts with no status selected, which Verify counts as an empty criterion.
            lbStatus.SelectedIndex = -1

        Catch ex As Exception
            Throw ex

        Finally
            dll = Nothing
            statusFilters = Nothing

        End Try

    End Sub

    '
    ' Verify if at least one field is filled.  Verification
    ' is made from top to bottom.  First invalid field
    ' will get the focus.
    '
    '
    Private Sub Verify()

        Try

            'make sure we start with clean array
            mBrokenRules.Clear()
            ClearHalo()

            ' An SSN is rejected with message 10208 when its first formatted character is not a
            ' digit; otherwise it is rejected with 10202 when it has between 1 and 8 raw digits,
            ' so "12345" fails while an empty SSN passes.
            If umeSSN.GetText(MaskMode.Raw).Trim.Length > 0 And IsNumericCharacter(Asc(umeSSN.GetText(MaskMode.IncludeBoth).Chars(0))) = False Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10208), "", "SSN")
                ' Every failed check moves the focus, so when several checks fail, the field from
                ' the last failed check keeps the focus.
                umeSSN.Focus()
            ElseIf umeSSN.GetText(MaskMode.Raw).Trim.Length < 9 And umeSSN.GetText(MaskMode.Raw).Trim.Length > 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10202).Replace("{control label}", lblSSN.Text), "", "SSN")
                umeSSN.Focus()
            End If

            ' The ZIP may be empty, five or nine characters long; lengths 1 to 4 fail here and 6
            ' to 8 fail below, so "123456" is rejected.
            If Me.umeZIP.Text.Trim.Length < 5 And Me.umeZIP.Text.Trim.Length > 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10202).Replace("{control label}", lblZIP.Text), "", ZipCdMappingColumn)
                umeZIP.Focus()
            End If

            If Me.umeZIP.Text.Trim.Length > 5 And Me.umeZIP.Text.Trim.Length < 9 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10202).Replace("{control label}", lblZIP.Text), "", ZipCdMappingColumn)
                umeZIP.Focus()
            End If


            ' Dashes and parentheses are removed before the length is compared with PhoneLength,
            ' so a partly entered number fails while an empty one passes.
            If umePhone.Text.Replace("-", "").Replace("(", "").Replace(")", "").Trim.Length < PhoneLength And umePhone.Text.Replace("-", "").Replace("(", "").Replace(")", "").Trim.Length > 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10202).Replace("{control label}", lblPhone.Text), "", umePhone.Tag)
                umePhone.Focus()
            End If

            If radOwnerInformation.Checked Then
                ' In owner mode, when the four owner fields are disabled and both SSN and phone
                ' are empty, message 10003 is added against LastName.
                If Not txtLastName.Enabled And Not txtFirstName.Enabled And Not txtMiddleName.Enabled And Not umeSSN.Enabled And _
                   umeSSN.GetText(MaskMode.Raw).Trim.Length = 0 And umePhone.GetText(MaskMode.Raw).Trim.Length = 0 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10003), "", "LastName")
                    txtLastName.Focus()
                End If
            End If

            ' When every criterion is empty (both combos at index -1 or 0, no list selections and
            ' all text blank), message 10241 is added so an unfiltered search cannot run.
            If cboCounty.SelectedIndex <= 0 And lstPeerGroup.SelectedIndices.Count = 0 And _
               cboCity.SelectedIndex <= 0 And txtLastName.Text.Trim.Length = 0 And _
               txtFirstName.Text.Trim.Length = 0 And txtMiddleName.Text.Trim.Length = 0 And _
               umeVendorID.Text.Trim.Length = 0 And umeSSN.GetText(MaskMode.Raw).Trim.Length = 0 And _
               umePhone.GetText(MaskMode.Raw).Trim.Length = 0 And umeStampNumber.Text.Trim.Length = 0 And txtSNAPNumber.Text.Trim.Length = 0 And _
               txtName.Text.Trim.Length = 0 And umeZIP.Text.Trim.Length = 0 And lbStatus.SelectedItems.Count = 0 And _
               cboCorporateParent.SelectedIndex <= 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10241), "", VendorIDMappingColumn)
                umeVendorID.Focus()
            End If

        Catch ex As Exception
            ' An exception during the checks becomes one more rule, so the caller still gets a
            ' single verification exception rather than the raw error.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        End Try

        ' Returning normally means that no rule was broken.
        If mBrokenRules.Count > 0 Then

            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)

        End If

    End Sub


    '
    ' Loads the combo with the cities of the selected
    ' county, taken from the local cache.
    '
    '
    Private Sub LoadCity()
        Dim citiesList As LocalMunicipalities
        Dim city As LocalMunicipality
        Dim cityFilters As Filters
        Dim referenceData As LocalReferenceData

        citiesList = New LocalMunicipalities
        city = New LocalMunicipality

        Try

            'Get city list
            referenceData = New LocalReferenceData

            ' All cached cities are loaded, then narrowed to those of the county selected in
            ' cboCounty.
            referenceData.GetData(LocalReferenceData.TableEnum.LocalMunicipality, LocalMunicipalityMapping.GetMappings, citiesList, Nothing, False)

            'apply county filters to reduce the number returned
            cityFilters = New Filters
            ' The filter compares city county codes with the county combo's selected value turned
            ' into a string.
            cityFilters.Add(New Filter("CountyCode", OperatorType.Equal, CStr(cboCounty.SelectedValue)), ComparerType.AndOp)
            ' The search result is cast back to LocalMunicipalities so that it can be sorted and
            ' bound like the full list.
            citiesList = CType(citiesList.Search(cityFilters), LocalMunicipalities)
            citiesList.Sort(NameMappingColumn, SortDirection.Ascending)

            'add null city
            city.LocalMunicipalityId = ""
            city.Name = ""
            citiesList.Insert(0, city)

            ' The list is sorted again after the blank entry is inserted, so the blank entry takes
            ' its place by name.
            citiesList.Sort(NameMappingColumn, SortDirection.Ascending)

            With cboCity
                .BindingContext = New BindingContext
                .ValueMember = "LocalMunicipalityId"
                .DisplayMember = NameMappingColumn
                .DataSource = citiesList
                ' No city is preselected; Verify reads an index of -1 or 0 as no city criterion.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadCorporateParent()

        Dim nullParent As New CorporateParent
        Dim results As String

        Try
            ' The corporate parent list arrives from the vendor service as an XML string.
            results = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCorporateParents

            ' The target type is taken from the existing mCorporateParents, so that field must
            ' already hold an instance before this runs.
            mCorporateParents = CType(FromXMLToObject(results, mCorporateParents.GetType), CorporateParents)

            ' The blank parent uses an ID of 0 and an empty name so that the combo can show an
            ' empty choice.
            nullParent.CorporateParentId = 0
            nullParent.Name = ""
            mCorporateParents.Insert(0, nullParent)

            mCorporateParents.Sort(NameMappingColumn, SortDirection.Ascending)

            With cboCorporateParent
                .BindingContext = New BindingContext
                .ValueMember = "CorporateParentId"
                .DisplayMember = NameMappingColumn
                .DataSource = mCorporateParents
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub CloseVendorApplication()

        Try
            ' Open folder windows are closed before the shared references are released and the
            ' application exits.
            CloseVendorFolderWindows()

            mVendorListItems = Nothing
            mResourceManager = Nothing

            ' Application.Exit closes all open forms and ends the message loops.
            Application.Exit()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub CloseVendorFolderWindows()

        Try
            ' Only folders opened from the vendor list are closed.
            FolderManager.CloseFolders(FolderManager.CallerLocation.VendorList)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub ClearDataGrid()

        ' A new BindingContext drops any currency manager still tied to the old data source.
        dgVendorList.BindingContext = New BindingContext

        ' The collection is created only on first use; after that the same instance is emptied, so
        ' other references to it stay valid.
        If mVendorListItems Is Nothing Then
            mVendorListItems = New VendorListItems
        Else
            mVendorListItems.Clear()
        End If

        ' Right after the clear the count is 0, so the grid is unbound; the mouse handlers check
        ' for a missing data source and skip sorting and opening folders.
        If mVendorListItems.Count > 0 Then
            dgVendorList.DataSource = mVendorListItems
        Else
            dgVendorList.DataSource = Nothing
        End If

        dgVendorList.Refresh()

        ' With no rows left, the folder commands are disabled because there is no vendor to act
        ' on.
        ToggleFolderCommands(False)

    End Sub


#End Region ' Private Methods

End Class
