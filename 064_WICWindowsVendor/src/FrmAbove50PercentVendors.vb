' Runs a dialog where staff review vendors and move them between a regular list and an above-50%
' WIC sales list. On load the filter combos are filled from reference data. bwVendorDataWorker
' then loads all vendor rows into mVendorData, and when it finishes it starts
' bwRegularVendorsWorker and bwAbove50PercentVendorsWorker, which each filter mVendorData into a
' DataView shown by PopulateGrid. Filter inputs edit the shared mDataCriteria and rerun only the
' regular worker, while the add and remove buttons toggle a vendor in mVendorData and rerun both
' workers. The Close item stays removed until all three workers report completion, and btnOk hands
' mVendorData to Above50PercentVendor.Edit.
Imports WIC.Vendor
Imports WIC.Vendor.Above50PercentVendor
Imports WIC.Vendor.Mapping
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports WIC.Utilities.Mapping

Public Class frmAbove50PercentVendors

#Region "Constants"

    ''' <summary>
    ''' Display text of the entry inserted at the top of each filter combo (for cities, only when no
    ''' county is chosen); that entry carries an empty string for county and city and 0 for the
    ''' ID-based combos.
    ''' </summary>
    Const AllText As String = "<All>" 'Option for selecting all combo box items

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Set True around any code that rebinds or clears filter controls, so their change handlers
    ''' skip starting a worker; each handler that sets it restores False at its end.
    ''' </summary>
    Private mBlockingEntry As Boolean '--- Blocks entry from change events during pre-population of items
    ''' <summary>
    ''' Search criteria for the regular-vendors grid; each filter handler writes one field and
    ''' reruns bwRegularVendorsWorker with it, and the above-50% checkbox replaces it with a new
    ''' instance.
    ''' </summary>
    Private mDataCriteria As Above50PercentVendor.DataCriteria
    ''' <summary>
    ''' All vendor rows loaded by bwVendorDataWorker; both filter workers read it on background
    ''' threads, and ToggleAbove50Percent changes it on the UI thread only while neither worker is
    ''' busy.
    ''' </summary>
    Private mVendorData As DataTable
    ''' <summary>
    ''' Completion flags for the three workers; the form becomes usable once all three are True,
    ''' whichever worker finishes last.
    ''' </summary>
    Private mVendorDataWorkerCompleted As Boolean
    Private mRegularVendorsWorkerCompleted As Boolean
    Private mAbove50PercentVendorsWorkerCompleted As Boolean
    ''' <summary>
    ''' True while the system-menu Close item is removed; FormClosing then cancels closes that the
    ''' user starts.
    ''' </summary>
    Private mUserNotAllowedToClose As Boolean
    ''' <summary>
    ''' Set once a vendor has been toggled, so Cancel asks whether to save.
    ''' </summary>
    Private mDataGridUpdated As Boolean
    Friend WithEvents HelpProvider1 As New System.Windows.Forms.HelpProvider

    ''' <summary>
    ''' Win32 system-menu calls used to remove and restore the window's Close item while data loads.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    Private Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Integer
    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As IntPtr
    Private Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As System.IntPtr) As Boolean

    ''' <summary>
    ''' Column names of the vendor DataView used by PopulateGrid; StampNbr refers to the column
    ''' named StampID.
    ''' </summary>
    Private Class Cols
        Public Shared Above50PercentVendor As String = "Above50PercentVendor"
        Public Shared AnnualWicFoodSales As String = "AnnualWicFoodSales"
        Public Shared AnnualFoodSales As String = "AnnualFoodSales"
        Public Shared VendorID As String = "VendorID"
        Public Shared StampNbr As String = "StampID"
        Public Shared CountyID As String = "CountyID"
        Public Shared CityID As String = "CityID"
        Public Shared StoreTypeID As String = "StoreTypeID"
        Public Shared PeerGroupID As String = "PeerGroupID"
        Public Shared CorporateParentID As String = "CorporateParentID"
        Public Shared VendorName As String = "VendorName"
        Public Shared CountyName As String = "CountyName"
        Public Shared CityName As String = "CityName"
        Public Shared ZIP As String = "ZIP"
        Public Shared StoreTypeDescription As String = "StoreTypeDescription"
        Public Shared PeerGroupDescription As String = "PeerGroupDescription"
        Public Shared CorporateParentName As String = "CorporateParentName"
    End Class

