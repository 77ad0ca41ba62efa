' Edits one address through the embedded address control, lists the other records that share that
' address in a grid, and writes the result back. Load runs Initialize, which fills the grid
' through DisplayGridData and snapshots the loaded address into OldAddress and the mOriginal*
' fields. OK merges the control's address into the caller's Addresses table. It then either saves
' the whole dataset through the service, or saves a separate copy of the old address and repoints
' the unticked sharing rows to it. Cancel compares the current fields and the grid flag against
' the snapshot to decide whether to prompt. The control's AddressFound event repeats the merge and
' reloads the grid.
Imports WIC.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.ServiceAgents
Imports Infragistics.Win.UltraWinGrid
Public Class frmAddressManager
    Inherits Form

#Region "Member Variables"
    ''' <summary>
    ''' Holds the service's shared-address result. Its table 0 is the grid's source, and its
    ''' "Change" column records which sharing rows follow the edit.
    ''' </summary>
    Private mAddressDs As New DataSet
    ''' <summary>
    ''' Detached copy of the address as loaded. OK reads it to create a new address record for rows
    ''' that stop sharing the edited one.
    ''' </summary>
    Private mOldAddress As WIC.Utilities.dsAddressesAndContacts.AddressesRow
    Private mAddressAndContactsDs As WIC.Utilities.dsAddressesAndContacts
    ''' <summary>
    ''' Set by any grid cell update and never reset, so HasChange reports a change even when every
    ''' text field matches its snapshot.
    ''' </summary>
    Private mDataGridUpdated As Boolean = False
    ''' <summary>
    ''' This field and the five below are filled at the end of Initialize and compared one to one in
    ''' HasChange.
    ''' </summary>
    Private mOriginalZIP As String = ""
    Private mOriginalAddress1 As String = ""
    Private mOriginalAddress2 As String = ""
    Private mOriginalCounty As String = ""
    Private mOriginalCity As String = ""
    Private mOriginalState As String = ""
    ''' <summary>
    ''' Form captions, chosen in Initialize by whether the control's AddressID is positive.
    ''' </summary>
    Private Const AddAddress As String = "Add Address"
    Private Const EditAddress As String = "Edit Address"
#End Region

#Region "Constructor"

    ''' <summary>
    ''' OK may later replace the AddressAndContactsDs property with a newly deserialized dataset,
    ''' while the ByRef argument variable keeps pointing at the dataset passed in.
    ''' </summary>
    Public Sub New(ByRef addressesAndContactsDS As WIC.Utilities.dsAddressesAndContacts, ByVal entityType As String, ByVal entityName As String, ByVal Icon As System.Drawing.Icon)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        lblEntityName.Text = entityType.Trim & " Name"
        lblEntityNameVal.Text = entityName
        ' Stored before Load so that OK and AddressFound both merge into this same dataset.
        AddressAndContactsDs = addressesAndContactsDS

        Me.Icon = Icon
    End Sub

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Reassigned on every DisplayGridData call, so a value set from outside lasts only until Load.
    ''' </summary>
    Public Property AddressDS() As DataSet
        Get
            Return mAddressDs
        End Get
        Set(ByVal Value As DataSet)
            mAddressDs = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled by Initialize; OK reads its fields in the per-row save path, so Load must have run
    ''' first.
    ''' </summary>
    Public Property OldAddress() As WIC.Utilities.dsAddressesAndContacts.AddressesRow
        Get
            Return mOldAddress
        End Get
        Set(ByVal Value As WIC.Utilities.dsAddressesAndContacts.AddressesRow)
            mOldAddress = Value
        End Set
    End Property
    Public Property AddressAndContactsDs() As WIC.Utilities.dsAddressesAndContacts
        Get
            Return mAddressAndContactsDs
        End Get
        Set(ByVal value As WIC.Utilities.dsAddressesAndContacts)
            mAddressAndContactsDs = value
        End Set
    End Property
#End Region

