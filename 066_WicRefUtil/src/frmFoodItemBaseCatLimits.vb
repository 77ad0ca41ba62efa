' Loads base food category limit rows for one category (or all, in the editable mode) from the
' food instrument service agent, binds them to the grid through a DataView and BindingSource, and
' lets the user filter, add, edit, deactivate, delete, export and save them. Lookup tables from
' the same dataset feed both the filter/add combo boxes and the grid's combo box columns, after
' each table gets an "<ALL>" row with ID "0" at position 0. The WIC status combo cascades into the
' age category, breastfeeding amount and multiples combos, whose values drive Search, btnAddRow
' and the bulk add, all keyed by C2Key. Cell and row validation check numeric ranges and
' cross-field rules and consult the food item limits (mFoodItemRows, mFLMCache) so a base limit
' cannot be deleted, deactivated or tightened past an existing item limit. Saving copies only
' changed rows into a fresh dataset, sends it, then accepts changes locally.
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.FoodInstruments.dsBASEFOODCATEGORYLIMITS
Imports WIC.ServiceAgents

Imports WIC.Common.ResourceManager
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Common.DataGridViewHelper
Imports WIC.FoodInstruments

Partial Public Class frmFoodItemBaseCatLimits

    Private mFormLoaded As Boolean
    ''' <summary>
    ''' Replaced in the Load handler by the service result; until then CategoryLimits returns this
    ''' instance's empty table.
    ''' </summary>
    Private mDS As dsBASEFOODCATEGORYLIMITS = New dsBASEFOODCATEGORYLIMITS
    Private mBFRequired As DataView
    Private Const CONFIRMDELETE_MSG As String = "Are you sure you want to delete this row?"

    ''' <summary>
    ''' Names used at once as grid column names, data column names and keys of the Search filter
    ''' dictionary, so a column renamed in the grid or dataset must be renamed here too.
    ''' </summary>
    Private Class dgvCols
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
        Public Shared C2Key As String = "C2Key"
    End Class

    ''' <summary>
    ''' True only through the category constructor; it makes Colorize do nothing and keeps the
    ''' Distribution column's drop-down arrow hidden.
    ''' </summary>
    Private mCategoryDisplay As Boolean = False
