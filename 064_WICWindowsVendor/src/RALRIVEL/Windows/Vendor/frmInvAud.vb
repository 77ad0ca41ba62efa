' Runs a two-visit vendor inventory audit in one dialog. Load pulls staff profiles, the first
' audit (and, at Stage 1, the second), and the food item and UPC catalogs. It then fills dgv with
' one row per food item holding first-visit counts, second-visit counts, received and redeemed
' quantities and a computed net. Callers must set Stage, FormMode, VendorInfo and the occurrences
' before showing the form, because Load branches on them. Child dialogs get the audit objects and
' lookup dictionaries kept in this form's fields, and their results trigger reloads and redisplay.
' Closing with Cancel in Edit mode deletes the current stage's audit and occurrence.
Imports WIC.Windows.Vendor
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports WIC.Security
Imports WIC.FoodInstruments

Namespace Global.WIC.Windows.Vendor
Public Class frmInvAud

    ''' <summary>
    ''' Backing field for FormMode; assign through the property so the Save, Cancel and Export
    ''' buttons follow the mode.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Passed by DoSave as the parent of the first-visit occurrence when relationships are saved at
    ''' Stage 0; when it is Nothing the occurrence is saved with parent id 0.
    ''' </summary>
    Private mParentOccurence As WIC.Vendor.Occurence
    ''' <summary>
    ''' Identifies the first visit: LoadFirstAudit looks its audit up by this OccurenceID, and
    ''' DoSave replaces it with the occurrence the service returns.
    ''' </summary>
    Private mFirstOccurence As WIC.Vendor.Occurence
    ''' <summary>
    ''' The second-visit occurrence, saved under the first occurrence by DoSave and added to the
    ''' first occurrence's FollowupActivities by ClosingLogic.
    ''' </summary>
    Private mSecondOccurence As WIC.Vendor.Occurence
    ''' <summary>
    ''' First-visit audit; its UseUPC flag ("Y" or "N") decides whether the whole form works by UPC
    ''' or by food distribution item.
    ''' </summary>
    Private mInvAudit1 As WIC.Vendor.InvAudit
    Private mInvAudit2 As WIC.Vendor.InvAudit
    ''' <summary>
    ''' Entries for the first audit; after the entry dialog returns OK they are reloaded from the
    ''' service by InvAuditID rather than taken from the dialog.
    ''' </summary>
    Private mInvAuditEntries1 As New WIC.Vendor.InvAuditEntries
    Private mInvAuditEntries2 As New WIC.Vendor.InvAuditEntries
    Protected mResourceManager As New WIC.Common.ResourceManager

    ''' <summary>
    ''' Must be set before the form loads, because Load and LoadFirstAudit read mVendorInfo.Vendor
    ''' without a null check.
    ''' </summary>
    Private mVendorInfo As WIC.Vendor.VendorInfo
    Private mTrainingScheduledItem As WIC.Vendor.TrainingScheduledItem
    Private mIsPrint As Boolean

    ''' <summary>
    ''' Food items keyed by DistributionItemId, rebuilt by LoadFoodDictionary. Only entries whose
    ''' item is in here get a grid row, and an empty dictionary disables the first-list and export
    ''' buttons.
    ''' </summary>
    Private mdicFDIs As New Dictionary(Of Int64, WIC.FoodInstruments.FoodDistributionItem)
    ''' <summary>
    ''' In food-item mode, the ids of catalog items flagged IsIncludeInInventoryAudit; handed to the
    ''' first-list entry dialog.
    ''' </summary>
    Private mdicFDIsOriginal As New List(Of Int32)
    ''' <summary>
    ''' In UPC mode, the UPC codes flagged IsIncludeInInventoryAudit; handed to the first-list entry
    ''' dialog.
    ''' </summary>
    Private mdicUPCsOriginal As New List(Of String)
    ''' <summary>
    ''' Maps a UPC code to its food item. Only UPCs whose item is already in mdicFDIs are added, and
    ''' the first UPC seen for a code wins.
    ''' </summary>
    Private mdicFDIsByUPC As New Dictionary(Of String, WIC.FoodInstruments.FoodDistributionItem)
    ''' <summary>
    ''' -1 until a caller sets Stage; only 0 (first visit) and 1 (second visit) load audits or
    ''' change button state.
    ''' </summary>
    Private mStage As Int32 = -1
    Private mUseUpc As Boolean = False
    ''' <summary>
    ''' UPC code to UPC object, holding only UPCs flagged for inventory audit or already used by a
    ''' first-visit entry, after the pruning step in LoadFoodDictionary.
    ''' </summary>
    Private mdicUPC As New Dictionary(Of String, WIC.FoodInstruments.UPC)
    ''' <summary>
    ''' UPC codes of the first audit's entries, rebuilt in UPC mode so that retired UPCs already
    ''' counted stay selectable.
    ''' </summary>
    Private mlstUpcsInUse As New List(Of String)
    Private mdicUPCDesc As New Dictionary(Of String, String)
    ''' <summary>
    ''' Staff profiles keyed by UserId. DisplayInvAudit1, DisplayInvAudit2 and btnEnter2ndList_Click
    ''' index it without ContainsKey, so an audit's UserId is expected to be present.
    ''' </summary>
    Private mdicStaffMembers As New Dictionary(Of String, WIC.Security.UserProfile)

    Private mTitleBar As String = String.Empty
    ''' <summary>
    ''' Full food item catalog from the last LoadFoodDictionary; used for row descriptions and the
    ''' export fallback.
    ''' </summary>
    Private mFDIs As New WIC.FoodInstruments.FooddistributionItems
    ''' <summary>
    ''' Full UPC catalog from the last LoadFoodDictionary; used to resolve UPC descriptions and
    ''' IsIncludeInInventoryAudit flags.
    ''' </summary>
    Private mUPCs As New WIC.FoodInstruments.UPCs

    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' Codes of first-visit entries whose UPC or food item is no longer flagged for inventory
    ''' audit. In food-item mode the numeric id is stored in its string form.
    ''' </summary>
    Private mdicNotCurrentlyInAudit As New List(Of String)

#Region "Grid Columns"

    ''' <summary>
    ''' Column descriptors for dgv. SetupGrid passes this type to DgvColDescription.Setup to build
    ''' the columns, and every other method finds a column by its descriptor's Name, so renaming a
    ''' field's header text changes those lookups too.
    ''' </summary>
    Private Class dgvCols

        Public Shared Distribution_Item As New WIC.Windows.Common.DgvColDescription( _
                               "Distribution_Item", TypeCode.String, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 270, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly)
        Public Shared Price1 As New WIC.Windows.Common.DgvColDescription( _
                               "1st<CRLF>Price", TypeCode.Decimal, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 60, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "$#,##0.00")
        Public Shared Shelf1 As New WIC.Windows.Common.DgvColDescription( _
                               "1st<CRLF>Shelf", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        Public Shared Storage1 As New WIC.Windows.Common.DgvColDescription( _
                               "1st<CRLF>Storage", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        Public Shared Total_1st As New WIC.Windows.Common.DgvColDescription( _
                               "1st<CRLF>Total", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        Public Shared Receipts As New WIC.Windows.Common.DgvColDescription( _
                               "Received", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        Public Shared Redeemed As New WIC.Windows.Common.DgvColDescription( _
                               "Redeemed", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        Public Shared Price2 As New WIC.Windows.Common.DgvColDescription( _
                               "2nd<CRLF>Price", TypeCode.Decimal, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 60, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "$#,##0.00")
        Public Shared Shelf2 As New WIC.Windows.Common.DgvColDescription( _
                               "2nd<CRLF>Shelf", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        Public Shared Storage2 As New WIC.Windows.Common.DgvColDescription( _
                               "2nd<CRLF>Storage", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        Public Shared Total_2nd As New WIC.Windows.Common.DgvColDescription( _
                               "2nd<CRLF>Total", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        ''' <summary>
        ''' Hidden key column linking each row to audit entries, to redeemed and received data, and
        ''' to the UPC details dialog.
        ''' </summary>
        Public Shared DistributionItemID As New WIC.Windows.Common.DgvColDescription( _
                               "DistributionItemID", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.No, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        ''' <summary>
        ''' Hidden count of first-visit entries merged into the row; above 1 only in UPC mode, where
        ''' several UPCs share one food item.
        ''' </summary>
        Public Shared UPCCount As New WIC.Windows.Common.DgvColDescription( _
                               "UPCCount", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.No, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")
        ''' <summary>
        ''' Filled only by CalcNet from the 1st total, received, redeemed and 2nd total columns.
        ''' </summary>
        Public Shared Net As New WIC.Windows.Common.DgvColDescription( _
                               "Audit Total", TypeCode.Int32, _
                               WIC.Windows.Common.DgvColDescription.ColumnType.TextBoxColumn, _
                               WIC.Windows.Common.DgvColDescription.Show.Yes, 1, _
                               WIC.Windows.Common.DgvColDescription.Editability.ReadOnly, "#,##0")

    End Class

