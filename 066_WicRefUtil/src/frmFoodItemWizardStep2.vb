' Shows and edits one food item's limits for each age category and WIC status pair in a grid,
' starting from the base food category limits converted into the food item's units. On load it
' fetches the limits dataset, adds a food item row for every base row that lacks one, hides
' inactive age categories with a view filter, caps values at the base limits, and hosts the base
' limits and risk factor association forms on tabs. Cell and row validation events check the
' numeric range, the base limits and the ordering of min, initial and max quantities as the user
' edits. The parent wizard moves between pages through Page and calls GridHasChanges and SaveGrid;
' SaveGrid reads mFoodItemInfo, so FoodItemInfo must be set before it runs.
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows

Public Class frmFoodItemWizardStep2

    ''' <summary>
    ''' Each value must equal the Name of a grid column, because every lookup indexes dgv.Columns
    ''' with these strings and then reads .Index or .Value from the result.
    ''' </summary>
    Private Class dgvCols
        Public Shared FoodItemDesc As String = "FoodItemDesc"
        Public Shared FoodItemID As String = "FoodItemID"
        Public Shared WICSTATUS As String = "WICSTATUS"
        Public Shared AGECATEGORYID As String = "AGECATEGORYID"
        Public Shared BASEFOODCATEGORYID As String = "BASEFOODCATEGORYID"
        Public Shared BREASTFEEDINGAMOUNT As String = "BREASTFEEDINGAMOUNT"
        Public Shared Multiples As String = "Multiples"
        Public Shared AgeWic As String = "AgeWic"
        Public Shared InitialQty As String = "InitialQty"
        Public Shared MinQty As String = "MinQty"
        Public Shared MaxQty As String = "MaxQty"
        Public Shared MaxRX As String = "MaxRX"
        Public Shared MaxFPIII As String = "MaxFPIII"
        Public Shared MaxQtyOnCheck As String = "MaxQtyOnCheck"
        Public Shared IncrementQty As String = "IncrementQty"
        Public Shared RetailPkgQty As String = "RetailPkgQty"
        Public Shared Distribution As String = "Distribution"
        Public Shared IsActive As String = "IsActive"
        Public Shared CREATEUSERID As String = "CREATEUSERID"
        Public Shared CREATEDTTM As String = "CREATEDTTM"
        Public Shared MODIFYUSERID As String = "MODIFYUSERID"
        Public Shared MODIFYDTTM As String = "MODIFYDTTM"
        Public Shared CKey As String = "CKey"
    End Class

    ''' <summary>
    ''' A button that clicks itself when its mnemonic character is pressed, but only while it can be
    ''' selected.
    ''' </summary>
    Public Class MnemonicButton
        Inherits System.Windows.Forms.Button

        ''' <summary>
        ''' Returning True marks the key as handled, so the form stops looking for another control
        ''' that owns that mnemonic.
        ''' </summary>
        Protected Overrides Function ProcessMnemonic(ByVal inputChar As Char) As Boolean
            If Me.CanSelect And Control.IsMnemonic(inputChar, Me.Text) Then
                PerformClick()
                Return True
            End If
            Return False
        End Function
    End Class

    ''' <summary>
    ''' Holds the FoodItemLimits and BASEFOODCATEGORYLIMITS tables and the lookup tables the combo
    ''' columns bind to; Load replaces this empty instance with the service result.
    ''' </summary>
    Private mDS As New dsFoodItemLimits
    ''' <summary>
    ''' Gates ValidateCell and ValidateRow so that binding and the initial capping during load raise
    ''' no message boxes; it is set at the end of Load and also by the timer tick.
    ''' </summary>
    Private mFormLoaded As Boolean
    Private mfrmCatLimit As frmFoodItemBaseCatLimits
    Private mfrmRFAssoc As frmRiskFactorAssociation
    Private mParent As frmFoodItemWizard
    Private mFoodItemID As Integer
    Private mBaseFoodCategory As String
    Private mDescription As String
    Private mFoodItem As FoodItem
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Keyed by CKey; Dictionary.Add throws on a duplicate, so each CKey must be unique within the
    ''' food item table.
    ''' </summary>
    Private mFoodItemRows As Dictionary(Of String, dsFoodItemLimits.FoodItemLimitsRow) _
                                  = New Dictionary(Of String, dsFoodItemLimits.FoodItemLimitsRow)
    ''' <summary>
    ''' Base limits keyed by the same CKey; used to cap and validate food item values and handed to
    ''' the risk factor form.
    ''' </summary>
    Private mBaseCatRows As Dictionary(Of String, dsFoodItemLimits.BASEFOODCATEGORYLIMITSRow) _
          = New Dictionary(Of String, dsFoodItemLimits.BASEFOODCATEGORYLIMITSRow)
    ''' <summary>
    ''' Comma-separated list of quoted keys, each an inactive age category ID joined to its WIC
    ''' status code, e.g. IDs A and B with codes 1 and 2 give 'A1','B2'; it is placed inside the
    ''' AgeWic "not in" row filter.
    ''' </summary>
    Private mInactiveAgeCatWicIDs As String = ""
    ''' <summary>
    ''' True when the service returned no food item limit rows; rows added from base limits take
    ''' this as IsActive, so on a first setup they all start active and rows added later start
    ''' inactive.
    ''' </summary>
    Private mIsFirstTimeEverHere As Boolean
    Private mFoodItemInfo As FoodItemInfo
    Private HelpProvider1 As New HelpProvider
    Public Sub New(ByVal formMode As FormModeTypeEnum, ByVal foodItem As FoodItem)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mFormMode = formMode
        mFoodItem = foodItem
        mFoodItemID = foodItem.FoodItemId
        dgv.AutoGenerateColumns = False

        ' Loads every age category from the local reference cache, then keeps only those whose
        ' IsActive equals False.
        Dim local As New WIC.LocalCache.LocalReferenceData
        Dim ageCategories As New AgeCategories()
        local.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.AgeCategory _
                      , Mapping.AgeCategoryMapping.GetMappings(), ageCategories, Nothing, True)
        Dim agecatFilters As New DRALENIA.BPDS.DataAccess.Filters
        agecatFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("IsActive" _
                                     , DRALENIA.BPDS.DataAccess.OperatorType.Equal, False), DRALENIA.BPDS.DataAccess.ComparerType.And)
        ageCategories = CType(ageCategories.Search(agecatFilters), AgeCategories)
        For Each a As AgeCategory In ageCategories
            mInactiveAgeCatWicIDs = mInactiveAgeCatWicIDs & "'" & a.AgeCategoryId & a.WicStatusCode & "',"
        Next 'a
        ' Removes the trailing comma; when no category is inactive the string stays empty and
        ' LoadForm applies no filter.
        If mInactiveAgeCatWicIDs.EndsWith(",") Then
            mInactiveAgeCatWicIDs = mInactiveAgeCatWicIDs.Substring(0, mInactiveAgeCatWicIDs.Length - 1)
        End If

    End Sub

    ''' <summary>
    ''' Set object
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property FoodItemInfo() As FoodItemInfo
        Set(ByVal value As FoodItemInfo)
            ' Replaces the food item given to the constructor; mFoodItemID keeps the constructor's
            ' value and is not updated here.
            mFoodItemInfo = value
            mFoodItem = mFoodItemInfo.FoodItem
        End Set
    End Property

    ''' <summary>
    ''' Order matters: mParent must be set before ReloadFormAndDataFromNewBO, which reads
    ''' ConvRatioChanged in edit mode, and the dataset must be loaded before LoadForm builds rows
    ''' from it.
    ''' </summary>
    Private Sub frmFoodItemWizardStep2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            HelpProvider1.HelpNamespace = _
                    System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath _
                    (HelpIntegration.MainExecutableEnum.WICMasterFile, HelpIntegration.MainExecutableModeEnum.Normal)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            ' This keyword is also the one tcLimits_SelectedIndexChanged sets for the food item
            ' tab.
            HelpProvider1.SetHelpKeyword(Me, "401400")
            ' The host must be a frmFoodItemWizard; if the parent form is of another type, CType
            ' throws and the handler below reports it.
            mParent = CType(Me.ParentForm, frmFoodItemWizard)
            mDS = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodItemLimits(mFoodItemID, mFoodItem.BaseFoodCategoryId)
            ' Marks the fetched rows Unchanged, so the rows AddBaseRowToFoodTable adds afterwards
            ' stay in the Added state and are picked up by GridHasChanges and SaveGrid.
            mDS.AcceptChanges()
            mIsFirstTimeEverHere = mDS.FoodItemLimits.Rows.Count = 0
            ReloadFormAndDataFromNewBO()
            LoadForm()

            If dgv.RowCount > 1 Then
                dgv.Focus()
            End If
            mFormLoaded = True
            Me.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' True when any food item limit row was added, modified or deleted since the last
    ''' AcceptChanges, or when the risk factor form reports changes; that form is Nothing until
    ''' LoadForm creates it.
    ''' </summary>
    Public Function GridHasChanges() As Boolean

        If Not IsNothing(mDS.FoodItemLimits.GetChanges) Then
            Return True
        End If
        If Not mfrmRFAssoc Is Nothing AndAlso mfrmRFAssoc.GridHasChanges Then
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Setup the form and grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadForm()

        ' Combo columns get their lookup data sources before the grid is bound, so bound IDs can
        ' resolve to descriptions.
        SetupGridPre()

        ' Existing food item rows are indexed first so the loop below can tell which base rows
        ' still need a food item row.
        For Each flr As dsFoodItemLimits.FoodItemLimitsRow In mDS.FoodItemLimits
            'dictionary for easy lookup
            mFoodItemRows.Add(flr.CKey, flr)
        Next 'flr

        For Each blr As dsFoodItemLimits.BASEFOODCATEGORYLIMITSRow In mDS.BASEFOODCATEGORYLIMITS
            'dictionary for easy lookup
            mBaseCatRows.Add(blr.CKey, blr)

            'if the food item does not have this base limit then add it
            If Not mFoodItemRows.ContainsKey(blr.CKey) Then
                AddBaseRowToFoodTable(blr)
            End If
        Next 'blr

        ' The filter only hides rows; the hidden rows stay in the table and SaveGrid, which walks
        ' the table, still saves them.
        Dim dv As New DataView(mDS.FoodItemLimits)
        If mInactiveAgeCatWicIDs <> "" Then
            dv.RowFilter = "AgeWic not in (" & mInactiveAgeCatWicIDs & ")"
        End If
        dgv.DataSource = dv
        ' Sorting and column sizing need the bound rows, so SetupGrid runs after the data source
        ' is set.
        SetupGrid()
        ' Only visible rows are capped; lowering a cell writes through to its data row and turns
        ' an Unchanged row into a Modified one.
        For Each gr As DataGridViewRow In dgv.Rows
            FixRowAgainsBaseLimit(gr)
        Next

        ' Any earlier child form is closed before a new one is placed on the tab.
        If Not mfrmCatLimit Is Nothing Then
            mfrmCatLimit.Close()
        End If

        mfrmCatLimit = New frmFoodItemBaseCatLimits(mBaseFoodCategory)
        tbBase.Controls.Add(mfrmCatLimit)
        mfrmCatLimit.Dock = DockStyle.Fill
        mfrmCatLimit.Show()
        If Not mfrmRFAssoc Is Nothing Then
            mfrmRFAssoc.Close()
        End If
        mfrmRFAssoc = New frmRiskFactorAssociation(Nothing, mFoodItem, mFoodItem.Description, mBaseCatRows)
        ' A form must have TopLevel False before it can be added to another control's Controls
        ' collection.
        mfrmRFAssoc.TopLevel = False
        mfrmRFAssoc.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        tbRiskFactorAssociation.Controls.Add(mfrmRFAssoc)
        mfrmRFAssoc.Dock = DockStyle.Fill
        mfrmRFAssoc.Show()

        Show()
        Me.Focus()


    End Sub

    ''' <summary>
    ''' Setup controls for a new food item.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReloadFormAndDataFromNewBO()

        ' Updates the label, the base category and the risk factor form's description from
        ' mFoodItem; in edit mode mParent must already be set.
        lblFoodItemDesc.Text = mFoodItem.Description
        mBaseFoodCategory = mFoodItem.BaseFoodCategoryId
        If Not mfrmRFAssoc Is Nothing Then
            mfrmRFAssoc.FoodDescription = mFoodItem.Description
        End If
        ' The warning shows only when limits exist, and the flag is cleared so the same ratio
        ' change warns once.
        If mFormMode = FormModeTypeEnum.Edit AndAlso mParent.ConvRatioChanged Then 'need to recalc.
            If dgv.Rows.Count > 0 OrElse mDS.FoodItemLimits.Rows.Count > 0 Then
                Dim s As String = "The conversion ratio of food item to base category has changed.  The food item limits are probably invalid.  Use the 'Reset Food Item Limits'  button to reset them."
                MsgBox(s, vbExclamation, Me.Text)
            End If
            mParent.ConvRatioChanged = False
        End If


    End Sub

    ''' <summary>
    ''' Builds a food item row from a base row: descriptive fields are copied, and each quantity is
    ''' converted from base units to food item units and passed through FloorCent.
    ''' </summary>
    Private Sub AddBaseRowToFoodTable(ByVal R As dsFoodItemLimits.BASEFOODCATEGORYLIMITSRow)

        Dim uc As New UomConverter(mFoodItem)

        Dim FR As dsFoodItemLimits.FoodItemLimitsRow = _
                   CType(mDS.FoodItemLimits.NewRow, _
                        dsFoodItemLimits.FoodItemLimitsRow)

        FR.AGECATEGORYID = R.AGECATEGORYID
        ' True only when no food item limits existed at load; see mIsFirstTimeEverHere.
        FR.IsActive = mIsFirstTimeEverHere
        FR.AgeWic = R.AgeWic
        FR.BREASTFEEDINGAMOUNT = R.BREASTFEEDINGAMOUNT
        FR.Distribution = R.Distribution
        ' For a new item this can be 0; SaveGrid fills in the real ID before sending.
        FR.FoodItemID = New Decimal(mFoodItemID)
        FR.Multiples = R.Multiples
        FR.WICSTATUS = R.WICSTATUS

        FR.InitialQty = uc.ConvertBaseQtyToFoodItem(R.InitialQty).FloorCent
        FR.MaxFPIII = uc.ConvertBaseQtyToFoodItem(R.MaxFPIII).FloorCent
        FR.MaxQty = uc.ConvertBaseQtyToFoodItem(R.MaxQty).FloorCent
        FR.MaxQtyOnCheck = uc.ConvertBaseQtyToFoodItem(R.MaxQtyOnCheck).FloorCent
        FR.MaxRX = uc.ConvertBaseQtyToFoodItem(R.MaxRX).FloorCent
        FR.MinQty = uc.ConvertBaseQtyToFoodItem(R.MinQty).FloorCent
        FR.RetailPkgQty = uc.ConvertBaseQtyToFoodItem(R.RetailPkgQty).FloorCent
        ' A zero retail package quantity is replaced by 1.
        If FR.RetailPkgQty = 0D Then
            FR.RetailPkgQty = 1D
        End If
        ' IncrementQty is not passed through FloorCent, and any value below 1 is raised to 1, e.g.
        ' a converted 0.5 becomes 1.
        FR.IncrementQty = uc.ConvertBaseQtyToFoodItem(R.IncrementQty)
        If FR.IncrementQty < 1D Then
            FR.IncrementQty = 1D
        End If
        FR.CKey = R.CKey

        ' Row position only affects the table; SetupGrid sorts the grid afterwards.
        mDS.FoodItemLimits.Rows.InsertAt(FR, 0)

    End Sub

    ''' <summary>
    ''' Matches dataset tables by lower-cased name to their combo columns; only Distributions keeps
    ''' a visible drop-down arrow.
    ''' </summary>
    Private Sub SetupGridPre()

        For Each dt As DataTable In mDS.Tables
            Select Case dt.TableName.ToLower
                Case "wicstatuses"
                    SetupGridCbo(dt, dgvCols.WICSTATUS)
                Case "breastfeedingamounts"
                    SetupGridCbo(dt, dgvCols.BREASTFEEDINGAMOUNT)
                Case "agecategories"
                    SetupGridCbo(dt, dgvCols.AgeWic)
                Case "multiples"
                    SetupGridCbo(dt, dgvCols.Multiples)
                Case "distributions"
                    SetupGridCbo(dt, dgvCols.Distribution, True)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' The lookup table must have Description and ID columns, and the named column must be a
    ''' DataGridViewComboBoxColumn or the cast throws.
    ''' </summary>
    Private Sub SetupGridCbo(ByVal dt As DataTable, ByVal name As String, Optional ByVal WithDropDownArrow As Boolean = False)

        Dim cbo As DataGridViewComboBoxColumn = _
                CType(dgv.Columns(name), DataGridViewComboBoxColumn)
        cbo.DisplayMember = "Description"
        cbo.ValueMember = "ID"
        cbo.DataSource = dt
        If Not WithDropDownArrow Then
            ' With no drop-down arrow the cell looks like plain text, and these columns are
            ' read-only in practice.
            cbo.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        End If

    End Sub

    Private Sub SetupGrid()

        For Each col As DataGridViewColumn In dgv.Columns
            If Not col.ReadOnly Then
                ' Editable columns get a white background; read-only ones keep the default style.
                col.DefaultCellStyle.BackColor = Color.White
            End If
            If Not col.ValueType Is Nothing AndAlso col.ValueType.Name = GetType(Decimal).Name Then
                ' Decimal columns show at most two decimals without trailing zeros, e.g. 2.50
                ' shows as 2.5 and 3.00 as 3.
                col.DefaultCellStyle.Format = "0.##"
            End If
        Next

        dgv.ReadOnly = False
        dgv.RowHeadersVisible = False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToResizeRows = False
        dgv.EditMode = DataGridViewEditMode.EditOnEnter
        WIC.Windows.Common.DataGridViewHelper.modDataGridViewHelper.AutoAlign(DirectCast(dgv, DataGridView))
        WIC.Windows.Common.DataGridViewHelper.modDataGridViewHelper.AutoSizeCols(DirectCast(dgv, DataGridView), 0D)

        ' Rows are sorted by a comparer built from these columns in this order.
        Dim sl As New List(Of String)
        sl.Add(dgvCols.FoodItemDesc)
        sl.Add(dgvCols.WICSTATUS)
        sl.Add(dgvCols.BREASTFEEDINGAMOUNT)
        sl.Add(dgvCols.AgeWic)
        sl.Add(dgvCols.Multiples)
        dgv.Sort(New SortableDatagridvew.RowDisplayTextComparer(sl))

    End Sub

    ''' <summary>
    ''' Change to the next page
    ''' </summary>	
    ''' <remarks></remarks>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Try
            ' If Verify throws, the page change below is skipped and the user stays on this step.
            Verify()
            mParent.Page = 3 'to risk factors
        Catch ex As Exception
            HandleException(ex, mParent.Text)
        End Try

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Try
            mParent.Page = 1 'to name & description
        Catch ex As Exception
            HandleException(ex, mParent.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Cell and row checks run through the grid's validation events as the user edits, so only the
    ''' risk factor form is checked here; mfrmRFAssoc must exist, which LoadForm ensures.
    ''' </summary>
    Private Sub Verify()

        'grid validates it self.  Just make sure the risk factor grid is filled in okay
        mfrmRFAssoc.Verify()

    End Sub

    ''' <summary>
    ''' Copies only Added and Modified food item rows into a fresh dataset and sends them; Unchanged
    ''' rows are skipped and deleted rows are not sent. The risk factor grid is saved afterwards
    ''' even when no limit row changed.
    ''' </summary>
    Public Sub SaveGrid()

        Dim ds As New dsFoodItemLimits
        For Each FR As dsFoodItemLimits.FoodItemLimitsRow In mDS.FoodItemLimits.Rows

            ' A zero ID means the rows were built before the food item was saved; the ID comes
            ' from FoodItemInfo, so that property must be set first.
            If FR.FoodItemID = 0D Then
                FR.FoodItemID = mFoodItemInfo.FoodItem.FoodItemId
            End If

            Select Case FR.RowState
                Case DataRowState.Unchanged
                Case DataRowState.Added
                    FR.FoodItemID = mFoodItem.FoodItemId
                    ' ImportRow keeps the row state, so the copied rows still read as Added or
                    ' Modified in the new dataset.
                    ds.FoodItemLimits.ImportRow(FR)
                Case DataRowState.Modified
                    ds.FoodItemLimits.ImportRow(FR)
            End Select
        Next

        If ds.FoodItemLimits.Count > 0 Then
            WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodItemLimits(ds)
            ' Accepting changes only after a save keeps GridHasChanges true when nothing was sent.
            mDS.AcceptChanges()
        End If
        mfrmRFAssoc.SaveGrid(mFoodItemInfo.FoodItem.FoodItemId)

    End Sub

    ''' <summary>
    ''' After confirmation, overwrites the quantities of each food item row whose CKey matches a
    ''' base row with the converted base values; IsActive, Distribution and rows without a base
    ''' match are left as they are.
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click

        Try
            If MsgBox("This will overwrite the existing Food Item Limits with the current Base Food Category Limits.  Are you sure you want to continue?" _
                      , MsgBoxStyle.YesNo, mParent.Text) <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            Dim convRatio As New UomConverter(mFoodItem)

            For Each blcR As dsFoodItemLimits.BASEFOODCATEGORYLIMITSRow In mDS.BASEFOODCATEGORYLIMITS
                For Each filR As dsFoodItemLimits.FoodItemLimitsRow In mDS.FoodItemLimits
                    'update the food item row
                    If blcR.CKey = filR.CKey Then
                        ' Here MaxQtyOnCheck, MinQty and RetailPkgQty are not passed through
                        ' FloorCent, and RetailPkgQty is not raised from 0, unlike in
                        ' AddBaseRowToFoodTable; IncrementQty is still raised to at least 1.
                        filR.IncrementQty = convRatio.ConvertBaseQtyToFoodItem(blcR.IncrementQty)
                        If filR.IncrementQty < 1D Then
                            filR.IncrementQty = 1D
                        End If
                        filR.InitialQty = convRatio.ConvertBaseQtyToFoodItem(blcR.InitialQty).FloorCent
                        filR.MaxFPIII = convRatio.ConvertBaseQtyToFoodItem(blcR.MaxFPIII).FloorCent
                        filR.MaxQty = convRatio.ConvertBaseQtyToFoodItem(blcR.MaxQty).FloorCent
                        filR.MaxQtyOnCheck = convRatio.ConvertBaseQtyToFoodItem(blcR.MaxQtyOnCheck)
                        filR.MaxRX = convRatio.ConvertBaseQtyToFoodItem(blcR.MaxRX).FloorCent
                        filR.MinQty = convRatio.ConvertBaseQtyToFoodItem(blcR.MinQty)
                        filR.RetailPkgQty = convRatio.ConvertBaseQtyToFoodItem(blcR.RetailPkgQty)
                        ' CKeys are unique, so the inner search stops at the first match.
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            HandleException(ex, mParent.Text)
        End Try


    End Sub

    ''' <summary>
    ''' Each copy handler passes a fixed list of CKey values to CopyTo.
    ''' </summary>
    Private Sub cmnuDGV_CopyToAll_IV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuDGV_CopyToAll_IV.Click

        Dim sl As New List(Of String)
        sl.Add("C14X")
        sl.Add("C24X")
        sl.Add("C34X")
        CopyTo(sl)

    End Sub

    ''' <summary>
    ''' Same pattern as above with this handler's own CKey list.
    ''' </summary>
    Private Sub cmnuDGV_CopyToAll_V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuDGV_CopyToAll_V.Click

        Dim sl As New List(Of String)
        sl.Add("P11N")
        sl.Add("P12N")
        sl.Add("P14N")
        sl.Add("P15N")
        sl.Add("B12N")
        CopyTo(sl)

    End Sub

    ''' <summary>
    ''' Same pattern as above with this handler's own CKey list.
    ''' </summary>
    Private Sub cmnuDGV_CopyToAll_VI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuDGV_CopyToAll_VI.Click

        Dim sl As New List(Of String)
        sl.Add("N14X")
        sl.Add("B15N")
        CopyTo(sl)

    End Sub

    ''' <summary>
    ''' Same pattern as above with this handler's own CKey list.
    ''' </summary>
    Private Sub cmnuDGV_CopyToAll_VII_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuDGV_CopyToAll_VII.Click

        Dim sl As New List(Of String)
        sl.Add("P11Y")
        sl.Add("P12Y")
        sl.Add("P14Y")
        sl.Add("P15Y")
        sl.Add("B11N")
        sl.Add("B12Y")
        sl.Add("B15Y")
        sl.Add("B11Y")
        CopyTo(sl)

    End Sub

    ''' <summary>
    ''' Copy the "current" row to the items in the collection
    ''' </summary>
    ''' <param name="lst"></param>
    ''' <remarks></remarks>
    Private Sub CopyTo(ByVal lst As List(Of String))

        ' Does nothing when no cell is current, e.g. in an empty grid.
        If dgv.CurrentCell Is Nothing Then Exit Sub

        Dim sr As DataGridViewRow = _
                dgv.Rows(dgv.CurrentCell.RowIndex)
        Dim cr_Key As String = sr.Cells(dgvCols.CKey).Value.ToString
        Dim tr_Key As String

        For Each tr As DataGridViewRow In dgv.Rows

            'should not happen but we are in a loop
            'so just look at the next one.
            If tr.Cells(dgvCols.CKey).Value.ToString = cr_Key Then
                Continue For
            End If

            tr_Key = tr.Cells(dgvCols.CKey).Value.ToString
            If lst.Contains(tr_Key) Then
                tr.Cells(dgvCols.InitialQty).Value = sr.Cells(dgvCols.InitialQty).Value
                tr.Cells(dgvCols.Distribution).Value = sr.Cells(dgvCols.Distribution).Value
                tr.Cells(dgvCols.IncrementQty).Value = sr.Cells(dgvCols.IncrementQty).Value
                tr.Cells(dgvCols.MaxFPIII).Value = sr.Cells(dgvCols.MaxFPIII).Value
                tr.Cells(dgvCols.MaxQty).Value = sr.Cells(dgvCols.MaxQty).Value
                tr.Cells(dgvCols.MaxQtyOnCheck).Value = sr.Cells(dgvCols.MaxQtyOnCheck).Value
                tr.Cells(dgvCols.MaxRX).Value = sr.Cells(dgvCols.MaxRX).Value
                tr.Cells(dgvCols.MinQty).Value = sr.Cells(dgvCols.MinQty).Value
                tr.Cells(dgvCols.RetailPkgQty).Value = sr.Cells(dgvCols.RetailPkgQty).Value
            End If

        Next

    End Sub

    ''' <summary>
    ''' Closes the whole wizard with a Cancel result rather than going back one page.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        mParent.DialogResult = Windows.Forms.DialogResult.Cancel
        mParent.Close()

    End Sub

    ''' <summary>
    ''' Inactive rows cannot edit their quantity or distribution cells; IsActive itself stays
    ''' editable so the row can be turned back on.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit

        Try
            If Not CBool(dgv.Rows(e.RowIndex).Cells(dgvCols.IsActive).Value) Then
                Select Case e.ColumnIndex
                    Case dgv.Columns(dgvCols.MaxQty).Index, _
                    dgv.Columns(dgvCols.MaxRX).Index, _
                    dgv.Columns(dgvCols.MaxFPIII).Index, _
                    dgv.Columns(dgvCols.MaxQtyOnCheck).Index, _
                    dgv.Columns(dgvCols.IncrementQty).Index, _
                    dgv.Columns(dgvCols.RetailPkgQty).Index, _
                    dgv.Columns(dgvCols.MinQty).Index, _
                    dgv.Columns(dgvCols.InitialQty).Index, _
                    dgv.Columns(dgvCols.Distribution).Index
                        e.Cancel = True
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged

        Try
            ' Guards the column lookup below, which would fail with a null reference if the column
            ' were absent.
            If Not dgv.Columns.Contains(dgvCols.IsActive) Then
                Exit Sub
            End If

            Select Case e.ColumnIndex
                Case dgv.Columns(dgvCols.IsActive).Index
                    ' Repaints the row so CellFormatting can grey out or restore its quantity
                    ' cells for the new IsActive value.
                    dgv.InvalidateRow(e.RowIndex)
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

        Try
            Select Case e.ColumnIndex
                Case dgv.Columns(dgvCols.IsActive).Index
                    ' A checkbox click stays pending until the cell is left; committing it at once
                    ' makes CellValueChanged fire right away.
                    dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv.CellFormatting

        Try
            Select Case e.ColumnIndex
                ' The description column shows the label text on every row, whatever value the
                ' cell holds.
                Case dgv.Columns(dgvCols.FoodItemDesc).Index
                    e.FormattingApplied = True
                    e.Value = lblFoodItemDesc.Text
                Case dgv.Columns(dgvCols.MaxQty).Index, _
                dgv.Columns(dgvCols.MaxRX).Index, _
                dgv.Columns(dgvCols.MaxFPIII).Index, _
                dgv.Columns(dgvCols.MaxQtyOnCheck).Index, _
                dgv.Columns(dgvCols.IncrementQty).Index, _
                dgv.Columns(dgvCols.RetailPkgQty).Index, _
                dgv.Columns(dgvCols.MinQty).Index, _
                dgv.Columns(dgvCols.InitialQty).Index
                    ' Inactive rows display 0 on a grey background; only the displayed text
                    ' changes and the stored value is kept.
                    If Not CBool(dgv.Rows(e.RowIndex).Cells(dgvCols.IsActive).Value) Then
                        e.FormattingApplied = True
                        e.Value = 0.ToString
                        e.CellStyle.BackColor = Color.Gainsboro
                    End If
                Case dgv.Columns(dgvCols.Distribution).Index
                    If Not CBool(dgv.Rows(e.RowIndex).Cells(dgvCols.IsActive).Value) Then
                        e.FormattingApplied = True
                        e.CellStyle.BackColor = Color.Gainsboro
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgv_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.RowValidating

        Try
            ValidateRow(e)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgv_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgv.CellValidating

        Try
            ValidateCell(e)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Check against the base limit.
    ''' </summary>
    ''' <param name="dgr"></param>
    ''' <remarks></remarks>
    Private Sub FixRowAgainsBaseLimit(ByVal dgr As DataGridViewRow)

        Dim ck As String = dgr.Cells(dgvCols.CKey).Value.ToString
        Dim colNames() As String = _
                {dgvCols.MaxFPIII _
               , dgvCols.MaxQty _
               , dgvCols.MaxRX _
               , dgvCols.InitialQty}

        ' Rows without a base row have no limit to cap against.
        If Not mBaseCatRows.ContainsKey(ck) Then
            Exit Sub
        End If

        For Each colName As String In colNames
            ' A DBNull value is not Nothing, but its text is empty, so TryParse fails below and
            ' the cell is skipped.
            If IsNothing(dgr.Cells(colName).Value) Then
                Continue For
            End If
            Dim val As String = dgr.Cells(colName).Value.ToString
            Dim v As Decimal
            If Decimal.TryParse(val, v) Then
                Dim bl As Decimal = 0D
                'now fix the value if needed
                Select Case colName
                    Case dgvCols.MaxQty
                        bl = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(ck).MaxQty).FloorCent
                        If v > bl Then
                            dgr.Cells(colName).Value = bl
                        End If
                    Case dgvCols.MaxRX
                        bl = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(ck).MaxRX).FloorCent
                        If v > bl Then
                            dgr.Cells(colName).Value = bl
                        End If
                    Case dgvCols.MaxFPIII
                        bl = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(ck).MaxFPIII).FloorCent
                        If v > bl Then
                            dgr.Cells(colName).Value = bl
                        End If
                    Case dgvCols.InitialQty
                        bl = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(ck).InitialQty).FloorCent
                        If v > bl Then
                            dgr.Cells(colName).Value = bl
                        End If
                End Select
            End If
        Next

    End Sub


    ''' <summary>
    ''' Checks one edited cell: skipped before load and for read-only, Distribution and IsActive
    ''' cells; then the value must parse as a decimal from 0 to 999999.99, and MinQty, MaxQty, MaxRX
    ''' and MaxFPIII must respect the converted base limit. Other numeric columns get only the range
    ''' check.
    ''' </summary>
    Private Sub ValidateCell(ByRef e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)

        Try
            If Not mFormLoaded Then Exit Sub
            If dgv.Columns(e.ColumnIndex).ReadOnly Then Exit Sub
            If dgv.Columns(e.ColumnIndex).Name = dgvCols.Distribution Then Exit Sub

            Dim newVal As String = e.FormattedValue.ToString
            Dim bc As String = dgv.Rows(e.RowIndex).Cells(dgvCols.CKey).Value.ToString
            If bc Is Nothing Then Exit Sub
            If dgv.Columns(e.ColumnIndex).Name = dgvCols.IsActive Then Exit Sub

            'dec qty,max qty, max rx, max fpiii
            Dim v As Decimal = 0D
            If Not Decimal.TryParse(newVal, v) Then
                Dim n As String = dgv.Columns(e.ColumnIndex).HeaderText
                Dim s As String = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.Numeric).Replace("{Control Label}", n)
                MsgBox(s, vbExclamation, Me.Text)
                e.Cancel = True
                ' Keeps the rejected cell current so the user corrects it before moving on.
                dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                Exit Sub
            Else
                ' For example, 1000000 or -0.01 is rejected, while 0 and 999999.99 pass.
                If v < 0D OrElse v > 999999.99 Then
                    Dim n As String = dgv.Columns(e.ColumnIndex).HeaderText
                    Dim s As String = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.Numeric).Replace("{Control Label}", n)
                    MsgBox(s, vbExclamation, Me.Text)
                    e.Cancel = True
                    dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    Exit Sub
                End If
            End If

            ' {0} takes the column header and {1} the limit with up to two decimals, e.g. Max Qty
            ' and 5.5.
            Dim tf As String = "Unable to change to new value for {0}.  " _
                     + "This would violate the base category limit of {1:0.##}.  "
            Dim col As String = ""
            Dim bl As Decimal = 0D

            If mBaseCatRows.ContainsKey(bc) Then
                Select Case e.ColumnIndex
                    Case dgv.Columns(dgvCols.MinQty).Index
                        ' MinQty is a floor: the base value is not passed through FloorCent but
                        ' rounded to cents, e.g. a base minimum of 1.234 rounds to 1.23, so 1.22
                        ' is rejected and 1.23 accepted.
                        bl = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(bc).MinQty)
                        If v < Decimal.Round(bl, 2) Then
                            col = dgv.Columns(e.ColumnIndex).HeaderText
                        End If
                    Case dgv.Columns(dgvCols.MaxQty).Index
                        bl = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(bc).MaxQty).FloorCent
                        ' The maximum columns are ceilings; a new value above the converted base
                        ' limit is rejected.
                        If v > bl Then
                            col = dgv.Columns(e.ColumnIndex).HeaderText
                        End If
                    Case dgv.Columns(dgvCols.MaxRX).Index
                        bl = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(bc).MaxRX).FloorCent
                        If v > Decimal.Round(bl, 2) Then
                            col = dgv.Columns(e.ColumnIndex).HeaderText
                        End If
                    Case dgv.Columns(dgvCols.MaxFPIII).Index
                        bl = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(bc).MaxFPIII).FloorCent
                        If v > Decimal.Round(bl, 2) Then
                            col = dgv.Columns(e.ColumnIndex).HeaderText
                        End If
                End Select

                If col <> "" Then
                    MsgBox(String.Format(tf, col, bl), vbExclamation, Me.Text)
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                ' A row with no base limits row cannot be edited.
                MsgBox("You cannot add this row, there is no corresponding base limits row", vbExclamation, Me.Text)
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces DBNull quantities with 0, then checks the row's ordering and shows every failed
    ''' rule in one message; cancelling keeps focus on the row.
    ''' </summary>
    Private Sub ValidateRow(ByRef e As System.Windows.Forms.DataGridViewCellCancelEventArgs)

        Try
            If Not mFormLoaded Then Exit Sub
            If dgv.Rows.Count = 0 Then Exit Sub
            Dim mR As DataGridViewRow = dgv.Rows(e.RowIndex)
            ' Rows with fewer than eight cells are skipped.
            If mR.Cells.Count < 8 Then Exit Sub

            If IsDBNull(mR.Cells(dgvCols.InitialQty).Value) Then
                mR.Cells(dgvCols.InitialQty).Value = 0
            End If
            If IsDBNull(mR.Cells(dgvCols.MaxQty).Value) Then
                mR.Cells(dgvCols.MaxQty).Value = 0
            End If
            If IsDBNull(mR.Cells(dgvCols.MaxRX).Value) Then
                mR.Cells(dgvCols.MaxRX).Value = 0
            End If
            If IsDBNull(mR.Cells(dgvCols.MaxFPIII).Value) Then
                mR.Cells(dgvCols.MaxFPIII).Value = 0
            End If
            If IsDBNull(mR.Cells(dgvCols.MinQty).Value) Then
                mR.Cells(dgvCols.MinQty).Value = 0
            End If

            If IsDBNull(mR.Cells(dgvCols.MaxQtyOnCheck).Value) Then
                mR.Cells(dgvCols.MaxQtyOnCheck).Value = 0
            End If
            If IsDBNull(mR.Cells(dgvCols.RetailPkgQty).Value) Then
                mR.Cells(dgvCols.RetailPkgQty).Value = 0
            End If
            If IsDBNull(mR.Cells(dgvCols.IncrementQty).Value) Then
                mR.Cells(dgvCols.IncrementQty).Value = 0
            End If

            Dim msg As String = ""

            'min <= max fpiii and max
            If Decimal.Round(CDec(mR.Cells(dgvCols.MinQty).Value), 2) > Decimal.Round(CDec(mR.Cells(dgvCols.MaxQty).Value), 2) AndAlso _
               Decimal.Round(CDec(mR.Cells(dgvCols.MinQty).Value), 2) > Decimal.Round(CDec(mR.Cells(dgvCols.MaxFPIII).Value), 2) Then
                msg = msg + "Min Qty must be less than or equal to Max Qty or Max FPIII." & vbCrLf
            End If

            'init >= min
            If Decimal.Round(CDec(mR.Cells(dgvCols.InitialQty).Value), 2) < Decimal.Round(CDec(mR.Cells(dgvCols.MinQty).Value), 2) Then
                msg = msg + "Initial Qty must be greater than or equal to Min Qty." & vbCrLf
            End If

            'init <= max, max fpiii, max rx
            If Decimal.Round(CDec(mR.Cells(dgvCols.InitialQty).Value), 2) > Decimal.Round(CDec(mR.Cells(dgvCols.MaxQty).Value), 2) AndAlso _
            Decimal.Round(CDec(mR.Cells(dgvCols.InitialQty).Value), 2) > Decimal.Round(CDec(mR.Cells(dgvCols.MaxFPIII).Value), 2) AndAlso _
            Decimal.Round(CDec(mR.Cells(dgvCols.InitialQty).Value), 2) > Decimal.Round(CDec(mR.Cells(dgvCols.MaxRX).Value), 2) Then
                msg = msg + "Initial Qty must be less than or equal to Max Qty, Max FPIII or Max RX." & vbCrLf
            End If

            If msg <> "" Then
                msg = "There was a validation error for this row." + vbCrLf + vbCrLf + msg
                MsgBox(msg, , Me.Text)
                e.Cancel = True
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgv_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError

        Try
            ' Errors with no column, such as row-level ones, show no message.
            If e.ColumnIndex < 0 Then Exit Sub

            ' Binding and parse failures raise the same numeric-entry message as ValidateCell,
            ' naming the column header.
            Dim n As String = dgv.Columns(e.ColumnIndex).HeaderText
            Dim s As String = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.Numeric).Replace("{Control Label}", n)
            MsgBox(s, vbExclamation, Me.Text)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub tmrLoaded_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrLoaded.Tick

        Try
            ' Disables itself first so it marks the form loaded once; exceptions are swallowed.
            tmrLoaded.Enabled = False
            mFormLoaded = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub tcLimits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcLimits.SelectedIndexChanged

        ' Sets the help topic for the selected tab; a tab not listed here throws, and this handler
        ' does not catch it.
        Select Case tcLimits.SelectedTab.Name
            Case tbBase.Name
                HelpProvider1.SetHelpKeyword(Me, "401500")
            Case tbFoodItem.Name
                HelpProvider1.SetHelpKeyword(Me, "401400")
            Case tbRiskFactorAssociation.Name
                HelpProvider1.SetHelpKeyword(Me, "401600")
            Case Else
                Throw New Exception("Invalid help select case ")
        End Select

    End Sub

End Class