#Region " Private Methods "


    ''' <summary>
    ''' The grid is filled first because DisplayGridData may tick chkSameAsPhysical. The text
    ''' snapshots are taken last, after Loaded is set, so they hold what the control shows at that
    ''' moment.
    ''' </summary>
    Private Sub Initialize()
        Try
            'Bind the grid to the dataset
            DisplayGridData()

            'Store the original value of the address
            Dim dsAddress As New WIC.Utilities.dsAddressesAndContacts
            Dim drAddress As WIC.Utilities.dsAddressesAndContacts.AddressesRow
            drAddress = dsAddress.Addresses.NewAddressesRow

            ' Copying ItemArray into a row of a fresh dataset keeps a value copy, so later edits
            ' in the control leave OldAddress as loaded.
            drAddress.ItemArray = CtlAddressManager1.Address.ItemArray
            mOldAddress = drAddress

            CtlAddressManager1.BorderStyle = BorderStyle.None
            ' The height is the sum of the label, control, group box and button heights plus a
            ' fixed 85 for margins.
            Me.Height = lblEntityNameVal.Height + CtlAddressManager1.Height + grpSharedAddress.Height + btnOk.Height + 85
            'Set the text for the form
            If (CtlAddressManager1.Address.AddressID <= 0) Then
                Me.Text = AddAddress
            Else
                Me.Text = EditAddress
            End If
            CtlAddressManager1.Loaded = True
            mOriginalAddress1 = CtlAddressManager1.txtAddress1.Text
            mOriginalAddress2 = CtlAddressManager1.txtAddress2.Text
            mOriginalCounty = CtlAddressManager1.txtCounty.Text
            mOriginalCity = CtlAddressManager1.txtCity.Text
            mOriginalState = CtlAddressManager1.cboState.Text
            mOriginalZIP = CtlAddressManager1.umeZip.Text
        Catch ex As Exception
            ' Exceptions are reported here and not rethrown, so Load continues and the form still
            ' opens.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Requeries shared addresses by AddressID and cross-reference ID, renames table 0 to
    ''' "SharedAddresses", and presets Change to False on rows that must not follow the edit. It
    ''' then binds and formats the grid. Errors are rethrown to the caller.
    ''' </summary>
    Private Sub DisplayGridData()
        Try

            ' Unbinding first stops the grid from holding the table that is about to be replaced.
            dgSharedAddress.DataSource = Nothing

            mAddressDs = ServiceInstance.SystemServices.GetSharedAddresses(CtlAddressManager1.Address.AddressID, _
             CtlAddressManager1.Address.AddressCrossRefID)

            ' If the service returns no tables, gridDS goes unused and the grid stays unbound.
            Dim gridDS As New DataTable

            If mAddressDs.Tables.Count > 0 Then
                ' gridDS is the same table as AddressDS.Tables(0), so checkbox edits in the grid
                ' land in the rows that OK reads.
                gridDS = mAddressDs.Tables(0)
                gridDS.TableName = "SharedAddresses"
                Dim i As Int32
                If gridDS.Rows.Count > 0 Then
                    ' In every mode, AppVendor rows start unticked. The mode decides which further
                    ' row is unticked and whether Same-as-Physical is ticked.
                    Select Case CtlAddressManager1.DisplayType
                        Case ctlAddressManager.DisplayTypes.VendorMailingAddress
                            'We need to disable the shared address related to the 
                            'Physical Address of the Vendor, since it is the same 
                            'Physical Address of the Vendor.
                            Dim row As DataRow
                            For Each row In AddressDS.Tables(0).Rows
                                ' The vendor's own physical row for the same TableKey is unticked
                                ' only when the control has a physical address.
                                If (row("TableName").ToString.ToUpper = "VENDOR") AndAlso (row("Address_Type") = "Physical") AndAlso (row("TableKey") = CtlAddressManager1.Address.TableKey) AndAlso (Not CtlAddressManager1.PhysAddress Is Nothing) Then
                                    row("Change") = False
                                    CtlAddressManager1.chkSameAsPhysical.Checked = True
                                End If
                                If (row("TableName").ToString.ToUpper = "APPVENDOR") Then
                                    row("Change") = False
                                End If
                            Next

                        Case ctlAddressManager.DisplayTypes.OwnerMailingAddress
                            Dim row As DataRow
                            For Each row In AddressDS.Tables(0).Rows
                                ' Owner mode matches any CORPPRNT mailing row without checking
                                ' TableKey, and also records OldCheckedValue for the control.
                                If (row("TableName").ToString.ToUpper() = "CORPPRNT") AndAlso (row("Address_Type") = "Mailing") AndAlso (Not CtlAddressManager1.PhysAddress Is Nothing) Then
                                    row("Change") = False
                                    CtlAddressManager1.chkSameAsPhysical.Checked = True
                                    CtlAddressManager1.OldCheckedValue = True
                                End If
                                If (row("TableName").ToString.ToUpper = "APPVENDOR") Then
                                    row("Change") = False
                                End If
                            Next
                        Case Else
                            Dim row As DataRow
                            For Each row In AddressDS.Tables(0).Rows
                                If (row("TableName").ToString.ToUpper = "APPVENDOR") Then
                                    row("Change") = False
                                End If
                            Next
                    End Select
                End If
                dgSharedAddress.DataSource = gridDS
                ' The loop starts at 1, so column 0, the Change checkbox, keeps its width. The
                ' other columns are sized from the visible rows.
                For i = 1 To dgSharedAddress.DisplayLayout.Bands(0).Columns.Count - 1
                    dgSharedAddress.DisplayLayout.Bands(0).Columns(i).PerformAutoResize(PerformAutoSizeType.VisibleRows, True)
                Next


                ' Only the first column can be edited, and its header checkbox ticks or clears
                ' every row. Columns 1 to 3 are read only, by position in the service result.
                With dgSharedAddress.DisplayLayout.Bands(0)
                    .Columns(0).CellActivation = Activation.AllowEdit
                    .Columns(0).Header.CheckBoxVisibility = HeaderCheckBoxVisibility.Always
                    .Columns(1).CellActivation = Activation.Disabled
                    .Columns(2).CellActivation = Activation.Disabled
                    .Columns(3).CellActivation = Activation.Disabled

                End With
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The grid flag wins. Otherwise all six texts are compared; for example, changing only the ZIP
    ''' from "12345" to "12346" returns True.
    ''' </summary>
    Private Function HasChange() As Boolean
        If mDataGridUpdated Then
            Return True
        Else
            If (mOriginalAddress1 = CtlAddressManager1.txtAddress1.Text) And (mOriginalAddress2 = CtlAddressManager1.txtAddress2.Text) And (mOriginalCounty = CtlAddressManager1.txtCounty.Text) And (mOriginalCity = CtlAddressManager1.txtCity.Text) And (mOriginalState = CtlAddressManager1.cboState.Text) And (mOriginalZIP = CtlAddressManager1.umeZip.Text) Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