#End Region

    ''' <summary>
    ''' Initialize screen
    ''' </summary>
    Private Sub frmAbove50PercentVendors_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Above50PercentVendorIcon)

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "18500")

        ' The progress label and bar stay visible until the last worker completes.
        lblCurrentStep.Text = "Retrieving vendor data..."
        lblCurrentStep.Show()
        ' This assignment replaces the icon set above.
        Me.Icon = WIC.LocalCache.ApplicationContext.Icon
        pbProgress.Show()

        ' Close stays unavailable until all three workers have finished.
        DisableCloseButton(Me.Handle)

        ' Binding each combo sets SelectedIndex and raises its change handler; blocking entry
        ' stops those handlers from starting bwRegularVendorsWorker before mVendorData exists.
        mBlockingEntry = True
        LoadCounty()
        LoadCity()
        LoadStoreType()
        LoadPeerGroup()
        LoadCorporateParent()

        '--- Start a thread that will retrieve vendor data from the database
        '--- and save it to a structure that can be filtered.
        bwVendorDataWorker.RunWorkerAsync()

        mBlockingEntry = False

        ' The input patterns come from business rules; the TextChanged handlers still clean the
        ' text themselves.
        txtVendorID.Pattern = WIC.LocalCache.BusinessRules.GetVendorIDPattern()
        txtStampNbr.Pattern = WIC.LocalCache.BusinessRules.GetStampNumberPattern()

    End Sub

#Region "Form Arrangers"

    ''' <summary>
    ''' Prevent Form from closing
    ''' </summary>
    Private Sub frmCostNeutralityCriteria_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are cancelled, and only while the Close item is removed.
        If e.CloseReason = CloseReason.UserClosing AndAlso mUserNotAllowedToClose Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Enable close button.
    ''' </summary>
    Private Sub EnableCloseButton(ByVal handle As IntPtr)
        'get the close menu
        Dim hmenu As IntPtr = GetSystemMenu(handle, True)
        'add the menu to the window
        DrawMenuBar(handle)
        ' GetSystemMenu with bRevert True, above, resets the system menu to its default, which
        ' restores the Close item, and DrawMenuBar repaints the frame; clearing the flag lets
        ' FormClosing accept user closes again.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        mUserNotAllowedToClose = False
    End Sub

    ''' <summary>
    ''' Disable close button.
    ''' </summary>
    Private Sub DisableCloseButton(ByVal handle As IntPtr)
        Dim MF_DISABLED As Integer = &H2
        Dim Count As Integer
        Dim MF_BYPOSITION As Integer = &H400
        Dim hmenu As IntPtr
        'First, get a handle to the Window Menu (System Menu), then remove the Close menu item
        'The Close item is the last one, so it is removed by its position.
        hmenu = GetSystemMenu(handle, False)
        Count = GetMenuItemCount(hmenu)
        ' MF_BYPOSITION makes RemoveMenu treat the second argument as a zero-based position, so
        ' Count - 1 is the last item; with 7 items, position 6 is removed.
        RemoveMenu(hmenu, Count - 1, MF_DISABLED Or MF_BYPOSITION)
        DrawMenuBar(handle)
        ' From here FormClosing cancels user closes until EnableCloseButton runs.
        mUserNotAllowedToClose = True
    End Sub


#End Region