#Region "Constructors"

    ''' <summary>
    ''' Editable mode: the grid accepts edits, and with AutoGenerateColumns off only the designer's
    ''' columns appear. mCategoryToDisplay stays Nothing, and that Nothing is what the Load handler
    ''' passes to the service.
    ''' </summary>
    Public Sub New(ByVal MyIcon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' EditOnEnter opens the editor as soon as a cell gets focus, so CellBeginEdit and
        ' CellValidating run on every cell the user moves into.
        dgv.ReadOnly = False
        dgv.EditMode = DataGridViewEditMode.EditOnEnter
        dgv.AutoGenerateColumns = False

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = MyIcon
        ' The help file path is built from the application's base directory; pressing F1 on the
        ' form opens the topic given by the keyword below.
        Dim hp As New HelpProvider
        hp.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WicReferenceDataDistributor, WIC.Common.HelpIntegration.MainExecutableModeEnum.Online)
        hp.SetHelpNavigator(Me, HelpNavigator.TopicId)
        hp.SetHelpKeyword(Me, "401300")
        ' Runs here, before Load, so the inactive age list is ready when the Load handler builds
        ' the row filter.
        LoadInactiveAgeCats()

    End Sub


    ''' <summary>
    ''' Embedded mode for one category: the form has no border and TopLevel is False, so it can be
    ''' placed inside another control, and the grid fills its group box read-only. Removing the
    ''' context menu also removes the bulk add and Copy To commands.
    ''' </summary>
    Public Sub New(ByVal categoryToDisplay As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'always in read-only mode when supporting commodity editing
        dgv.ReadOnly = True
        dgv.EditMode = DataGridViewEditMode.EditOnEnter
        dgv.AutoGenerateColumns = False
        grpDGV.BringToFront()
        grpDGV.Dock = DockStyle.Fill
        MinimumSize = New Size(100, 100)

        ' Add any initialization after the InitializeComponent() call.
        mCategoryDisplay = True
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        TopLevel = False
        ' Passed to the service in the Load handler and to FoodLimitMaxCache, so only this
        ' category's limits are loaded and checked.
        mCategoryToDisplay = categoryToDisplay

        dgv.Height = grpDGV.Height - 25
        dgv.ContextMenuStrip = Nothing
        dgv.BringToFront()
        LoadInactiveAgeCats()

    End Sub

    Private mSkipAgeCatReset As Boolean = False
    Private mSkipAgeCatEvent As Boolean = False
    Private mLoadingForm As Boolean = True
    ''' <summary>
    ''' Quoted, comma-separated list of AgeWic values for inactive age categories, e.g. "'3B','4P'",
    ''' used inside a "not in" row filter; stays empty when no category is inactive.
    ''' </summary>
    Private mInactiveAgeCatWicIDs As String = ""

    ''' <summary>
    ''' Reads age categories from the local reference cache, keeps only those with IsActive False,
    ''' and appends each one's AgeCategoryId followed by its WicStatusCode. That is the same layout
    ''' as the AgeWic column, whose first character btnAddRow takes as AGECATEGORYID.
    ''' </summary>
    Private Sub LoadInactiveAgeCats()
        Dim lrd As New WIC.LocalCache.LocalReferenceData
        Dim acs As New WIC.Common.AgeCategories
        lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.AgeCategories, Mapping.AgeCategoryMapping.GetMappings(), acs, Nothing, True)
        Dim f As New DRALENIA.BPDS.DataAccess.Filters
        f.Add(New DRALENIA.BPDS.DataAccess.Filter("IsActive", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, False), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        acs = CType(acs.Search(f), WIC.Common.AgeCategories)
        For Each ac As WIC.Common.AgeCategory In acs
            ' Every entry is written with a trailing comma; the last one is cut off below so the
            ' list is a valid IN operand, e.g. "'3B','4P'," becomes "'3B','4P'".
            mInactiveAgeCatWicIDs &= "'" & ac.AgeCategoryId & ac.WicStatusCode & "',"
        Next
        If mInactiveAgeCatWicIDs.EndsWith(",") Then mInactiveAgeCatWicIDs = mInactiveAgeCatWicIDs.Substring(0, mInactiveAgeCatWicIDs.Length - 1)
    End Sub

    ''' <summary>
    ''' Order matters here. Data is loaded and the item limits are indexed first, then the lookup
    ''' tables get their &lt;ALL&gt; rows and changes are accepted. After that the filter combos and
    ''' the grid combo columns are bound, then the grid itself, and only then are formats, the
    ''' cache, the sort and the first search applied. An exception anywhere skips every later step.
    ''' </summary>
    Private Sub frmBaseFoodCatLimits_Load(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            dgv.KeyColumnName = "C2Key"
            ' mCategoryToDisplay is Nothing in the editable mode and a category value in the
            ' embedded mode.
            mDS = Instance.FoodInstrumentServiceAgent().GetBaseFoodCategoryLimits(mCategoryToDisplay)

            ' Indexes food item limits by C2Key. Dictionary.Add throws on a repeated key, which
            ' would end the Load handler in the Catch block with the grid unbound.
            For Each fi As dsBASEFOODCATEGORYLIMITS.FoodItemLimitsRow In mDS.FoodItemLimits
                mFoodItemRows.Add(fi.C2Key, fi)
            Next

            ' Gives every lookup table an "<ALL>" row with ID "0" at position 0. SetupComboBox
            ' then selects it by index 0, and SetupCbo's views filter it back out.
            AddAllToCBOs()

            ' Commits the <ALL> rows just inserted into the lookup tables so the dataset starts
            ' with no pending changes (before the combo boxes select their first item, which Mono
            ' would drop on the tables' change).
            mDS.AcceptChanges()
            ' Selecting index 0 in each combo picks <ALL>; the WIC status change handler then
            ' disables and clears the age category combo.
            SetupComboboxes()

            'setup grid so that cbos are correct and ready to go
            'work laterally, i.e. first do all cbos and then work
            'thru columns (I think this is the best way to do this)
            SetupGridPre()

            'Bind the grid to the data
            'should not give a sort it will sort in F.P. Order
            Dim dv As New DataView(mDS.BASEFOODCATEGORYLIMITS)

            ' With no inactive age categories the filter is left off entirely rather than given an
            ' empty IN list.
            If mInactiveAgeCatWicIDs <> "" Then
                dv.RowFilter = "AgeWic not in (" & mInactiveAgeCatWicIDs & ")"

            End If

            ' SaveGrid casts dgv.DataSource back to a BindingSource, so the grid has to be bound
            ' through one.
            Dim bs As New BindingSource()
            bs.DataSource = dv
            dgv.DataSource = bs

            'do the rest of the setup AFTER binding so that all columns are in place
            SetupGrid()

            ' Built only after binding and before any edit can reach ValidateCell, which reads it
            ' for every numeric change.
            mFLMCache = New FoodLimitMaxCache(mCategoryToDisplay)

            ' Sort keys in priority order: category, WIC status, breastfeeding amount, age,
            ' multiples.
            Dim l As New List(Of String)
            l.Add(dgvCols.BASEFOODCATEGORYID)
            l.Add(dgvCols.WICSTATUS)
            l.Add(dgvCols.BREASTFEEDINGAMOUNT)
            l.Add(dgvCols.AgeWic)
            l.Add(dgvCols.Multiples)
            dgv.Sort(New SortableDatagridvew.RowDisplayTextComparer(l))


            ' Applies the initial filter: every combo is at <ALL>, so only the IsActive=True
            ' condition from the checked rbActive is used, and inactive rows start hidden.
            btnSearch_Click(Nothing, Nothing)


            If dgv.RowCount > 0 Then
                dgv.Focus()
            End If



        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            mLoadingForm = False

        End Try

    End Sub

    ''' <summary>
    ''' Asks to save only when the form closes with DialogResult Cancel and the limits table has
    ''' pending changes. Any pending cell edit is committed first so that it counts as a change.
    ''' </summary>
    Private Sub frmFoodItemBaseCatLimits_FormClosing(ByVal sender As Object, _
         ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                If Not dgv.CurrentCell Is Nothing AndAlso dgv.IsCurrentRowDirty Then
                    Dim r As Boolean = dgv.EndEdit(DataGridViewDataErrorContexts.Commit)
                End If
                If Not IsNothing(mDS.BASEFOODCATEGORYLIMITS.GetChanges) Then
                    ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, the Yes/No/Cancel style. Yes
                    ' saves, Cancel keeps the form open, and No falls to Case Else and closes
                    ' without saving.
                    Select Case MsgBox("Do you want to save your changes?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Text)
                        Case MsgBoxResult.Yes
                            Cursor = Cursors.WaitCursor
                            ' btnSave_Click reports a failed save; the changes it leaves keep the
                            ' form open.
                            btnSave_Click(Nothing, Nothing)
                            ' A successful save ends in AcceptChanges, so GetChanges returns
                            ' Nothing and the form closes.
                            e.Cancel = mDS.BASEFOODCATEGORYLIMITS.GetChanges IsNot Nothing
                        Case MsgBoxResult.Cancel
                            e.Cancel = True
                        Case Else

                    End Select
                End If
            End If
        Catch ex As Exception
            ' Any exception while deciding keeps the form open, so pending changes are not lost
            ' silently.
            e.Cancel = True
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


#End Region

#Region "Properties"
    ''' <summary>
    ''' Exposes the live table, including rows with pending, unsaved changes.
    ''' </summary>
    Public ReadOnly Property CategoryLimits() As BASEFOODCATEGORYLIMITSDataTable
        Get
            Return mDS.BASEFOODCATEGORYLIMITS
        End Get
    End Property

#End Region

#Region "Setup Stuff"
    ''' <summary>
    ''' Rebinds the five filter/add combos and selects their &lt;ALL&gt; rows, which resets every
    ''' filter. The age category combo is not bound here; it gets its list from the WIC status
    ''' cascade. btnClear calls this too.
    ''' </summary>
    Private Sub SetupComboboxes()
        SetupComboBox(cboBaseFoodCategory, mDS.FoodCategories())
        SetupComboBox(cboMultiples, mDS.Multiples())
        SetupComboBox(cboWICStatus, mDS.WicStatuses())
        SetupComboBox(cboDistribution, mDS.Distributions)
        mBFRequired = New DataView(mDS.BreastFeedingAmounts, "ID <> '4'", "ID", DataViewRowState.CurrentRows)

        ' The Active radio button makes Search filter on IsActive=True.
        rbActive.Checked = True
    End Sub

    ''' <summary>
    ''' Every lookup table has an ID column for the value and a Description column for the text.
    ''' Index 0 is the &lt;ALL&gt; row inserted by AddAllToCBOs.
    ''' </summary>
    Private Sub SetupComboBox(ByVal cbo As ComboBox, ByVal dt As DataTable)
        cbo.ValueMember = "ID"
        cbo.DisplayMember = "Description"
        cbo.DataSource = dt
        cbo.Enabled = True
        cbo.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Binds each grid combo column to the lookup table with the matching name, compared in lower
    ''' case, before the grid is bound, so stored IDs find their descriptions. A table with no case
    ''' here binds nothing, and a column name missing from the grid makes the CType cast in SetupCbo
    ''' throw.
    ''' </summary>
    Private Sub SetupGridPre()
        For Each dt As DataTable In mDS.Tables

            Select Case dt.TableName.ToLower
                Case "foodcategories"

                    SetupCbo(dt, "BASEFOODCATEGORYID")

                Case "wicstatuses"

                    SetupCbo(dt, "WICSTATUS")

                Case "agecategories"
                    SetupCbo(dt, "AgeWic")

                Case "breastfeedingamounts"
                    SetupCbo(dt, "BREASTFEEDINGAMOUNT")

                Case "multiples"
                    SetupCbo(dt, "Multiples")

                Case "distributions"
                    ' Only Distribution can show its drop-down arrow, and only in the editable
                    ' mode; every other combo column displays its description without an arrow.
                    SetupCbo(dt, "Distribution", Not mCategoryDisplay)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Inserts {"0", "&lt;ALL&gt;"} at position 0 in every table whose first column is named ID.
    ''' ItemArray fills the first two columns, and any further columns keep their defaults. Other
    ''' tables, such as the limits table, are left unchanged.
    ''' </summary>
    Private Sub AddAllToCBOs()
        Dim lookupValues As String() = {"0", "<ALL>"}
        For Each dt As DataTable In mDS.Tables

            If (dt.Columns(0).ColumnName = "ID") Then
                Dim newrow As DataRow = dt.NewRow
                newrow.ItemArray = lookupValues
                dt.Rows.InsertAt(newrow, 0)
            End If

        Next

    End Sub

    ''' <summary>
    ''' The view leaves out the &lt;ALL&gt; row (ID "0") and sorts by Description, so a grid cell
    ''' can never show &lt;ALL&gt;.
    ''' </summary>
    Private Sub SetupCbo(ByVal dt As DataTable, ByVal name As String, Optional ByVal WithDropDownArrow As Boolean = False)
        Dim dgvCbo As DataGridViewComboBoxColumn
        dgvCbo = CType(dgv.Columns(name), DataGridViewComboBoxColumn)
        dgvCbo.DisplayMember = "Description"
        dgvCbo.ValueMember = "ID"


        Dim dv As DataView = New DataView(dt, "ID <> '0' ", "Description", DataViewRowState.CurrentRows)
        dgvCbo.DataSource = dv
        If WithDropDownArrow = False Then dgvCbo.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
    End Sub

    ''' <summary>
    ''' Runs after binding so the bound columns' ValueType is known. Read-only columns are painted
    ''' grey, and decimal columns use "0.##", e.g. 2.50 shows as "2.5" and 3.00 as "3".
    ''' </summary>
    Private Sub SetupGrid()

        For Each c As DataGridViewColumn In dgv.Columns
            If c.ReadOnly = True Then
                c.DefaultCellStyle.BackColor = Color.Gainsboro
            End If
            If Not c.ValueType Is Nothing Then
                If c.ValueType.Name = GetType(System.Decimal).Name Then
                    c.DefaultCellStyle.Format = "0.##"
                End If
            End If

        Next
        DataGridViewHelper.modDataGridViewHelper.AutoAlign(dgv)

    End Sub


#End Region

#Region "ComboBox Values Changed"

    ''' <summary>
    ''' Cascades the WIC status choice into the age category, breastfeeding amount and multiples
    ''' combos. The breastfeeding and multiples cascades run in both branches, so those combos
    ''' always match the chosen status.
    ''' </summary>
    Private Sub cboWICStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWICStatus.SelectedIndexChanged
        Try
            ' SelectedValue is Nothing while the combo is being rebound, for example during
            ' SetupComboBox before a row is selected.
            If cboWICStatus.SelectedValue Is Nothing Then Exit Sub
            Dim wicstatus As String = cboWICStatus.SelectedValue.ToString
            ' Index 0 is <ALL>, whose value "0" the cascades treat as "no status", leaving all
            ' their choices open.
            If cboWICStatus.SelectedIndex <= 0 Then

                cboAgeCategory.Enabled = False
                cboAgeCategory.DataSource = Nothing

                CascadeMom(wicstatus)
                CascadeBF(wicstatus)
            Else
                ' Keeps the <ALL> row plus the active age categories whose ID ends with the status
                ' code; status P, for example, keeps "1P" and "2P" but not "1B".
                Dim dv As DataView = New DataView(mDS.AgeCategories, "ID = '0' or (ID like '%" & wicstatus & "' AND IsActive=True) ", "Description", DataViewRowState.CurrentRows)

                ' Clearing DataSource first drops the old list before the new view is bound.
                cboAgeCategory.DataSource = Nothing
                cboAgeCategory.DataSource = dv
                cboAgeCategory.ValueMember = "ID"
                cboAgeCategory.DisplayMember = "Description"
                cboAgeCategory.Enabled = True
                CascadeBF(wicstatus)
                CascadeMom(wicstatus)
                CboAutoSelect(cboAgeCategory)

            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            mSkipAgeCatEvent = False
        End Try
    End Sub

    ''' <summary>
    ''' Narrows the multiples combo by WIC status. "0" keeps every row; "B" and "P" keep "0"
    ''' (&lt;ALL&gt;), "Y" and "N"; any other status keeps only "X" and disables the combo.
    ''' </summary>
    Private Sub CascadeMom(ByVal wicstatus As String)

        Dim fprefix As String = ""
        Select Case wicstatus
            Case "0"
                cboMultiples.Enabled = True
                If cboMultiples.Items.Count > 0 Then
                    cboMultiples.SelectedIndex = 0
                End If
            Case "B", "P"
                cboMultiples.Enabled = True
                If cboMultiples.Items.Count > 0 Then
                    cboMultiples.SelectedIndex = 0
                End If
                fprefix = "'0','Y','N'"
            Case Else
                cboMultiples.Enabled = False
                fprefix = "'X'"


        End Select
        Dim dv As DataView
        If fprefix = "" Then
            dv = New DataView(mDS.Multiples, "", "ID", DataViewRowState.CurrentRows)
        Else
            dv = New DataView(mDS.Multiples, "ID in (" & fprefix & ") ", "ID", DataViewRowState.CurrentRows)
        End If
        cboMultiples.DataSource = Nothing
        cboMultiples.DataSource = dv
        cboMultiples.ValueMember = "ID"
        cboMultiples.DisplayMember = "Description"
        ' The view is sorted by ID, so index 0 is "0" (<ALL>) when it is present, and otherwise
        ' "X" as the only row.
        cboMultiples.SelectedIndex = 0
        CboAutoSelect(cboMultiples)
    End Sub

    ''' <summary>
    ''' Narrows the breastfeeding amount combo by WIC status. "0", "I" and "P" keep every row, "B"
    ''' drops ID "4", and any other status keeps only ID "4" and disables the combo.
    ''' </summary>
    Private Sub CascadeBF(ByVal WicStatus As String)
        Dim dv As DataView
        Dim fprefix As String = ""
        Select Case WicStatus
            Case "0", "I", "P"
                dv = New DataView(mDS.BreastFeedingAmounts, "", "ID", DataViewRowState.CurrentRows)
                cboBFAmt.Enabled = True
            Case "B"
                dv = New DataView(mDS.BreastFeedingAmounts, "not ID in ('4') ", "ID", DataViewRowState.CurrentRows)
                cboBFAmt.Enabled = True
            Case Else
                dv = New DataView(mDS.BreastFeedingAmounts, "ID ='4'  ", "ID", DataViewRowState.CurrentRows)
                cboBFAmt.Enabled = False


        End Select
        cboBFAmt.DataSource = Nothing
        If Not dv Is Nothing Then
            cboBFAmt.DataSource = dv
            cboBFAmt.ValueMember = "ID"
            cboBFAmt.DisplayMember = "Description"
            ' Sorted by ID, so index 0 is the <ALL> row wherever it survives the filter.
            cboBFAmt.SelectedIndex = 0
            CboAutoSelect(cboBFAmt)
        End If
    End Sub

    ''' <summary>
    ''' When a view holds exactly two entries and the underlying table's first row is &lt;ALL&gt;
    ''' (ID "0"), the one real entry is selected. For example, status B with one active age category
    ''' leaves &lt;ALL&gt; and that category, so the category is picked. The check reads the table,
    ''' not the view.
    ''' </summary>
    Private Sub CboAutoSelect(ByVal cbo As ComboBox)
        If cbo.DataSource Is Nothing Then
            Exit Sub
        End If
        Dim dv As DataView = CType(cbo.DataSource, DataView)
        If dv.Count = 2 Then
            If dv.Table.Rows(0).Item(0).ToString = "0" Then
                cbo.SelectedIndex = 1
            End If
        End If

    End Sub

#End Region

#Region "DataGridView Events"

#Region "form events"

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            ' Resets the combos and the Active choice but does not search again; the grid keeps
            ' its current filter until Search is clicked.
            SetupComboboxes()

        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a new active row from the five key combos and the Distribution combo. Quantities start
    ''' at 0 and IncrementQty at 1, and C2Key is built from the key parts. Invalid selections and
    ''' existing key combinations are rejected first.
    ''' </summary>
    Private Sub btnAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRow.Click
        Try
            If ValidToAddRowFromComboBoxes() = False Then Exit Sub
            Dim pk As String


            If ComboBoxComboIsInGrid() Then
                ' During the bulk add the duplicate message is suppressed, so combinations that
                ' already exist are skipped silently.
                If Not mAutomatedRowAdd Then
                    pk = "A record already exists for:" & ControlChars.NewLine & _
                        ControlChars.NewLine

                    pk &= "Base Food Category   " & ControlChars.Tab & cboBaseFoodCategory.Text & ControlChars.NewLine
                    pk &= "WIC Status                     " & ControlChars.Tab & cboWICStatus.Text & ControlChars.NewLine
                    pk &= "Breastfeeding Amount" & ControlChars.Tab & cboBFAmt.Text & ControlChars.NewLine
                    pk &= "Age Category                " & ControlChars.Tab & cboAgeCategory.Text & ControlChars.NewLine
                    pk &= "Is Mother of Multiples " & ControlChars.Tab & cboMultiples.Text & ControlChars.NewLine & ControlChars.NewLine
                    pk &= "Please check your criteria and try again."

                    MsgBox(pk, MsgBoxStyle.Exclamation, Text)
                End If

                Exit Sub
            End If

            Dim drbfc As dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSRow = mDS.BASEFOODCATEGORYLIMITS.NewBASEFOODCATEGORYLIMITSRow


            drbfc.IsActive = True
            ' Age values are the age ID followed by the WIC status, so "2P" gives AGECATEGORYID
            ' "2" and AgeWic "2P".
            drbfc.AGECATEGORYID = cboAgeCategory.SelectedValue.ToString.Substring(0, 1)
            drbfc.AgeWic = cboAgeCategory.SelectedValue.ToString
            drbfc.BASEFOODCATEGORYID = cboBaseFoodCategory.SelectedValue.ToString
            drbfc.BREASTFEEDINGAMOUNT = cboBFAmt.SelectedValue.ToString
            drbfc.Distribution = cboDistribution.SelectedValue.ToString
            drbfc.InitialQty = 0
            drbfc.MaxFPIII = 0
            drbfc.MaxQtyOnCheck = 0
            drbfc.IncrementQty = 1
            drbfc.MaxQty = 0
            drbfc.MaxRX = 0
            drbfc.MinQty = 0
            drbfc.RetailPkgQty = 0
            ' <ALL>, or no selection when the combo is disabled or unbound, is stored as "X".
            If cboMultiples.SelectedValue Is Nothing OrElse cboMultiples.Text.ToUpper.Contains("ALL") Then
                drbfc.Multiples = "X"
            Else
                drbfc.Multiples = cboMultiples.SelectedValue.ToString
            End If


            drbfc.WICSTATUS = cboWICStatus.SelectedValue.ToString
            ' For example, category A, status P, age 1, amount 2 and multiples N give "AP12N".
            ' dgv_SelectionChanged and CopyTo drop the first character, the category, before
            ' calling mFoodPackageName.GetDesc.
            drbfc.C2Key = drbfc.BASEFOODCATEGORYID & drbfc.WICSTATUS & drbfc.AGECATEGORYID & drbfc.BREASTFEEDINGAMOUNT & drbfc.Multiples
            ' Rows.Add places the row in the bound view at once, so the matching grid row exists
            ' when ColorRow searches for it.
            mDS.BASEFOODCATEGORYLIMITS.Rows.Add(drbfc)
            ColorRow(drbfc, Color.LightGreen)
        Catch ex As Exception
            HandleException(ex, Text)

        End Try
    End Sub
    ''' <summary>
    ''' Deletes the current row after confirmation, unless a food item limit uses its C2Key;
    ''' CategoryHasFoodItemLimits shows its own message in that case.
    ''' </summary>
    Private Sub btnDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRow.Click
        Try
            Dim mr As MsgBoxResult
            If dgv.CurrentRow Is Nothing Then
                MsgBox("Please select a row.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            If Not (dgv.CurrentRow.Cells(dgvCols.C2Key).Value Is Nothing) AndAlso CategoryHasFoodItemLimits(dgv.CurrentRow.Cells(dgvCols.C2Key).Value.ToString) Then Exit Sub
            If Not (dgv.CurrentRow Is Nothing) Then
                mr = MsgBox(CONFIRMDELETE_MSG, MsgBoxStyle.YesNo, Me.Text)
                If mr = MsgBoxResult.Yes Then
                    ' The bound data row is deleted, as the .NET Framework's Remove of a bound row does (Mono's takes the
                    ' grid's row alone), so the deletion is sent on the next save; its cell's edit ends first (Mono's editor
                    ' stayed on the row that took the deleted row's place and wrote its value there).
                    Dim deleted As DataRowView = CType(dgv.CurrentRow.DataBoundItem, DataRowView)
                    dgv.CurrentCell = Nothing
                    deleted.Delete()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid as shown to an .xlsx file chosen by the user. The empty arrays mark no
    ''' column as hidden or numeric for the converter.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim saveFileDialog1 As New System.Windows.Forms.SaveFileDialog
            saveFileDialog1.Filter = "Excel files (*.xlsx)|*.xlsx"

            If saveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Dim fName As String = saveFileDialog1.FileName
                Dim hiddenColsArray As Integer() = {}
                Dim numericColsArray As String() = {}
                Dim dsExcelConverter As New WIC.Windows.Common.DatasetExcelConversion
                dsExcelConverter.DefaultAllFormatsToText = False
                dsExcelConverter.ConvertDgvToFile(dgv, numericColsArray, hiddenColsArray, fName, False, True)
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' If SaveGrid throws, the success message is skipped and the changes stay pending; FormClosing
    ''' relies on that to keep the form open after a failed save.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Cursor = Cursors.WaitCursor
            SaveGrid()
            MsgBox("Changes saved.", MsgBoxStyle.Information, Text)
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds a column-to-value filter from every combo that is not at &lt;ALL&gt; and passes it to
    ''' the grid. The age filter uses only the age ID character against AGECATEGORYID, so it narrows
    ''' the rows together with the WIC status filter. IsActive is added only when one of the two
    ''' radio buttons is checked; otherwise active and inactive rows both show.
    ''' </summary>
    Private Sub Search()
        Dim Filters As New Dictionary(Of String, Object)
        If cboBaseFoodCategory.SelectedValue.ToString <> "0" Then
            Filters.Add(dgvCols.BASEFOODCATEGORYID, cboBaseFoodCategory.SelectedValue)
        End If
        If cboBFAmt.SelectedValue.ToString <> "0" Then
            Filters.Add(dgvCols.BREASTFEEDINGAMOUNT, cboBFAmt.SelectedValue)
        End If
        If cboWICStatus.SelectedValue.ToString <> "0" Then
            Filters.Add(dgvCols.WICSTATUS, cboWICStatus.SelectedValue)
        End If
        ' The age combo has no SelectedValue when the status is <ALL>, because its DataSource was
        ' cleared.
        If Not (cboAgeCategory.SelectedValue Is Nothing) AndAlso (cboAgeCategory.SelectedValue.ToString <> "0") Then
            Filters.Add(dgvCols.AGECATEGORYID, cboAgeCategory.SelectedValue.ToString.Substring(0, 1))
        End If
        If cboDistribution.SelectedValue.ToString <> "0" Then
            Filters.Add(dgvCols.Distribution, cboDistribution.SelectedValue)
        End If
        ' A disabled multiples combo, which holds only "X", adds no condition.
        If cboMultiples.Enabled AndAlso cboMultiples.SelectedValue.ToString <> "0" Then
            Filters.Add(dgvCols.Multiples, cboMultiples.SelectedValue)
        End If
        Dim t As Boolean = True
        If t = rbActive.Checked Then
            Filters.Add(dgvCols.IsActive, True)
        ElseIf t = rbInactive.Checked Then
            Filters.Add(dgvCols.IsActive, False)

        End If
        dgv.FilterGrid(Filters)

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Search()
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub


    Private Sub dgv_CellValidating(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgv.CellValidating
        Try
            ValidateCell(e)
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private Sub dgv_RowValidating(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.RowValidating
        Try
            ValidateRow(e)
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub


    ''' <summary>
    ''' Replaces the grid's default data error dialog with the resource message, naming the column
    ''' header. Errors with no column index are ignored.
    ''' </summary>
    Private Sub dgv_DataError(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError
        Dim faultyColumnName As String
        Dim errorMsg As String
        Try
            If e.ColumnIndex < 0 Then Exit Sub


            faultyColumnName = dgv.Columns(e.ColumnIndex).HeaderText
            errorMsg = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.CommodityFileReferenceDataEditText_DataTypeError).Replace("{Control Label}", faultyColumnName)
            MsgBox(errorMsg, MsgBoxStyle.Exclamation, Text)
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private mFoodPackageName As New FoodPackageName
    ''' <summary>
    ''' Shows, in lblFoodPackage, the text mFoodPackageName.GetDesc returns for the current row's
    ''' key without its category character.
    ''' </summary>
    Private Sub dgv_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.SelectionChanged
        Try
            If dgv.RowCount = 0 Then Exit Sub
            If dgv.CurrentCellAddress.X < 0 OrElse dgv.CurrentCellAddress.Y < 0 Then Exit Sub
            If dgv.CurrentCell Is Nothing Then Exit Sub
            ' Rows with seven or fewer cells are skipped before any key is read.
            If dgv.Rows(dgv.CurrentCellAddress.Y).Cells.Count <= 7 Then Exit Sub
            Dim sFP As String
            Dim Key As String
            ' Any exception in this handler is swallowed, so the label keeps its previous text.
            Key = dgv.Rows(dgv.CurrentCellAddress.Y).Cells(dgvCols.C2Key).Value.ToString

            sFP = ""
            sFP = mFoodPackageName.GetDesc(Key.Substring(1))
            Me.lblFoodPackage.Text = "Food Package " & sFP

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sorting rearranges the rows, so the row-state colours are painted again.
    ''' </summary>
    Private Sub dgv_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.Sorted
        Try
            Colorize()
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' The path for the Delete key: it uses the same item-limit check and confirmation as
    ''' btnDeleteRow, and cancelling the event keeps the row.
    ''' </summary>
    Private Sub dgvBaseFoodCategory_UserDeletingRow(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgv.UserDeletingRow
        Dim r As MsgBoxResult
        Try
            If Not (e.Row.Cells(dgvCols.C2Key).Value Is Nothing) AndAlso CategoryHasFoodItemLimits(e.Row.Cells(dgvCols.C2Key).Value.ToString) Then
                e.Cancel = True
                Exit Sub
            End If
            r = MsgBox(CONFIRMDELETE_MSG, MsgBoxStyle.YesNo, Me.Text)
            If r = MsgBoxResult.No Then
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

#End Region

#Region "subs"
    ''' <summary>
    ''' Built in the Load handler for the displayed category. GetMaxMin(key) returns Nothing when no
    ''' item limit exists for that key; otherwise its MinQty, MaxQty, MaxRX and MaxFPIII bound what
    ''' this base row may be changed to.
    ''' </summary>
    Private mFLMCache As FoodLimitMaxCache
    ''' <summary>
    ''' If mother of multiples is chosen (cboMOM value N and Y), 
    ''' then there is no validation between the MOM records. 
    ''' (i.e. there is no validation between the 2 breastfeeding 0 records)
    ''' </summary>
    Private Sub ValidateCell(ByRef e As DataGridViewCellValidatingEventArgs)
        Try
            ' Cells locked by IsCellEditable (quantities and Distribution on inactive rows),
            ' read-only columns and Distribution itself pass without checks.
            If Not IsCellEditable(e.RowIndex, e.ColumnIndex) Then
                Exit Sub
            End If
            If dgv.Columns(e.ColumnIndex).ReadOnly Then Exit Sub
            Dim columnName As String = dgv.Columns(e.ColumnIndex).Name
            If columnName = dgvCols.Distribution Then Exit Sub

            Dim valueEntered As String = e.FormattedValue.ToString
            ' Unticking IsActive is refused while any food item limit uses this row's C2Key. The
            ' cell is forced back to True both before and after CancelEdit so the ticked value
            ' survives the cancelled edit.
            If columnName = dgvCols.IsActive Then
                If Not CBool(valueEntered) Then

                    Dim activeKey As String = dgv.Rows(e.RowIndex).Cells(dgvCols.C2Key).Value.ToString

                    If mFoodItemRows.ContainsKey(activeKey) Then
                        Dim msg As String = "Unable to deactivate base limit.  There is at least one food limit for this category."
                        MsgBox(msg, MsgBoxStyle.OkOnly, Text)
                        dgv.Rows(e.RowIndex).Cells(dgvCols.IsActive).Value = True
                        e.Cancel = True
                        dgv.CancelEdit()
                        dgv.Rows(e.RowIndex).Cells(dgvCols.IsActive).Value = True
                        Exit Sub
                    End If
                End If
                Exit Sub
            End If

            Dim Key As String = dgv.Rows(e.RowIndex).Cells(dgvCols.C2Key).Value.ToString

            Dim s As String = ""
            Dim n As Decimal
            ' A non-numeric value, e.g. "abc", cancels the edit and keeps focus in the cell.
            If Decimal.TryParse(valueEntered, n) = False Then

                Dim controlLabel As String = dgv.Columns(e.ColumnIndex).HeaderText
                Dim errorMsg As String = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.CommodityFileReferenceDataEditText_DataTypeError).Replace("{Control Label}", controlLabel)
                MsgBox(errorMsg, MsgBoxStyle.Exclamation, Me.Text)

                dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                dgv.CancelEdit()
                e.Cancel = True
                Exit Sub
            End If
            ' Allowed range is 0 to 999999.99 inclusive, so "-1" and "1000000" are rejected with
            ' the same message as non-numeric text.
            If n < 0 OrElse n > 999999.99 Then
                Dim controlLabel As String = dgv.Columns(e.ColumnIndex).HeaderText
                Dim errorMsg As String = ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.CommodityFileReferenceDataEditText_DataTypeError).Replace("{Control Label}", controlLabel)
                MsgBox(errorMsg, MsgBoxStyle.Exclamation, Me.Text)
                dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                dgv.CancelEdit()
                e.Cancel = True
                Exit Sub
            End If
            Dim basemsg As String = "Unable to change to new value for "
            Dim endmsg As String = ".  There is at least one existing food item limit that would violate this category limit.  "
            ' Runs only when item limits exist for this key. A base minimum may not rise above the
            ' items' minimum, and a base maximum may not fall below the items' maximum. For
            ' example, with an item MaxQty of 4, entering 3 is refused and the cell is set back to
            ' 4.
            Select Case True
                Case Not (mFLMCache.GetMaxMin(Key) Is Nothing)
                    Select Case e.ColumnIndex
                        Case dgv.Columns(dgvCols.MinQty).Index
                            If n > mFLMCache.GetMaxMin(Key).MinQty Then
                                s = "Minimum Quantity"
                                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = mFLMCache.GetMaxMin(Key).MinQty
                            End If
                        Case dgv.Columns(dgvCols.MaxQty).Index
                            If n < mFLMCache.GetMaxMin(Key).MaxQty Then
                                s = "Maximum Quantity"
                                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = mFLMCache.GetMaxMin(Key).MaxQty
                            End If
                        Case dgv.Columns(dgvCols.MaxRX).Index
                            If n < mFLMCache.GetMaxMin(Key).MaxRX Then
                                s = "Maximum Quantity with Prescription"
                                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = mFLMCache.GetMaxMin(Key).MaxRX
                            End If
                        Case dgv.Columns(dgvCols.MaxFPIII).Index
                            If n < mFLMCache.GetMaxMin(Key).MaxFPIII Then
                                s = "Maximum Quantity Food Package III"
                                dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = mFLMCache.GetMaxMin(Key).MaxFPIII
                            End If
                    End Select
                    If s <> "" Then
                        MsgBox(basemsg & s & endmsg, MsgBoxStyle.Exclamation, Text)
                        e.Cancel = True
                    End If
            End Select

        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the user leaves a row. Empty quantity cells become 0 first so the CDec calls below
    ''' cannot fail on DBNull. Comparisons are made after rounding to two decimals, and any failure
    ''' keeps the user on the row.
    ''' </summary>
    Private Sub ValidateRow(ByRef e As DataGridViewCellCancelEventArgs)
        Try
            If dgv.Rows.Count = 0 Then Exit Sub
            Dim DGR As DataGridViewRow = dgv.Rows(e.RowIndex)
            ' Rows with fewer than eight cells are left unchecked.
            If DGR.Cells.Count < 8 Then Exit Sub
            If IsDBNull(DGR.Cells(dgvCols.InitialQty).Value) Then DGR.Cells(dgvCols.InitialQty).Value = 0
            If IsDBNull(DGR.Cells(dgvCols.MaxQty).Value) Then DGR.Cells(dgvCols.MaxQty).Value = 0
            If IsDBNull(DGR.Cells(dgvCols.MaxRX).Value) Then DGR.Cells(dgvCols.MaxRX).Value = 0
            If IsDBNull(DGR.Cells(dgvCols.MaxFPIII).Value) Then DGR.Cells(dgvCols.MaxFPIII).Value = 0
            If IsDBNull(DGR.Cells(dgvCols.MinQty).Value) Then DGR.Cells(dgvCols.MinQty).Value = 0
            If IsDBNull(DGR.Cells(dgvCols.MaxQtyOnCheck).Value) Then DGR.Cells(dgvCols.MaxQtyOnCheck).Value = 0
            If IsDBNull(DGR.Cells(dgvCols.RetailPkgQty).Value) Then DGR.Cells(dgvCols.RetailPkgQty).Value = 0
            If IsDBNull(DGR.Cells(dgvCols.IncrementQty).Value) Then DGR.Cells(dgvCols.IncrementQty).Value = 0
            Dim err As String = ""
            ' Min passes if it is at or below either Max or MaxFPIII. With Min 3, Max 2 and
            ' MaxFPIII 4 it passes; with Min 5 it fails.
            If Math.Round(CDec(DGR.Cells(dgvCols.MinQty).Value), 2) > Math.Round(CDec(DGR.Cells(dgvCols.MaxQty).Value), 2) AndAlso Math.Round(CDec(DGR.Cells(dgvCols.MinQty).Value), 2) > Math.Round(CDec(DGR.Cells(dgvCols.MaxFPIII).Value), 2) Then
                err &= "Min Qty must be less than or equal to Max Qty or Max FPIII." & vbCrLf
            End If
            If Math.Round(CDec(DGR.Cells(dgvCols.InitialQty).Value), 2) < Math.Round(CDec(DGR.Cells(dgvCols.MinQty).Value), 2) Then
                err &= "Initial Qty must be greater than or equal to Min Qty." & vbCrLf
            End If
            ' Initial fails only when it exceeds all three maxima. With Max 2, MaxFPIII 2 and
            ' MaxRX 6, an Initial of 5 passes.
            If Math.Round(CDec(DGR.Cells(dgvCols.InitialQty).Value), 2) > Math.Round(CDec(DGR.Cells(dgvCols.MaxQty).Value), 2) AndAlso Math.Round(CDec(DGR.Cells(dgvCols.InitialQty).Value), 2) > Math.Round(CDec(DGR.Cells(dgvCols.MaxFPIII).Value), 2) AndAlso Math.Round(CDec(DGR.Cells(dgvCols.InitialQty).Value), 2) > Math.Round(CDec(DGR.Cells(dgvCols.MaxRX).Value), 2) Then
                err &= "Initial Qty must be less than or equal to Max Qty, Max FPIII or Max RX." & vbCrLf
            End If

            If err <> "" Then
                err = "There was a validation error for this row." & vbCrLf & vbCrLf & err
                MsgBox(err, MsgBoxStyle.OkOnly, Text)
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex, Text)

        End Try
    End Sub

    ''' <summary>
    ''' Colours only the editable value cells; the key columns keep their own style.
    ''' </summary>
    Private Sub ColorRow(ByVal DGR As DataGridViewRow, ByVal C As System.Drawing.Color)

        DGR.Cells(dgvCols.InitialQty).Style.BackColor = C
        DGR.Cells(dgvCols.MinQty).Style.BackColor = C
        DGR.Cells(dgvCols.MaxQty).Style.BackColor = C
        DGR.Cells(dgvCols.MaxRX).Style.BackColor = C
        DGR.Cells(dgvCols.MaxFPIII).Style.BackColor = C
        DGR.Cells(dgvCols.MaxQtyOnCheck).Style.BackColor = C
        DGR.Cells(dgvCols.IncrementQty).Style.BackColor = C
        DGR.Cells(dgvCols.RetailPkgQty).Style.BackColor = C
        DGR.Cells(dgvCols.Distribution).Style.BackColor = C
        DGR.Cells(dgvCols.IsActive).Style.BackColor = C
    End Sub

    ''' <summary>
    ''' C2Key of every food item limit row, filled once in the Load handler. A key's presence blocks
    ''' deleting or deactivating the base row with that key, and the map is not refreshed after a
    ''' save.
    ''' </summary>
    Private mFoodItemRows As New Dictionary(Of String, FoodItemLimitsRow)
    Private mCategoryToDisplay As String

    ''' <summary>
    ''' Finds the first grid row whose five key cells equal the data row's values, hidden rows
    ''' included, and colours it; when nothing matches, nothing is coloured.
    ''' </summary>
    Private Sub ColorRow(ByVal R As dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSRow, ByVal C As System.Drawing.Color)

        For Each DGR As DataGridViewRow In dgv.Rows
            If DGR.Cells(dgvCols.WICSTATUS).Value.ToString <> R.WICSTATUS Then Continue For

            If DGR.Cells(dgvCols.AGECATEGORYID).Value.ToString <> R.AGECATEGORYID Then Continue For

            If DGR.Cells(dgvCols.BASEFOODCATEGORYID).Value.ToString <> R.BASEFOODCATEGORYID Then Continue For

            If DGR.Cells(dgvCols.BREASTFEEDINGAMOUNT).Value.ToString <> R.BREASTFEEDINGAMOUNT Then Continue For

            If DGR.Cells(dgvCols.Multiples).Value.ToString <> R.Multiples Then Continue For
            ColorRow(DGR, C)
            Exit For
        Next

    End Sub

    ''' <summary>
    ''' Colours each grid row by its data row's state: white for unchanged, light green for added
    ''' and yellow for modified. Deleted rows leave the view and get no case. The embedded mode
    ''' skips this entirely.
    ''' </summary>
    Private Sub Colorize()
        Try
            If mCategoryDisplay Then Exit Sub
            For Each DGR As DataGridViewRow In dgv.Rows
                If DGR Is Nothing Then Continue For
                Try
                    If DGR.Cells(0).Value Is Nothing Then Continue For
                    Dim drv As DataRowView = CType(DGR.DataBoundItem, DataRowView)
                    Dim dbfcr As dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSRow = CType(drv.Row, dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSRow)
                    Select Case dbfcr.RowState
                        Case DataRowState.Unchanged
                            ColorRow(DGR, Color.White)
                        Case DataRowState.Added
                            ColorRow(DGR, Color.LightGreen)
                        Case DataRowState.Modified
                            ColorRow(DGR, Color.Yellow)
                        Case DataRowState.Deleted
                        Case DataRowState.Detached

                    End Select
                Catch ioor As System.IndexOutOfRangeException
                    'ignore, this is the row at the top of the page that must be there for some reason.
                End Try
            Next
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub
    ''' <summary>
    ''' Looks for the combo key combination in the whole limits table, not just the visible grid
    ''' rows, so rows hidden by the current filter still count. CurrentRows excludes deleted rows,
    ''' so a key deleted in this session can be added again. Column names in the filter match
    ''' case-insensitively.
    ''' </summary>
    Private Function ComboBoxComboIsInGrid() As Boolean
        Dim s As String = ""
        s = "basefoodcategoryid = '" & cboBaseFoodCategory.SelectedValue.ToString & "' "
        s = s & "AND BreastfeedingAmount = '" & cboBFAmt.SelectedValue.ToString() & "' "
        s = s & "AND WICSTATUS = '" & cboWICStatus.SelectedValue.ToString() & "' "
        s = s & "AND AGECATEGORYID = '" & cboAgeCategory.SelectedValue.ToString.Substring(0, 1) & "' "
        s = s & "AND Multiples = '" & cboMultiples.SelectedValue.ToString() & "' "
        Dim dv3 As DataView
        dv3 = New DataView(mDS.BASEFOODCATEGORYLIMITS, s, Nothing, DataViewRowState.CurrentRows)
        Dim dt As DataTable = dv3.ToTable
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then
                Return True
            End If
        Next
        Return False

    End Function


    ''' <summary>
    ''' Sends every Added, Modified or Deleted row to the service in a new dataset, then accepts all
    ''' changes locally. If the service call throws, AcceptChanges is skipped and the changes stay
    ''' pending. Rows hidden before the save are hidden again afterwards, matched by C2Key.
    ''' </summary>
    Private Sub SaveGrid()
        Dim bs As BindingSource
        Dim dsSave As New dsBASEFOODCATEGORYLIMITS
        Dim Keylist As New List(Of String)
        For Each DGR As DataGridViewRow In dgv.Rows
            If Not DGR.Visible Then Keylist.Add(DGR.Cells(dgvCols.C2Key).Value.ToString)
        Next
        dgv.SuspendLayout()
        ' Deleted rows are included here; ImportRow keeps each row's state, so the service
        ' receives the deletions as well as the edits.
        For Each bfcl As dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSRow In mDS.BASEFOODCATEGORYLIMITS.Rows
            If bfcl.RowState <> DataRowState.Unchanged Then

                dsSave.BASEFOODCATEGORYLIMITS.ImportRow(bfcl)
            End If
        Next
        If dsSave.BASEFOODCATEGORYLIMITS.Count > 0 Then
            Instance.FoodInstrumentServiceAgent().SaveBaseFoodCategoryLimits(dsSave)
            ' AcceptChanges covers the whole dataset, which removes deleted rows and returns every
            ' other row to Unchanged.
            mDS.AcceptChanges()
        End If



        bs = CType(dgv.DataSource, BindingSource)
        Dim Key As String
        ' Binding is suspended around each hide so the BindingSource does not react while the
        ' row's visibility changes.
        For Each DGR As DataGridViewRow In dgv.Rows
            Key = DGR.Cells(dgvCols.C2Key).Value.ToString
            If Keylist.Contains(Key) Then
                bs.SuspendBinding()

                DGR.Visible = False
                bs.ResumeBinding()
            End If
        Next
        dgv.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Stops an edit from starting in a cell that IsCellEditable locks.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
        Try
            If Not IsCellEditable(e.RowIndex, e.ColumnIndex) Then
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' On an inactive row the eight quantity columns and Distribution are locked. IsActive and all
    ''' other columns stay editable, so a row can be reactivated.
    ''' </summary>
    Private Function IsCellEditable(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Boolean
        If CBool(dgv.Rows(RowIndex).Cells(dgvCols.IsActive).Value) = False Then
            Select Case ColumnIndex
                Case dgv.Columns(dgvCols.MaxQty).Index, _
                    dgv.Columns(dgvCols.MaxRX).Index, _
                    dgv.Columns(dgvCols.MaxFPIII).Index, _
                    dgv.Columns(dgvCols.MaxQtyOnCheck).Index, _
                    dgv.Columns(dgvCols.IncrementQty).Index, _
                    dgv.Columns(dgvCols.RetailPkgQty).Index, _
                    dgv.Columns(dgvCols.MinQty).Index, _
                    dgv.Columns(dgvCols.InitialQty).Index, _
                    dgv.Columns(dgvCols.Distribution).Index
                    Return False
            End Select
        End If
        Return True

    End Function
    ''' <summary>
    ''' True only while AddAllRowsForCurrentCategory runs, so btnAddRow skips existing combinations
    ''' without a message.
    ''' </summary>
    Private mAutomatedRowAdd As Boolean = False

    ''' <summary>
    ''' When IsActive changes, the row is repainted so CellFormatting can apply or clear the
    ''' inactive look at once. It returns early if the grid has no IsActive column.
    ''' </summary>
    Private Sub dgv_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        Try
            If Not dgv.Columns.Contains(dgvCols.IsActive) Then Exit Sub

            Select Case e.ColumnIndex
                Case dgv.Columns(dgvCols.IsActive).Index
                    dgv.InvalidateRow(e.RowIndex)
            End Select
        Catch ex As Exception
            HandleException(ex, Text)
        End Try

    End Sub

    ''' <summary>
    ''' A checkbox click is committed straight away instead of when the cell is left, so
    ''' CellValueChanged fires and the row repaints on the click.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try
            Select Case e.ColumnIndex
                Case dgv.Columns(dgvCols.IsActive).Index
                    dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End Select
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' On inactive rows the quantity cells display "0" on grey and Distribution displays its value
    ''' on grey. Only the display changes; the stored values stay as they are and come back when the
    ''' row is reactivated.
    ''' </summary>
    Private Sub dgv_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv.CellFormatting
        Try
            Select Case e.ColumnIndex
                Case dgv.Columns(dgvCols.MaxQty).Index, _
                  dgv.Columns(dgvCols.MaxRX).Index, _
                  dgv.Columns(dgvCols.MaxFPIII).Index, _
                  dgv.Columns(dgvCols.MaxQtyOnCheck).Index, _
                  dgv.Columns(dgvCols.IncrementQty).Index, _
                  dgv.Columns(dgvCols.RetailPkgQty).Index, _
                  dgv.Columns(dgvCols.MinQty).Index, _
                  dgv.Columns(dgvCols.InitialQty).Index
                    If CBool(dgv.Rows(e.RowIndex).Cells(dgvCols.IsActive).Value) = False Then

                        e.FormattingApplied = True
                        e.Value = 0.ToString
                        e.CellStyle.BackColor = Color.Gainsboro
                    End If
                Case dgv.Columns(dgvCols.Distribution).Index
                    If CBool(dgv.Rows(e.RowIndex).Cells(dgvCols.IsActive).Value) = False Then

                        e.FormattingApplied = True

                        e.CellStyle.BackColor = Color.Gainsboro
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub
#End Region

#End Region

#Region " Repair Stuff "

#Region " Property Values CBOs "
    ''' <summary>
    ''' Collects a message for every missing key selection and shows them together; returns True
    ''' only when there are none. The age category is checked only while its combo is enabled, and
    ''' statuses other than P, I, B and "0" need no breastfeeding amount.
    ''' </summary>
    Private Function ValidToAddRowFromComboBoxes() As Boolean
        ' Check comboBoxValues:
        Dim s As String = ""
        If cboAgeCategory.Enabled Then
            If cboAgeCategory.SelectedValue.ToString = "0" Then
                s &= "Please select an Age Category." & vbCrLf
            End If
        End If

        If cboBaseFoodCategory.SelectedValue.ToString = "0" Then
            s &= "Please select a Base Food Category." & vbCrLf
        End If
        Select Case cboWICStatus.SelectedValue.ToString
            Case "P", "I"
                If cboBFAmt.SelectedValue.ToString = "0" Then
                    s &= "Please select a Breastfeeding Amount." & vbCrLf
                End If
            Case "B"
                If cboBFAmt.SelectedValue.ToString = "0" Then
                    s &= "Please select a Breastfeeding Amount." & vbCrLf
                End If
            Case "0"
                s &= "Please select a WIC Status." & vbCrLf
        End Select
        If cboMultiples.Enabled Then
            ' "X" is refused here as well as <ALL>, so an enabled multiples combo must be set to Y
            ' or N.
            If cboMultiples.SelectedValue.ToString = "0" OrElse cboMultiples.SelectedValue.ToString = "X" Then
                s &= "Please select a Mother of Multiples value." & vbCrLf
            End If
        End If
        If cboDistribution.SelectedValue.ToString = "0" Then
            s &= "Please select a value for Distribution." & vbCrLf
        End If
        If s = "" Then
            Return True
        End If
        MsgBox(s, MsgBoxStyle.Exclamation, Me.Text)
        Return False
    End Function
#End Region
    ''' <summary>
    ''' Returns True, after telling the user, when a food item limit uses the key; the callers then
    ''' stop the delete.
    ''' </summary>
    Private Function CategoryHasFoodItemLimits(ByVal Key As String) As Boolean
        If mFoodItemRows.ContainsKey(Key) Then
            Dim msg As String = "This record cannot be deleted because there is at least one food item limit associated with it." & ControlChars.NewLine & ControlChars.NewLine
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            Return True
        End If
        Return False
    End Function
#Region "Add all missing rows"
    Private Sub cmnuDGV_AddAllMissingRowsForCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_AddAllMissingRowsForCat.Click
        Try
            AddAllRowsForCurrentCategory()
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the standard key combinations for the selected category and distribution through
    ''' btnAddRow, so each one is validated and duplicates are skipped silently. Category and
    ''' distribution must be chosen first.
    ''' </summary>
    Private Sub AddAllRowsForCurrentCategory()
        Dim s As String = ""

        If cboBaseFoodCategory.SelectedValue.ToString = "0" Then
            s &= "Please select a Base Food Category." & vbCrLf
        End If
        If cboDistribution.SelectedValue.ToString = "0" Then
            s &= "Please select a value for Distribution." & vbCrLf
        End If
        If s <> "" Then
            MsgBox(s, MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Try
            ' Reset in the Finally block, which also runs after the early Exit Sub below, so
            ' manual adds show the duplicate message again.
            mAutomatedRowAdd = True
            Dim isIorOorM As Boolean = False
            Select Case cboBaseFoodCategory.SelectedValue.ToString
                Case "A", "I", "K", "M", "O"
                    isIorOorM = True
                Case Else
                    isIorOorM = False
            End Select
            ' Categories A, I, K, M and O get 16 rows: status I, ages 1 to 4, each with amounts 1,
            ' 2, 4 and 5, multiples X.
            If isIorOorM Then
                SetComboboxesAddRow("I", 1, 1, "X")
                SetComboboxesAddRow("I", 1, 2, "X")
                SetComboboxesAddRow("I", 1, 4, "X")
                SetComboboxesAddRow("I", 1, 5, "X")
                SetComboboxesAddRow("I", 2, 1, "X")
                SetComboboxesAddRow("I", 2, 2, "X")
                SetComboboxesAddRow("I", 2, 4, "X")
                SetComboboxesAddRow("I", 2, 5, "X")
                SetComboboxesAddRow("I", 3, 1, "X")
                SetComboboxesAddRow("I", 3, 2, "X")
                SetComboboxesAddRow("I", 3, 4, "X")
                SetComboboxesAddRow("I", 3, 5, "X")
                SetComboboxesAddRow("I", 4, 1, "X")
                SetComboboxesAddRow("I", 4, 2, "X")
                SetComboboxesAddRow("I", 4, 4, "X")
                SetComboboxesAddRow("I", 4, 5, "X")
                Exit Sub
            End If
            ' other foodpackages
            SetComboboxesAddRow("P", 1, 1, "N")
            ' Together with the P/1/1/N call just above, other categories get 18 rows: P age 1
            ' with amounts 1, 2, 4, 5 for N and Y (8); B age 1 with amounts 1, 2, 5 for N and Y
            ' (6); C ages 1 to 3 with amount 4 (3); and N age 1 with amount 4 (1).
            SetComboboxesAddRow("P", 1, 1, "Y")
            SetComboboxesAddRow("P", 1, 2, "N")
            SetComboboxesAddRow("P", 1, 2, "Y")
            SetComboboxesAddRow("P", 1, 4, "N")
            SetComboboxesAddRow("P", 1, 4, "Y")
            SetComboboxesAddRow("P", 1, 5, "N")
            SetComboboxesAddRow("P", 1, 5, "Y")
            SetComboboxesAddRow("B", 1, 1, "N")
            SetComboboxesAddRow("B", 1, 1, "Y")
            SetComboboxesAddRow("B", 1, 2, "N")
            SetComboboxesAddRow("B", 1, 2, "Y")

            SetComboboxesAddRow("B", 1, 5, "N")
            SetComboboxesAddRow("B", 1, 5, "Y")
            SetComboboxesAddRow("C", 1, 4, "X")
            SetComboboxesAddRow("C", 2, 4, "X")
            SetComboboxesAddRow("C", 3, 4, "X")
            SetComboboxesAddRow("N", 1, 4, "X")
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            mAutomatedRowAdd = False
        End Try
    End Sub

    ''' <summary>
    ''' WIC status is set first because its change handler rebuilds the age, breastfeeding and
    ''' multiples lists; setting those before it would be overwritten. The age value is the age
    ''' number followed by the status, e.g. (3, "C") gives "3C".
    ''' </summary>
    Private Sub SetComboboxesAddRow(ByVal WicStatus As String, ByVal AgeCat As Integer, ByVal BFamt As Integer, ByVal Multiples As String)
        cboWICStatus.SelectedValue = WicStatus
        cboAgeCategory.SelectedValue = AgeCat.ToString & WicStatus
        cboBFAmt.SelectedValue = BFamt.ToString
        cboMultiples.SelectedValue = Multiples

        ' PerformClick runs btnAddRow_Click, so validation, the duplicate check and colouring
        ' apply exactly as for a manual add.
        btnAddRow.PerformClick()
    End Sub
#End Region
#Region "Copy To"

    ''' <summary>
    ''' Each Copy To menu item passes the description that target rows must match in CopyTo.
    ''' </summary>
    Private Sub cmnuDGV_CopyToAll_IV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_CopyToAll_IV.Click
        CopyTo("IV")
    End Sub
    Private Sub cmnuDGV_CopyToAll_V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_CopyToAll_V.Click
        CopyTo("V")
    End Sub
    Private Sub cmnuDGV_CopyToAll_VI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_CopyToAll_VI.Click
        CopyTo("VI")
    End Sub
    Private Sub cmnuDGV_CopyToAll_VII_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_CopyToAll_VII.Click
        CopyTo("VII")
    End Sub
    ''' <summary>
    ''' Copies the nine value columns of the current row into every other grid row whose key,
    ''' without its category character, gives sFP from mFoodPackageName.GetDesc. The category is not
    ''' compared, so matching rows of any category in the grid, visible or hidden, are overwritten.
    ''' IsActive and the key columns are not copied.
    ''' </summary>
    Private Sub CopyTo(ByVal sFP As String)
        If dgv.CurrentCell Is Nothing Then Exit Sub

        Dim DGR As DataGridViewRow = dgv.Rows(dgv.CurrentCell.RowIndex)
        Dim cKey As String = DGR.Cells(dgvCols.C2Key).Value.ToString
        Dim FPN As String = cKey.Substring(0, 1)
        Dim FPN2 As String = cKey.Substring(1)

        For Each target As DataGridViewRow In dgv.Rows
            If target.Cells(dgvCols.C2Key).Value.ToString = cKey Then Continue For
            Dim cKey2 As String = target.Cells(dgvCols.C2Key).Value.ToString
            Dim sFP2 As String = mFoodPackageName.GetDesc(cKey2.Substring(1))
            If sFP = sFP2 Then

                target.Cells(dgvCols.InitialQty).Value = DGR.Cells(dgvCols.InitialQty).Value
                target.Cells(dgvCols.Distribution).Value = DGR.Cells(dgvCols.Distribution).Value
                target.Cells(dgvCols.IncrementQty).Value = DGR.Cells(dgvCols.IncrementQty).Value
                target.Cells(dgvCols.MaxFPIII).Value = DGR.Cells(dgvCols.MaxFPIII).Value
                target.Cells(dgvCols.MaxQty).Value = DGR.Cells(dgvCols.MaxQty).Value
                target.Cells(dgvCols.MaxQtyOnCheck).Value = DGR.Cells(dgvCols.MaxQtyOnCheck).Value
                target.Cells(dgvCols.MaxRX).Value = DGR.Cells(dgvCols.MaxRX).Value
                target.Cells(dgvCols.MinQty).Value = DGR.Cells(dgvCols.MinQty).Value
                target.Cells(dgvCols.RetailPkgQty).Value = DGR.Cells(dgvCols.RetailPkgQty).Value
            End If
        Next


    End Sub
#End Region


#End Region
    ''' <summary>
    ''' After each row passes validation its colour is refreshed, so an edited row turns yellow as
    ''' soon as the user leaves it.
    ''' </summary>
    Private Sub dgv_RowValidated(ByVal sender As System.Object, _
                             ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.RowValidated
        Colorize()
    End Sub

End Class
