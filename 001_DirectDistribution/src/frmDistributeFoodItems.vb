' Runs a modal dialog where the user enters units and unit prices for the brand food items
' distributed against one grocery list entry, while the dialog keeps the available quantity,
' distributed quantity and dollar total up to date. On load, the parent's DistributeFoods are
' copied into a DataTable bound to the grid, and into a one-column copy table that holds each
' row's last accepted unit count. When a unit count changes, the ColumnChanged handler multiplies
' the change from that count by the row's package units and moves that amount between available
' and distributed. If available would go below zero, it flags the row instead. On OK, verification
' first re-checks flagged rows, then the parent's collection and quantities are rebuilt from the
' grid and the dialog closes with OK. Cancel closes without writing anything back.
#Region " Imports "

Imports DRALENIA.BPDS

Imports WIC.Common
Imports WIC.Common.ResourceManager
Imports WIC.Participant
Imports WIC.DirectDistribution

#End Region

Public Class frmDistributeFoodItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Local Variables"

    ''' <summary>
    ''' Header text (_CH) and DataTable column names (_CN); code elsewhere also reads these columns
    ''' by position, so the add order in AddColumnsToDataGrid must match.
    ''' </summary>
    Private Const InitialWindowTitle As String = "Distribute Brand Food Items"

    Private Const BrandFoodItem_CH As String = "Brand Food Item"
    Private Const Units_CH As String = "Units"
    Private Const UnitPrice_CH As String = "Unit Price"
    Private Const TotalPrice_CH As String = "Total Price"
    Private Const BrandFoodItem_CN As String = "BrandFoodItem"
    Private Const Units_CN As String = "Units"
    Private Const UnitPrice_CN As String = "UnitPrice"
    Private Const TotalPrice_CN As String = "TotalPrice"
    Private Const InventoryID_CN As String = "InventoryID"
    Private Const WICEquivalentPkgUnits_CN As String = "WICEquivalentPkgUnits"
    Private Const InventoryLocationID_CN As String = "InventoryLocationID"

    Private mSortDirection As DRALENIA.BPDS.DataAccess.SortDirection
    Private mSortColumn As String
    ''' <summary>
    ''' Also serves as the loop variable of both For Each loops in AddColumnsToDataGrid, so after
    ''' load it refers to the last item read.
    ''' </summary>
    Private mDistributeFood As New WIC.DirectDistribution.DistributeFood
    Private mDistributeFoods As New WIC.DirectDistribution.DistributeFoods
    ''' <summary>
    ''' Supplies the starting figures and item list, and receives the edited values only when OK
    ''' passes verification; the caller should assign it before the form loads.
    ''' </summary>
    Private mRedeemGroceryList As New WIC.DirectDistribution.RedeemGroceryList     '- Add parent object
    ''' <summary>
    ''' Running counters that start from the parent's values and shift by units × package units on
    ''' each accepted edit; RefreshCollection writes them back to the parent.
    ''' </summary>
    Private mDistributedQty As Decimal
    Private mAvailableQty As Decimal
    Private mDataTable As System.Data.DataTable = New System.Data.DataTable("Data")
    ''' <summary>
    ''' Holds one Units value per grid row, in the same order as mDataTable. It is the baseline for
    ''' computing how much a unit edit changes the quantities, and it is only advanced when a change
    ''' is accepted.
    ''' </summary>
    Private mDataTableCopy As System.Data.DataTable = New System.Data.DataTable("DataCopy")
    ''' <summary>
    ''' Rules broken in the last verification; the grid's Enter handler also reads it to decide
    ''' whether to move the caret.
    ''' </summary>
    Private mBrokenRules As Rules = New Rules
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Dollar total: at load, the sum of unit price × units for priced items; after each edit, the
    ''' sum of the TotalPrice column.
    ''' </summary>
    Private mTotal As Decimal
    Private mPrevColumn As Short
    ''' <summary>
    ''' True when the list already had a priced total at load, which lets OK succeed without any new
    ''' entry.
    ''' </summary>
    Private mEditMode As Boolean

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "Public Properties"

    Public Property RedeemGroceryList() As WIC.DirectDistribution.RedeemGroceryList
        Get
            Return mRedeemGroceryList
        End Get
        Set(ByVal Value As WIC.DirectDistribution.RedeemGroceryList)
            mRedeemGroceryList = Value
        End Set
    End Property

#End Region


#Region "Private Methods"
    ''' <summary>
    ''' Closes with a Cancel result, so the caller can tell that the parent object was not updated.
    ''' </summary>
    Public Overridable Sub OnCancel_Click()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows the item description, issued, distributed and available quantities from the parent,
    ''' then builds and binds the grid.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            Me.Text = InitialWindowTitle
            lblDistributionItemValue.Text = RedeemGroceryList.DistributionItemDesc
            lblIssuedValue.Text = CType(RedeemGroceryList.ItemQuantity, String)
            mAvailableQty = RedeemGroceryList.AvailableQty
            mDistributedQty = RedeemGroceryList.DistributedQty
            lblDistributedValue.Text = CType(mDistributedQty, String)
            lblAvailableValue.Text = CType(mAvailableQty, String)
            AddColumnsToDataGrid()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the bound table, grid styles, edit filters and the unit baseline copy. Rows are
    ''' addressed by position in both tables, which is why sorting is turned off at table-style and
    ''' grid level.
    ''' </summary>
    Private Sub AddColumnsToDataGrid()
        ' Local Variables
        Dim dr As System.Data.DataRow
        Dim dgTableStyle As New DataGridTableStyle
        Dim dgDistributeFoodsBrandFoodItemDescTextBoxColumn As DataGridFormattableTextBoxColumn
        Dim dgDistributeFoodsUnitsTextBoxColumn As DataGridTextBoxColumn
        Dim dgDistributeFoodsUnitPriceTextBoxColumn As DataGridTextBoxColumn
        Dim dgDistributeFoodsTotalPriceTextBoxColumn As DataGridFormattableTextBoxColumn
        Dim args0 As FormatCellEventHandler
        ' Steup Visibilites of Data Grid.
        dgDistributeFoods.Mode = DirectDistribution.SelectionMode.SingleSelect

        ' Set Table Style Behavior Variable.
        dgTableStyle.MappingName = "Data"
        ' Sorting would reorder grid rows away from mDataTableCopy's row order.
        dgTableStyle.RowHeadersVisible = False
        dgTableStyle.ReadOnly = False
        dgTableStyle.AllowSorting = False

        Try
            ' Create the DataTable columns
            mDataTable.Columns.Add(New System.Data.DataColumn(BrandFoodItem_CN, System.Type.GetType("System.String")))
            mDataTable.Columns.Add(New System.Data.DataColumn(Units_CN, System.Type.GetType("System.Int32")))
            mDataTable.Columns.Add(New System.Data.DataColumn(UnitPrice_CN, System.Type.GetType("System.Decimal")))
            mDataTable.Columns.Add(New System.Data.DataColumn(TotalPrice_CN, System.Type.GetType("System.Decimal")))
            mDataTable.Columns.Add(New System.Data.DataColumn(InventoryID_CN, System.Type.GetType("System.Int32")))
            mDataTable.Columns.Add(New System.Data.DataColumn(WICEquivalentPkgUnits_CN, System.Type.GetType("System.Decimal")))
            mDataTable.Columns.Add(New System.Data.DataColumn(InventoryLocationID_CN, System.Type.GetType("System.Int32")))

            For Each mDistributeFood In mRedeemGroceryList.DistributeFoods
                dr = mDataTable.NewRow
                dr(0) = mDistributeFood.BrandFoodItem
                dr(1) = mDistributeFood.Units
                dr(2) = mDistributeFood.UnitPrice
                ' A row's total is recomputed from units and price only when both are positive;
                ' otherwise the stored TotalPrice is kept, e.g. 3 units at 2.50 gives 7.50.
                If mDistributeFood.Units > 0 And mDistributeFood.UnitPrice > 0 Then
                    dr(3) = mDistributeFood.UnitPrice * mDistributeFood.Units
                Else
                    dr(3) = mDistributeFood.TotalPrice
                End If
                dr(4) = mDistributeFood.InventoryID
                dr(5) = mDistributeFood.WICEquivalentPKGUnits
                dr(6) = mDistributeFood.InventoryLocationID
                mDataTable.Rows.Add(dr)

                If mDistributeFood.UnitPrice > 0 Then
                    mTotal = mTotal + (mDistributeFood.UnitPrice * mDistributeFood.Units)
                End If
            Next

            ' A list that already carries a priced total counts as an edit of earlier entries,
            ' which relaxes the "No entry" check in VerifyGridData.
            If mTotal > 0 Then
                mEditMode = True
            Else
                mEditMode = False
            End If

            ' The custom format prints 12.5 as "$12.50" and 0 as "$.00".
            lblTotalValue.Text = Format(mTotal, "$###.00")

            dgDistributeFoods.DataSource = mDataTable

            ' Set Grid Features.
            dgDistributeFoods.AllowNavigation = True
            dgDistributeFoods.AllowSorting = False
            dgDistributeFoods.TabStop = True
            ' Initialize the arguments
            args0 = AddressOf FormatGridCells

            ' Initialize Column Instance Variables.
            dgDistributeFoodsBrandFoodItemDescTextBoxColumn = New DataGridFormattableTextBoxColumn(0, False)
            dgDistributeFoodsBrandFoodItemDescTextBoxColumn.HeaderText = BrandFoodItem_CH
            dgDistributeFoodsBrandFoodItemDescTextBoxColumn.Alignment = HorizontalAlignment.Left
            dgDistributeFoodsBrandFoodItemDescTextBoxColumn.Width = 275
            dgDistributeFoodsBrandFoodItemDescTextBoxColumn.MappingName = BrandFoodItem_CN
            dgDistributeFoodsBrandFoodItemDescTextBoxColumn.ReadOnly = True
            ' Brand item and Total Price are read-only and shaded with the control colour by
            ' FormatGridCells; Units and Unit Price are the editable columns.
            dgDistributeFoodsBrandFoodItemDescTextBoxColumn.TextBox.BackColor = SystemColors.Control
            AddHandler dgDistributeFoodsBrandFoodItemDescTextBoxColumn.SetCellFormat, args0
            dgTableStyle.GridColumnStyles.Add(dgDistributeFoodsBrandFoodItemDescTextBoxColumn)

            dgDistributeFoodsUnitsTextBoxColumn = New DataGridTextBoxColumn
            dgDistributeFoodsUnitsTextBoxColumn.HeaderText = Units_CH
            dgDistributeFoodsUnitsTextBoxColumn.Alignment = HorizontalAlignment.Left
            dgDistributeFoodsUnitsTextBoxColumn.Format = "n0"
            ' Two characters cap typed unit counts at 99.
            dgDistributeFoodsUnitsTextBoxColumn.TextBox.MaxLength = 2
            dgDistributeFoodsUnitsTextBoxColumn.Width = 50
            dgDistributeFoodsUnitsTextBoxColumn.MappingName = Units_CN
            dgTableStyle.GridColumnStyles.Add(dgDistributeFoodsUnitsTextBoxColumn)

            dgDistributeFoodsUnitPriceTextBoxColumn = New DataGridTextBoxColumn
            dgDistributeFoodsUnitPriceTextBoxColumn.Alignment = HorizontalAlignment.Left
            dgDistributeFoodsUnitPriceTextBoxColumn.Format = "n2"
            dgDistributeFoodsUnitPriceTextBoxColumn.Width = 100
            ' Six characters allow entries up to "999.99", the limit VerifyGridData enforces.
            dgDistributeFoodsUnitPriceTextBoxColumn.TextBox.MaxLength = 6
            dgDistributeFoodsUnitPriceTextBoxColumn.MappingName = UnitPrice_CN
            dgDistributeFoodsUnitPriceTextBoxColumn.HeaderText = UnitPrice_CH
            dgTableStyle.GridColumnStyles.Add(dgDistributeFoodsUnitPriceTextBoxColumn)

            dgDistributeFoodsTotalPriceTextBoxColumn = New DataGridFormattableTextBoxColumn(3, True)
            AddHandler dgDistributeFoodsTotalPriceTextBoxColumn.SetCellFormat, args0
            dgDistributeFoodsTotalPriceTextBoxColumn.HeaderText = TotalPrice_CH
            dgDistributeFoodsTotalPriceTextBoxColumn.Alignment = HorizontalAlignment.Left
            dgDistributeFoodsTotalPriceTextBoxColumn.Format = "c2"
            dgDistributeFoodsTotalPriceTextBoxColumn.Width = 100
            dgDistributeFoodsTotalPriceTextBoxColumn.MappingName = TotalPrice_CN
            dgDistributeFoodsTotalPriceTextBoxColumn.ReadOnly = True
            dgTableStyle.GridColumnStyles.Add(dgDistributeFoodsTotalPriceTextBoxColumn)

            ' Rows come only from the parent's collection; the grid cannot add new ones.
            mDataTable.DefaultView.AllowNew = False
            dgDistributeFoods.TableStyles.Add(dgTableStyle)
            ' Hooked after the rows are loaded, so filling the table does not run the quantity
            ' bookkeeping.
            AddHandler mDataTable.ColumnChanged, AddressOf dgDistributeFoods_ColumnChanged

            ' Units is style 1 and Unit Price is style 2, matching the order they were added
            ' above; their edit boxes get separate key filters.
            Dim cTextBoxCount As DataGridTextBoxColumn = CType(dgTableStyle.GridColumnStyles(1), DataGridTextBoxColumn)
            Dim cTextBoxPrice As DataGridTextBoxColumn = CType(dgTableStyle.GridColumnStyles(2), DataGridTextBoxColumn)
            If cTextBoxCount IsNot Nothing Then
                AddHandler cTextBoxCount.TextBox.KeyPress, AddressOf dgDistributeFoods_KeyPress
            End If
            If cTextBoxPrice IsNot Nothing Then
                AddHandler cTextBoxPrice.TextBox.KeyPress, AddressOf dgDistributeFoods_KeyPress2
            End If

            ' The copy is filled from the same collection in the same order, so row n of both
            ' tables refers to the same item.
            mDataTableCopy.Columns.Add(New System.Data.DataColumn(Units_CN, System.Type.GetType("System.Int32")))

            For Each mDistributeFood In mRedeemGroceryList.DistributeFoods
                dr = mDataTableCopy.NewRow
                dr(0) = mDistributeFood.Units
                mDataTableCopy.Rows.Add(dr)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Paints the read-only columns (0 and 3) with the control brush so they look like the
    ''' non-editable cells.
    ''' </summary>
    Private Sub FormatGridCells(ByVal sender As Object, ByVal e As DataGridFormatCellEventArgs)
        If e.Column() = 0 Or e.Column() = 3 Then
            e.BackBrush = System.Drawing.SystemBrushes.Control
        End If
    End Sub

    ''' <summary>
    ''' Clears earlier rules and highlights before checking the grid; VerifyGridData throws if
    ''' anything is broken, which stops the OK path.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        VerifyGridData()
    End Sub

    Private Sub VerifyGridData()
        Dim row As Integer = 0
        Dim column As Short = 0
        Dim error_row As Short

        ' Moving the current cell ends any edit in progress, so the last typed value reaches the
        ' table and ColumnChanged runs before the rows are checked.
        dgDistributeFoods.CurrentCell = New DataGridCell(0, 0)

        For Each r As DataRow In mDataTable.Rows
            ' These rows were rejected at edit time, so their change in units was never counted.
            ' It is checked again against the available quantity now shown. If it fits, it is
            ' counted here and the error is cleared.
            If r.HasErrors Then
                ' The uncounted change is (units − baseline) × package units. With baseline 2, new
                ' units 5 and package units 1.5, that is 4.5, compared against the available
                ' figure shown on the label.
                If (r("Units") - mDataTableCopy.Rows(row).Item(0)) * r(WICEquivalentPkgUnits_CN) > CType(lblAvailableValue.Text, Integer) Then
                    ' An available quantity of zero gets a message naming the parent's initial
                    ' available quantity; otherwise a generic re-entry message is used.
                    If CType(lblAvailableValue.Text, Integer) = 0 Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The total number of units exceed the initial Available Quantity of " & CType(mRedeemGroceryList.InitialAvailableQuantity, String) & ".  Please adjust the number of units.", "DistributeFoods", "")
                    Else
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The number of units exceed the Available Quantity.  Please re-enter the number of units.", "DistributeFoods", "")
                    End If

                    ' column stays 0 until the first problem is found, so focus later goes to the
                    ' first offending cell: column 1 for unit errors, column 2 for price errors.
                    If column = 0 Then
                        error_row = row
                        column = 1
                    End If
                Else
                    ' The change now fits, so it is counted here as ColumnChanged would have done,
                    ' and the baseline is advanced so it is not counted twice.
                    mAvailableQty = mAvailableQty - ((r("Units") - mDataTableCopy.Rows(row).Item(0)) * r(WICEquivalentPkgUnits_CN))
                    mDistributedQty = mDistributedQty + ((r("Units") - mDataTableCopy.Rows(row).Item(0)) * r(WICEquivalentPkgUnits_CN))
                    mDataTableCopy.Rows(row).Item(0) = r("Units")
                    r.RowError = ""
                End If
            End If

            ' Units and unit price must be given together: zero units with a price asks for units,
            ' and units with no price asks for a price.
            If r("Units") = 0 And r(UnitPrice_CN) > 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Please enter number of units for the entered unit price.", "DistributeFoods", "")
                If column = 0 Then
                    error_row = row
                    column = 1
                End If
            End If
            If r("Units") > 0 And r(UnitPrice_CN) = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Please enter unit price for the entered number of units.", "DistributeFoods", "")
                If column = 0 Then
                    error_row = row
                    column = 2
                End If
            End If
            If r(UnitPrice_CN) > 999.99 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The Unit Price cannot exceed 999.99.  Please re-enter the Unit Price.", "DistributeFoods", "")
                If column = 0 Then
                    error_row = row
                    column = 2
                End If
            End If
            row += 1
        Next

        ' Raised only when no other problem was found, nothing is priced, and the list had no
        ' priced total at load.
        If column = 0 And mTotal = 0 And Not mEditMode Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, "No entry has been made.  Please enter number of units or press Cancel to return to the Food Package List.", "DistributeFoods", "")
            error_row = 0
            column = 1
        End If

        ' Selects the first offending cell and throws; btnOK_Click's handler reports the rules and
        ' the dialog stays open.
        If mBrokenRules.Count() > 0 Then
            dgDistributeFoods.CurrentCell = New DataGridCell(error_row, column)
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited state back to the parent: today's redemption total, both quantity
    ''' counters, and a fresh DistributeFoods collection with one item per grid row in grid order.
    ''' It is only called after Verify succeeds.
    ''' </summary>
    Private Sub RefreshCollection()
        ' Local Variables
        Dim df As WIC.DirectDistribution.DistributeFood
        Dim translator As DataAccess.Translator
        Dim dr As System.Data.DataRow
        Try
            ' Initialize Local Variables.
            translator = New DataAccess.Translator
            mRedeemGroceryList.TodayRedemption = mTotal
            mRedeemGroceryList.AvailableQty = mAvailableQty
            mRedeemGroceryList.DistributedQty = mDistributedQty
            ' The parent's old items are dropped and replaced from the table, so grid edits are
            ' what survive.
            mRedeemGroceryList.DistributeFoods.Clear()

            ' Repopulate Collection with valid values.
            For Each dr In mDataTable.Rows
                df = New WIC.DirectDistribution.DistributeFood
                df.BrandFoodItem = dr(BrandFoodItem_CN)
                df.Units = dr(Units_CN)
                df.UnitPrice = dr(UnitPrice_CN)
                df.InventoryID = dr(InventoryID_CN)
                df.WICEquivalentPKGUnits = dr(WICEquivalentPkgUnits_CN)
                df.InventoryLocationID = dr(InventoryLocationID_CN)
                df.TotalPrice = dr(TotalPrice_CN)
                If df IsNot Nothing Then
                    mRedeemGroceryList.DistributeFoods.Add(df)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region