#Region "Data Retrieval Thread Handlers"

    ''' <summary>
    ''' Runs on a background thread. It loads every vendor row into mVendorData, then derives one
    ''' lookup list per filter (county, city, store type, peer group, corporate parent) and returns
    ''' them in a dictionary keyed by list name. Only data is produced here, with no form controls
    ''' touched.
    ''' </summary>
    Private Sub bwVendorDataWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwVendorDataWorker.DoWork

        '--- Get the vendor data originally.
        mVendorData = Above50PercentVendor.GetVendorData()

        Dim filterDataList As New Dictionary(Of String, Dictionary(Of Object, String))
        filterDataList.Add("CountyList", Above50PercentVendor.FilterCountyList(mVendorData))

        filterDataList.Add("CityList", Above50PercentVendor.FilterCityList(mVendorData))

        filterDataList.Add("StoreTypeList", Above50PercentVendor.FilterStoreTypeList(mVendorData))

        filterDataList.Add("PeerGroupList", Above50PercentVendor.FilterPeerGroupList(mVendorData))

        filterDataList.Add("CorporateParentList", Above50PercentVendor.FilterCorporateParentList(mVendorData))

        e.Result = filterDataList
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the load. Both filter workers are started from here because they
    ''' read mVendorData, which exists only now; the regular worker starts with DataCriteria(False)
    ''' and the above-50% worker with DataCriteria(True).
    ''' </summary>
    Private Sub bwVendorDataWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwVendorDataWorker.RunWorkerCompleted

        mBlockingEntry = True

        '--- Begin loading of vendor data after filtering
        '--- for both regular vendors and already-above-50% vendors
        bwRegularVendorsWorker.RunWorkerAsync(New Above50PercentVendor.DataCriteria(False))
        bwAbove50PercentVendorsWorker.RunWorkerAsync(New Above50PercentVendor.DataCriteria(True))

        Dim FilterDataList As Dictionary(Of String, Dictionary(Of Object, String))

        ' The filter lists come back through e.Result, so an exception raised during the load
        ' surfaces here when e.Result is read.
        FilterDataList = CType(e.Result, Dictionary(Of String, Dictionary(Of Object, String)))

        '--- All vendor data is retrieved at this point
        '--- and the search criteria can now be applied.
        gbFilter.Enabled = True

        ' The three-flag check repeats in each completion handler so that whichever worker
        ' completes last hides the progress display, enables Cancel, restores Close and sets the
        ' button states.
        mVendorDataWorkerCompleted = True

        '--- Indicate to the user that we are now operational if all data
        '--- has been retrieved.
        If mVendorDataWorkerCompleted AndAlso mRegularVendorsWorkerCompleted AndAlso mAbove50PercentVendorsWorkerCompleted Then
            lblCurrentStep.Hide()
            pbProgress.Hide()
            btnCancel.Enabled = True
            EnableCloseButton(Me.Handle)
            Me.Refresh()
            EnableControls()
        End If

        mBlockingEntry = False

    End Sub

    ''' <summary>
    ''' Applies the criteria passed as the argument to mVendorData and returns the resulting
    ''' DataView; the argument is the only filter input, so each run reflects the criteria as they
    ''' stood when it was started.
    ''' </summary>
    Private Sub bwRegularVendorsWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwRegularVendorsWorker.DoWork
        e.Result = Above50PercentVendor.FilterVendorData(mVendorData, CType(e.Argument, Above50PercentVendor.DataCriteria))
    End Sub

    ''' <summary>
    ''' Every run of the regular worker, from the first load or any filter, ends here. Entry is
    ''' blocked while the grid is rebound, because rebinding raises SelectionChanged, which would
    ''' otherwise call EnableControls partway through.
    ''' </summary>
    Private Sub bwRegularVendorsWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwRegularVendorsWorker.RunWorkerCompleted
        mBlockingEntry = True

        PopulateGrid(dgvRegularVendors, CType(e.Result, DataView))
        gbRegularVendors.Enabled = True

        mRegularVendorsWorkerCompleted = True

        '--- Indicate to the user that we are now operational if all data
        '--- has been retrieved.
        If mVendorDataWorkerCompleted AndAlso mRegularVendorsWorkerCompleted AndAlso mAbove50PercentVendorsWorkerCompleted Then
            lblCurrentStep.Hide()
            pbProgress.Hide()
            btnCancel.Enabled = True
            EnableCloseButton(Me.Handle)
            Me.Refresh()
            EnableControls()
        End If

        mBlockingEntry = False
    End Sub

    ''' <summary>
    ''' Same filtering as the regular worker; in this form it is only started with criteria built by
    ''' DataCriteria(True).
    ''' </summary>
    Private Sub bwAbove50PercentVendorsWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwAbove50PercentVendorsWorker.DoWork
        e.Result = Above50PercentVendor.FilterVendorData(mVendorData, CType(e.Argument, Above50PercentVendor.DataCriteria))
    End Sub

    ''' <summary>
    ''' Rebinds the above-50% grid; it runs after the first load and after each toggle.
    ''' </summary>
    Private Sub bwAbove50PercentVendorsWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwAbove50PercentVendorsWorker.RunWorkerCompleted
        mBlockingEntry = True

        PopulateGrid(dgvAbove50PercentVendors, CType(e.Result, DataView))
        gbAbove50PercentVendors.Enabled = True

        mAbove50PercentVendorsWorkerCompleted = True

        '--- Indicate to the user that we are now operational if all data
        '--- has been retrieved.
        If mVendorDataWorkerCompleted AndAlso mRegularVendorsWorkerCompleted AndAlso mAbove50PercentVendorsWorkerCompleted Then
            lblCurrentStep.Hide()
            pbProgress.Hide()
            btnCancel.Enabled = True
            EnableCloseButton(Me.Handle)
            Me.Refresh()
            EnableControls()
        End If

        mBlockingEntry = False
    End Sub

#End Region