#End Region

#Region "Events"

    Private Sub frmAddressManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is found relative to the application's base directory and opened at a
        ' fixed topic ID.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "20200")
        Try
            ' Initialize handles its own exceptions, so this catch sees only what escapes it.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' When Verify fails, nothing is saved and the form stays open. The address is first merged
    ''' into AddressAndContactsDs, then the sharing rows in AddressDS decide how it is saved.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Dim newAddressID As Integer = 0
            'If the address data is not valid, exit
            If CtlAddressManager1.Verify Then


                'The address collection is empty, Get Address cross reference ID for the address type
                If (AddressAndContactsDs.Addresses.Rows.Count = 0) Then
                    ' With an empty table, a new row is added from the control. newAddressID takes
                    ' whatever AddressID the control holds, for example 0 for a new address.
                    Dim dr As WIC.Utilities.dsAddressesAndContacts.AddressesRow
                    dr = AddressAndContactsDs.Addresses.NewAddressesRow
                    dr.ItemArray = CtlAddressManager1.Address.ItemArray
                    newAddressID = dr.AddressID
                    AddressAndContactsDs.Addresses.AddAddressesRow(dr)

                Else
                    'If an address record for the selected ref type is in the list, the list will be updated with the current values
                    'If the address doesnt exist, then a new address is assigned an address ID
                    Dim dr As WIC.Utilities.dsAddressesAndContacts.AddressesRow
                    ' Only the first matching row is overwritten. newAddressID keeps its AddressID
                    ' for the owner-mode cross-reference saves below.
                    Dim found As Boolean = False
                    For Each dr In AddressAndContactsDs.Addresses.Rows
                        ' A row matches on cross-reference ID, or on table, key and
                        ' case-insensitive address type. If nothing matches, a new row is
                        ' added from the control's address.
                        If dr.AddressCrossRefID = CtlAddressManager1.Address.AddressCrossRefID Or (dr.TableName = CtlAddressManager1.Address.TableName AndAlso _
                                                dr.TableKey = CtlAddressManager1.Address.TableKey AndAlso _
                                                dr.AddressType.ToUpper = CtlAddressManager1.Address.AddressType.ToUpper) Then
                            dr.ItemArray = CtlAddressManager1.Address.ItemArray
                            newAddressID = dr.AddressID
                            found = True
                            Exit For
                        End If
                    Next
                    If Not found Then
                        dr = AddressAndContactsDs.Addresses.NewAddressesRow
                        dr.ItemArray = CtlAddressManager1.Address.ItemArray
                        newAddressID = dr.AddressID
                        AddressAndContactsDs.Addresses.AddAddressesRow(dr)
                    End If
                End If
                'Update the Address Ds
                If AddressDS.Tables.Count = 1 Then
                    ' Saving happens only when AddressDS has exactly one table; otherwise the
                    ' dialog closes with only the in-memory merge.
                    Dim addressCount As Integer = AddressDS.Tables(0).Rows.Count
                    Dim changeFilter As String = "Change = true"
                    Dim deleteFilter As String = "TableName = 'AppVendor'"
                    Dim updatedAddresses() As DataRow
                    Dim deletedAppVendors() As DataRow
                    updatedAddresses = AddressDS.Tables(0).Select(changeFilter)
                    deletedAppVendors = AddressDS.Tables(0).Select(deleteFilter)
                    Dim totalCheckBoxesSelected As Integer = updatedAddresses.Count
                    ' The whole dataset is saved when every shared row is ticked (or none exist)
                    ' and no AppVendor row is present. For example, 3 rows with 3 ticked and no
                    ' AppVendor gives a bulk save, while 2 ticked out of 3 takes the per-row path.
                    If ((addressCount = totalCheckBoxesSelected) Or (addressCount = 0)) And (deletedAppVendors.Count = 0) Then
                        ' The dataset is serialised to XML, saved by the service, and deserialised
                        ' into a new object of the same type, which replaces the property value.
                        AddressAndContactsDs = WIC.Common.Utilities.FromXMLToObject(ServiceInstance.SystemServices.SaveAddressesAndContacts(WIC.Common.Utilities.FromObjectToXML(AddressAndContactsDs)), AddressAndContactsDs.GetType)
                        ' Copies the saved IDs back to the control's address for the row matching
                        ' its table, key and case-insensitive type.
                        For Each saveAddress As WIC.Utilities.dsAddressesAndContacts.AddressesRow In AddressAndContactsDs.Addresses.Rows
                            If CtlAddressManager1.Address.AddressType.ToUpper = saveAddress.AddressType.ToUpper AndAlso CtlAddressManager1.Address.TableName = saveAddress.TableName AndAlso CtlAddressManager1.Address.TableKey = saveAddress.TableKey Then
                                CtlAddressManager1.Address.AddressID = saveAddress.AddressID
                                CtlAddressManager1.Address.AddressCrossRefID = saveAddress.AddressCrossRefID
                            End If
                        Next
                    Else
                        ' This path sends the merged Addresses table to no service. It writes only
                        ' address and cross-reference records. addressID stays 0 until the first
                        ' row needs the old-address copy; that single new record is then reused
                        ' for every later row.
                        Dim addressID As Integer = 0
                        For Each row As DataRow In AddressDS.Tables(0).Rows
                            ' Handles rows the user left unticked, plus every AppVendor row even
                            ' if ticked.
                            If row("Change") = False Or row("TableName").ToString.ToUpper = "APPVENDOR" Then
                                Dim saveId As Integer
                                Dim saveId1 As Integer
                                Select Case CtlAddressManager1.DisplayType
                                    Case ctlAddressManager.DisplayTypes.VendorMailingAddress
                                        ' When Same-as-Physical is ticked, the vendor's own
                                        ' physical row is skipped, so it keeps pointing at the
                                        ' edited address.
                                        If (CtlAddressManager1.chkSameAsPhysical.Checked And row("TableName").ToString.ToUpper = "VENDOR") And (row("Address_Type") = "Physical") And (row("TableKey") = CtlAddressManager1.Address.TableKey) Then
                                            Continue For
                                        End If
                                        If (addressID = 0) Then
                                            ' The ZIP has its hyphen removed and is right-padded
                                            ' with zeros to 9 characters: "12345-6789" becomes
                                            ' "123456789", and "12345" becomes "123450000".
                                            addressID = ServiceInstance.SystemServices.SaveAddressRecord(0, OldAddress.Address1, _
                                                         OldAddress.Address2, OldAddress.City, OldAddress.StateCd, _
                                                         OldAddress.ZIPCode.Replace("-", "").PadRight(9, "0"c), OldAddress.LegalMunicipalityID, _
                                                         OldAddress.CountyCd)
                                        End If
                                        ' Repoints the existing cross-reference, keeping its ID,
                                        ' table, key, type and active flag, to the saved copy of
                                        ' the old address.
                                        saveId1 = ServiceInstance.SystemServices.SaveAddressCrossRefRecord(row("AddressCrossRefID"), row("TableName"), row("TableKey"), addressID, row("AddressType"), row("Active"))
                                    Case ctlAddressManager.DisplayTypes.OwnerMailingAddress
                                        ' Owner mode creates no old-address copy. It writes only
                                        ' rows whose Change is True, which here means ticked
                                        ' AppVendor rows, and points them at newAddressID.
                                        If (CtlAddressManager1.chkSameAsPhysical.Checked And row("TableName").ToString.ToUpper = "CORPPRNT") And (row("Address_Type") = "Mailing") Then
                                            Continue For
                                        Else
                                            If row("Change") = True Then
                                                saveId = ServiceInstance.SystemServices.SaveAddressCrossRefRecord(row("AddressCrossRefID"), row("TableName"), row("TableKey"), newAddressID, row("AddressType"), row("Active"))
                                            End If

                                        End If
                                    ' Any other mode behaves like vendor mode, without the
                                    ' physical-row skip.
                                    Case Else
                                        If (addressID = 0) Then
                                            addressID = ServiceInstance.SystemServices.SaveAddressRecord(0, _
                                                        OldAddress.Address1, OldAddress.Address2, OldAddress.City, _
                                                        OldAddress.StateCd, OldAddress.ZIPCode.Replace("-", "").PadRight(9, "0"c), _
                                                        OldAddress.LegalMunicipalityID, OldAddress.CountyCd)
                                        End If
                                        saveId = ServiceInstance.SystemServices.SaveAddressCrossRefRecord(row("AddressCrossRefID"), row("TableName"), row("TableKey"), addressID, row("AddressType"), row("Active"))
                                End Select
                            End If
                        Next
                    End If
                End If
                ' Reached only when no step threw; after a handled exception the form stays open
                ' with DialogResult unset.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Runs each time DisplayGridData assigns a DataSource. It hides the key and bookkeeping
    ''' columns by name and relabels the visible ones.
    ''' </summary>
    Private Sub dgSharedAddress_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dgSharedAddress.InitializeLayout

        ' The caption is blank because the header shows the check-all checkbox instead.
        Me.dgSharedAddress.DisplayLayout.Bands(0).Columns("Change").Header.Caption = ""

        Me.dgSharedAddress.DisplayLayout.Bands(0).Columns("Address_Type").Header.Caption = "Address Type"
        Me.dgSharedAddress.DisplayLayout.Bands(0).Columns("AddressCrossRefID").Hidden = True
        Me.dgSharedAddress.DisplayLayout.Bands(0).Columns("TableName").Hidden = True
        Me.dgSharedAddress.DisplayLayout.Bands(0).Columns("TableKey").Hidden = True
        Me.dgSharedAddress.DisplayLayout.Bands(0).Columns("Active").Hidden = True
        Me.dgSharedAddress.DisplayLayout.Bands(0).Columns("AddressID").Hidden = True
        Me.dgSharedAddress.DisplayLayout.Bands(0).Columns("AddressType").Hidden = True

    End Sub

    ''' <summary>
    ''' Repeats OK's merge when the control finds an address, but adds no row when a non-empty table
    ''' has no match. The grid is reloaded because the shared addresses depend on the control's IDs.
    ''' </summary>
    Private Sub AddressLookupSuccessful(ByVal sender As Object) Handles CtlAddressManager1.AddressFound
        If (AddressAndContactsDs.Addresses.Rows.Count = 0) Then
            Dim dr As WIC.Utilities.dsAddressesAndContacts.AddressesRow
            dr = AddressAndContactsDs.Addresses.NewAddressesRow
            dr.ItemArray = CtlAddressManager1.Address.ItemArray
            AddressAndContactsDs.Addresses.AddAddressesRow(dr)
        Else
            Dim dr As WIC.Utilities.dsAddressesAndContacts.AddressesRow
            For Each dr In AddressAndContactsDs.Addresses.Rows
                If dr.AddressCrossRefID = CtlAddressManager1.Address.AddressCrossRefID Or (dr.TableName = CtlAddressManager1.Address.TableName AndAlso _
                                                       dr.TableKey = CtlAddressManager1.Address.TableKey AndAlso _
                                                       dr.AddressType.ToUpper = CtlAddressManager1.Address.AddressType.ToUpper) Then
                    dr.ItemArray = CtlAddressManager1.Address.ItemArray

                    Exit For
                End If
            Next
        End If

        ' Rebuilding AddressDS discards any checkbox edits made so far; mDataGridUpdated keeps its
        ' value.
        DisplayGridData()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If HasChange() Then

            ' Yes runs the OK handler, which leaves the form open if Verify fails. Cancel keeps
            ' the form open. No closes without saving.
            Select Case MsgBox("Would you like to save your changes?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton1, Me.Text)
                Case MsgBoxResult.Yes
                    btnOk.PerformClick()
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.No
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

                    Me.Close()
            End Select
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Empty, so closing from the title bar skips the HasChange prompt.
    ''' </summary>
    Private Sub frmAddressManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub dgSharedAddress_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles dgSharedAddress.AfterCellUpdate
        ' Marks the grid dirty for HasChange; nothing in the form clears it.
        mDataGridUpdated = True
    End Sub

#End Region

End Class