#Region "Control Event Handlers"

    ''' <summary>
    ''' Creates the resource manager, fills the form and registers the help topic. Any failure is
    ''' reported under the window title, and the cursor is restored in every case.
    ''' </summary>
    Private Sub frmDistributeFoodItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        mResourceManager = New WIC.Common.ResourceManager

        Try
            InitializeInterface()

            hpDirectDistribution.HelpNamespace = DirectDistributionHelpConstants.HelpFile
            hpDirectDistribution.SetHelpKeyword(Me, "DirectD\Distribute_Brand_Food_Items_SCREEN.htm")

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Cursor = Cursors.WaitCursor

        Try
            OnCancel_Click()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Key filter for the Units edit box: only characters that Utilities.IsNumericCharacter accepts
    ''' get through.
    ''' </summary>
    Private Sub dgDistributeFoods_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim key As Integer = Asc(e.KeyChar)
        If Utilities.IsNumericCharacter(key) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Key filter for the Unit Price edit box: the same characters as Units, plus the decimal
    ''' point.
    ''' </summary>
    Private Sub dgDistributeFoods_KeyPress2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim key As Integer = Asc(e.KeyChar)
        If Utilities.IsNumericCharacter(key) Or e.KeyChar = "." Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Verify must come before RefreshCollection, because a broken rule throws and skips both the
    ''' write-back and the close.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor

        Try
            Verify()
            RefreshCollection()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the quantities and totals current as cells change. It uses the current cell's row for
    ''' the edited row, and the row's package units (column 5), to convert units into quantity.
    ''' </summary>
    Private Sub dgDistributeFoods_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim intPreviousRow As System.Windows.Forms.DataGridCell = dgDistributeFoods.CurrentCell
        Dim decTotal As Decimal
        Dim decOldTotal As Decimal
        Dim decNewTotal As Decimal
        Dim RunTotal As Decimal
        Dim dr As System.Data.DataRow

        Try
            '기존 Units와 현재 Units 사이에 차이가 있다면 해당 차이를 제외하여
            ' mAvailableQty를 다시 계산한다.
            If e.Column.ColumnName.Equals("Units") Then
                ' Example: available 10, baseline 2 units, proposed 5, package units 1. Old is 2
                ' and new is 5, so RunTotal is 10 + (2 − 5) = 7, the change is accepted, available
                ' becomes 7 and distributed rises by 3. A proposal of 15 gives −3 and flags the
                ' row instead.
                decOldTotal = mDataTableCopy.Rows(intPreviousRow.RowNumber()).Item(0) * mDataTable.Rows(intPreviousRow.RowNumber()).Item(5)
                decNewTotal = e.ProposedValue * mDataTable.Rows(intPreviousRow.RowNumber()).Item(5)
                ' 추가 방지 
                ' 재고가 0 인데 재사용 및 화면의 재 진입 시 추가되는 현상으로 인해 
                ' 추가 체크 로직을 추가 함.
                RunTotal = mAvailableQty + (decOldTotal - decNewTotal)
                If (RunTotal <> 0) And RunTotal < 0 Then
                    ' A rejected change leaves the counters and baseline as they were;
                    ' VerifyGridData re-checks this row later using the same baseline.
                    e.Row.RowError = "The unit column contains an error"

                Else

                    e.Row.RowError = ""
                    ' Clearing units also clears the price and total. Writing through the grid
                    ' updates the bound row, which can raise this handler again for those columns.
                    If e.ProposedValue = 0 Then
                        dgDistributeFoods.Item(intPreviousRow.RowNumber, 2) = 0
                        dgDistributeFoods.Item(intPreviousRow.RowNumber, 3) = 0
                    End If
                    mAvailableQty = mAvailableQty + (decOldTotal - decNewTotal)
                    mDistributedQty = mDistributedQty + ((decOldTotal - decNewTotal) * -1)
                    decTotal = e.ProposedValue * dgDistributeFoods.Item(intPreviousRow.RowNumber, 2)
                    dgDistributeFoods.Item(intPreviousRow.RowNumber, 3) = decTotal
                    ' Records the accepted count as the row's new baseline for the next
                    ' difference.
                    mDataTableCopy.Rows(intPreviousRow.RowNumber()).Item(0) = dgDistributeFoods.Item(intPreviousRow.RowNumber, 1)

                End If
            End If

            ' Changing a price recomputes that row's total from its current units.
            If e.Column.ColumnName.Equals(UnitPrice_CN) Then
                decTotal = dgDistributeFoods.Item(intPreviousRow.RowNumber, 1) * e.ProposedValue
                dgDistributeFoods.Item(intPreviousRow.RowNumber, 3) = decTotal
            End If

            ' The total is rebuilt from every row's TotalPrice rather than adjusted, so repeated
            ' and nested updates cannot make it drift.
            mTotal = 0
            ' Get total
            For Each dr In mDataTable.Rows
                mTotal = mTotal + dr(TotalPrice_CN)
            Next
            lblTotalValue.Text = Format(mTotal, "$###.00")

            lblAvailableValue.Text = CType(mAvailableQty, String)
            lblDistributedValue.Text = CType(mDistributedQty, String)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            intPreviousRow = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Drops references to the table and resource manager as the form closes.
    ''' </summary>
    Private Sub frmDistributeFoodItems_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mDataTable = Nothing
        mResourceManager = Nothing
    End Sub

    ''' <summary>
    ''' Opens the history dialog for the same serial number and distribution item, waits for it to
    ''' close, then disposes it.
    ''' </summary>
    Private Sub btnViewDistributionHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDistributionHistory.Click

        Dim aFrmViewDistributionHistory As New frmViewDistributionHistory

        aFrmViewDistributionHistory.SerialNo = RedeemGroceryList.SerialNo
        aFrmViewDistributionHistory.DistributionItemID = RedeemGroceryList.DistributionItemID
        aFrmViewDistributionHistory.DistributionItemDesc = RedeemGroceryList.DistributionItemDesc
        aFrmViewDistributionHistory.ShowDialog()
        aFrmViewDistributionHistory.Dispose()
    End Sub

    Private Sub dgDistributeFoods_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDistributeFoods.Enter
        ' With no outstanding rule errors, entering the grid jumps to the Units cell of the
        ' current row. When errors exist, the cell chosen by VerifyGridData keeps focus.
        If mBrokenRules.Count = 0 Then
            dgDistributeFoods.CurrentCell = New DataGridCell(dgDistributeFoods.CurrentRowIndex, 1)
        End If
    End Sub

    ''' <summary>
    ''' Moves a click that lands on a read-only cell to the editable neighbour: Total Price (3) goes
    ''' to Unit Price (2), and Brand Food Item (0) goes to Units (1).
    ''' </summary>
    Private Sub dgDistributeFoods_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgDistributeFoods.MouseUp
        Dim hti As DataGrid.HitTestInfo
        Dim b As Boolean
        Dim dgCell As DataGridCell

        'What column and row were clicked on?
        dgDistributeFoods.PointToClient(System.Windows.Forms.Cursor.Position)
        hti = dgDistributeFoods.HitTest(dgDistributeFoods.PointToClient(System.Windows.Forms.Cursor.Position))
        'Did they click a cell?
        b = (hti.Type = DataGrid.HitTestType.Cell)

        dgCell = dgDistributeFoods.CurrentCell
        If b And dgCell.ColumnNumber = 3 Then
            dgDistributeFoods.CurrentCell = New DataGridCell(dgDistributeFoods.CurrentRowIndex, 2)
        End If
        'Did they click a cell?
        b = (hti.Type = DataGrid.HitTestType.Cell)

        dgCell = dgDistributeFoods.CurrentCell
        If b And dgCell.ColumnNumber = 0 Then
            dgDistributeFoods.CurrentCell = New DataGridCell(dgDistributeFoods.CurrentRowIndex, 1)
        End If
    End Sub

#End Region

#Region "Overridden Methods"

    ''' <summary>
    ''' Escape is consumed here and disposes the form directly, without going through
    ''' OnCancel_Click; all other keys get the base handling.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Dispose()
            Return True
        Else
            Return MyBase.ProcessDialogKey(keyData)
        End If
    End Function

#End Region

End Class