#Region "Filter Events"

    ''' <summary>
    ''' Returns the smaller value and is used to cap Substring lengths, so a cleaned ID shorter than
    ''' the limit is kept whole; MinOf(3, 6) is 3 for "P12".
    ''' </summary>
    Private Function MinOf(ByVal Val1 As Integer, ByVal Val2 As Integer) As Integer
        If Val1 <= Val2 Then
            Return Val1
        Else
            Return Val2
        End If
    End Function

    ''' <summary>
    ''' Rewrites the vendor ID as it is typed. A leading P in either case is kept and followed only
    ''' by digits, capped at 6 characters in all; otherwise only digits are kept, capped at
    ''' GetVendorIdLength. For example, "p12a345678" becomes "P12345", and " 9x8 " becomes "98".
    ''' </summary>
    Private Sub txtVendorID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendorID.TextChanged

        '--- Elimiate all non-alphanumeric characters from the vendor id.

        Dim SelectionStart As Int16 = CType(txtVendorID.SelectionStart, Int16)
        Dim SelectionLength As Int16 = CType(txtVendorID.SelectionLength, Int16)
        Dim vendorId As String = ""

        If txtVendorID.Text.Trim().Length > 0 Then

            Dim s As String = txtVendorID.Text.Trim()
            Dim i As Int16

            If s.Substring(0, 1).ToUpper = "P" Then
                vendorId = "P"
                For i = 1 To s.Length - 1
                    If (IsNumeric(s.Substring(i, 1))) Then
                        vendorId &= s.Substring(i, 1)
                    End If
                Next
                vendorId = vendorId.Substring(0, MinOf(vendorId.Length, 6)) 'PxxxxX
            Else
                vendorId = ""
                For i = 0 To s.Length - 1
                    If (IsNumeric(s.Substring(i, 1))) Then
                        vendorId &= s.Substring(i, 1)
                    End If
                Next
                vendorId = vendorId.Substring(0, MinOf(vendorId.Length, LocalCache.BusinessRules.GetVendorIdLength)) 'xxxxxX
            End If

        Else
            vendorId = ""
        End If


        ' When the cleaned text differs from the current text, this assignment raises TextChanged
        ' again; the nested pass finds the text already clean and leaves it as it is, and each
        ' pass starts a filter run when entry is not blocked.
        txtVendorID.Text = UCase(vendorId)

        ' The caret position saved before the rewrite is clamped to the new length, so removing
        ' characters cannot leave it past the end.
        If SelectionStart > vendorId.Length Then
            SelectionStart = CType(vendorId.Length, Int16)
        End If
        txtVendorID.SelectionStart = SelectionStart
        txtVendorID.SelectionLength = SelectionLength

        ' RunWorkerAsync raises an exception while the worker is busy, so this loop waits;
        ' Application.DoEvents lets the worker's completion, which is posted to the UI thread, run
        ' so that IsBusy can turn False. The same wait appears in every filter handler.
        If Not mBlockingEntry Then
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            ' Only the vendor ID field of the shared criteria changes; the other filters keep
            ' their last values.
            mDataCriteria.VendorID = txtVendorID.Text
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
        End If
    End Sub

    ''' <summary>
    ''' Same cleaning as the vendor ID, except that a P-prefixed stamp number is capped at 7
    ''' characters and a numeric one at GetStampLength; for example, "P1234567" becomes "P123456".
    ''' </summary>
    Private Sub txtStampNbr_TextChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStampNbr.TextChanged

        '--- Elimiate all non-alphanumeric characters from the stamp number.

        Dim SelectionStart As Int16 = CType(txtStampNbr.SelectionStart, Int16)
        Dim SelectionLength As Int16 = CType(txtStampNbr.SelectionLength, Int16)

        Dim stampNbr As String = ""

        If txtStampNbr.Text.Trim().Length > 0 Then

            Dim s As String = txtStampNbr.Text.Trim()
            Dim i As Int16

            If s.Substring(0, 1).ToUpper = "P" Then
                stampNbr = "P"
                For i = 1 To s.Length - 1
                    If (IsNumeric(s.Substring(i, 1))) Then
                        stampNbr &= s.Substring(i, 1)
                    End If
                Next
                stampNbr = stampNbr.Substring(0, MinOf(stampNbr.Length, 7)) 'PxxxxXX
            Else
                stampNbr = ""
                For i = 0 To s.Length - 1
                    If (IsNumeric(s.Substring(i, 1))) Then
                        stampNbr &= s.Substring(i, 1)
                    End If
                Next
                stampNbr = stampNbr.Substring(0, MinOf(stampNbr.Length, LocalCache.BusinessRules.GetStampLength)) 'xxxxxxX
            End If

        Else
            stampNbr = ""
        End If


        txtStampNbr.Text = UCase(stampNbr)

        If SelectionStart > stampNbr.Length Then
            SelectionStart = CType(stampNbr.Length, Int16)
        End If
        txtStampNbr.SelectionStart = SelectionStart
        txtStampNbr.SelectionLength = SelectionLength

        If Not mBlockingEntry Then
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            ' Only the stamp number field of the criteria changes before the rerun.
            mDataCriteria.StampNbr = txtStampNbr.Text
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
        End If
    End Sub

    ''' <summary>
    ''' The vendor name is passed through unchanged, with no cleaning or length cap.
    ''' </summary>
    Private Sub txtVendor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.TextChanged
        If Not mBlockingEntry Then
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            mDataCriteria.VendorName = txtVendor.Text
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
        End If
    End Sub


    ''' <summary>
    ''' CountyID must be set before LoadCity, which reads it to decide whether to narrow the city
    ''' list. Because entry is not blocked here, rebinding cboCity raises its own handler, which
    ''' waits for this run and then filters again with the reset city.
    ''' </summary>
    Private Sub cboCounty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCounty.SelectedIndexChanged
        If Not mBlockingEntry Then
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            ' Selecting the <All> entry sends its empty code.
            mDataCriteria.CountyID = CStr(cboCounty.SelectedValue)
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
            LoadCity()
        End If
    End Sub

    ''' <summary>
    ''' Builds the county list from local reference data, adds an &lt;All&gt; entry with an empty
    ''' code, sorts the list by name and binds it with index 0 selected. Errors are rethrown to the
    ''' caller.
    ''' </summary>
    Private Sub LoadCounty()

        'Load combo from reference tables
        Dim Counties As New WIC.Utilities.Counties
        Dim County As New WIC.Utilities.County
        Try
            Dim Table As New WIC.LocalCache.LocalReferenceData
            Table.GetData(LocalCache.LocalReferenceData.TableEnum.County, CountyMapping.GetMappings, Counties, Nothing, False)
            'Set to <All>
            County.Name = AllText
            County.CountyCode = ""
            Counties.Insert(0, County)
            Counties.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboCounty
                ' A new BindingContext gives the combo its own currency manager, so its position
                ' is not shared with another control bound through the form's context.
                .BindingContext = New BindingContext
                .ValueMember = CountyMapping.Columns.CountyCode
                .DisplayMember = CountyMapping.Columns.Name
                .DataSource = Counties
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The top entry of the city list carries an empty ID, so selecting it sends an empty string.
    ''' </summary>
    Private Sub cboCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCity.SelectedIndexChanged
        If Not mBlockingEntry Then
            While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            End While

            mDataCriteria.CityID = CStr(cboCity.SelectedValue)
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the cities on each call. When mDataCriteria has a county, the list is narrowed to
    ''' cities whose county code equals the selected county, and the top entry is blank instead of
    ''' &lt;All&gt;. Either top entry carries an empty ID.
    ''' </summary>
    Private Sub LoadCity()
        'Load combo from reference tables
        Dim Cities As New WIC.Utilities.LocalMunicipalities
        Dim City As New WIC.Utilities.LocalMunicipality
        Try
            Dim Table As New WIC.LocalCache.LocalReferenceData
            ' The combo is enabled every time it is reloaded.
            cboCity.Enabled = True
            Table.GetData(LocalCache.LocalReferenceData.TableEnum.LocalMunicipality, LocalMunicipalityMapping.GetMappings, Cities, Nothing, False)

            If mDataCriteria.CountyID <> "" Then
                'Filter cities based on County
                Dim CityFilters As New DRALENIA.BPDS.DataAccess.Filters
                CityFilters.Add(New DRALENIA.BPDS.DataAccess.Filter(LocalMunicipalityMapping.Columns.CountyCode, OperatorType.Equal, CStr(cboCounty.SelectedValue)), ComparerType.And)
                Cities = CType(Cities.Search(CityFilters), LocalMunicipalities)
                City.Name = ""
            Else
                'Set to <All>
                City.Name = AllText
            End If

            City.LocalMunicipalityId = ""
            Cities.Insert(0, City)
            Cities.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboCity
                .BindingContext = New BindingContext
                .ValueMember = LocalMunicipalityMapping.Columns.LocalMunicipalityId
                .DisplayMember = LocalMunicipalityMapping.Columns.Name
                .DataSource = Cities
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' The ZIP text is passed through unchanged.
    ''' </summary>
    Private Sub txtZip_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZIP.TextChanged
        If Not mBlockingEntry Then
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            mDataCriteria.Zip = txtZIP.Text
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
        End If
    End Sub

    ''' <summary>
    ''' Selecting &lt;All&gt; sends its value of 0.
    ''' </summary>
    Private Sub cboStoreType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStoreType.SelectedIndexChanged
        If Not mBlockingEntry Then
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            mDataCriteria.StoreTypeID = CType(cboStoreType.SelectedValue, Integer)
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
        End If
    End Sub

    ''' <summary>
    ''' Builds the store-type list from local reference data, with an &lt;All&gt; entry of ID 0,
    ''' sorted by description.
    ''' </summary>
    Private Sub LoadStoreType()
        'Load combo from reference tables
        Dim StoreTypes As New StoreTypes
        Dim StoreType As New StoreType

        Try
            Dim Table As New LocalCache.LocalReferenceData
            Table.GetData(LocalCache.LocalReferenceData.TableEnum.StoreType, StoreTypeMapping.GetMappings, StoreTypes, Nothing, False)
            'Set to <All>
            StoreType.Description = AllText
            StoreType.StoreTypeId = 0
            StoreTypes.Insert(0, StoreType)
            StoreTypes.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboStoreType
                .BindingContext = New BindingContext
                .ValueMember = StoreTypeMapping.Columns.StoreTypeId
                .DisplayMember = StoreTypeMapping.Columns.Description
                .DataSource = StoreTypes
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Selecting &lt;All&gt; sends its code of 0.
    ''' </summary>
    Private Sub cboPeerGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPeerGroup.SelectedIndexChanged
        If Not mBlockingEntry Then
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            mDataCriteria.PeerGroupID = CType(cboPeerGroup.SelectedValue, Integer)
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
        End If
    End Sub

    ''' <summary>
    ''' Builds the peer-group list from local reference data, with an &lt;All&gt; entry of code 0,
    ''' sorted by description.
    ''' </summary>
    Private Sub LoadPeerGroup()
        'Load combo from reference tables
        Dim PeerGroups As New PeerGroups
        Dim PeerGroup As New PeerGroup
        Try
            Dim Table As New LocalCache.LocalReferenceData
            Table.GetData(LocalCache.LocalReferenceData.TableEnum.PeerGroup, PeerGroupMapping.GetMappings, PeerGroups, Nothing, False)

            'Set to <All>
            PeerGroup.Description = AllText
            PeerGroup.PeerGroupCode = 0
            PeerGroups.Insert(0, PeerGroup)
            PeerGroups.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboPeerGroup
                .BindingContext = New BindingContext
                .ValueMember = PeerGroupMapping.Columns.PeerGroupCode
                .DisplayMember = PeerGroupMapping.Columns.Description
                .DataSource = PeerGroups
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cboCorporateParent_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCorporateParent.SelectedIndexChanged
        If Not mBlockingEntry Then
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            ' Selecting <All> sends its ID of 0.
            mDataCriteria.CorporateParentID = CType(cboCorporateParent.SelectedValue, Integer)
            bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)
        End If
    End Sub

    Private Sub LoadCorporateParent()
        'Load combo from reference tables
        Dim CorporateParent As New WIC.Vendor.CorporateParent
        Dim CorporateParents As New WIC.Vendor.CorporateParents

        Try
            ' Corporate parents come from the vendor service as XML and are deserialized into
            ' CorporateParents. They then pass through a Like filter on Name with an empty pattern
            ' before the <All> entry (ID 0) is added and the list is sorted by name.
            Dim xmlCorporateParents As String = ServiceInstance.VendorServices().GetCorporateParents()
            CorporateParents = CType(WIC.Common.Utilities.FromXMLToObject(xmlCorporateParents, CorporateParents.GetType), WIC.Vendor.CorporateParents)

            Dim CorporateParentFilters As New DRALENIA.BPDS.DataAccess.Filters
            CorporateParentFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Name", OperatorType.Like, ""), ComparerType.And)

            CorporateParents = CType(CorporateParents.Search(CorporateParentFilters), WIC.Vendor.CorporateParents)

            'Set to <All>
            CorporateParent.Name = AllText
            CorporateParent.CorporateParentId = 0
            CorporateParents.Insert(0, CorporateParent)
            CorporateParents.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboCorporateParent
                .BindingContext = New BindingContext
                .ValueMember = CorporateParentMapping.Columns.CorporateParentId
                .DisplayMember = CorporateParentMapping.Columns.Name
                .DataSource = CorporateParents
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Edit Above 50% Vendors"

    ''' <summary>
    ''' Switches the regular grid between normal searching and the calculated above-50% indicator.
    ''' Entry is blocked while ClearCriteria resets every filter control, so those resets start no
    ''' workers. A fresh DataCriteria(False) carrying only the checkbox state then replaces
    ''' mDataCriteria, which drops all earlier filter values.
    ''' </summary>
    Private Sub chkAbove50PercentWicSales_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAbove50PercentWicSales.CheckedChanged
        If Not mBlockingEntry Then
            '--- Clear search data, apply the filter for above-50% searching
            'and update the list of available vendors.
            Do While bwRegularVendorsWorker.IsBusy
                Application.DoEvents()
            Loop

            mBlockingEntry = True

            ' ClearCriteria also disables every filter input while the box is checked.
            ClearCriteria()

            Dim dataCriteria As New Above50PercentVendor.DataCriteria(False)
            dataCriteria.CalculatedAbove50PercentVendor = chkAbove50PercentWicSales.Checked

            mDataCriteria = dataCriteria

            bwRegularVendorsWorker.RunWorkerAsync(dataCriteria)

            mBlockingEntry = False

            EnableControls()
        End If
    End Sub

    ''' <summary>
    ''' Passes mVendorData, with its toggled rows, to Above50PercentVendor.Edit and closes the form;
    ''' the Yes choice in Cancel also comes through here.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Above50PercentVendor.Edit(mVendorData)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by btnAdd and btnRemove: the sender picks the grid, and the vendor in that grid's
    ''' selected row is toggled in mVendorData. Staff without ChangeAuth on DISOverride only get a
    ''' message.
    ''' </summary>
    Private Sub ToggleAbove50Percent(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click, btnRemove.Click

        '--- Verify that the user has permission to edit above-50% WIC sales data.
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ChangeAuth, WIC.Security.FeatureTypeEnum.DISOverride) Then

            '--- Determine which grid the toggle was initiated from
            Dim dataGridView As DataGridView = Nothing

            If sender Is btnAdd Then
                dataGridView = dgvRegularVendors
            ElseIf sender Is btnRemove Then
                dataGridView = dgvAbove50PercentVendors
            End If

            '--- Toggle the above-50% indicator for the vendor that is selected
            If Not dataGridView Is Nothing Then

                '--- Never toggle a value whilst a worker is refreshing vendor data.
                If Not bwRegularVendorsWorker.IsBusy And Not bwAbove50PercentVendorsWorker.IsBusy Then
                    ' EnableControls enables each button only when its grid has exactly one
                    ' selected row, so item 0 is that row.
                    Dim row As System.Windows.Forms.DataGridViewRow = dataGridView.SelectedRows.Item(0)
                    Dim rowView As System.Data.DataRowView = CType(row.DataBoundItem, System.Data.DataRowView)
                    Dim vendorId As String = CStr(rowView("VendorID"))
                    ' Both grids are refreshed after the toggle, the regular one with the current
                    ' criteria and the above-50% one with fresh True criteria, so the vendor shows
                    ' up in the other grid.
                    Above50PercentVendor.ToggleAbove50Percent(mVendorData, vendorId)
                    btnOk.Enabled = True

                    '--- Update the list of regular vendors (this one).
                    bwRegularVendorsWorker.RunWorkerAsync(mDataCriteria)

                    '--- Also update the other grid to reflect above-50% changes.
                    bwAbove50PercentVendorsWorker.RunWorkerAsync(New Above50PercentVendor.DataCriteria(True))

                    ' Makes Cancel ask whether to save.
                    mDataGridUpdated = True

                End If

            End If

        Else
            MsgBox("You do not have sufficient permission to mark the vendor above 50%. Please contact your supervisor.", MsgBoxStyle.Exclamation, "Edit Above 50% Vendors")
        End If
    End Sub

    '--- Change the backcolor of recalculated (NOT officially flagged) above-50% vendors' cells.
    'This is done so the user can see which ones were recalculated to being above 50% (yellow).
    Private Sub HighlightCalculatedAbove50PercentVendors(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvRegularVendors.CellPainting, dgvAbove50PercentVendors.CellPainting

        ' Row index -1 is the column header, which has no bound item. For data rows, DBNull sales
        ' values become Nothing, so the comparison below is skipped when either amount is missing.
        If e.RowIndex >= 0 Then
            '--- Determine if the current row contains a vendor whose official WIC sales % is less than 50%, but should be considered 
            'above-50% via a manual shoudl-be-recalculated indicator.

            '--- Retrieve annual wic and total food sales from the current row.
            Dim row As System.Windows.Forms.DataGridViewRow = CType(sender, DataGridView).Rows(e.RowIndex)
            Dim currentRow As System.Data.DataRowView = CType(row.DataBoundItem, System.Data.DataRowView)
            Dim AnnualFoodSales, AnnualWicFoodSales As Object

            If (currentRow("AnnualFoodSales") Is System.DBNull.Value) Then
                AnnualFoodSales = Nothing
            Else
                AnnualFoodSales = currentRow("AnnualFoodSales")
            End If

            If (Not currentRow("AnnualWicFoodSales") Is System.DBNull.Value) Then
                AnnualWicFoodSales = currentRow("AnnualWicFoodSales")
            Else
                AnnualWicFoodSales = Nothing
            End If

            '--- If the annual wic food sales is greater than half
            'of the annual food sales then the vendor's official WIC sales are considered 
            'to be above 50% from a (re)calculation standpoint.
            If Not (AnnualFoodSales Is Nothing) AndAlso Not (AnnualWicFoodSales Is Nothing) Then

                ' The values are compared as Objects through late binding, and the WIC amount must
                ' be strictly greater than half. For example, 600 of 1000 is highlighted and 500
                ' of 1000 is not. Every cell of such a row is painted yellow, in both grids.
                If AnnualWicFoodSales > AnnualFoodSales * 0.5 Then
                    e.CellStyle.BackColor = Color.Yellow
                End If
            End If
        End If

    End Sub


    '--- Detect a change in vendor selection within either datagrid
    Private Sub DetectVendorSelectionChange() Handles dgvRegularVendors.SelectionChanged, dgvAbove50PercentVendors.SelectionChanged
        ' Blocked during rebinds so that grid refreshes do not reset the button states partway
        ' through.
        If Not mBlockingEntry Then
            EnableControls()
        End If
    End Sub

    ''' <summary>
    ''' Sets button availability from the current staff member's permission and from each grid's
    ''' selection count. It also disables stamp and vendor ID entry while the above-50% box is
    ''' checked, and reassigns the button images on every call.
    ''' </summary>
    Private Sub EnableControls()
        '--- Enable the ability to add or remove a vendor if one is selected
        Dim rm As New WIC.Common.ResourceManager
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ChangeAuth, WIC.Security.FeatureTypeEnum.DISOverride) Then
            btnOk.Enabled = True
            btnAdd.Enabled = dgvRegularVendors.SelectedRows.Count = 1
            btnRemove.Enabled = dgvAbove50PercentVendors.SelectedRows.Count = 1
        Else
            btnOk.Enabled = False
            btnAdd.Enabled = False
            btnRemove.Enabled = False
        End If
        btnRemove.Image = rm.GetImage(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.DownIcon)
        btnAdd.Image = rm.GetImage(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.UpIcon)
        txtStampNbr.Enabled = Not chkAbove50PercentWicSales.Checked
        txtVendorID.Enabled = Not chkAbove50PercentWicSales.Checked

    End Sub


    ''' <summary>
    ''' Resets every filter control to its empty or &lt;All&gt; value ("" for county and city, 0 for
    ''' the ID combos) and disables them all while the above-50% box is checked. Callers must block
    ''' entry first, or each reset would start a filter run.
    ''' </summary>
    Private Sub ClearCriteria()


        txtVendorID.Text = String.Empty
        txtVendor.Text = String.Empty
        txtStampNbr.Text = String.Empty
        cboCounty.SelectedValue = ""
        cboCity.SelectedValue = ""
        txtZIP.Text = String.Empty
        cboStoreType.SelectedValue = 0
        cboPeerGroup.SelectedValue = 0
        cboCorporateParent.SelectedValue = 0

        txtVendorID.Enabled = Not chkAbove50PercentWicSales.Checked
        txtVendor.Enabled = Not chkAbove50PercentWicSales.Checked
        txtStampNbr.Enabled = Not chkAbove50PercentWicSales.Checked
        cboCounty.Enabled = Not chkAbove50PercentWicSales.Checked
        cboCity.Enabled = Not chkAbove50PercentWicSales.Checked
        txtZIP.Enabled = Not chkAbove50PercentWicSales.Checked
        cboStoreType.Enabled = Not chkAbove50PercentWicSales.Checked
        cboPeerGroup.Enabled = Not chkAbove50PercentWicSales.Checked
        cboCorporateParent.Enabled = Not chkAbove50PercentWicSales.Checked


    End Sub

    ''' <summary>
    ''' Shared, so it depends only on its arguments. It binds the view, hides the ID and flag
    ''' columns, renames the headers and formats both sales columns as whole dollars; 1234567 shows
    ''' as $1,234,567. When filteredData is Nothing the grid is only cleared, and otherwise the view
    ''' must contain every column named in Cols.
    ''' </summary>
    Public Shared Sub PopulateGrid(ByVal grid As DataGridView, ByVal filteredData As DataView)
        With grid
            .DataSource = filteredData

            If (Not .DataSource Is Nothing) Then
                .Columns(Cols.Above50PercentVendor).Visible = False
                .Columns(Cols.VendorID).Visible = True
                .Columns(Cols.StampNbr).Visible = True
                .Columns(Cols.CountyID).Visible = False
                .Columns(Cols.CityID).Visible = False
                .Columns(Cols.StoreTypeID).Visible = False
                .Columns(Cols.PeerGroupID).Visible = False
                .Columns(Cols.CorporateParentID).Visible = False

                .Columns(Cols.VendorID).HeaderText = "Vendor ID"
                .Columns(Cols.VendorName).HeaderText = "Vendor Name"
                .Columns(Cols.StampNbr).HeaderText = "Stamp Number"
                .Columns(Cols.CountyName).HeaderText = "County"
                .Columns(Cols.CityName).HeaderText = "City"
                .Columns(Cols.ZIP).HeaderText = "ZIP"
                .Columns(Cols.StoreTypeDescription).HeaderText = "Store Type"
                .Columns(Cols.PeerGroupDescription).HeaderText = "Peer Group"
                .Columns(Cols.CorporateParentName).HeaderText = "Corporate Parent"
                .Columns(Cols.AnnualFoodSales).HeaderText = "Annual Food Sales"
                .Columns(Cols.AnnualWicFoodSales).HeaderText = "Annual WIC Food Sales"

                .Columns(Cols.AnnualWicFoodSales).DefaultCellStyle.Format = "$###,###,###"
                .Columns(Cols.AnnualFoodSales).DefaultCellStyle.Format = "$###,###,###"


            End If
        End With
    End Sub


    ''' <summary>
    ''' Without toggles it simply cancels. After toggles, Yes saves through btnOk, No cancels and
    ''' closes without saving, and the message box's Cancel leaves the form open.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If mDataGridUpdated Then
            Dim choice As MsgBoxResult = MsgBox("Would you like to save your changes?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, Me.Text)
            Select Case choice
                Case MsgBoxResult.Yes
                    btnOk.PerformClick()
                Case MsgBoxResult.No
                    DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
                Case Else
                    Return
            End Select
        Else
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

#End Region
End Class
