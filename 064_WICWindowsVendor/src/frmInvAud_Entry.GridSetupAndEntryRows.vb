' Builds the two grids on the inventory audit entry form and fills the item grid from audit
' entries. SetUpGrids must run first: it rebuilds dgv's columns from the fields of dgvCols,
' formats the price and count columns, and lays out dgvFIs for benefit numbers with a Delete
' button column. LoadEntryRow and LoadEntryRow_TryThis map one InvAuditEntry onto a dgv row keyed
' by UPC code or by distribution item key, reusing a visible row with that key or adding one. The
' ByUPC and FirstAudit flags choose the key and whether the item cell is a dropdown.
' LoadEntryRow_TryThis and LoadAllDropdowns pick each row's dropdown list and lock some item cells
' based on the not-currently-in-audit and original item sets.
Imports System.Runtime.InteropServices
Imports DRALENIA.BPDS.Windows
Imports Wic.Windows.Common
Imports WIC.Vendor
Imports Wic.FoodInstruments
Imports WIC.Vqs.BusinessObjects
Imports WIC.Windows.FoodInstruments
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Wic.Reporting
Imports Wic.Windows.Reporting
Imports Infragistics.Win
Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds both grids from scratch, so any rows already in dgv or dgvFIs are lost when their
    ''' columns are cleared. Column order follows the order GetFields returns the dgvCols fields,
    ''' and later code addresses each column through the dgvCols members.
    ''' </summary>
    Private Sub SetUpGrids()
        Dim atr() As System.Reflection.FieldInfo = GetType(dgvCols).GetFields

        dgv.Columns.Clear()

        'Data grid view---
        For i As Integer = 0 To atr.Length - 1
            ' Each field's value, read from a fresh dgvCols instance and converted to text,
            ' becomes the column name. Exactly one column is added per field, so the loop index i
            ' equals the index of the column just added.
            Dim strItem As String = CStr(atr(i).GetValue(New dgvCols))
            ' Names prefixed "<BUTTON>_" become flat button columns whose cells all show "Delete",
            ' because UseColumnTextForButtonValue makes the column Text override the cell value.
            If strItem.StartsWith("<BUTTON>_") Then
                Dim dgcButton2 As New DataGridViewButtonColumn
                Dim dgcButtonCell2 As New System.Windows.Forms.DataGridViewButtonCell
                dgcButtonCell2.Value = strItem
                With dgcButton2
                    .FlatStyle = System.Windows.Forms.FlatStyle.Popup
                    .Name = strItem
                    .HeaderText = ""
                    .DefaultCellStyle.Padding = New System.Windows.Forms.Padding(1)
                    .CellTemplate = dgcButtonCell2
                    .Text = "Delete"
                    .UseColumnTextForButtonValue = True
                End With
                With dgcButton2
                    .MinimumWidth = 25
                End With
                dgv.Columns.Add(dgcButton2)
            ElseIf strItem.ToUpper = "PRICE" Or strItem.ToUpper = "SHELF" Or strItem.ToUpper = "STORAGE" _
            Or strItem.ToUpper = "TOTAL" Then
                ' Price, Shelf, Storage and Total get text box columns, matched case-insensitively
                ' by upper-casing; their formats and value types are set further down.
                Dim dgcText1 As New DataGridViewTextBoxColumn

                With dgcText1
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Name = strItem
                    .Width = 55
                    ' "XXX" becomes "1st" or "2nd" depending on FirstAudit, and underscores become
                    ' spaces, so a name like "XXX_Count" would show as "1st Count" on a first
                    ' audit.
                    .HeaderText = .Name.Replace("XXX", If(FirstAudit, "1st", "2nd")).Replace("_", " ")
                    .CellTemplate = New DataGridViewTextBoxCell
                End With
                With dgcText1
                    .MinimumWidth = 25
                End With
                dgv.Columns.Add(dgcText1)
                ' Names beginning with an underscore stay in the grid as hidden columns; indexing
                ' Columns(i) works only because column i was added in iteration i.
                If dgcText1.Name.StartsWith("_") Then
                    Me.dgv.Columns(i).Visible = False
                End If
            Else
                Dim dgc As New DataGridViewColumn

                With dgc
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Name = strItem
                    .Width = 55
                    .HeaderText = .Name.Replace("XXX", If(FirstAudit, "1st", "2nd")).Replace("_", " ")
                    ' The explicit text box template is required here, since a bare
                    ' DataGridViewColumn has no cell template and the grid will not accept a
                    ' column whose CellTemplate is Nothing.
                    .CellTemplate = New DataGridViewTextBoxCell
                End With
                With dgc
                    .MinimumWidth = 25
                End With
                dgv.Columns.Add(dgc)
                If dgc.Name.StartsWith("_") Then
                    Me.dgv.Columns(i).Visible = False
                End If

            End If
        Next


        'set the other properties of the columns and grid
        With Me.dgv
            ' Widths are fractions of the grid's current width, so the grid should already have
            ' its final size. For example, a 1000-pixel grid in UPC mode gives a 478-pixel
            ' description and a 180-pixel UPC column; otherwise the item column is 658 pixels.
            If ByUPC Then
                .Columns(dgvCols.Food_Name).HeaderText = "UPC"
                .Columns(dgvCols.UPC_Description).Visible = True
                .Columns(dgvCols.UPC_Description).Width = Me.dgv.Width * 0.5 - 22.0
                .Columns(dgvCols.Food_Name).Width = Me.dgv.Width * 0.18
            Else
                .Columns(dgvCols.Food_Name).HeaderText = "Distribution Item"
                .Columns(dgvCols.Food_Name).Width = Me.dgv.Width * 0.68 - 22.0
            End If

            ' Only a first audit makes the item cell a combo box. A column template affects rows
            ' created afterwards, so entry rows must be loaded after this runs.
            If FirstAudit Then
                Dim dgcCombobox As New DataGridViewComboBoxCell
                .Columns(dgvCols.Food_Name).CellTemplate = dgcCombobox
            End If

            .Columns(dgvCols.Food_Name).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(dgvCols.UPC_Description).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(dgvCols.UPC_Description).DefaultCellStyle.BackColor = Color.Gainsboro


            ' The value types let the grid parse typed text into Decimal, Integer or Long on
            ' commit, while the formats only change display: 3.5 shows as "$3.50" and 1234 as
            ' "1,234".
            .Columns(dgvCols.Price).DefaultCellStyle.Format = "$##0.00"
            .Columns(dgvCols.Price).ValueType = GetType(Decimal)
            .Columns(dgvCols.Price).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(dgvCols.Price).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(dgvCols.Price).Resizable = DataGridViewTriState.True

            .Columns(dgvCols.Shelf).DefaultCellStyle.Format = "#,##0"
            .Columns(dgvCols.Shelf).ValueType = GetType(Integer)
            .Columns(dgvCols.Shelf).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(dgvCols.Shelf).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(dgvCols.Shelf).Resizable = DataGridViewTriState.True

            .Columns(dgvCols.Storage).DefaultCellStyle.Format = "###,##0"
            .Columns(dgvCols.Storage).ValueType = GetType(Long)
            .Columns(dgvCols.Storage).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(dgvCols.Storage).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(dgvCols.Storage).Resizable = DataGridViewTriState.True

            .Columns(dgvCols.Total).DefaultCellStyle.Format = "###,##0"
            .Columns(dgvCols.Total).ValueType = GetType(Long)
            .Columns(dgvCols.Total).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(dgvCols.Total).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(dgvCols.Total).Resizable = DataGridViewTriState.True
            ' Total is shaded like the description column; the load methods fill it as storage
            ' count plus shelf count.
            .Columns(dgvCols.Total).DefaultCellStyle.BackColor = Color.Gainsboro


            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            ' Sets the same Food_Name header already chosen above for the same ByUPC value.
            If ByUPC Then
                .Columns(dgvCols.Food_Name).HeaderText = "UPC"
            Else
                .Columns(dgvCols.Food_Name).HeaderText = "Distribution Item"
            End If
        End With

        'set up the grid for recording benefit numbers not included on the inventory or issuances
        dgvFIs.Columns.Clear()

        Dim dgcText2 As New DataGridViewTextBoxColumn
        With dgcText2
            .Name = "FIs"
            .ValueType = GetType(String)
            .HeaderText = "Benefit Number"
        End With
        dgvFIs.Columns.Add(dgcText2)


        Dim dgcText As New DataGridViewTextBoxColumn
        dgvFIs.Columns(0).ValueType = GetType(String)

        dgvFIs.RowHeadersVisible = False
        ' The ID column is added by name but hidden by index, which relies on it being the second
        ' column added.
        dgvFIs.Columns.Add("ID", "ID")
        dgvFIs.Columns(1).Visible = False

        dgvFIs.AllowUserToResizeRows = False

        dgvFIs.AllowUserToAddRows = True



        Dim dgcButton As New DataGridViewButtonColumn
        Dim dgcButtonCell As New System.Windows.Forms.DataGridViewButtonCell
        dgcButtonCell.Value = "Delete"
        With dgcButton
            .FlatStyle = System.Windows.Forms.FlatStyle.Popup
            .Name = "Delete"
            .HeaderText = ""
            .DefaultCellStyle.Padding = New System.Windows.Forms.Padding(1)
            .CellTemplate = dgcButtonCell
            .Text = "Delete"
            .UseColumnTextForButtonValue = True
        End With
        dgvFIs.Columns.Add(dgcButton)
        dgvFIs.Columns("Delete").Width = 95
        ' The text column takes the remaining width: a 300-pixel grid gives 300 - 95 - 20 = 185
        ' pixels.
        dgvFIs.Columns("FIs").Width = dgvFIs.Width - dgvFIs.Columns("Delete").Width - 20
        dgvFIs.Columns("FIs").SortMode = DataGridViewColumnSortMode.NotSortable
        dgvFIs.Columns("Delete").SortMode = DataGridViewColumnSortMode.NotSortable
        dgvFIs.Columns("FIs").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight



        ' Each AddHandler adds another subscription, so running SetUpGrids more than once would
        ' make each EditingControlShowing handler run once per call.
        AddHandler dgvFIs.EditingControlShowing, AddressOf dgvFIs_EditingControlShowing
        AddHandler dgv.EditingControlShowing, AddressOf dgv_EditingControlShowing

    End Sub


    ''' <summary>
    ''' Returns the dgv row that shows this entry, or Nothing when its item is not in the lookup
    ''' dictionaries. The key is the UPC code in ByUPC mode; otherwise it is the mdicFDIsByDesc key
    ''' of the item whose DistributionItemId equals the entry's DistributionItemID.
    ''' </summary>
    Private Function LoadEntryRow(ByVal iae As InvAuditEntry) As DataGridViewRow
        Dim ReturnRow As DataGridViewRow

        Dim iRow As Integer
        Dim UpcCd As String = ""

        If ByUPC Then
            ' Linear scans stop at the first match. In UPC mode the key is the matched UPC's own
            ' code rather than its dictionary key.
            For i = 0 To mdicUPCs.Values.Count - 1
                If mdicUPCs.Values(i).UpcCd = iae.UPCCode Then
                    UpcCd = mdicUPCs.Values(i).UpcCd
                    Exit For
                End If
            Next
        Else
            For i = 0 To mdicFDIsByDesc.Values.Count - 1
                If mdicFDIsByDesc.Values(i).DistributionItemId = iae.DistributionItemID Then
                    UpcCd = mdicFDIsByDesc.Keys(i)
                    Exit For
                End If
            Next
        End If
        ' When no item matches, no row is added; callers receive Nothing and must check for it.
        If UpcCd = "" Then Return Nothing

        iRow = -1
        ReturnRow = Nothing
        ' Only visible rows are matched, so an item whose earlier row was hidden gets a new row. A
        ' visible match is reused and overwritten, so two entries for the same item leave the last
        ' one's values.
        For i = 0 To Me.dgv.Rows.Count - 1
            Dim drEnumeration As DataGridViewRow
            drEnumeration = Me.dgv.Rows.Item(i)
            If drEnumeration.Visible Then
                If drEnumeration.Cells(dgvCols.Food_Name).Value = UpcCd Then
                    iRow = i
                    ReturnRow = drEnumeration
                    Exit For
                End If
            End If
        Next

        ' New rows are added empty and then read back from Rows at the returned index, so the code
        ' below edits the row the grid holds.
        If ReturnRow Is Nothing Then
            ReturnRow = New DataGridViewRow
            Dim iRowNumber As Integer = Me.dgv.Rows.Add(ReturnRow)
            ReturnRow = Me.dgv.Rows(iRowNumber)
            ' The dropdown is loaded before Food_Name is set; a combo box cell whose value is not
            ' among its items raises the grid's DataError when shown.
            Call LoadADropdown(iRowNumber, "")
            ReturnRow.Cells(dgvCols.Food_Name).Value = UpcCd
            If ByUPC Then
                If mdicUPCs.ContainsKey(UpcCd) Then
                    ReturnRow.Cells(dgvCols.UPC_Description).Value = mdicUPCs.Item(UpcCd).UpcDescription
                End If
            End If
        End If
        ' Every cell is written whether the row is new or reused. For example, a storage count of
        ' 12 and a shelf count of 5 give a Total of 17.
        With ReturnRow
            .Cells(dgvCols.ID).Value = iae.InvAuditEntryID
            .Cells(dgvCols.Price).Value = iae.Price
            .Cells(dgvCols.Shelf).Value = iae.ShelfCnt
            .Cells(dgvCols.Storage).Value = iae.StorageCnt
            .Cells(dgvCols.Total).Value = iae.StorageCnt + iae.ShelfCnt
            .Cells(dgvCols.InvAuditID).Value = iae.InvAuditID
            ' A negative InvAuditID hides the row instead of removing it, and the matching loop
            ' above then skips that row.
            If iae.InvAuditID < 0 Then
                .Visible = False
            End If
        End With

        Return ReturnRow
    End Function

    ''' <summary>
    ''' Uses the same lookup, matching and cell filling as LoadEntryRow. Only a newly added row
    ''' differs: its dropdown list and locking depend on FirstAudit, ByUPC, and the
    ''' not-currently-in-audit and original sets. A reused row keeps its current dropdown.
    ''' </summary>
    Private Function LoadEntryRow_TryThis(ByVal iae As InvAuditEntry) As DataGridViewRow
        Dim ReturnRow As DataGridViewRow

        Dim iRow As Integer
        Dim UpcCd As String = ""

        If ByUPC Then
            For i = 0 To mdicUPCs.Values.Count - 1
                If mdicUPCs.Values(i).UpcCd = iae.UPCCode Then
                    UpcCd = mdicUPCs.Values(i).UpcCd
                    Exit For
                End If
            Next
        Else
            For i = 0 To mdicFDIsByDesc.Values.Count - 1
                If mdicFDIsByDesc.Values(i).DistributionItemId = iae.DistributionItemID Then
                    UpcCd = mdicFDIsByDesc.Keys(i)
                    Exit For
                End If
            Next
        End If
        If UpcCd = "" Then Return Nothing

        iRow = -1
        ReturnRow = Nothing
        For i = 0 To Me.dgv.Rows.Count - 1
            Dim drEnumeration As DataGridViewRow
            drEnumeration = Me.dgv.Rows.Item(i)
            If drEnumeration.Visible Then
                If drEnumeration.Cells(dgvCols.Food_Name).Value = UpcCd Then
                    iRow = i
                    ReturnRow = drEnumeration
                    Exit For
                End If
            End If
        Next

        If ReturnRow Is Nothing Then
            ReturnRow = New DataGridViewRow
            Dim iRowNumber As Integer = Me.dgv.Rows.Add(ReturnRow)
            ReturnRow = Me.dgv.Rows(iRowNumber)

            Dim bolDisplayControl As Boolean = False
            Dim bolControlReadOnly As Boolean = False
            ' On later audits no list is loaded, which fits the text cell template SetUpGrids uses
            ' in that case.
            If FirstAudit Then
                If Not ByUPC Then
                    ' When the not-currently-in-audit set is Nothing or empty, every new row gets
                    ' the full mListOfFDIDropDownValues list. When the key is missing from
                    ' mdicFDIsByDesc, no list is loaded at all.
                    If mdicNotCurrentlyInAudit IsNot Nothing _
                        AndAlso mdicNotCurrentlyInAudit.Count > 0 Then
                        If Me.mdicFDIsByDesc.ContainsKey(UpcCd) Then
                            ' Items in the set get the full list and are locked unless the
                            ' original set contains them; items outside the set get
                            ' mListOfFDIDropDownNew. Example: id 7 in the set with an original set
                            ' of {3, 5} gives the full list and a locked cell, while id 3 in both
                            ' sets stays editable.
                            If Me.mdicNotCurrentlyInAudit.Contains(Me.mdicFDIsByDesc.Item(UpcCd).DistributionItemId) Then
                                LoadADropdown_tryThis(iRowNumber, mListOfFDIDropDownValues, "")
                                If mdicFDIsOriginal IsNot Nothing _
                                        AndAlso mdicFDIsOriginal.Count > 0 Then
                                    If Not Me.mdicFDIsOriginal.Contains(Me.mdicFDIsByDesc.Item(UpcCd).DistributionItemId) Then
                                        ' Locking sets ReadOnly and hides the dropdown button
                                        ' through DisplayStyle Nothing; the TryCast skips the
                                        ' style change when the cell is not a combo box.
                                        ReturnRow.Cells(dgvCols.Food_Name).ReadOnly = True
                                        Dim dgvc As DataGridViewComboBoxCell = TryCast(ReturnRow.Cells(dgvCols.Food_Name), DataGridViewComboBoxCell)
                                        If dgvc IsNot Nothing Then
                                            dgvc.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                                        End If
                                    End If
                                Else
                                    ' A missing or empty original set locks every row whose item
                                    ' is in the not-currently-in-audit set.
                                    ReturnRow.Cells(dgvCols.Food_Name).ReadOnly = True
                                    Dim dgvc As DataGridViewComboBoxCell = TryCast(ReturnRow.Cells(dgvCols.Food_Name), DataGridViewComboBoxCell)
                                    If dgvc IsNot Nothing Then
                                        dgvc.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                                    End If
                                End If
                            Else
                                LoadADropdown_tryThis(iRowNumber, mListOfFDIDropDownNew, "")

                            End If
                        End If
                    Else
                        LoadADropdown_tryThis(iRowNumber, mListOfFDIDropDownValues, "")

                    End If

                Else
                    'this is a UPC entry
                    If mdicNotCurrentlyInAudit IsNot Nothing _
                        AndAlso mdicNotCurrentlyInAudit.Count > 0 Then
                        ' The UPC branch mirrors the item branch, keyed by UPC code and checked
                        ' against mdicUPCsOriginal, but it uses the same two dropdown lists.
                        If Me.mdicUPCs.ContainsKey(UpcCd) Then
                            If Me.mdicNotCurrentlyInAudit.Contains(Me.mdicUPCs.Item(UpcCd).UpcCd) Then
                                LoadADropdown_tryThis(iRowNumber, mListOfFDIDropDownValues, "")
                                If mdicUPCsOriginal IsNot Nothing _
                                    AndAlso mdicUPCsOriginal.Count > 0 Then
                                    If Not Me.mdicUPCsOriginal.Contains(Me.mdicUPCs.Item(UpcCd).UpcCd) Then
                                        ReturnRow.Cells(dgvCols.Food_Name).ReadOnly = True
                                        Dim dgvc As DataGridViewComboBoxCell = TryCast(ReturnRow.Cells(dgvCols.Food_Name), DataGridViewComboBoxCell)
                                        If dgvc IsNot Nothing Then
                                            dgvc.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                                        End If
                                    End If
                                Else
                                    ReturnRow.Cells(dgvCols.Food_Name).ReadOnly = True
                                    Dim dgvc As DataGridViewComboBoxCell = TryCast(ReturnRow.Cells(dgvCols.Food_Name), DataGridViewComboBoxCell)
                                    If dgvc IsNot Nothing Then
                                        dgvc.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                                    End If
                                End If
                            Else
                                LoadADropdown_tryThis(iRowNumber, mListOfFDIDropDownNew, "")

                            End If
                        End If
                    Else
                        LoadADropdown_tryThis(iRowNumber, mListOfFDIDropDownValues, "")

                    End If
                End If
            End If

            ' The value is assigned only after the dropdown is loaded, for the same combo box
            ' reason as in LoadEntryRow.
            ReturnRow.Cells(dgvCols.Food_Name).Value = UpcCd
            If ByUPC Then
                If mdicUPCs.ContainsKey(UpcCd) Then
                    ReturnRow.Cells(dgvCols.UPC_Description).Value = mdicUPCs.Item(UpcCd).UpcDescription
                End If
            End If
        End If
        With ReturnRow
            .Cells(dgvCols.ID).Value = iae.InvAuditEntryID
            .Cells(dgvCols.Price).Value = iae.Price
            .Cells(dgvCols.Shelf).Value = iae.ShelfCnt
            .Cells(dgvCols.Storage).Value = iae.StorageCnt
            .Cells(dgvCols.Total).Value = iae.StorageCnt + iae.ShelfCnt
            .Cells(dgvCols.InvAuditID).Value = iae.InvAuditID
            If iae.InvAuditID < 0 Then
                .Visible = False
            End If
        End With

        Return ReturnRow
    End Function

    ''' <summary>
    ''' Re-applies the dropdown choice and locking rules of LoadEntryRow_TryThis to every row
    ''' already in dgv, hidden ones included, and does nothing on later audits. Each row's key is
    ''' read from its first cell.
    ''' </summary>
    Private Sub LoadAllDropdowns()
        If FirstAudit Then
            For i As Integer = 0 To Me.dgv.Rows.Count - 1

                ' A row whose first cell is empty, for example the grid's new-row placeholder,
                ' gets mListOfFDIDropDownNew when that list has items and is otherwise left alone.
                If dgv.Rows(i).Cells(0).Value IsNot Nothing Then
                    If Not ByUPC Then
                        If mdicNotCurrentlyInAudit IsNot Nothing _
                            AndAlso mdicNotCurrentlyInAudit.Count > 0 Then
                            ' The CType makes the lookup a typed Dictionary(Of String, ...)
                            ' ContainsKey call on the cell's value; rows whose key is missing get
                            ' no list.
                            If CType(mdicFDIsByDesc, Dictionary(Of String, FoodDistributionItem)).ContainsKey(dgv.Rows(i).Cells(0).Value) Then
                                If Me.mdicNotCurrentlyInAudit.Contains(Me.mdicFDIsByDesc.Item(dgv.Rows(i).Cells(0).Value).DistributionItemId) Then
                                    LoadADropdown_tryThis(i, mListOfFDIDropDownValues, "")
                                    If mdicFDIsOriginal IsNot Nothing _
                                        AndAlso mdicFDIsOriginal.Count > 0 Then
                                        If Not Me.mdicFDIsOriginal.Contains(Me.mdicFDIsByDesc.Item(dgv.Rows(i).Cells(0).Value).DistributionItemId) Then
                                            Me.dgv.Rows(i).Cells(dgvCols.Food_Name).ReadOnly = True
                                            Dim dgvc As DataGridViewComboBoxCell = TryCast(dgv.Rows(i).Cells(dgvCols.Food_Name), DataGridViewComboBoxCell)
                                            If dgvc IsNot Nothing Then
                                                dgvc.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                                            End If
                                        End If
                                    Else
                                        Me.dgv.Rows(i).Cells(dgvCols.Food_Name).ReadOnly = True
                                        Dim dgvc As DataGridViewComboBoxCell = TryCast(dgv.Rows(i).Cells(dgvCols.Food_Name), DataGridViewComboBoxCell)
                                        If dgvc IsNot Nothing Then
                                            dgvc.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                                        End If
                                    End If
                                Else
                                    LoadADropdown_tryThis(i, mListOfFDIDropDownNew, "")

                                End If
                            End If
                        Else
                            LoadADropdown_tryThis(i, mListOfFDIDropDownValues, "")
                        End If
                    Else
                        ' UPC rows follow the same rules against mdicUPCs and mdicUPCsOriginal.
                        If mdicNotCurrentlyInAudit IsNot Nothing _
                            AndAlso mdicNotCurrentlyInAudit.Count > 0 Then
                            If CType(mdicUPCs, Dictionary(Of String, UPC)).ContainsKey(dgv.Rows(i).Cells(0).Value) Then
                                If Me.mdicNotCurrentlyInAudit.Contains(Me.mdicUPCs.Item(dgv.Rows(i).Cells(0).Value).UpcCd) Then
                                    LoadADropdown_tryThis(i, mListOfFDIDropDownValues, "")
                                    If mdicUPCsOriginal IsNot Nothing _
                                        AndAlso mdicUPCsOriginal.Count > 0 Then
                                        If Not Me.mdicUPCsOriginal.Contains(Me.mdicUPCs.Item(dgv.Rows(i).Cells(0).Value).UpcCd) Then
                                            Me.dgv.Rows(i).Cells(dgvCols.Food_Name).ReadOnly = True
                                            Dim dgvc As DataGridViewComboBoxCell = TryCast(dgv.Rows(i).Cells(dgvCols.Food_Name), DataGridViewComboBoxCell)
                                            If dgvc IsNot Nothing Then
                                                dgvc.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                                            End If
                                        End If
                                    Else
                                        Me.dgv.Rows(i).Cells(dgvCols.Food_Name).ReadOnly = True
                                        Dim dgvc As DataGridViewComboBoxCell = TryCast(dgv.Rows(i).Cells(dgvCols.Food_Name), DataGridViewComboBoxCell)
                                        If dgvc IsNot Nothing Then
                                            dgvc.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                                        End If
                                    End If
                                Else
                                    LoadADropdown_tryThis(i, mListOfFDIDropDownNew, "")
                                End If
                            End If
                        Else
                            LoadADropdown_tryThis(i, mListOfFDIDropDownValues, "")
                        End If
                    End If
                ElseIf mListOfFDIDropDownNew IsNot Nothing AndAlso mListOfFDIDropDownNew.Count > 0 Then
                    LoadADropdown_tryThis(i, mListOfFDIDropDownNew, "")
                End If
            Next
        End If
    End Sub

End Class