#End Region

#Region "Properties"


    ''' <summary>
    ''' In UPC mode a row sums several UPC entries, so the per-row price columns are hidden and the
    ''' UPC details button is shown. Before SetupGrid has built the columns only the field is
    ''' stored, which is why PopulateFormFromClasses assigns the property again.
    ''' </summary>
    Private Property UseUpc() As Boolean
        Get
            UseUpc = mUseUpc
        End Get
        Set(Value As Boolean)
            mUseUpc = Value
            ' A column lookup that fails here is swallowed, leaving the flag stored but the grid
            ' unchanged.
            Try
                If dgv.ColumnCount > 0 Then
                    dgv.Columns(dgvCols.Price1.Name).Visible = Not Value
                    dgv.Columns(dgvCols.Price2.Name).Visible = Not Value
                    btnShowUPCDetails.Visible = Value
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Stage 0 locks the second-visit buttons (invoice, redemption review, 2nd list) and Stage 1
    ''' unlocks them; any other value stores the number without touching the buttons.
    ''' </summary>
    Public Property Stage() As Int32
        Get
            Stage = mStage
        End Get
        Set(Value As Int32)
            mStage = Value
            Select Case mStage
                Case 0
                    btnEnterInvoice.Enabled = False
                    btnReviewRedemption.Enabled = False
                    btnEnter2ndList.Enabled = False

                Case 1
                    btnEnterInvoice.Enabled = True
                    btnReviewRedemption.Enabled = True
                    btnEnter2ndList.Enabled = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Edit shows Save with a Cancel caption; Delete and View hide Save and show Close; only View
    ''' also disables export. Other enum values just store the mode.
    ''' </summary>
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            FormMode = mFormMode
        End Get
        Set(Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
            Select Case Value
                Case WIC.Windows.Common.FormModeTypeEnum.Edit
                    btnCancel.Text = "&Cancel"
                    btnSave.Visible = True
                Case WIC.Windows.Common.FormModeTypeEnum.Delete
                    btnSave.Visible = False
                    btnCancel.Text = "Close"
                Case WIC.Windows.Common.FormModeTypeEnum.View
                    btnExportList.Enabled = False
                    btnSave.Visible = False
                    btnCancel.Text = "Close"
            End Select
        End Set
    End Property

    Public ReadOnly Property ViewOnly() As Boolean
        Get
            ViewOnly = mFormMode = FormModeTypeEnum.View
        End Get
    End Property

    Public Property ParentOccurence() As WIC.Vendor.Occurence
        Get
            ParentOccurence = mParentOccurence
        End Get
        Set(Value As WIC.Vendor.Occurence)
            mParentOccurence = Value
        End Set
    End Property
    Public Property FirstOccurence() As WIC.Vendor.Occurence
        Get
            FirstOccurence = mFirstOccurence
        End Get
        Set(Value As WIC.Vendor.Occurence)
            mFirstOccurence = Value
        End Set
    End Property
    Public Property SecondOccurence() As WIC.Vendor.Occurence
        Get
            SecondOccurence = mSecondOccurence
        End Get
        Set(Value As WIC.Vendor.Occurence)
            mSecondOccurence = Value
        End Set
    End Property

    Public Property VendorInfo() As WIC.Vendor.VendorInfo
        Get
            VendorInfo = mVendorInfo
        End Get
        Set(ByVal Value As WIC.Vendor.VendorInfo)
            mVendorInfo = Value
        End Set
    End Property

    Public Property TitleBar() As String
        Get
            TitleBar = mTitleBar
        End Get
        Set(Value As String)
            mTitleBar = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Order matters. Staff first so user labels resolve; audits before LoadFoodDictionary, which
    ''' exits without mInvAudit1 and reads its entries; EnableDisable reads mInvAudit1.UseUPC;
    ''' SetupGrid must build columns before PopulateFormFromClasses writes cells; column widths are
    ''' fitted last. Any failure is reported and the form still opens.
    ''' </summary>
    Private Sub frmInvAudit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "25100") '25100 Inventory Audit	

            ' Icon is taken from the shared resource manager by its resource number.
            Me.Icon = mResourceManager.GetIcon(4168D)
            Me.Text = Me.TitleBar
            lblVendorText.Text = mVendorInfo.Vendor.TradeName
            lblStampNumberText.Text = mVendorInfo.Vendor.StampNumber
            lblVendorIDText.Text = mVendorInfo.Vendor.VendorId
            ' User and date labels are blanked here and filled by DisplayInvAudit1 and
            ' DisplayInvAudit2 only when an audit supplies them.
            lblUser1.Text = ""
            lblUser2.Text = ""
            lblDate1.Text = ""
            lblDate2.Text = ""

            LoadStaffMembers()
            LoadAuditsAndEntriesAsNeeded()
            LoadFoodDictionary()
            EnableDisable()
            SetupGrid()
            PopulateFormFromClasses()
            AutospaceColumns(dgv)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' All close handling, including the Cancel cleanup, lives in ClosingLogic.
    ''' </summary>
    Private Sub frmInvAud_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClosingLogic(e)
    End Sub

    ''' <summary>
    ''' Rows come from the first audit; second-visit counts and received and redeemed figures are
    ''' laid over those rows only from Stage 1 on.
    ''' </summary>
    Private Sub PopulateFormFromClasses()
        DisplayInvAudit1()
        If Stage > 0 Then
            DisplayInvAudit2()
            DisplayRedeemedReceived()
        End If
        'Assume we at least are going to enter inventory
        UseUpc = UseUpc
        Stage = Stage

    End Sub
    ''' <summary>
    ''' For a Stage other than 0 or 1 nothing is loaded, which leaves mInvAudit1 Nothing.
    ''' </summary>
    Private Sub LoadAuditsAndEntriesAsNeeded()
        'For New case, we start with nothing.
        Select Case Stage
            Case 0
                'Always load the first audit (if there is one) if not new
                LoadFirstAudit()
            Case 1
                'For second case, we start with first audit and entries, plus a blank second audit and entries
                LoadFirstAudit()
                LoadSecondAudit()
        End Select

    End Sub
    ''' <summary>
    ''' Edit mode at Stage 0 starts a fresh, unsaved first-visit audit dated now. Every other case
    ''' fetches the audit linked to mFirstOccurence and then its entries by InvAuditID.
    ''' </summary>
    Private Sub LoadFirstAudit()

        If mStage = 0 AndAlso FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
            mInvAudit1 = New WIC.Vendor.InvAudit
            mInvAudit1.FirstVisit = "Y"
            mInvAudit1.AuditDate = Now
            mInvAudit1.VendorID = mVendorInfo.Vendor.VendorId
            mInvAuditEntries1 = New WIC.Vendor.InvAuditEntries
        Else
            mInvAudit1 = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditByEventID(mFirstOccurence.OccurenceID)
            mInvAuditEntries1 = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditEntries(mInvAudit1.InvAuditID)
        End If
        ' Copies the audit's UPC flag into the form so the grid's price columns and UPC button
        ' match it.
        UseUpc = mInvAudit1.UseUPC = "Y"

        If mInvAudit1 Is Nothing Then
            Throw New Exception("Inventory Audit for VendorEventOrFollowupID " & mFirstOccurence.OccurenceID & " not found.")
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as LoadFirstAudit for the second visit: Edit mode at Stage 1 creates a new
    ''' audit with FirstVisit "N", and otherwise the audit for mSecondOccurence and its entries are
    ''' fetched.
    ''' </summary>
    Private Sub LoadSecondAudit()
        If mStage = 1 AndAlso FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
            mInvAudit2 = New WIC.Vendor.InvAudit
            mInvAudit2.FirstVisit = "N"
            mInvAudit2.AuditDate = Now
            mInvAudit2.VendorID = mVendorInfo.Vendor.VendorId
            mInvAuditEntries2 = New WIC.Vendor.InvAuditEntries
            mInvAudit2.FirstVisit = "N"
        Else
            mInvAudit2 = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditByEventID(mSecondOccurence.OccurenceID)
            mInvAuditEntries2 = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditEntries(mInvAudit2.InvAuditID)
        End If

        If mInvAudit2 Is Nothing Then
            Throw New Exception("Inventory Audit for VendorEventOrFollowupID " & mSecondOccurence.OccurenceID & " not found.")
        End If

    End Sub

    ''' <summary>
    ''' Uses the row of the first selected cell and passes its hidden DistributionItemID, with both
    ''' audits, their entries and mdicUPC, to a modal details dialog; the grid is not refreshed
    ''' afterwards.
    ''' </summary>
    Private Sub btnShowUPCDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowUPCDetails.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Exiting inside the Try still runs Finally, so the wait cursor is reset when nothing
            ' is selected.
            If dgv.SelectedCells.Count = 0 Then Exit Sub
            Dim dgvr As DataGridViewRow = dgv.Rows(dgv.SelectedCells(0).RowIndex)
            Dim iUPCID As Integer = CInt(dgvr.Cells(dgvCols.DistributionItemID.Name).Value)

            Dim frm As New frmInvAud_UPCDetails(mVendorInfo, iUPCID, _
                                                 mInvAudit1, mInvAudit2, _
                                                 mInvAuditEntries1, mInvAuditEntries2, mdicUPC)

            ' Set the form's StartPosition property to 
            ' CenterScreen so that the form will appear
            ' in the center of the screen.
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.FormMode = FormMode
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Any change to one of the four inputs of the net figure recomputes that row's net, including
    ''' values written by the display methods. Writing Net itself does not recurse, because its
    ''' column is not listed.
    ''' </summary>
    Private Sub dgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case e.ColumnIndex
                Case dgv.Columns(dgvCols.Total_2nd.Name).Index
                    CalcNet(e.RowIndex)
                Case dgv.Columns(dgvCols.Total_1st.Name).Index
                    CalcNet(e.RowIndex)
                Case dgv.Columns(dgvCols.Redeemed.Name).Index
                    CalcNet(e.RowIndex)
                Case dgv.Columns(dgvCols.Receipts.Name).Index
                    CalcNet(e.RowIndex)
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The dialog is told whether the grid is empty. On any result but Cancel the UPC choice it
    ''' returns becomes the audit's UseUPC ("Y" or "N"), and the item dictionaries and button state
    ''' are rebuilt. Existing grid rows are not redrawn here.
    ''' </summary>
    Private Sub btnManageVendorInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManageVendorInventory.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim bIsEmpty As Boolean
            If dgv.Rows.Count = 0 Then
                bIsEmpty = True
            Else
                bIsEmpty = False
            End If

            Dim frm As New frmInvAud_Items(bIsEmpty)
            frm.FormMode = mFormMode
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.UseUPC = mInvAudit1.UseUPC = "Y"
            Dim iResult As System.Windows.Forms.DialogResult
            iResult = frm.ShowDialog()
            If iResult <> System.Windows.Forms.DialogResult.Cancel Then
                UseUpc = frm.UseUPC
                mInvAudit1.UseUPC = IIf(UseUpc, "Y", "N")
                frm.Dispose()
                LoadFoodDictionary()
                EnableDisable()
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Opens the first-visit entry dialog, first saving with relationships when the audit or its
    ''' occurrence has never been saved, so the dialog receives real ids. In View mode no save
    ''' happens.
    ''' </summary>
    Private Sub btnEnter1stList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter1stList.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            If Not ViewOnly Then
                If mInvAudit1.InvAuditID = 0 OrElse mFirstOccurence.OccurenceID = 0 Then
                    DoSave(True)
                End If
            End If


            ' The dialog gets the shared dictionaries and catalogs, plus the staff member who did
            ' the visit when that user is known.
            Dim frm As New frmInvAud_Entry(mVendorInfo, True, FirstOccurence)
            frm.FormMode = mFormMode
            frm.VendorInfo = mVendorInfo
            frm.Audit = mInvAudit1
            frm.AuditEntries = mInvAuditEntries1
            frm.DicFDIByID = mdicFDIs
            frm.DicFDIsOriginal = mdicFDIsOriginal
            frm.DicUPCsOriginal = mdicUPCsOriginal
            frm.DicNotCurrentlyInAudit = mdicNotCurrentlyInAudit
            frm.ByUpc = mInvAudit1.UseUPC = "Y"
            frm.FDIs = mFDIs
            frm.UPCs = mUPCs
            frm.Stage = Stage


            If Not mInvAudit1 Is Nothing AndAlso mInvAudit1.UserId <> "" _
              AndAlso mdicStaffMembers.ContainsKey(mInvAudit1.UserId) Then

                frm.CurrentVisitingStaffMember = mdicStaffMembers(mInvAudit1.UserId)
            End If
            ' In UPC mode the dialog receives the UPC codes already entered; otherwise it receives
            ' the distribution item ids already entered.
            If mInvAudit1.UseUPC = "Y" Then
                frm.DicUPCByUPC = mdicUPC
                frm.DicFDIByUPC = mdicFDIsByUPC
                Dim lstUpcs As New List(Of String)
                For Each iae As WIC.Vendor.InvAuditEntry In CType(mInvAuditEntries1, System.Collections.ArrayList)
                    lstUpcs.Add(iae.UPCCode)
                Next
                frm.ListOfInitialInventoryUPC = lstUpcs
            Else
                Dim lstIds As New List(Of Int64)
                For Each iae As WIC.Vendor.InvAuditEntry In CType(mInvAuditEntries1, System.Collections.ArrayList)
                    lstIds.Add(iae.DistributionItemID)
                Next
                frm.ListOfInitialInventoryID = lstIds
                frm.DicFDIByUPC = mdicFDIsByUPC

            End If
            frm.PrimaryInvAuditID = mInvAudit1.InvAuditID

            frm.StartPosition = FormStartPosition.CenterScreen
            ' The first visit's date is capped at the second audit's date once that date differs
            ' from the Date default, so Nothing here means an unset date.
            If Not mInvAudit2 Is Nothing Then
                If mInvAudit2.AuditDate <> Nothing Then
                    frm.MaxDate = mInvAudit2.AuditDate
                End If
            End If
            Dim iResult As System.Windows.Forms.DialogResult = frm.ShowDialog()
            ' On OK the saved audit is taken back and its entries reloaded from the service. The
            ' UPC details button follows whether any entries exist, and the whole grid is rebuilt,
            ' with second-visit data at Stage 1.
            If iResult = System.Windows.Forms.DialogResult.OK Then
                mInvAudit1 = frm.Audit
                mInvAuditEntries1 = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditEntries(mInvAudit1.InvAuditID)
                If Not mInvAuditEntries1 Is Nothing AndAlso mInvAuditEntries1.Count > 0 Then
                    btnShowUPCDetails.Enabled = True
                Else
                    btnShowUPCDetails.Enabled = False
                End If
                DisplayInvAudit1()

                If Stage > 0 Then
                    DisplayInvAudit2()
                    DisplayRedeemedReceived()
                End If
            End If

            frm.Dispose()


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clearing dgv first makes this a full rebuild, so calling it twice never duplicates rows.
    ''' Entries with a negative InvAuditID are skipped.
    ''' </summary>
    Private Sub DisplayInvAudit1()
        dgv.Rows.Clear()
        If mInvAudit1.UserId <> "" Then
            lblUser1.Text = mdicStaffMembers(mInvAudit1.UserId).FullName
        End If
        lblDate1.Text = Format(mInvAudit1.AuditDate, "MM/dd/yyyy")
        Dim iae As WIC.Vendor.InvAuditEntry
        If Not mInvAuditEntries1 Is Nothing Then
            For Each iae In CType(mInvAuditEntries1, System.Collections.ArrayList)
                If iae.InvAuditID >= 0 Then DisplayEntryRow_Audit1(iae)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Adds or merges the grid row for one first-visit entry and returns it; an entry whose item is
    ''' not in mdicFDIs gets no row and Nothing is returned.
    ''' </summary>
    Private Function DisplayEntryRow_Audit1(ByVal iae As WIC.Vendor.InvAuditEntry) As DataGridViewRow

        If mdicFDIs.ContainsKey(iae.DistributionItemID) = False Then
            Return Nothing
        End If

        Dim dgvr As DataGridViewRow = Nothing
        Dim di As WIC.FoodInstruments.FoodDistributionItem
        di = New WIC.FoodInstruments.FoodDistributionItem

        ' In UPC mode several entries can share one food item, so an existing row with the same
        ' hidden id is reused; when several match, the last one found wins.
        If mInvAudit1.UseUPC = "Y" Then
            For Each dgvrTemp As DataGridViewRow In dgv.Rows
                If dgvrTemp.Cells(dgvCols.DistributionItemID.Name).Value = iae.DistributionItemID Then
                    dgvr = dgvrTemp
                End If
            Next
        End If

        ' New row: description from the catalog, Price1 from this entry, and shelf and storage
        ' counts with their sum. Food-item mode always takes this path, one row per entry.
        If dgvr Is Nothing Then
            Dim i As Integer
            dgvr = New DataGridViewRow()
            i = dgv.Rows.Add(dgvr)
            dgvr = dgv.Rows(i)
            di = mFDIs.GetFoodDistributionItem(iae.DistributionItemID)
            dgvr.Cells(dgvCols.Distribution_Item.Name).Value = di.Description
            dgvr.Cells(dgvCols.DistributionItemID.Name).Value = iae.DistributionItemID
            dgvr.Cells(dgvCols.Price1.Name).Value = iae.Price
            dgvr.Cells(dgvCols.Shelf1.Name).Value = iae.ShelfCnt
            dgvr.Cells(dgvCols.Storage1.Name).Value = iae.StorageCnt
            dgvr.Cells(dgvCols.Total_1st.Name).Value = iae.StorageCnt + iae.ShelfCnt
            dgvr.Cells(dgvCols.UPCCount.Name).Value = 1

        Else
            With dgvr.Cells(dgvCols.UPCCount.Name)
                .Value += 1
            End With
            With dgvr.Cells(dgvCols.Shelf1.Name)
                .Value += iae.ShelfCnt
            End With
            With dgvr.Cells(dgvCols.Storage1.Name)
                .Value += iae.StorageCnt
            End With
            With dgvr.Cells(dgvCols.Total_1st.Name)
                .Value += iae.StorageCnt + iae.ShelfCnt
            End With
        End If

        Return dgvr
    End Function
    ''' <summary>
    ''' Does nothing until a second audit exists. Rows are never added here, so a second-visit item
    ''' with no first-visit row is not shown.
    ''' </summary>
    Private Sub DisplayInvAudit2()
        If Not mInvAudit2 Is Nothing Then
            If mInvAudit2.UserId <> "" Then
                lblUser2.Text = mdicStaffMembers(mInvAudit2.UserId).FullName
            End If
            lblDate2.Text = Format(mInvAudit2.AuditDate, "MM/dd/yyyy")

            ' Second-visit cells are zeroed before accumulating, so repeated calls don't double
            ' the sums and items missing from the second list show 0.
            For Each dgvr As DataGridViewRow In dgv.Rows
                dgvr.Cells(dgvCols.Price2.Name).Value = 0
                dgvr.Cells(dgvCols.Shelf2.Name).Value = 0
                dgvr.Cells(dgvCols.Storage2.Name).Value = 0
                dgvr.Cells(dgvCols.Total_2nd.Name).Value = 0
            Next


            Dim iae As WIC.Vendor.InvAuditEntry
            For Each iae In mInvAuditEntries2
                ' Entries whose InvAuditID is -1 are left out of the sums.
                If iae.InvAuditID <> -1 Then
                    DisplayEntryRow_Audit2(iae)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Adds one second-visit entry to every row with its distribution item id: counts accumulate
    ''' and Price2 takes the latest entry's price. Returns the last row scanned, matching or not, or
    ''' Nothing when the grid is empty.
    ''' </summary>
    Private Function DisplayEntryRow_Audit2(ByVal iae As WIC.Vendor.InvAuditEntry) As DataGridViewRow

        Dim dgvr As DataGridViewRow = Nothing
        For i As Integer = 0 To dgv.Rows.Count - 1
            dgvr = dgv.Rows(i)
            If dgvr.Cells(dgvCols.DistributionItemID.Name).Value = iae.DistributionItemID Then
                dgvr.Cells(dgvCols.Price2.Name).Value = iae.Price
                With dgvr.Cells(dgvCols.Shelf2.Name)
                    .Value += iae.ShelfCnt
                End With
                With dgvr.Cells(dgvCols.Storage2.Name)
                    .Value += iae.StorageCnt
                End With
                With dgvr.Cells(dgvCols.Total_2nd.Name)
                    .Value += iae.StorageCnt + iae.ShelfCnt
                End With
            End If
        Next

        Return dgvr
    End Function

    ''' <summary>
    ''' Invoices belong to the second visit, so nothing opens until mInvAudit2 exists. An unsaved
    ''' first audit is saved first so the invoice dialog works with a stored audit.
    ''' </summary>
    Private Sub btnEnterInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterInvoice.Click
        If mInvAudit2 Is Nothing Then
            MsgBox("Invoices are to be entered on the second visit.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            If mInvAudit1.InvAuditID = 0 Then
                mInvAudit1 = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(mInvAudit1)
            End If

            Dim frm As New frmInvAud_Invoices(mInvAudit1, mdicFDIs, mdicUPC, mVendorInfo)

            frm.StartPosition = FormStartPosition.CenterScreen
            frm.FormMode = Me.FormMode
            Dim iResult As DialogResult = frm.ShowDialog()
            ' Any result but Cancel refreshes the received and redeemed columns, which in turn
            ' recompute each row's net.
            If iResult <> System.Windows.Forms.DialogResult.Cancel Then
                DisplayRedeemedReceived()
            End If

            frm.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The redemption period runs from the first audit date to the second audit date, or to today
    ''' while there is no second audit.
    ''' </summary>
    Private Sub btnReviewRedemption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReviewRedemption.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frm As New frmInvAud_FIs( _
                    mInvAudit1.InvAuditID, mVendorInfo, _
                    mInvAudit1.AuditDate, _
                    If(mInvAudit2 Is Nothing, Today, mInvAudit2.AuditDate))
            frm.FormMode = Me.FormMode
            frm.StartPosition = FormStartPosition.CenterScreen
            Dim iResult As DialogResult = frm.ShowDialog
            If iResult <> System.Windows.Forms.DialogResult.Cancel Then
                DisplayRedeemedReceived()
            End If

            frm.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Opens the second-visit entry dialog. It is limited to the UPCs or item ids counted on the
    ''' first visit, and its date can be no earlier than the first audit date.
    ''' </summary>
    Private Sub btnEnter2ndList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter2ndList.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim frm As New frmInvAud_Entry(mVendorInfo, False, FirstOccurence)

            frm.FormMode = mFormMode
            frm.VendorInfo = mVendorInfo
            frm.Audit = mInvAudit2
            frm.AuditEntries = mInvAuditEntries2
            frm.InvAuditEntries1 = mInvAuditEntries1
            frm.DicFDIByID = mdicFDIs
            frm.ByUpc = mInvAudit1.UseUPC = "Y"
            frm.MinDate = mInvAudit1.AuditDate
            frm.Stage = Stage
            frm.FDIs = mFDIs
            frm.UPCs = mUPCs
            If mInvAudit1.UseUPC = "Y" Then
                Dim lstUpcs As New List(Of String)
                For Each iae As WIC.Vendor.InvAuditEntry In CType(mInvAuditEntries1, System.Collections.ArrayList)
                    lstUpcs.Add(iae.UPCCode)
                Next
                frm.ListOfAcceptableUPC = lstUpcs
                frm.DicUPCByUPC = mdicUPC
            Else
                Dim lstIds As New List(Of Int64)
                For Each iae As WIC.Vendor.InvAuditEntry In CType(mInvAuditEntries1, System.Collections.ArrayList)
                    lstIds.Add(iae.DistributionItemID)
                Next
                frm.ListOfAcceptableID = lstIds
                frm.DicFDIByUPC = mdicFDIsByUPC
            End If
            ' The staff member of the second audit is looked up directly, with no ContainsKey
            ' guard.
            If Not mInvAudit2 Is Nothing AndAlso mInvAudit2.UserId <> "" Then
                Dim upStaffMember As WIC.Security.UserProfile = mdicStaffMembers(mInvAudit2.UserId)
                frm.CurrentVisitingStaffMember = upStaffMember
            End If
            frm.PrimaryInvAuditID = mInvAudit1.InvAuditID

            frm.StartPosition = FormStartPosition.CenterScreen
            Dim iResult As System.Windows.Forms.DialogResult = frm.ShowDialog
            ' On OK the second audit and its reloaded entries are shown, then both audits are
            ' saved without touching occurrences.
            If iResult = System.Windows.Forms.DialogResult.OK Then
                mInvAudit2 = frm.Audit
                mInvAuditEntries2 = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditEntries(mInvAudit2.InvAuditID)
                DisplayInvAudit2()
                DoSave()
            End If

            frm.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds the export from the service's template dataset. Once the grid has rows, template rows
    ''' are kept only when their first column matches a first-visit UPC (UPC mode) or a grid item id
    ''' (food-item mode). An empty grid exports the whole template.
    ''' </summary>
    Private Sub btnExportList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportList.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dsTemp As DataSet = New DataSet
            Dim columnNames As String() = New String(1) {"ID", "Food_Item"}

            If Me.UseUpc Then
                dsTemp = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInvAuditDatasetForUPCExcelExport

                If dgv.Rows.Count > 0 Then
                    'remove upcs that are not included in the revised inventory and restored active dataset
                    Dim lstIncludedUPCs As New List(Of String)
                    For Each entry As InvAuditEntry In CType(mInvAuditEntries1, ArrayList)
                        lstIncludedUPCs.Add(entry.UPCCode)
                    Next
                    If Not dsTemp Is Nothing AndAlso dsTemp.Tables.Count > 0 Then
                        ' Walks backwards so RemoveAt does not shift rows not yet checked.
                        For i As Integer = dsTemp.Tables(0).Rows.Count - 1 To 0 Step -1
                            Dim strUPC As String = CStr(dsTemp.Tables(0).Rows(i).Item(0))
                            If Not lstIncludedUPCs.Contains(strUPC) Then
                                dsTemp.Tables(0).Rows.RemoveAt(i)
                            End If
                        Next
                    Else

                        ' With no template table, the sheet is built from the first-visit entries
                        ' instead.
                        dsTemp = LoadClassToDataset(mInvAuditEntries1, True)

                    End If

                End If

            Else
                dsTemp = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInvAuditDatasetForFoodItemExcelExport
                If dgv.Rows.Count > 0 Then
                    'remove items that are not included in the revised inventory and restored active dataset
                    Dim lstIncludedIDs As New List(Of Int32)
                    For Each dgvr As DataGridViewRow In dgv.Rows
                        lstIncludedIDs.Add(CInt(dgvr.Cells(dgvCols.DistributionItemID.Name).Value))
                    Next
                    If Not dsTemp Is Nothing AndAlso dsTemp.Tables.Count > 0 Then
                        For i As Integer = dsTemp.Tables(0).Rows.Count - 1 To 0 Step -1
                            Dim iID As Integer = CInt(dsTemp.Tables(0).Rows(i).Item(0))
                            If Not lstIncludedIDs.Contains(iID) Then
                                dsTemp.Tables(0).Rows.RemoveAt(i)
                            End If
                        Next
                    Else

                        dsTemp = LoadClassToDataset(mInvAuditEntries1, False)
                    End If

                End If
            End If

            ' Cancelling the save dialog writes nothing; the filter only offers .xlsx.
            Dim ofdTarget As New System.Windows.Forms.SaveFileDialog
            ofdTarget.Filter = "Excel files (*.xlsx)|*.xlsx"
            Dim iResult As DialogResult = ofdTarget.ShowDialog
            If iResult = System.Windows.Forms.DialogResult.OK Then
                Dim sTargetFile As String = ofdTarget.FileName

                Dim iTXT As Integer() = New Integer() {CInt("1")}

                Dim dXl As New WIC.Windows.Common.DatasetExcelConversion
                ' Counting columns from 1 in the LoadClassToDataset layout (ID, Food_Item, Price,
                ' Count_on_Shelf, Count_in_Storage, Total_Inventory), column 6 gets the formula
                ' shelf plus storage and column 3 gets a currency format.
                dXl.Formulas.Add(6, "= d{RowIndex} + e{RowIndex}")

                dXl.Formats.Add(3, "$#,##0.00")
                dXl.DefaultAllFormatsToText = False
                dXl.ConvertDataSetToFile(dsTemp, columnNames, iTXT, sTargetFile)
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Builds a one-table export sheet from audit entries. Every column is String, and price and
    ''' count cells are left blank for filling in. The ID and description come from the UPC catalog
    ''' in UPC mode and from the food item catalog otherwise.
    ''' </summary>
    Private Function LoadClassToDataset(objClass As System.Object, ByUPC As Boolean) As DataSet
        Dim dsTemp As DataSet = New DataSet
        Dim dataTable As DataTable = New DataTable
        Dim colID As DataColumn = New DataColumn("ID",
        System.Type.GetType("System.String"))
        Dim colFoodItem As DataColumn = New DataColumn("Food_Item",
        System.Type.GetType("System.String"))
        Dim colPrice As DataColumn = New DataColumn("Price",
        System.Type.GetType("System.String"))
        Dim colOnShelf As DataColumn = New DataColumn("Count_on_Shelf",
        System.Type.GetType("System.String"))
        Dim colInStorage As DataColumn = New DataColumn("Count_in_Storage",
        System.Type.GetType("System.String"))
        Dim colTotalInv As DataColumn = New DataColumn("Total_Inventory",
        System.Type.GetType("System.String"))

        dataTable.Columns.Add(colID)
        dataTable.Columns.Add(colFoodItem)
        dataTable.Columns.Add(colPrice)
        dataTable.Columns.Add(colOnShelf)
        dataTable.Columns.Add(colInStorage)
        dataTable.Columns.Add(colTotalInv)

        For Each entry As InvAuditEntry In objClass
            Dim fieldValue As DataRow = dataTable.NewRow
            If ByUPC Then
                fieldValue("ID") = entry.UPCCode
                Dim du As New WIC.FoodInstruments.UPC
                du = mUPCs.GetUPCItem(entry.UPCCode)
                fieldValue("Food_Item") = du.UpcDescription
            Else
                fieldValue("ID") = entry.DistributionItemID
                Dim dfdi As New WIC.FoodInstruments.FoodDistributionItem
                dfdi = mFDIs.GetFoodDistributionItem(entry.DistributionItemID)
                fieldValue("Food_Item") = dfdi.Description
            End If

            fieldValue("Price") = ""
            fieldValue("Count_on_Shelf") = ""
            fieldValue("Count_in_Storage") = ""
            fieldValue("Total_Inventory") = ""
            dataTable.Rows.Add(fieldValue)
        Next

        dsTemp.Tables.Add(dataTable)

        Return dsTemp
    End Function

    ''' <summary>
    ''' View mode always passes. Otherwise the first list must have entries, and from Stage 1 on the
    ''' second list must also have entries, each failure showing its own message.
    ''' </summary>
    Private Function VerifyOK() As Boolean
        If FormMode = WIC.Windows.Common.FormModeTypeEnum.View Then
            Return True
        End If
        If mInvAuditEntries1 Is Nothing OrElse mInvAuditEntries1.Count = 0 Then
            Dim sMessage As String = "There are no inventory audit items selected in the inventory audit summary data grid."

            MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If
        If mInvAuditEntries1 Is Nothing OrElse mInvAuditEntries1.Count = 0 Then
            Dim sMessage As String = "There are no inventory audit items selected in the inventory audit summary data grid."

            MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If
        If mStage = 0 Then
            If mInvAuditEntries1 Is Nothing OrElse mInvAuditEntries1.Count = 0 Then
                Dim sMessage As String = "You must add inventory in Initial Inventory before you can save this visit."
                MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)
                Return False
            End If
            Return True
        Else
            If mInvAuditEntries2 Is Nothing OrElse mInvAuditEntries2.Count = 0 Then
                Dim sMessage As String = "You must add inventory in Final Inventory before you can save this visit."
                MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)
                Return False
            End If
            Return True
        End If


    End Function


    ''' <summary>
    ''' A failed check leaves the form open. On success the audit is saved, with occurrence
    ''' relationships only in Edit mode, and the OK result stops ClosingLogic from deleting
    ''' anything.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not VerifyOK() Then Exit Sub

            DoSave(FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every close. From Stage 1 on, the second occurrence is added once to the first
    ''' occurrence's follow-ups, even on Cancel. Only a Cancel result goes further, and only in Edit
    ''' mode, where the current stage's audit and occurrence are removed unless the user chooses to
    ''' save or stay.
    ''' </summary>
    Private Sub ClosingLogic(Optional ByVal e As System.Windows.Forms.FormClosingEventArgs = Nothing)
        'Add 2nd visit to depends if first when when close to allow it to show as a child form in 2 visits
        If mStage > 0 Then
            If Not mFirstOccurence.FollowupActivities.Contains(mSecondOccurence) Then
                mFirstOccurence.FollowupActivities.Add(mSecondOccurence)
            End If
        End If
        'As we cancel, delete what we added.
        If Me.DialogResult <> System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then 'NEVER DELETE IN VIEW MODE!!!!!!!!!!!!!!!!!!!
                Dim iInvAuditID As Integer = 0

                Dim iInvAuditEntriesCount As Integer = 0
                Dim OccAct As WIC.Vendor.Occurence
                ' Stage 0 acts on the first audit and its occurrence, and any later stage on the
                ' second, so a cancelled second visit leaves the first visit in place.
                If mStage = 0 Then
                    iInvAuditID = mInvAudit1.InvAuditID
                    iInvAuditEntriesCount = mInvAuditEntries1.Count
                    OccAct = mFirstOccurence
                Else
                    iInvAuditID = mInvAudit2.InvAuditID
                    iInvAuditEntriesCount = mInvAuditEntries2.Count
                    OccAct = mSecondOccurence

                End If
                ' With entries entered the user is asked first. Yes saves through the Save button,
                ' Cancel keeps the form open through e.Cancel, and any other answer falls through
                ' to the deletes.
                If iInvAuditEntriesCount > 0 Then
                    Dim sMessage As String = "Do you want to save your changes?"
                    Dim iResult As DialogResult = MsgBox(sMessage, MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore, Me.Text)
                    If iResult <> System.Windows.Forms.DialogResult.Yes Then
                        If iResult = System.Windows.Forms.DialogResult.Cancel Then
                            e.Cancel = True
                            Exit Sub
                        Else
                            e.Cancel = False
                        End If
                    Else
                        ' If VerifyOK rejects the save, DialogResult is not set to OK and this
                        ' still exits, so the close goes ahead without deleting.
                        btnSave.PerformClick()
                        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
                            e.Cancel = False
                        End If
                        Exit Sub
                    End If
                End If
                ' Only records that already have ids (above 0) are deleted; a never-saved audit or
                ' occurrence needs nothing removed.
                If iInvAuditID > 0 Then
                    WIC.ServiceAgents.Instance.VendorServicesAgent.DeleteInvAudit(0, iInvAuditID)
                End If
                If OccAct.OccurenceID > 0 Then
                    WIC.ServiceAgents.Instance.VendorServicesAgent.DeleteOccurence(OccAct.OccurenceID)
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Saves the audits, taking back the returned objects so new ids are kept. With
    ''' SaveRelationshipsAlso, Stage 0 also saves the first occurrence under the parent occurrence,
    ''' and later stages save the second occurrence under the first. View mode saves nothing.
    ''' </summary>
    Private Sub DoSave(Optional ByVal SaveRelationshipsAlso As Boolean = False)
        Dim iParentOccurenceID As Integer = 0
        Dim bIsParentEvent As Boolean = False
        If SaveRelationshipsAlso Then
            If Not mParentOccurence Is Nothing Then
                iParentOccurenceID = mParentOccurence.OccurenceID
                bIsParentEvent = mParentOccurence.IsEvent
            End If
            If Not ViewOnly Then 'ONLY AVOID SAVING IF VIEW ALL NORMALLY ONLY DONE IN PDA MODE
                If Stage = 0 Then
                    mInvAudit1 = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(mInvAudit1)

                    ' The occurrence is always saved as "Inventory Audit" and dated today,
                    ' whatever the audit date is.
                    mFirstOccurence = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAuditAndEvent( _
                                                Today, _
                                                "Inventory Audit", _
                                                mInvAudit1, _
                                                mFirstOccurence, iParentOccurenceID, _
                                                bIsParentEvent)

                Else
                    mInvAudit1 = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(mInvAudit1)
                    mInvAudit2 = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(mInvAudit2)

                    mSecondOccurence = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAuditAndEvent( _
                                                Today, _
                                                "Inventory Audit", _
                                                mInvAudit2, _
                                                mSecondOccurence, _
                                                mFirstOccurence.OccurenceID, _
                                                mFirstOccurence.IsEvent)

                End If

            End If
        Else
            If Not ViewOnly Then 'ONLY AVOID SAVING IF VIEW ALL NORMALLY ONLY DONE IN PDA MODE
                If Stage = 0 Then
                    mInvAudit1 = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(mInvAudit1)
                Else
                    mInvAudit1 = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(mInvAudit1)
                    mInvAudit2 = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(mInvAudit2)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Needs a second audit. Fetches redeemed and received quantities for the vendor from the first
    ''' audit date to the second audit date, or to tomorrow when that date is unset, then writes
    ''' them into each row by distribution item id.
    ''' </summary>
    Private Sub DisplayRedeemedReceived()
        If mInvAudit2 Is Nothing Then
            Exit Sub
        End If
        Dim dIFRs As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInvAudit_RedeemedFoods(mVendorInfo.Vendor.VendorId, mInvAudit1.AuditDate, If(mInvAudit2.AuditDate <> Nothing, mInvAudit2.AuditDate.ToShortDateString, Now.AddHours(24).ToShortDateString))

        Dim dicRedeemed As New Dictionary(Of Integer, Decimal)
        Dim dicReceived As New Dictionary(Of Integer, Decimal)
        Dim iDistItemID As Integer
        ' Dictionary.Add throws on a repeated key, so the service result must hold one row per
        ' DistributionItemID.
        For Each item As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts.RedeemedFoodsRow In dIFRs.RedeemedFoods.Rows
            dicRedeemed.Add(item.DistributionItemID, item.Redeemed)
            dicReceived.Add(item.DistributionItemID, CType(item.Received, Decimal))
        Next
        For Each dgvr As DataGridViewRow In dgv.Rows
            iDistItemID = CInt(dgvr.Cells(dgvCols.DistributionItemID.Name).Value)
            ' Items with no redemption data get 0 in both columns; each write raises
            ' CellValueChanged and so recomputes the row's net.
            If dicRedeemed.ContainsKey(iDistItemID) Then
                dgvr.Cells(dgvCols.Redeemed.Name).Value = dicRedeemed(iDistItemID)
            Else
                dgvr.Cells(dgvCols.Redeemed.Name).Value = 0D
            End If
            If dicRedeemed.ContainsKey(iDistItemID) Then
                dgvr.Cells(dgvCols.Receipts.Name).Value = dicReceived(iDistItemID)
            Else
                dgvr.Cells(dgvCols.Receipts.Name).Value = 0D
            End If
        Next


    End Sub

    ''' <summary>
    ''' Rebuilds every lookup the grid and child dialogs use, from the catalogs and the first
    ''' audit's entries; it exits when no first audit is loaded. Outside View mode only active food
    ''' items are loaded, while View mode takes every food item and UPC from the XML services.
    ''' </summary>
    Public Sub LoadFoodDictionary()
        If mInvAudit1 Is Nothing Then
            Exit Sub
        End If

        mdicFDIs.Clear()
        mdicNotCurrentlyInAudit.Clear()
        mdicFDIsOriginal.Clear()
        mdicUPCsOriginal.Clear()
        If FormMode <> FormModeTypeEnum.View Then
            mFDIs = GetActiveFoodDistributionItems()
            mUPCs = WIC.ServiceAgents.Instance.VendorServicesAgent.GetAllUPCsWithDI
        Else
            Dim trans As New DRALENIA.BPDS.DataAccess.Translator
            Dim strXML As String
            strXML = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodDistributionItems()
            trans.fromXML(strXML, mFDIs)
            strXML = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetAllUPCs()
            trans.fromXML(strXML, mUPCs)
            trans = Nothing

        End If

        ' UPC mode: mdicUPC takes flagged UPCs plus UPCs already used in the first audit, and
        ' mdicFDIs takes only the items those UPCs point to. Example: UPC A flagged for active
        ' item 5 and retired UPC B used in the audit for inactive item 7; outside View mode item 7
        ' is not in the active catalog, so only item 5 enters mdicFDIs.
        If mInvAudit1.UseUPC = "Y" Then
            mlstUpcsInUse.Clear()
            For Each iae As WIC.Vendor.InvAuditEntry In CType(mInvAuditEntries1, System.Collections.ArrayList)
                mlstUpcsInUse.Add(iae.UPCCode)
            Next
            mdicUPC.Clear()
            mdicFDIsByUPC.Clear()
            Dim listUPCdis As New List(Of Int32)
            For Each upc As WIC.FoodInstruments.UPC In CType(mUPCs, System.Collections.ArrayList)
                'Only add active (ityped as inventory audit becuase we allow those with existing 
                'items but not active ones to be added
                If upc.IsIncludeInInventoryAudit OrElse mlstUpcsInUse.Contains(upc.UpcCd) Then
                    mdicUPC.Add(upc.UpcCd, upc)
                    listUPCdis.Add(upc.DistributionItemID)
                End If
            Next
            For Each fdi As WIC.FoodInstruments.FoodDistributionItem In CType(mFDIs, System.Collections.ArrayList)
                If listUPCdis.Contains(fdi.DistributionItemId) Then
                    mdicFDIs.Add(fdi.DistributionItemId, fdi)
                End If
            Next
            ' Only flagged UPCs go into the original list and the by-UPC map; a used but retired
            ' UPC is reached through mdicUPC instead.
            For Each upc As WIC.FoodInstruments.UPC In CType(mUPCs, System.Collections.ArrayList)
                If upc.IsIncludeInInventoryAudit Then
                    mdicUPCsOriginal.Add(upc.UpcCd)
                    If mdicFDIs.ContainsKey(upc.DistributionItemID) _
                        AndAlso Not mdicFDIsByUPC.ContainsKey(upc.UpcCd) Then
                        mdicFDIsByUPC.Add(upc.UpcCd, mdicFDIs(upc.DistributionItemID))
                    End If
                End If
            Next

            ' Entries whose UPC still exists in the catalog but is no longer flagged are recorded
            ' as not currently in the audit.
            If Not mInvAudit1 Is Nothing AndAlso Not mInvAuditEntries1 Is Nothing Then
                For Each iae As WIC.Vendor.InvAuditEntry In mInvAuditEntries1
                    Dim du As New WIC.FoodInstruments.UPC
                    du = mUPCs.GetUPCItem(iae.UPCCode)
                    If Not du Is Nothing AndAlso du.IsIncludeInInventoryAudit = False Then
                        mdicNotCurrentlyInAudit.Add(iae.UPCCode)
                    End If
                Next
            End If

            Dim intDicIndex As Int32
            ' Removes UPCs whose item did not make it into mdicFDIs unless the audit already uses
            ' them. In the example, B stays because it is in use. The loop walks backwards so
            ' removals don't skip entries.
            For intDicIndex = mdicUPC.Count - 1 To 0 Step -1
                Dim upc As WIC.FoodInstruments.UPC = mdicUPC.Values(intDicIndex)
                If Not mdicFDIs.ContainsKey(upc.DistributionItemID) _
                    AndAlso Not mlstUpcsInUse.Contains(upc.UpcCd) Then
                    mdicUPC.Remove(upc.UpcCd)
                End If
            Next

        Else
            ' Food-item mode: flagged items fill mdicFDIs and the original list. Items already
            ' counted but no longer flagged are then added and recorded as not in the audit, so
            ' their rows still display. Counted items missing from the catalog get no row.
            For Each di As WIC.FoodInstruments.FoodDistributionItem In CType(mFDIs, System.Collections.ArrayList)
                If di.IsIncludeInInventoryAudit = True Then
                    mdicFDIs.Add(di.DistributionItemId, di)
                    mdicFDIsOriginal.Add(di.DistributionItemId)
                End If
            Next

            If Not mInvAudit1 Is Nothing AndAlso Not mInvAuditEntries1 Is Nothing Then
                For Each iae As WIC.Vendor.InvAuditEntry In mInvAuditEntries1
                    Dim dfdi As New WIC.FoodInstruments.FoodDistributionItem
                    dfdi = mFDIs.GetFoodDistributionItem(iae.DistributionItemID)
                    If Not dfdi Is Nothing Then
                        If dfdi.IsIncludeInInventoryAudit = False Then
                            mdicNotCurrentlyInAudit.Add(dfdi.DistributionItemId)
                        End If
                        If mdicFDIs.ContainsKey(dfdi.DistributionItemID) = False Then
                            mdicFDIs.Add(dfdi.DistributionItemID, dfdi)
                        End If
                    End If
                Next
            End If

            ' Every UPC whose item is in mdicFDIs maps to that item, flagged or not; duplicate
            ' codes keep their first mapping.
            For Each upc As WIC.FoodInstruments.UPC In CType(mUPCs, System.Collections.ArrayList)
                If mdicFDIs.ContainsKey(upc.DistributionItemID) Then
                    If mdicFDIsByUPC.ContainsKey(upc.UpcCd) = False Then
                        mdicFDIsByUPC.Add(upc.UpcCd, mdicFDIs(upc.DistributionItemID))
                    End If
                End If
            Next

        End If

    End Sub

    Private Function GetActiveFoodDistributionItems() As WIC.FoodInstruments.FooddistributionItems
        Dim dis As WIC.FoodInstruments.FooddistributionItems
        dis = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetAllActiveFoodDistributionItems
        Return dis
    End Function

    ''' <summary>
    ''' Net = 1st total + received - redeemed - 2nd total. Example: 10 counted first, 6 received, 9
    ''' redeemed and 5 counted second gives 2; any value but 0 means the counts do not balance.
    ''' </summary>
    Private Sub CalcNet(ByVal iRow As Integer)
        Dim dgvr As DataGridViewRow
        Dim dOverDecimal As Decimal
        dgvr = dgv.Rows(iRow)
        dOverDecimal = CDec(Val(dgvr.Cells(dgvCols.Total_1st.Name).Value) + Val(dgvr.Cells(dgvCols.Receipts.Name).Value))
        dOverDecimal = CDec(dOverDecimal - Val(dgvr.Cells(dgvCols.Redeemed.Name).Value) - Val(dgvr.Cells(dgvCols.Total_2nd.Name).Value))
        dgvr.Cells(dgvCols.Net.Name).Value = dOverDecimal

    End Sub

    ''' <summary>
    ''' Loads all user profiles into mdicStaffMembers by UserId. A failure, including a duplicate
    ''' UserId rejected by Dictionary.Add, is reported here so Load continues with whatever was
    ''' added.
    ''' </summary>
    Private Sub LoadStaffMembers()
        Try
            Dim sXML As String = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUserProfiles()
            Dim uups As New WIC.Security.UserProfiles
            Dim tran As New DRALENIA.BPDS.DataAccess.Translator
            tran.fromXML(sXML, uups)
            mdicStaffMembers.Clear()
            For Each up As WIC.Security.UserProfile In uups
                mdicStaffMembers.Add(up.UserId, up)
            Next

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' The first-list and export buttons need food items; in UPC mode that result is replaced by
    ''' whether any UPCs are available. The UPC details button is changed only in UPC mode, enabled
    ''' when first-visit entries exist.
    ''' </summary>
    Private Sub EnableDisable()
        If mdicFDIs Is Nothing Or (Not mdicFDIs Is Nothing And mdicFDIs.Count = 0) Then
            btnEnter1stList.Enabled = False
            btnExportList.Enabled = False
        Else
            btnEnter1stList.Enabled = True
            btnExportList.Enabled = True
        End If
        If mInvAudit1.UseUPC = "Y" Then
            If mdicUPC Is Nothing Or (Not mdicUPC Is Nothing And mdicUPC.Count = 0) Then
                btnEnter1stList.Enabled = False
                btnExportList.Enabled = False
            Else
                btnEnter1stList.Enabled = True
                btnExportList.Enabled = True
            End If

            If Not mInvAuditEntries1 Is Nothing AndAlso mInvAuditEntries1.Count > 0 Then
                btnShowUPCDetails.Enabled = True
            Else
                btnShowUPCDetails.Enabled = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Columns come from the shared descriptors in dgvCols, which is why dgvCols is private to this
    ''' form.
    ''' </summary>
    Private Sub SetupGrid()
        WIC.Windows.Common.DgvColDescription.Setup(dgv, GetType(dgvCols), True, False, True)
    End Sub

    ''' <summary>
    ''' Fits the visible columns to the grid width minus 2 pixels. Only non-button columns grow,
    ''' each in proportion to its width, and the widest such column then takes the rounding
    ''' remainder. A grid already as wide or wider is left alone. Errors are swallowed, leaving
    ''' widths as they are.
    ''' </summary>
    Private Sub AutospaceColumns(ByVal dgv As DataGridView)

        Const iAdjustHack As Integer = 2

        Dim iTotalWidth As Integer = 0
        Dim iVariableWidth As Integer = 0
        Dim dgvcLastVariable As DataGridViewColumn = Nothing
        Try
            For Each col As DataGridViewColumn In dgv.Columns
                If Not col.Visible Then
                    ' skip invisible column
                Else
                    iTotalWidth += col.Width
                    ' Button columns still count toward the total width but are never resized.
                    If col.CellType.ToString <> GetType(DataGridViewButtonCell).ToString Then

                        ' button columns are left sized to column widths already set 
                        iVariableWidth += col.Width
                        If dgvcLastVariable Is Nothing OrElse col.Width > dgvcLastVariable.Width Then
                            dgvcLastVariable = col
                        End If
                    End If
                End If
            Next
            If iTotalWidth < dgv.Width - iAdjustHack Then
                Dim iNewTotalWidth As Integer = 0
                ' Example: grid width 662 and text columns of 270, 60 and 60 give a factor of (660
                ' - 390) / 390 ≈ 0.692. Adding the floors, 186, 41 and 41, gives 456, 101 and 101,
                ' totalling 658, so the 270 column receives the last 2 pixels.
                Dim decNewScalingFactory As Decimal = (dgv.Width - iAdjustHack - iVariableWidth) / iVariableWidth
                For Each col As DataGridViewColumn In dgv.Columns
                    If Not col.Visible Then
                        ' skip invisible column
                    Else
                        If col.CellType.ToString <> GetType(DataGridViewButtonCell).ToString Then
                            col.Width += Math.Floor(CDec(decNewScalingFactory * col.Width))
                        End If
                        iNewTotalWidth += col.Width

                    End If
                Next
                dgvcLastVariable.Width += dgv.Width - iAdjustHack - iNewTotalWidth

            End If
            dgv.Refresh()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter in the grid acts as Save. In View and Delete modes btnSave is hidden, and PerformClick
    ''' raises Click only when the button can be selected, so Enter does nothing there.
    ''' </summary>
    Private Sub dgv_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles dgv.PreviewKeyDown
        If e.KeyCode = Keys.Return Then
            btnSave.PerformClick()
        End If
    End Sub

End Class
End Namespace
