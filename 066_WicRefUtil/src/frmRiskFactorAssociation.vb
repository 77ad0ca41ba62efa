' Lets a user view, filter, add, delete and edit the risk factor associations of one food item.
' Each row holds quantity limits for one combination of WIC status, age category, breastfeeding
' amount, multiples flag, association rule and risk factor. Loading builds lookup dictionaries
' from the service dataset and puts a "0"/<ALL> row at the top of each lookup table whose first
' column is ID. It then binds the filter comboboxes and the grid to that same dataset. The
' comboboxes cascade: the risk factor narrows the WIC statuses, the status narrows age categories,
' breastfeeding amounts and multiples, and the age category narrows breastfeeding amounts again;
' their selections feed the search filter, the duplicate check and each new row. Cell and row
' validation hold edited quantities to base category limits and to min, initial and max ordering,
' and edits stay in mDS until the owner calls SaveGrid.
Option Explicit On
Option Strict On

Imports WIC.Utilities
Imports WIC.Shared
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Common.DataGridViewHelper
Imports WIC.Windows.Participant
Imports WIC.FoodInstruments
Imports WIC.Security
Imports WIC.Common.modExtensions

Public Class frmRiskFactorAssociation


    ''' <summary>
    ''' Column names of the grid; each constant is passed to dgv.Columns(...) or row.Cells(...), so
    ''' it has to equal the Name of a column defined on the form.
    ''' </summary>
    Private Class dgvCols
        Public Shared FoodItemDesc As String = "FoodItemDesc"
        Public Shared RiskFactorDesc As String = "RiskFactorDesc"
        Public Shared WICSTATUS As String = "WICSTATUS"
        Public Shared AGECATEGORYID As String = "AGECATEGORYID"
        Public Shared BREASTFEEDINGAMOUNT As String = "BREASTFEEDINGAMOUNT"
        Public Shared Multiples As String = "Multiples"
        Public Shared AgeWic As String = "AgeWic"
        Public Shared RiskFactorAssociationRule As String = "RiskFactorAssociationRule"
        Public Shared InitialQty As String = "InitialQty"
        Public Shared MinQty As String = "MinQty"
        Public Shared MaxQty As String = "MaxQty"
        Public Shared MaxRX As String = "MaxRX"
        Public Shared MaxFPIII As String = "MaxFPIII"
        Public Shared MaxQtyOnCheck As String = "MaxQtyOnCheck"
        Public Shared IncrementQty As String = "IncrementQty"
        Public Shared RetailPkgQty As String = "RetailPkgQty"
        Public Shared Distribution As String = "Distribution"
        Public Shared CREATEUSERID As String = "CREATEUSERID"
        Public Shared CREATEDTTM As String = "CREATEDTTM"
        Public Shared MODIFYUSERID As String = "MODIFYUSERID"
        Public Shared MODIFYDTTM As String = "MODIFYDTTM"
        Public Shared CKey As String = "CKey"
        Public Shared FoodItemID As String = "FoodItemID"
        Public Shared RiskFactorID As String = "RiskFactorID"
    End Class

    Dim mData As New DataSet
    ''' <summary>
    ''' Supplies the formatting error text; ValidateCell and dgv_DataError replace its "{Control
    ''' Label}" placeholder with the column header.
    ''' </summary>
    Private mResourceManager As New ResourceManager

    Private mFoodItem As FoodItem
    ''' <summary>
    ''' Working dataset: LoadData replaces it with the service result, the comboboxes and the grid
    ''' bind to its tables, and SaveGrid sends its changed association rows.
    ''' </summary>
    Private mDS As dsRiskFactorAssociations = New dsRiskFactorAssociations
    Private Const CONFIRMDELETE_MSG As String = "Are you sure you want to delete this row?"
    ''' <summary>
    ''' Maps each risk factor description to the IDs of all risk factor rows with that description;
    ''' the &lt;ALL&gt; entry maps to an empty list. Each ID is read by position: the first
    ''' character is a WIC status, the first two an age category, the third a breastfeeding amount.
    ''' </summary>
    Private mdicRiskFactor As New Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' Items of the risk factor combobox in load order, &lt;ALL&gt; first, each description listed
    ''' once.
    ''' </summary>
    Private mlstRiskFactors As New List(Of String)
    Private mdicRiskFactorRows As New Dictionary(Of String, DataGridViewRow)
    ''' <summary>
    ''' Filled on each WIC status selection: a two-character age category ID maps to the rest (from
    ''' the third character on) of each matching risk factor ID; read when an age category is
    ''' picked.
    ''' </summary>
    Private mdicAgeCat As New Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' Display text and value of the first risk factor item; in lookup tables the matching row
    ''' carries ID "0".
    ''' </summary>
    Private Const All As String = "<ALL>"
    Private Const DecFormatString As String = "0.00"
    ''' <summary>
    ''' Base category limits keyed by the first four characters of a row's CKey (WIC status, age
    ''' category, breastfeeding amount, multiples); ValidateCell looks limits up here.
    ''' </summary>
    Private mBaseCatRows As New Dictionary(Of String, dsFoodItemLimits.BASEFOODCATEGORYLIMITSRow)
    Private mFoodDescription As String
    ''' <summary>
    ''' Keys are the trimmed text before the first "-" of a description followed by the risk factor
    ''' ID, e.g. "101 - X" with ID "B12" gives "101B12"; dgv_CellFormatting rebuilds the same key
    ''' from CKey to show the description.
    ''' </summary>
    Private mdicRiskFactorsByKey As New Dictionary(Of String, String)
    ''' <summary>
    ''' Breastfeeding amount characters collected for the chosen age category, one per matching risk
    ''' factor ID, so it can hold repeats.
    ''' </summary>
    Private mlstBFAmt As New List(Of String)
    ''' <summary>
    ''' Text shown in the FoodItemDesc column of every row; the constructor sets it too, and
    ''' dgv_CellFormatting reads it each time a cell is formatted.
    ''' </summary>
    Public WriteOnly Property FoodDescription() As String
        Set(ByVal value As String)
            mFoodDescription = value
        End Set
    End Property

    Public Sub New(ByVal myIcon As System.Drawing.Icon, _
                   ByVal foodItem As FoodItem, _
                   ByVal foodDescription As String, _
                    ByVal baseCatRows As Dictionary(Of String, dsFoodItemLimits.BASEFOODCATEGORYLIMITSRow))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = myIcon
        mFoodItem = foodItem
        mFoodDescription = foodDescription
        mBaseCatRows = baseCatRows
        ' Only the columns defined on the form are shown; without this the bound DataView would
        ' add a column for every field of the table.
        dgv.AutoGenerateColumns = False
    End Sub
    Private Sub frmRiskFactorAssociation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Order matters: LoadData replaces mDS, AddAllToCBOs must insert the "0" rows before
            ' any combobox binds, and SetupGridPre binds the grid's combobox columns before the
            ' grid gets its data.
            LoadData()
            AddAllToCBOs()
            SetupComboboxes()
            dgv.KeyColumnName = "CKey"
            SetupGridPre()

            Dim bs As BindingSource
            ' The grid reads through a DataView over the live table, so rows added, changed or
            ' removed through the grid land in mDS.RiskFactorAssociations, where SaveGrid and
            ' GridHasChanges see them.
            Dim dv As New DataView(mDS.RiskFactorAssociations)
            dv.RowFilter = ""
            bs = New BindingSource()
            bs.DataSource = dv
            dgv.DataSource = bs
            SetupGrid()

            ' 29509 - Sort the data grid results.
            Dim sortingColumns As List(Of String) = New List(Of String)()
            ' The comparer receives the columns in priority order; changing the order of these Add
            ' calls changes how rows are sorted.
            sortingColumns.Add(dgvCols.FoodItemDesc)
            sortingColumns.Add(dgvCols.RiskFactorDesc)
            sortingColumns.Add(dgvCols.WICSTATUS)
            sortingColumns.Add(dgvCols.BREASTFEEDINGAMOUNT)
            sortingColumns.Add(dgvCols.AgeWic)
            sortingColumns.Add(dgvCols.Multiples)
            dgv.Sort(New SortableDatagridvew.RowDisplayTextComparer(sortingColumns))
            ' 29509 - End of Sort

            If dgv.RowCount > 0 Then
                dgv.Focus()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub LoadData()
        ' Replaces the whole dataset, including each lookup table, then rebuilds the dictionaries
        ' from scratch; the Clear calls keep a second load from adding duplicate keys.
        mDS = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetRiskFactorAssociations(mFoodItem.FoodItemId)
        ' Marks the loaded rows Unchanged so GetChanges and SaveGrid only see later user edits;
        ' the <ALL> rows that AddAllToCBOs adds afterwards go to lookup tables, which SaveGrid
        ' never reads.
        mDS.AcceptChanges()
        mdicRiskFactorRows.Clear()
        mdicRiskFactor.Clear()
        mlstRiskFactors.Clear()
        mdicRiskFactorsByKey.Clear()
        ' <ALL> is the first item and its ID list stays empty, which the WIC status and age
        ' category handlers rely on when no risk factor is chosen.
        mlstRiskFactors.Add(All)
        mdicRiskFactor.Add(All, New List(Of String))

        Dim RFsKey As String
        Dim dispKey As String
        For Each riskfactor In mDS.RiskFactors
            ' Several risk factor rows can share one description; the description is listed once
            ' and collects all their IDs.
            If Not mdicRiskFactor.ContainsKey(riskfactor.Description) Then
                Dim lst As New List(Of String)
                mdicRiskFactor.Add(riskfactor.Description, lst)
                mlstRiskFactors.Add(riskfactor.Description)
            End If
            mdicRiskFactor(riskfactor.Description).Add(riskfactor.ID)
            ' Text before the first "-" is taken as the risk factor code; a description without
            ' "-" uses its whole trimmed text. Only the first description for each code and ID
            ' pair is kept.
            Dim arr() As String = riskfactor.Description.Split("-"c)
            RFsKey = arr(0).Trim
            dispKey = RFsKey & riskfactor.ID
            If Not mdicRiskFactorsByKey.ContainsKey(dispKey) Then
                mdicRiskFactorsByKey.Add(dispKey, riskfactor.Description)
            End If
        Next

    End Sub
    Private Sub SetupComboboxes()
        ' The list holds plain description strings, so SelectedValue is the description itself and
        ' the risk factor ID is later cut from the text before "-".
        cboRiskFactor.DataSource = mlstRiskFactors
        cboRiskFactor.SelectedIndex = 0
        cboRiskFactor.SelectedIndex = 0

        ' Rebinding to the full tables selects index 0, the "0"/<ALL> row, which is also how
        ' btnClear resets these filters.
        SetupComboBox(cboWICStatus, mDS.WicStatuses)
        SetupComboBox(cboDistribution, mDS.Distributions)

        SetupComboBox(cboAssociationRule, mDS.RiskFactorAssociationRule)

    End Sub
    ''' <summary>
    ''' Binds a combobox to a whole lookup table, ID as value and Description as text, and selects
    ''' the first row, which after AddAllToCBOs is the "0" row for tables that received one; an
    ''' empty table leaves nothing selected.
    ''' </summary>
    Private Sub SetupComboBox(ByVal cbo As ComboBox, ByVal dt As DataTable)
        cbo.ValueMember = "ID"
        cbo.DisplayMember = "Description"
        cbo.DataSource = dt
        If dt.Rows.Count > 0 Then
            cbo.SelectedIndex = 0
        End If
    End Sub

    Private Sub SetupGridPre()

        ' Matches tables by lower-cased name, so only these six grid columns get a lookup list.
        For Each dt As DataTable In mDS.Tables
            Select Case dt.TableName.ToLower
                Case "distributions"
                    ' Only the Distribution column keeps its drop-down arrow; the other five show
                    ' their description as plain text.
                    SetupCbo(dt, dgvCols.Distribution, True)
                Case "wicstatuses"
                    SetupCbo(dt, dgvCols.WICSTATUS)
                Case "agecategories"
                    SetupCbo(dt, dgvCols.AgeWic)
                Case "breastfeedingamounts"
                    SetupCbo(dt, dgvCols.BREASTFEEDINGAMOUNT)
                Case "multiples"
                    SetupCbo(dt, dgvCols.Multiples)
                Case "riskfactorassociationrule"
                    SetupCbo(dt, dgvCols.RiskFactorAssociationRule)
            End Select
        Next
    End Sub
    Public Sub Verify()


    End Sub
    Public Function GridHasChanges() As Boolean

        ' GetChanges returns Nothing when no row has been added, modified or deleted since the
        ' last AcceptChanges in LoadData or SaveGrid.
        If IsNothing(mDS.RiskFactorAssociations.GetChanges) Then

            Return False
        Else
            Return True
        End If


    End Function
    Private Sub AddAllToCBOs()
        ' Inserted row: ID "0" in the first column and "<ALL>" in the second; the combobox code
        ' treats ID "0" as no filter and SetupCbo hides it from the grid.
        Dim RowValues() As String = {"0", All}

        For Each dt As DataTable In mDS.Tables
            ' Only tables whose first column is ID and that have at least two columns get the row,
            ' inserted at index 0 so it is the default selection.
            If dt.Columns(0).ColumnName = "ID" And dt.Columns.Count > 1 Then
                Dim row As DataRow = dt.NewRow
                row.ItemArray = RowValues
                dt.Rows.InsertAt(row, 0)
            End If
        Next
    End Sub
    Private Sub SetupCbo(ByVal dt As DataTable, ByVal name As String, Optional ByVal WithDropDownArrow As Boolean = False)

        Dim cbocol As DataGridViewComboBoxColumn = CType(dgv.Columns(name), DataGridViewComboBoxColumn)
        cbocol.DisplayMember = "Description"
        cbocol.ValueMember = "ID"
        ' Hides the "0"/<ALL> row from the grid cell lists and sorts them by Description; the view
        ' sits on the table itself, so it follows the table's rows.
        Dim dv As New DataView(dt, "ID <> " & "'0' ", "Description", DataViewRowState.CurrentRows)
        cbocol.DataSource = dv
        If Not WithDropDownArrow Then
            cbocol.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        End If
    End Sub
    Private Sub SetupGrid()

        ' Editable columns get a white background while read-only ones keep the default; Decimal
        ' columns show two decimals, e.g. 2.5 as "2.50".
        For Each col As DataGridViewColumn In dgv.Columns
            If Not col.ReadOnly Then
                col.DefaultCellStyle.BackColor = Color.White
            End If
            ' Compares the type name, so only columns whose ValueType is set to Decimal are
            ' formatted.
            If Not col.ValueType Is Nothing AndAlso col.ValueType.Name = GetType(Decimal).Name Then
                col.DefaultCellStyle.Format = DecFormatString
            End If
        Next
        dgv.ReadOnly = False
        dgv.EditMode = DataGridViewEditMode.EditOnEnter
        DataGridViewHelper.AutoAlign(dgv)
        dgv.EditMode = DataGridViewEditMode.EditOnEnter
    End Sub
    Private Sub dgv_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv.CellFormatting

        Try
            ' FoodItemDesc is not taken from the row: every row shows the text given to the form.
            If e.ColumnIndex = dgv.Columns(dgvCols.FoodItemDesc).Index Then
                e.FormattingApplied = True
                e.Value = mFoodDescription
            End If
            If e.ColumnIndex = dgv.Columns(dgvCols.RiskFactorDesc).Index Then
                e.FormattingApplied = True
                ' CKey is WIC status, age category, breastfeeding amount, multiples, association
                ' rule and risk factor ID joined in that order, as built in btnAddRow_Click.
                Dim dispKey As String = dgv.Rows(e.RowIndex).Cells(dgvCols.CKey).Value.ToString
                If dispKey Is Nothing Then
                    Exit Sub
                End If
                ' Padding keeps Substring(5) from throwing on a key shorter than five characters.
                If dispKey.Length < 5 Then
                    dispKey &= "     "
                End If
                ' Rebuilds the mdicRiskFactorsByKey key: from CKey "B12N1101", Substring(5) gives
                ' "101" and Substring(0, 3) gives "B12", so the lookup key is "101B12".
                dispKey = dispKey.Substring(5) & dispKey.Substring(0, 3)
                If mdicRiskFactorsByKey.ContainsKey(dispKey) Then
                    e.Value = mdicRiskFactorsByKey(dispKey)
                Else
                    ' With no matching description the raw RiskFactorID value is shown instead.
                    e.Value = dgv.Rows(e.RowIndex).Cells(dgvCols.RiskFactorID).Value
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub
    Private Sub btnAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRow.Click

        Try
            ' Validation messages come first, then the duplicate check; either one stops the add
            ' without touching the table.
            If ValidToAddRow() Then
                If ComboBoxComboIsInGrid() Then
                    Dim msg As String = "A record already exists for:" & vbCrLf & vbCrLf
                    msg &= "Food Item" & vbTab & mFoodDescription & vbCrLf
                    msg &= "Risk Factor" & vbTab & cboRiskFactor.Text & vbCrLf
                    msg &= "WIC Status" & vbTab & cboWICStatus.Text & vbCrLf
                    msg &= "Breastfeeding Amount" & vbTab & cboBFAmt.Text & vbCrLf
                    msg &= "Age Category" & vbTab & cboAgeCategory.Text & vbCrLf
                    msg &= "Is Mother of Multiples " & vbTab & cbomultiples.Text & vbCrLf
                    msg &= "Association Rule" & vbTab & cboAssociationRule.Text & vbCrLf
                    msg &= vbCrLf & "Please check your criteria and try again."
                    MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
                Dim dr As dsRiskFactorAssociations.RiskFactorAssociationsRow
                dr = mDS.RiskFactorAssociations.NewRiskFactorAssociationsRow
                ' The age category ID is two characters, WIC status then the category; only the
                ' second character is stored as AGECATEGORYID, e.g. "B1" stores "1" while AgeWic
                ' keeps "B1".
                dr.AGECATEGORYID = cboAgeCategory.SelectedValue.ToString.Substring(1, 1)
                dr.AgeWic = cboAgeCategory.SelectedValue.ToString
                dr.BREASTFEEDINGAMOUNT = cboBFAmt.SelectedValue.ToString

                ' New rows start with zero limits and with 1 for increment and retail package
                ' quantities; they are then edited in the grid, where ValidateCell and ValidateRow
                ' apply.
                dr.InitialQty = 0
                dr.MaxQtyOnCheck = 0
                dr.IncrementQty = 1
                dr.MaxQty = 0
                dr.MinQty = 0
                dr.MaxFPIII = 0
                dr.MaxRX = 0
                dr.RetailPkgQty = 1
                dr.FoodItemID = mFoodItem.FoodItemId
                Dim RiskFactorId As String = cboRiskFactor.SelectedValue.ToString
                ' The risk factor ID is the trimmed text before the first "-" of the selected
                ' description; a description with no "-" makes Substring throw, and the Catch
                ' below reports it.
                RiskFactorId = RiskFactorId.Substring(0, RiskFactorId.IndexOf("-")).Trim
                dr.RiskFactorID = RiskFactorId
                dr.RiskFactorAssociationRule = cboAssociationRule.SelectedValue.ToString
                dr.Distribution = cboDistribution.SelectedValue.ToString
                ' No selection, or an item whose text contains "ALL", is stored as "X".
                If cbomultiples.SelectedValue Is Nothing OrElse cbomultiples.Text.ToUpper.Contains("ALL") Then
                    dr.Multiples = "X"
                Else
                    dr.Multiples = cbomultiples.SelectedValue.ToString
                End If

                dr.WICSTATUS = cboWICStatus.SelectedValue.ToString
                ' dgv_CellFormatting reads characters 0-2 and 5 onward of this key and
                ' ValidateCell the first four, so both assume one character each for the first
                ' five parts in this order.
                dr.CKey = dr.WICSTATUS & dr.AGECATEGORYID & dr.BREASTFEEDINGAMOUNT & dr.Multiples & dr.RiskFactorAssociationRule & dr.RiskFactorID

                ' Adding to the table makes the row Added, so GridHasChanges turns true and
                ' SaveGrid sends it; the row appears in the grid through the bound DataView.
                mDS.RiskFactorAssociations.Rows.Add(dr)


            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub
    Private Function ComboBoxComboIsInGrid() As Boolean

        Dim rslt As Boolean

        ' Looks for an existing association with the same six values; unlike the Search filter,
        ' each value is matched literally, including "0".
        Dim RiskFactorId As String = cboRiskFactor.SelectedValue.ToString
        Dim arr() As String = RiskFactorId.Split("-"c)
        RiskFactorId = arr(0)
        Dim filter As String = ""
        filter &= "RISKFACTORID = '" & RiskFactorId & "' "
        filter &= " AND WICSTATUS = '" & cboWICStatus.SelectedValue.ToString & "' "
        filter &= " AND AGECATEGORYID = '" & cboAgeCategory.SelectedValue.ToString.Substring(1, 1) & "' "
        filter &= " AND   BreastfeedingAmount = '" & cboBFAmt.SelectedValue.ToString & "' "
        filter &= " AND Multiples = '" & cbomultiples.SelectedValue.ToString & "' "
        filter &= " AND RiskFactorAssociationRule = '" & cboAssociationRule.SelectedValue.ToString & "' "

        ' CurrentRows leaves out deleted rows, so deleting a row first lets the same combination
        ' be added again.
        Dim dv As New DataView(mDS.RiskFactorAssociations, filter, Nothing, DataViewRowState.CurrentRows)
        Dim dt As DataTable = dv.ToTable

        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then
                rslt = True
                Exit For
            End If
        Next

        Return rslt


    End Function
    Private Function ValidToAddRow() As Boolean
        Dim msg As String = ""

        ' Each check appends a line, so all problems are reported together in one message box.
        If cboRiskFactor.SelectedValue Is Nothing OrElse cboRiskFactor.SelectedValue.ToString = All Then
            msg &= "Please select a Risk Factor." & vbCrLf
        End If
        If cboWICStatus.SelectedValue Is Nothing OrElse cboWICStatus.SelectedValue.ToString = "0" Then
            msg &= "Please select a WIC Status." & vbCrLf
        End If
        ' Breastfeeding amount is required for statuses B, P and I; for B the value "4" is also
        ' refused, the same value CascadeBF removes from the list for B.
        If cboWICStatus.SelectedValue.ToString = "B" Then
            If cboBFAmt.SelectedValue Is Nothing OrElse cboBFAmt.SelectedValue.ToString = "0" OrElse cboBFAmt.SelectedValue.ToString = "4" Then
                msg &= "Please select a Breastfeeding Amount." & vbCrLf
            End If
        End If
        If cboWICStatus.SelectedValue.ToString = "P" Then
            If cboBFAmt.SelectedValue Is Nothing OrElse cboBFAmt.SelectedValue.ToString = "0" Then
                msg &= "Please select a Breastfeeding Amount." & vbCrLf
            End If
        End If
        If cboWICStatus.SelectedValue.ToString = "I" Then
            If cboBFAmt.SelectedValue Is Nothing OrElse cboBFAmt.SelectedValue.ToString = "0" Then
                msg &= "Please select a Breastfeeding Amount." & vbCrLf
            End If
        End If
        If cboAgeCategory.SelectedValue Is Nothing OrElse cboAgeCategory.SelectedValue.ToString = "0" Then
            msg &= "Please select an Age Category." & vbCrLf
        End If
        ' Multiples is only checked while its combobox is enabled; CascadeMom disables it and
        ' offers only "X" for statuses other than B, P and "0".
        If cbomultiples.Enabled Then
            If cbomultiples.SelectedValue.ToString = "0" OrElse cbomultiples.SelectedValue.ToString = "X" Then
                msg &= "Please select a Mother of Multiples value." & vbCrLf
            End If
        End If
        ' Index 0 is the <ALL> row, so the rule is checked by position rather than by ID.
        If cboAssociationRule.SelectedIndex <= 0 Then
            msg &= "Please select an Association Rule." & vbCrLf
        End If
        If cboDistribution.SelectedValue.ToString = "0" Then
            msg &= "Please select a value for Distribution." & vbCrLf
        End If

        If msg = "" Then
            Return True
        Else
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If

    End Function
    Public Sub SaveGrid(ByVal foodItemId As Integer)
        ' Called by the owner form with the food item's ID; rows added before that ID existed
        ' carry FoodItemID 0 and receive it here before being copied.
        Dim dsChanges As New dsRiskFactorAssociations
        For Each dr As dsRiskFactorAssociations.RiskFactorAssociationsRow In mDS.RiskFactorAssociations.Rows
            If dr.RowState = DataRowState.Added AndAlso dr.FoodItemID = 0 Then
                dr.FoodItemID = foodItemId
            End If
            If dr.RowState <> DataRowState.Unchanged Then
                ' ImportRow keeps each row's state, so the service receives added, modified and
                ' deleted rows as such; unchanged rows are left out.
                dsChanges.RiskFactorAssociations.ImportRow(dr)
            End If
        Next

        ' Nothing is sent when there are no changes. AcceptChanges runs only after the service
        ' call returns, so a failing save leaves the edits pending and GridHasChanges still true.
        If dsChanges.RiskFactorAssociations.Count > 0 Then

            WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveRiskFactorAssociations(dsChanges)
            mDS.AcceptChanges()
        End If

    End Sub
    Private Sub btnDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRow.Click

        Try
            If Not dgv.CurrentRow Is Nothing Then
                If MsgBox(CONFIRMDELETE_MSG, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    ' Removing a bound row deletes its DataRow: a row added since the last save
                    ' disappears, while an existing one is marked Deleted and sent by SaveGrid.
                    dgv.Rows.Remove(dgv.CurrentRow)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub
    Private Sub btnExportToExel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportToExel.Click
        Try
            ' 29587 - Export the data grid.
            Using saveFileDialog As New SaveFileDialog()
            saveFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
            ' Nothing is written when the dialog is cancelled.
            If saveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim filePath As String = saveFileDialog.FileName

                ' NOTE: These are required to kick off the conversion, but are empty because % columns are not used in this screen.
                Dim intPercentColIndex() As Integer = {}
                Dim strPercentColHeaders() As String = {}

                Dim excelConversion As New DatasetExcelConversion()
                excelConversion.DefaultAllFormatsToText = False
                excelConversion.ConvertDgvToFile(dgv, strPercentColHeaders, intPercentColIndex, filePath, False, False)
            End If
            End Using
            ' 29587 - End of Export the data grid.
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Try
            Search()
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try


    End Sub
    Private Sub cboRiskFactor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRiskFactor.SelectedIndexChanged

        Try
            ' A negative index comes from rebinding or clearing the list and is ignored.
            If cboRiskFactor.SelectedIndex < 0 Then
                Exit Sub
            End If
            ' <ALL> risk factor: each WIC status, breastfeeding amount and multiples value is
            ' offered again, and the age category list stays disabled until a status is picked.
            If cboRiskFactor.SelectedIndex = 0 Then
                cboAgeCategory.Enabled = False
                cbomultiples.Enabled = True
                cboBFAmt.Enabled = True
                SetupComboBox(cboWICStatus, mDS.WicStatuses)
                SetupComboBox(cboBFAmt, mDS.BreastFeedingAmounts)
                SetupComboBox(cbomultiples, mDS.Multiples)
                If cboAssociationRule.Items.Count > 0 Then
                    cboAssociationRule.SelectedIndex = 0
                End If
                Exit Sub
            End If


            ' Builds a quoted IN list of the distinct first characters (WIC statuses) of the
            ' description's IDs. For IDs "B12", "B13", "P21", ",'" becomes ",'B','" and then
            ' ",'B','P','"; trimming both ends gives "'B','P'", and ",'0'" adds the <ALL> row.
            Dim rf As String = cboRiskFactor.SelectedValue.ToString
            Dim valuesx As List(Of String) = mdicRiskFactor(rf)
            Dim valuesStr As String = ",'"
            Dim s As String
            For Each s In valuesx
                Dim tmp As String = s.Substring(0, 1)
                If Not valuesStr.Contains(",'" & tmp & "',") Then
                    valuesStr &= tmp & "','"
                End If
            Next
            If valuesStr.StartsWith(",") Then
                valuesStr = valuesStr.Substring(1)
            End If
            If valuesStr.EndsWith(",'") Then
                valuesStr = valuesStr.Substring(0, valuesStr.Length - 2)
            End If
            ' A description with no IDs leaves "'" here and changes nothing.
            If Not (valuesStr = "" Or valuesStr = "'") Then

                valuesStr &= ",'" & "0'"
                ' The handler is detached while the list is rebound so the intermediate selections
                ' do not cascade; Finally reattaches it even if binding fails.
                RemoveHandler cboWICStatus.SelectedIndexChanged, AddressOf Me.cboWICStatus_SelectedIndexChanged
                Try
                    Dim dv As New DataView(mDS.WicStatuses, "ID in (" & valuesStr & ") ", "ID", DataViewRowState.CurrentRows)
                    cboWICStatus.DataSource = Nothing
                    cboWICStatus.DataSource = dv
                    cboWICStatus.ValueMember = "ID"
                    cboWICStatus.DisplayMember = "Description"
                    cboWICStatus.SelectedIndex = 0

                    ' Age category is cleared and disabled until a status is chosen, and
                    ' breastfeeding amount and multiples go back to their full lists.
                    cboAgeCategory.DataSource = Nothing
                    cboAgeCategory.Enabled = False
                    SetupComboBox(cboBFAmt, mDS.BreastFeedingAmounts)
                    SetupComboBox(cbomultiples, mDS.Multiples)
                Finally
                    AddHandler cboWICStatus.SelectedIndexChanged, AddressOf Me.cboWICStatus_SelectedIndexChanged
                End Try
                ' Runs with the handler attached, so when only one status remains its selection
                ' cascades to the age category list.
                CboAutoSelect(cboWICStatus)
                Exit Sub
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' When a view has exactly two rows and the table's first row holds "0", the only real choice
    ''' is selected. The DataSource must be a DataView, and the check reads the underlying table's
    ''' first row, not the view's.
    ''' </summary>
    Private Sub CboAutoSelect(ByVal cbo As ComboBox)
        If cbo.DataSource Is Nothing Then
            Exit Sub
        Else
            Dim dv As DataView = CType(cbo.DataSource, DataView)
            If dv.Count = 2 Then
                If dv.Table.Rows(0)(0).ToString = "0" Then
                    cbo.SelectedIndex = 1
                End If
            End If
        End If
    End Sub
    Private Sub cboWICStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWICStatus.SelectedIndexChanged

        Try
            ' Index 0 (<ALL>) or no selection: the age category is cleared, and multiples and
            ' breastfeeding amount follow the selected status value.
            If cboWICStatus.SelectedIndex <= 0 Then
                cboAgeCategory.Enabled = False

                cboAgeCategory.DataSource = Nothing
                CascadeMom(cboWICStatus.SelectedValue.ToString)
                CascadeBF(cboWICStatus.SelectedValue.ToString)
                Exit Sub
            End If

            ' Keeps the risk factor IDs that begin with the chosen status; with <ALL> as risk
            ' factor the list is empty.
            Dim rf As String = cboRiskFactor.SelectedValue.ToString
            Dim values As New List(Of String)
            Dim WicStatus As String = cboWICStatus.SelectedValue.ToString
            Dim wicstatusAgeLIst As List(Of String) = mdicRiskFactor(rf)
            For Each age In wicstatusAgeLIst
                If age.StartsWith(WicStatus) Then
                    values.Add(age)
                End If
            Next


            mdicAgeCat.Clear()
            Dim valuesStr As String = ",'"
            Dim s As String
            For Each s In values
                ' Each ID splits into a two-character age category and the rest, e.g. "B12" into
                ' "B1" and "2"; the age categories form the IN list, and mdicAgeCat keeps the
                ' rests for cboAgeCategory_SelectedIndexChanged.
                Dim tmp As String = s.Substring(0, 2)
                If Not valuesStr.Contains(",'" & tmp & "',") Then
                    valuesStr &= tmp & "','"
                End If
                If Not mdicAgeCat.ContainsKey(tmp) Then
                    Dim lst As New List(Of String)
                    mdicAgeCat.Add(tmp, lst)
                End If
                mdicAgeCat(tmp).Add(s.Substring(2))

            Next
            If valuesStr.StartsWith(",") Then
                valuesStr = valuesStr.Substring(1)
            End If
            If valuesStr.EndsWith(",'") Then
                valuesStr = valuesStr.Substring(0, valuesStr.Length - 2)
            End If
            Dim dv As DataView = Nothing
            ' Same quoted IN list as in cboRiskFactor_SelectedIndexChanged, here over age category
            ' IDs and sorted by description.
            If Not (valuesStr = "" Or valuesStr = "'") Then

                valuesStr &= ",'" & "0'"
                dv = New DataView(mDS.AgeCategories, "ID in (" & valuesStr & ") ", "Description", DataViewRowState.CurrentRows)
            Else
                ' No IDs to restrict by and risk factor <ALL>: every active age category whose ID
                ' starts with the status is offered, plus the "0" row. A specific risk factor with
                ' no matching IDs leaves the list as it was.
                If cboRiskFactor.SelectedIndex = 0 Then
                    dv = New DataView(mDS.AgeCategories, "(IsActive = True AND ID like  '" & WicStatus & "%') OR Id = '0'", "Description", DataViewRowState.CurrentRows)
                End If
            End If
            If Not dv Is Nothing Then
                ' Detached so that binding and selecting index 0 do not run the age category
                ' handler; Finally restores it.
                RemoveHandler cboAgeCategory.SelectedIndexChanged, AddressOf Me.cboAgeCategory_SelectedIndexChanged
                Try
                    cboAgeCategory.DataSource = Nothing
                    cboAgeCategory.DataSource = dv
                    cboAgeCategory.ValueMember = "ID"
                    cboAgeCategory.DisplayMember = "Description"
                    cboAgeCategory.SelectedIndex = 0
                    cboAgeCategory.Enabled = True
                Finally
                    AddHandler cboAgeCategory.SelectedIndexChanged, AddressOf Me.cboAgeCategory_SelectedIndexChanged
                End Try
            End If
            ' Breastfeeding and multiples lists are reset for the status before CboAutoSelect may
            ' pick a single age category and fire its handler, which then narrows breastfeeding
            ' amounts further.
            CascadeBF(WicStatus)
            CascadeMom(WicStatus)
            CboAutoSelect(cboAgeCategory)
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try


    End Sub
    ''' <summary>
    ''' Sets the multiples choices by WIC status: "0" offers all values, B and P offer "0", "Y" and
    ''' "N", and any other status offers only "X" with the combobox disabled.
    ''' </summary>
    Private Sub CascadeMom(ByVal WicStatus As String)
        Dim valuesStr As String = ""
        Select Case WicStatus
            Case "0"
                cbomultiples.Enabled = True
                If cbomultiples.Items.Count > 0 Then
                    cbomultiples.SelectedIndex = 0
                End If
            Case "B", "P"
                cbomultiples.Enabled = True
                If cbomultiples.Items.Count > 0 Then
                    cbomultiples.SelectedIndex = 0
                End If
                valuesStr = "'0','Y','N'"
            Case Else
                cbomultiples.Enabled = False
                valuesStr = "'X'"
        End Select

        Dim dv As DataView
        If valuesStr = "" Then
            dv = New DataView(mDS.Multiples, "", "ID", DataViewRowState.CurrentRows)
        Else
            dv = New DataView(mDS.Multiples, "ID in (" & valuesStr & ") ", "ID", DataViewRowState.CurrentRows)
        End If


        cbomultiples.DataSource = Nothing
        cbomultiples.DataSource = dv
        cbomultiples.ValueMember = "ID"
        cbomultiples.DisplayMember = "Description"
        cbomultiples.SelectedIndex = 0
        CboAutoSelect(cbomultiples)
    End Sub
    Private Sub CascadeBF(ByVal WicStatus As String)
        Dim valuesStr As String = ""
        Dim dv As DataView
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
            cboBFAmt.SelectedIndex = 0
            CboAutoSelect(cboBFAmt)
        End If
    End Sub
    Private Sub cboAgeCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgeCategory.SelectedIndexChanged

        Try
            ' Nothing to do for no selection or for the <ALL> risk factor, where mdicAgeCat is
            ' empty.
            If cboAgeCategory.SelectedIndex < 0 Then
            ElseIf cboRiskFactor.SelectedIndex = 0 Then
            Else
                Dim AgeCat As String = cboAgeCategory.SelectedValue.ToString
                If AgeCat = "0" Then
                    Exit Sub
                End If
                mlstBFAmt.Clear()
                Dim valuesStr As String = ",'"
                Dim s As String
                Dim t As String
                ' Uses the rests stored by the WIC status handler; their first character is a
                ' breastfeeding amount ID, so "B1" with rest "2" allows amount "2" plus the "0"
                ' row.
                For Each s In mdicAgeCat(AgeCat)
                    t = s.Substring(0, 1)
                    If Not valuesStr.Contains(",'" & t & "',") Then
                        valuesStr &= t & "','"
                    End If
                    mlstBFAmt.Add(t)

                Next
                If valuesStr.StartsWith(",") Then
                    valuesStr = valuesStr.Substring(1)
                End If
                If valuesStr.EndsWith(",'") Then
                    valuesStr = valuesStr.Substring(0, valuesStr.Length - 2)
                End If
                ' Unlike the other cascades, SelectedIndex is not reset here; CboAutoSelect picks
                ' the amount when only one real choice remains.
                If valuesStr <> "" Then
                    valuesStr &= ",'" & "0'"
                    Dim dv As New DataView(mDS.BreastFeedingAmounts, "ID in (" & valuesStr & ") ", "ID", DataViewRowState.CurrentRows)
                    cboBFAmt.DataSource = Nothing
                    cboBFAmt.DataSource = dv
                    cboBFAmt.ValueMember = "ID"
                    cboBFAmt.DisplayMember = "Description"
                    CboAutoSelect(cboBFAmt)
                    cboBFAmt.Enabled = True
                End If

            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try


    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        Try
            ' Resets risk factor, WIC status, distribution and association rule to their first
            ' (<ALL>) rows; the grid filter stays as it is until Search runs again.
            SetupComboboxes()
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try


    End Sub
    ''' <summary>
    ''' Checks one edited cell before the grid commits it: each editable column except AGECATEGORYID
    ''' must parse as a Decimal between 0 and 999999.99, and quantity columns must stay within the
    ''' row's base category limits. Setting e.Cancel keeps the user in the cell.
    ''' </summary>
    Private Sub ValidateCell(ByRef e As DataGridViewCellValidatingEventArgs)


        Try
            If dgv.Columns(e.ColumnIndex).ReadOnly Then
                Exit Sub
            End If

            If e.ColumnIndex = dgv.Columns(dgvCols.AGECATEGORYID).Index Then
                Exit Sub
            End If

            Dim dispKey As String = dgv.Rows(e.RowIndex).Cells(dgvCols.CKey).Value.ToString
            If dispKey Is Nothing Then
                Exit Sub
            End If
            ' The first four CKey characters (WIC status, age category, breastfeeding amount,
            ' multiples) form the mBaseCatRows key, e.g. "B12N" from "B12N1101".
            dispKey = Microsoft.VisualBasic.Left(dispKey, 4)
            Dim limitName As String = ""
            Dim newValueString As String = e.FormattedValue.ToString
            Dim newValue As Decimal = 0
            ' Text that is not a number shows the shared formatting message with the column header
            ' and cancels the edit.
            If Not Decimal.TryParse(newValueString, newValue) Then
                Dim msg1 As String = dgv.Columns(e.ColumnIndex).HeaderText
                Dim msg2 As String = mResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FormattingMsg) _
                         .Replace("{Control Label}", msg1)
                MsgBox(msg2, MsgBoxStyle.Exclamation, Me.Text)
                dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                e.Cancel = True
                Exit Sub
            End If

            If newValue < 0 OrElse newValue > 999999.99 Then
                Dim msg1 As String = dgv.Columns(e.ColumnIndex).HeaderText
                Dim msg2 As String = mResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FormattingMsg) _
                         .Replace("{Control Label}", msg1)
                MsgBox(msg2, MsgBoxStyle.Exclamation, Me.Text)
                dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                e.Cancel = True
                Exit Sub
            Else
                Dim errMsg As String = "Unable to change to new value for {0}.  "
                errMsg &= "This would violate the base category limit of {1:0.##}.  "

                ' Values are compared at two decimals; Math.Round rounds halves to even, so 12.345
                ' becomes 12.34.
                newValue = Math.Round(newValue, 2)
                Dim convertedQty As Decimal = 0
                If mBaseCatRows.ContainsKey(dispKey) Then
                    Select Case e.ColumnIndex
                        Case dgv.Columns(dgvCols.MinQty).Index
                            ' The base limit is converted into this food item's unit before
                            ' comparing; MinQty rejects a smaller value, and the three max columns
                            ' reject a larger one. Other columns pass once the range check is met.
                            convertedQty = mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(dispKey).MinQty)

                            If newValue < Math.Round(convertedQty, 2) Then
                                limitName = dgv.Columns(e.ColumnIndex).HeaderText
                            End If
                        Case dgv.Columns(dgvCols.MaxQty).Index
                            ' Max limits go through FloorCent before the comparison; e.g. a
                            ' converted MaxQty of 36 rejects 40 with the message ending "base
                            ' category limit of 36."
                            convertedQty = FloorCent(mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(dispKey).MaxQty))

                            If newValue > Math.Round(convertedQty, 2) Then
                                limitName = dgv.Columns(e.ColumnIndex).HeaderText
                            End If
                        Case dgv.Columns(dgvCols.MaxRX).Index
                            convertedQty = FloorCent(mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(dispKey).MaxRX))

                            If newValue > Math.Round(convertedQty, 2) Then
                                limitName = dgv.Columns(e.ColumnIndex).HeaderText
                            End If
                        Case dgv.Columns(dgvCols.MaxFPIII).Index
                            convertedQty = FloorCent(mFoodItem.UomConverter.ConvertBaseQtyToFoodItem(mBaseCatRows(dispKey).MaxFPIII))

                            If newValue > Math.Round(convertedQty, 2) Then
                                limitName = dgv.Columns(e.ColumnIndex).HeaderText
                            End If
                    End Select
                    If limitName <> "" Then
                        ' {1:0.##} prints the converted limit with at most two decimals, so 12.5
                        ' shows as "12.5".
                        MsgBox(String.Format(errMsg, limitName, convertedQty), MsgBoxStyle.Exclamation, Me.Text)
                        e.Cancel = True
                        Exit Sub
                    End If
                Else

                    ' Without a base category row for the key, only 0 is accepted in a checked
                    ' column, and the message names the limit as 0.
                    If newValue > 0 Then
                        MsgBox(String.Format(errMsg, "this column", 0), MsgBoxStyle.Exclamation, Me.Text)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub Search()
        ' 29509 - Provide flexible pattern for searching grid.
        Dim columnExpressions As Dictionary(Of String, Object) = New Dictionary(Of String, Object)

        ' Collects column and value pairs from the comboboxes; a "0" (<ALL>) value, a disabled
        ' combobox or an association rule at index 0 adds no condition for that column.
        If Me.cboRiskFactor.Enabled AndAlso Not cboRiskFactor.SelectedValue.ToString = All Then
            ' Cuts the ID at " - " with spaces, whereas btnAddRow_Click cuts at the first "-".
            Dim risk As String = cboRiskFactor.SelectedValue.ToString
            ' 168 - Break apart Risk Factor Id from its Description prior to sending to the search criteria.
            risk = risk.Substring(0, risk.IndexOf(" - ")).Trim
            columnExpressions.Add(dgvCols.RiskFactorID, risk)
        End If
        If Not cboBFAmt.SelectedValue.ToString = "0" Then
            columnExpressions.Add(dgvCols.BREASTFEEDINGAMOUNT, cboBFAmt.SelectedValue)
        End If
        If Not cboWICStatus.SelectedValue.ToString = "0" Then
            columnExpressions.Add(dgvCols.WICSTATUS, cboWICStatus.SelectedValue)
        End If
        If Me.cboAgeCategory.Enabled AndAlso Not cboAgeCategory.SelectedValue.ToString = "0" Then
            ' Only the second character of the age category is compared, matching how
            ' AGECATEGORYID is stored.
            columnExpressions.Add(dgvCols.AGECATEGORYID, cboAgeCategory.SelectedValue.ToString.Substring(1, 1))
        End If
        If cboAssociationRule.SelectedIndex > 0 Then
            columnExpressions.Add(dgvCols.RiskFactorAssociationRule, cboAssociationRule.SelectedValue)
        End If
        If Not cboDistribution.SelectedValue.ToString = "0" Then
            columnExpressions.Add(dgvCols.Distribution, cboDistribution.SelectedValue)
        End If
        If Me.cbomultiples.Enabled AndAlso Not cbomultiples.SelectedValue.ToString = "0" Then
            columnExpressions.Add(dgvCols.Multiples, cbomultiples.SelectedValue)
        End If
        ' 168 - Pass column expressions into grid.
        dgv.FilterGrid(columnExpressions)
        ' 29509 - End of Search
    End Sub
    Private Sub ValidateRow(ByRef e As DataGridViewCellCancelEventArgs)
        Try
            ' Runs when the user leaves a row; empty grids and rows with fewer than eight cells
            ' are skipped.
            If dgv.Rows.Count = 0 Then Exit Sub
            Dim row As DataGridViewRow = dgv.Rows(e.RowIndex)
            If row.Cells.Count < 8 Then Exit Sub

            ' set default/empty values to 0
            If IsDBNull(row.Cells(dgvCols.InitialQty).Value) Then row.Cells(dgvCols.InitialQty).Value = 0
            If IsDBNull(row.Cells(dgvCols.MaxQty).Value) Then row.Cells(dgvCols.MaxQty).Value = 0
            If IsDBNull(row.Cells(dgvCols.MaxRX).Value) Then row.Cells(dgvCols.MaxRX).Value = 0
            If IsDBNull(row.Cells(dgvCols.MaxFPIII).Value) Then row.Cells(dgvCols.MaxFPIII).Value = 0
            If IsDBNull(row.Cells(dgvCols.MinQty).Value) Then row.Cells(dgvCols.MinQty).Value = 0
            If IsDBNull(row.Cells(dgvCols.MaxQtyOnCheck).Value) Then row.Cells(dgvCols.MaxQtyOnCheck).Value = 0
            If IsDBNull(row.Cells(dgvCols.RetailPkgQty).Value) Then row.Cells(dgvCols.RetailPkgQty).Value = 0
            If IsDBNull(row.Cells(dgvCols.IncrementQty).Value) Then row.Cells(dgvCols.IncrementQty).Value = 0
            Dim msg As String = ""
            ' Min fails only when it exceeds both MaxQty and MaxFPIII: Min 5 with MaxQty 3 and
            ' MaxFPIII 6 passes, while with MaxFPIII 4 it fails. Values are compared rounded to
            ' two decimals.
            If Math.Round(CDec(row.Cells(dgvCols.MinQty).Value), 2) > Math.Round(CDec(row.Cells(dgvCols.MaxQty).Value), 2) AndAlso Math.Round(CDec(row.Cells(dgvCols.MinQty).Value), 2) > Math.Round(CDec(row.Cells(dgvCols.MaxFPIII).Value), 2) Then
                msg &= "Min Qty must be less than or equal to Max Qty or Max FPIII." & vbCrLf
            End If
            ' Initial below Min fails regardless of the max columns.
            If Math.Round(CDec(row.Cells(dgvCols.InitialQty).Value), 2) < Math.Round(CDec(row.Cells(dgvCols.MinQty).Value), 2) Then
                msg &= "Initial Qty must be greater than or equal to Min Qty." & vbCrLf
            End If
            ' Initial fails only when it exceeds MaxQty, MaxFPIII and MaxRX all three; a new row
            ' with all zeros passes every check.
            If Math.Round(CDec(row.Cells(dgvCols.InitialQty).Value), 2) > Math.Round(CDec(row.Cells(dgvCols.MaxQty).Value), 2) AndAlso Math.Round(CDec(row.Cells(dgvCols.InitialQty).Value), 2) > Math.Round(CDec(row.Cells(dgvCols.MaxFPIII).Value), 2) Then
                If Math.Round(CDec(row.Cells(dgvCols.InitialQty).Value), 2) > Math.Round(CDec(row.Cells(dgvCols.MaxRX).Value), 2) Then
                    msg &= "Initial Qty must be less than or equal to Max Qty, Max FPIII or Max RX." & vbCrLf
                End If
            End If
            If msg <> "" Then
                msg = "There was a validation error for this row." & vbCrLf & vbCrLf & msg
                MsgBox(msg, , Me.Text)
                ' Cancelling keeps focus on the row until the values are corrected.
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError

        Try
            ' Shows the formatting message with the column header for values the grid cannot
            ' convert or display; errors not tied to a column are ignored.
            If e.ColumnIndex < 0 Then Exit Sub
            Dim msg1 As String = dgv.Columns(e.ColumnIndex).HeaderText
            Dim msg2 As String = mResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.FormattingMsg) _
                     .Replace("{Control Label}", msg1)
            MsgBox(msg2, MsgBoxStyle.Exclamation, Me.Text)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgv_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.RowValidating

        Try
            ' Leaving a row runs ValidateRow, which can cancel the move.
            ValidateRow(e)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub dgv_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgv.CellValidating

        Try
            ' Committing a cell runs ValidateCell, which can cancel the edit and keep the cell
            ' current.
            ValidateCell(e)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

 
End Class
