' Runs a modal UPC/PLU search dialog in one of two layouts, chosen by CommonInput. Common mode
' searches the allowable UPC list in dgRedeemedFoodItems by description, UPC or PLU through one
' shared text box. The other mode searches through the Inventory object according to DialogMode
' and shows results in dgUpcPlu. The caller must set CommonInput, DialogMode and Inventory before
' showing the form, because Load builds the layout from them. A search (button or Enter) goes
' through CVBSearch, which builds a row filter and sort and binds rows with no duplicate codes. A
' pick (OK, double-click or Enter in a grid) goes through GetDataGridSelection, which runs Verify
' and copies the current row into the Selected* values the caller reads after the dialog closes.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.DirectDistribution


Public Class frmUpcPluSearch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Compared with the Asc value of the typed character; VB converts this string to a number for
    ''' the comparison, and 13 is the carriage return the Enter key produces.
    ''' </summary>
    Const EnterKey As String = "13"
    ''' <summary>
    ''' Output values filled by GetDataGridSelection from the chosen grid row and read back by the
    ''' caller. Common mode sets only the UPC code and description.
    ''' </summary>
    Private mSelectedInventoryID As Double
    Private mSelectedUOM As String
    Private mSelectedUPCCode As String
    Private mSelectedDescription As String
    Private mSelectedDateRecieved As Date
    ''' <summary>
    ''' Reset to 0 only in AddCVBUPC mode; the adjustment and transfer modes leave quantity and
    ''' price at whatever the caller set.
    ''' </summary>
    Private mSelectedTotalQuantity As Double
    Private mSelectedPrice As Double
    ''' <summary>
    ''' Chooses the non-common search path in CVBSearch and the typed row class GetDataGridSelection
    ''' casts the selected row to.
    ''' </summary>
    Private mDialogMode As Inventory.DialogMode
    Private mLocationID As Integer
    Private mInventory As Inventory
    ''' <summary>
    ''' Collects validation failures for FormVerificationException; cleared at the start of each
    ''' Verify and each search so old failures are not reported again.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Created in Load to fetch the icon and again in Verify, where the Finally block releases it.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Read by InitializeInterface during Load, so it must be assigned before the form is shown;
    ''' changing it later does not rebuild the layout.
    ''' </summary>
    Private mCommonInput As Boolean
    ''' <summary>
    ''' Text of the last common-mode radio button clicked. It starts empty, so the first click on
    ''' any option clears the shared search box.
    ''' </summary>
    Private mLastSelectedOption As String = String.Empty

#Region " Properties "

    Public Property SelectedInventoryID() As Double
        Get
            Return Me.mSelectedInventoryID
        End Get
        Set(ByVal Value As Double)
            Me.mSelectedInventoryID = Value
        End Set
    End Property

    Public Property SelectedUOM() As String
        Get
            Return Me.mSelectedUOM
        End Get
        Set(ByVal Value As String)
            Me.mSelectedUOM = Value
        End Set
    End Property

    Public Property SelectedUPCCode() As String
        Get
            Return Me.mSelectedUPCCode
        End Get
        Set(ByVal Value As String)
            Me.mSelectedUPCCode = Value
        End Set
    End Property

    Public Property SelectedDescription() As String
        Get
            Return Me.mSelectedDescription
        End Get
        Set(ByVal Value As String)
            Me.mSelectedDescription = Value
        End Set
    End Property

    Public Property SelectedDateRecieved() As Date
        Get
            Return Me.mSelectedDateRecieved
        End Get
        Set(ByVal Value As Date)
            Me.mSelectedDateRecieved = Value
        End Set
    End Property

    Public Property SelectedTotalQuantity() As Double
        Get
            Return Me.mSelectedTotalQuantity
        End Get
        Set(ByVal Value As Double)
            Me.mSelectedTotalQuantity = Value
        End Set
    End Property

    Public Property SelectedPrice() As Double
        Get
            Return Me.mSelectedPrice
        End Get
        Set(ByVal Value As Double)
            Me.mSelectedPrice = Value
        End Set
    End Property

    Public Property LocationID() As Integer
        Get
            Return Me.mLocationID
        End Get
        Set(ByVal Value As Integer)
            Me.mLocationID = Value
        End Set
    End Property

    Public Property CommonInput() As Boolean
        Get
            Return Me.mCommonInput
        End Get
        Set(ByVal Value As Boolean)
            Me.mCommonInput = Value
        End Set
    End Property

    ''' <summary>
    ''' Supplies UpcPluSearch for AddCVBUPC mode and the Dataset that CVBSearch copies and filters
    ''' for the other searches; must be set before a search runs.
    ''' </summary>
    Public Property Inventory() As Inventory
        Get
            Return Me.mInventory
        End Get
        Set(ByVal Value As Inventory)
            Me.mInventory = Value
        End Set
    End Property

	''' <summary>
	''' Must be set before a non-common search. CVBSearch only binds grid data for AddCVBUPC,
	''' CVBInventoryAdjustment and TransferCVB.
	''' </summary>
	Public Property DialogMode() As Inventory.DialogMode
		Get
			Return Me.mDialogMode
		End Get
		Set(ByVal Value As Inventory.DialogMode)
			Me.mDialogMode = Value
		End Set
	End Property


#End Region

#Region " Interface Mgt. "
    ''' <summary>
    ''' Sets up the form in three passes, each branching on CommonInput: which grid is shown and the
    ''' title, which inputs are visible or reset, and, in common mode only, a compact layout. It
    ''' then clears the active grid and sets the default option and focus. In common mode
    ''' tbxDescription becomes the single search box for all three options, and radUnitOfMeasure is
    ''' relabelled as the PLU option.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            'initialize dialog for common or participant search
            If CommonInput = True Then
                Me.Text = "Direct Distribution UPC/PLU Search"
                ' Description searches allow 60 characters; the radio handlers lower this to 20
                ' for UPC and PLU codes.
                Me.tbxDescription.MaxLength = 60

                Me.dgRedeemedFoodItems.Visible = True
                Me.dgRedeemedFoodItems.BringToFront()

                Me.dgUpcPlu.Visible = False
            Else
                Me.dgRedeemedFoodItems.Visible = False

                Me.dgUpcPlu.Visible = True
                Me.dgUpcPlu.BringToFront()

                Me.Text = "Cash Value Benefit UPC / PLU Search"
            End If

            'initialize dialog for common and participant specific views
            If CommonInput = True Then
                Me.umeUpcPluCode.Visible = False
                Me.tbxUnitOfMeasure.Visible = False

                ' The radio text set here and at the UPC label below is also what
                ' mLastSelectedOption stores, so the handlers detect a change of option by
                ' comparing these labels.
                Me.radUnitOfMeasure.Text = "PLU"

                Me.btnClear.Visible = False
                Me.gbxSearchBy.Text = "Search"
                Me.gbxUpcPlu.Text = "Search Results"
            Else
                Me.umeUpcPluCode.Enabled = True
                Me.umeUpcPluCode.Text = ""
                Me.radUpcPluCode.Checked = True

                Me.tbxUnitOfMeasure.Enabled = False
                Me.tbxUnitOfMeasure.Text = ""

                Me.tbxDescription.Enabled = False
                Me.tbxDescription.Text = ""
            End If

            'move controls on form
            If Me.CommonInput = True Then
                ' Lines the three radio buttons up in one row, with 10-pixel gaps, and moves the
                ' shared text box into the row the PLU button left.
                Me.radDescription.Location = New Point(24, 32)
                Me.radUpcPluCode.Text = "UPC"

                Me.tbxDescription.Left = Me.radUnitOfMeasure.Left
                Me.tbxDescription.Top = Me.radUnitOfMeasure.Top

                Me.tbxDescription.Width = Me.tbxDescription.Width + 30

                ' Raises the Search button 4 pixels above the text box so the two line up on the
                ' same row.
                Me.btnSearch.Top = Me.tbxDescription.Top - 4
                Me.radUpcPluCode.Left = Me.radDescription.Right + 10
                Me.radUnitOfMeasure.Top = Me.radUpcPluCode.Top
                Me.radUnitOfMeasure.Left = Me.radUpcPluCode.Right + 10


                ' Gives the 45 pixels taken from the search group to the results group, which
                ' grows by 50 and starts 10 pixels below it.
                Me.gbxSearchBy.Height = Me.gbxSearchBy.Height - 45

                Me.gbxUpcPlu.Top = Me.gbxSearchBy.Bottom + 10
                Me.gbxUpcPlu.Height = Me.gbxUpcPlu.Height + 50

                Me.dgUpcPlu.Top = Me.gbxUpcPlu.Top + 15
                Me.dgUpcPlu.Height = Me.gbxUpcPlu.Height - 5


                ' Resets the tab order to follow the new visual layout, from the search options
                ' through the text box, Search, results grid, OK and Cancel.
                Me.gbxSearchBy.TabIndex = 0
                Me.radDescription.TabIndex = 1
                Me.radUpcPluCode.TabIndex = 2
                Me.radUnitOfMeasure.TabIndex = 3
                Me.tbxDescription.TabIndex = 4
                Me.btnSearch.TabIndex = 5
                If Me.CommonInput = True Then
                    Me.dgRedeemedFoodItems.TabIndex = 6
                Else
                    Me.dgUpcPlu.TabIndex = 6
                End If
                Me.btnOK.TabIndex = 7
                Me.btnCancel.TabIndex = 8

            End If

            'clear data grid
            Me.ClearUpcPluDatagrid()

            'set default search option and focus
            If CommonInput = True Then
                ' Setting Checked in code does not raise the Click event, so mLastSelectedOption
                ' stays empty and MaxLength keeps the 60 set above.
                Me.radDescription.Checked = True
                Me.btnSearch.Focus()
            Else
                Me.umeUpcPluCode.Focus()
            End If

        Catch ex As Exception
            ' Passes the failure to the Load handler, which reports it through HandleException.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Unbinds only the grid that belongs to the current mode; CVBSearch clears both grids itself.
    ''' </summary>
    Private Sub ClearUpcPluDatagrid()
        'set upc/plu grid to no datasource
        If CommonInput = False Then
            Me.dgUpcPlu.DataSource = Nothing
            Me.dgUpcPlu.Refresh()
        Else
            Me.dgRedeemedFoodItems.DataSource = Nothing
            Me.dgRedeemedFoodItems.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes and brackets the LIKE wildcard and bracket characters so the text
    ''' is matched literally inside a filter pattern.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal value As String) As String
        ' For example 50%[x becomes 50[%][[]x, and O'Brien becomes O''Brien, so the value stays
        ' inside the single-quoted LIKE literal that CVBSearch builds.
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In value
            Select Case c
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Checks the pick before it is returned. In common mode a missing current row, or one with
    ''' index -1, adds an error rule. Any unexpected exception is also recorded as a rule instead of
    ''' escaping. With any rule present it sets DialogResult to None and throws
    ''' FormVerificationException. Otherwise it sets DialogResult to OK, which closes a modally
    ''' shown form. The non-common mode adds no rule here.
    ''' </summary>
    Protected Sub Verify()
        Dim mBadForm As Boolean = False

        Try
            'clear broken rules collection
            Me.mBrokenRules.Clear()
            Me.ClearHalo()

            'instantiate resource manager to read from properties file.
            Me.mResourceManager = New WIC.Common.ResourceManager

            If Me.CommonInput = True Then
                If IsNothing(Me.dgRedeemedFoodItems) = False Then
                    ' The right side of Or is protected by AndAlso, so CurrentRow.Index is read
                    ' only when a current row exists.
                    If Me.dgRedeemedFoodItems.CurrentRow Is Nothing = True _
                        Or (Me.dgRedeemedFoodItems.CurrentRow Is Nothing = False AndAlso Me.dgRedeemedFoodItems.CurrentRow.Index = -1) Then

                        Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "A selection is required in the Search Results.", "", "RedeemedFoodItems")
                    End If
                End If
            End If

            'raise exception if one occurs
        Catch ex As Exception
            Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            'remove resource manager from memory
            Me.mResourceManager = Nothing
        End Try

        'throw formVerification Exception if one occurs
        If mBrokenRules.Count > 0 Then
            ' DialogResult None keeps the modal dialog open while the thrown broken rules are
            ' shown to the user.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Turns the current grid row into the Selected* values. Verify runs first: it throws if the
    ''' pick is invalid and otherwise sets DialogResult to OK. The grid row index is then mapped to
    ''' the bound DataView to get the typed DataRow. Double-click, Enter in the grid and OK all
    ''' reach this method.
    ''' </summary>
    Private Sub GetDataGridSelection()
        Dim mDataRow As DataRow

        Try
            'verify user selection
            Me.Verify()

            'get DataRow from grid, based upon current row / cell selection
            If Me.CommonInput = False Then
                ' The grid is bound to a DataView, so sorting by a column header sorts the view
                ' itself, and the grid row index stays equal to the view index.
                Dim mDataView As DataView = CType(Me.dgUpcPlu.DataSource, DataView)
                mDataRow = mDataView.Item(dgUpcPlu.CurrentRow.Index).Row
            Else
                Dim mDataView As DataView = CType(Me.dgRedeemedFoodItems.DataSource, DataView)
                mDataRow = mDataView.Item(dgRedeemedFoodItems.CurrentRow.Index).Row
            End If

            'get selected property values from the grid row (with return mode selection)
            If Me.CommonInput = False Then
                ' AddCVBUPC results come from UpcPluSearch, so the row is read as a CVBUPCsRow;
                ' the date defaults to today.
                If Me.mDialogMode = Inventory.DialogMode.AddCVBUPC Then
                    'set selected inventory values based upon CVB UPC selection (generate new inventoryID)
                    Me.mSelectedUPCCode = CType(mDataRow, dsInventory.CVBUPCsRow).UPCCD
                    Me.mSelectedDescription = CType(mDataRow, dsInventory.CVBUPCsRow).UPCDESCRIPTION
                    Me.mSelectedUOM = CType(mDataRow, dsInventory.CVBUPCsRow).UNITOFMEASURECD
                    Me.mSelectedTotalQuantity = 0
                    Me.mSelectedPrice = 0
                    Me.mSelectedDateRecieved = System.DateTime.Today
                ElseIf Me.mDialogMode = Inventory.DialogMode.CVBInventoryAdjustment Or Me.mDialogMode = Inventory.DialogMode.TransferCVB Then
                    'set selected inventory values based upon participant inventory selection (return current inventoryID)
                    Me.mSelectedUPCCode = CType(mDataRow, dsInventory.CVBInventoryRow).UPCCd
                    Me.mSelectedDescription = CType(mDataRow, dsInventory.CVBInventoryRow).UpcDescription
                    Me.mSelectedUOM = CType(mDataRow, dsInventory.CVBInventoryRow).UnitOfMeasureCD
                    Me.mSelectedDateRecieved = System.DateTime.Today
                End If
            Else
                'set selected inventory values based upon  search mode
                Me.mSelectedUPCCode = CType(mDataRow, dsInventory.AllowableUPCsRow).UPCCD
                Me.mSelectedDescription = CType(mDataRow, dsInventory.AllowableUPCsRow).UPCDESCRIPTION
            End If

        Catch ex As DRALENIA.BPDS.FormVerificationException
            'don't use HandleException call .. throw FormVerificationException
            Throw
        Catch ex As Exception
            ' Any other failure also keeps the dialog open before the error is passed up.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Throw
        End Try

    End Sub

#Region " Grid event handelers "
    ''' <summary>
    ''' Turns off automatic column generation on the common-mode grid so only its defined columns
    ''' are shown.
    ''' </summary>
    Public Sub LoadGridLayout()
        Try
            'disallow auto generated columns
            Me.dgRedeemedFoodItems.AutoGenerateColumns = False

            'force rebuild of the data grid
            Me.dgRedeemedFoodItems.Refresh()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Runs one search. It clears both grids, builds a DataView filter and sort from the checked
    ''' option and its input box, then binds either UpcPluSearch results (AddCVBUPC) or rows from a
    ''' filtered copy of the inventory dataset with no duplicate codes. It formats columns and
    ''' selects the first row. Errors are shown through HandleException and are not rethrown.
    ''' </summary>
    Private Sub CVBSearch()

        Try
            Dim mFilterString As String = ""
            Dim mSortString As String = ""

            'set upc/plu grid to no datasource
            Me.dgUpcPlu.DataSource = Nothing
            ' With the new-row placeholder turned off, RowCount at the end counts only real
            ' results, which the no-results check relies on.
            Me.dgUpcPlu.AllowUserToAddRows = False

            Me.dgRedeemedFoodItems.DataSource = Nothing
            Me.dgRedeemedFoodItems.AllowUserToAddRows = False

            'show info box if common search has no search text.
            If Me.CommonInput = True AndAlso Me.tbxDescription.Text.Trim = "" Then
                MsgBox("No results found.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            'build query strings based upon current field search selection
            If radUpcPluCode.Checked = True Then
                If Me.CommonInput = False Then
                    If umeUpcPluCode.Text <> "" Then
                        mFilterString = "UPCCD LIKE '%" & EscapeLikeValue(umeUpcPluCode.Text) & "%'"
                    End If

                    mSortString = "UPCCD ASC"
                Else
                    If tbxDescription.Text <> "" Then
                        mFilterString = "PLUIND ='N' and UPCCD LIKE '%" & EscapeLikeValue(tbxDescription.Text) & "%'"
                    End If

                    mSortString = "UPCCD ASC"
                End If
            ElseIf radUnitOfMeasure.Checked = True Then
                If Me.CommonInput = False Then
                    If tbxUnitOfMeasure.Text <> "" Then
                        mFilterString = "UNITOFMEASURECD LIKE '%" & EscapeLikeValue(tbxUnitOfMeasure.Text) & "%'"
                    End If

                    mSortString = "UPCCD ASC"
                Else
                    If tbxDescription.Text <> "" Then
                        mFilterString = "PLUIND ='Y' and UPCCD LIKE '%" & EscapeLikeValue(tbxDescription.Text) & "%'"
                    End If

                    mSortString = "UPCCD ASC"
                End If
            ElseIf radDescription.Checked = True Then
                If tbxDescription.Text <> "" Then
                    mFilterString = "UPCDESCRIPTION LIKE '%" & EscapeLikeValue(tbxDescription.Text) & "%'"
                End If

                mSortString = "UPCDESCRIPTION ASC"
            End If

            'load upc/plu datagrid
            If Me.mDialogMode = Inventory.DialogMode.AddCVBUPC Then
                'call inventory.UpcPluSearch Method to load data grid
                If Me.CommonInput = False Then
                    ' Filtering and sorting are handed to the Inventory object; the result is
                    ' bound directly with no duplicate check.
                    Me.dgUpcPlu.DataSource = Me.mInventory.UpcPluSearch(mFilterString, mSortString)


                    ' Shows only the code, UOM and description columns in that display order,
                    ' hides every other column, and makes all columns read-only and sortable by
                    ' header click.
                    For Each mColumn As DataGridViewColumn In Me.dgUpcPlu.Columns
                        Select Case UCase(mColumn.Name)
                            Case "UPCCD"
                                mColumn.HeaderText = "UPC / PLU Code"
                                mColumn.Width = 150
                                mColumn.DisplayIndex = 0
                            Case "UPCDESCRIPTION"
                                mColumn.HeaderText = "Description"
                                mColumn.Width = 305
                                mColumn.DisplayIndex = 2
                            Case "UNITOFMEASURECD"
                                mColumn.HeaderText = "UOM"
                                mColumn.Width = 100
                                mColumn.DisplayIndex = 1
                            Case Else
                                mColumn.Visible = False
                        End Select

                        mColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft
                        mColumn.Resizable = DataGridViewTriState.True
                        mColumn.SortMode = DataGridViewColumnSortMode.Automatic
                        mColumn.HeaderCell.SortGlyphDirection = SortOrder.None
                        mColumn.ReadOnly = True

                    Next mColumn

                    ' Selecting row 0 and making its UPCCD cell current gives OK a current row
                    ' without a click.
                    If Me.dgUpcPlu.Rows.Count > 0 Then
                        Me.dgUpcPlu.Rows(0).Selected = True
                        dgUpcPlu.CurrentCell = Me.dgUpcPlu.Rows(0).Cells("UPCCD")

                    End If
                End If
            ElseIf Me.mDialogMode = Inventory.DialogMode.CVBInventoryAdjustment Or Me.mDialogMode = Inventory.DialogMode.TransferCVB Or Me.CommonInput = True Then

                'call inventory.Filter method to load data grid
                If Me.CommonInput = False Then
                    ' Formats the grid's existing columns; the same formatting is applied again
                    ' after the deduplicated view is bound below.
                    For Each mColumn As DataGridViewColumn In Me.dgUpcPlu.Columns
                        Select Case UCase(mColumn.Name)
                            Case "UPCCD"
                                mColumn.HeaderText = "UPC / PLU Code"
                                mColumn.Width = 150
                                mColumn.DisplayIndex = 0
                            Case "UPCDESCRIPTION"
                                mColumn.HeaderText = "Description"
                                mColumn.Width = 305
                                mColumn.DisplayIndex = 2
                            Case "UNITOFMEASURECD"
                                mColumn.HeaderText = "UOM"
                                mColumn.Width = 100
                                mColumn.DisplayIndex = 1
                            Case Else
                                mColumn.Visible = False

                        End Select

                        mColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft
                        mColumn.Resizable = DataGridViewTriState.True
                        mColumn.SortMode = DataGridViewColumnSortMode.Automatic
                        mColumn.HeaderCell.SortGlyphDirection = SortOrder.None
                        mColumn.ReadOnly = True

                    Next mColumn
                Else
                    ' Makes sure the common-mode results grid is the one on top.
                    Me.dgUpcPlu.Visible = False
                    Me.dgRedeemedFoodItems.Visible = True
                    Me.dgRedeemedFoodItems.BringToFront()


                End If

                'check for duplicate UPC Code row before adding to UPC datagrid
                Dim mDSUPC As WIC.DirectDistribution.dsInventory
                Dim mDataView As DataView
                Dim mDSInventory As WIC.DirectDistribution.dsInventory
                If Me.CommonInput = False Then
                    ' Filtering a copy keeps RowFilter and Sort off the default view of the shared
                    ' Inventory dataset.
                    mDSInventory = CType(Me.mInventory.Dataset.Copy, WIC.DirectDistribution.dsInventory)
                    mDataView = mDSInventory.CVBInventory.DefaultView
                Else
                    mDSInventory = CType(Me.mInventory.Dataset.Copy, WIC.DirectDistribution.dsInventory)
                    mDataView = mDSInventory.AllowableUPCs.DefaultView
                End If
                ' An empty filter string leaves every row in the view.
                mDataView.RowFilter = mFilterString

                mDataView.Sort = mSortString
                ' Keeps the first row of each UPC code in sorted order. Each view row is compared
                ' with the rows already imported into the new dataset, so input codes A, A, B give
                ' A then B. ImportRow copies the row into a table of the same typed schema.
                Dim mIsDupUPC As Boolean
                mDSUPC = New dsInventory
                If Me.CommonInput = False Then
                    For Each mDataRowView As DataRowView In mDataView
                        mIsDupUPC = False

                        Dim mUPCRow As dsInventory.CVBInventoryRow = CType(mDataRowView.Row, dsInventory.CVBInventoryRow)
                        For Each mDSUPCRow As dsInventory.CVBInventoryRow In mDSUPC.CVBInventory
                            If mUPCRow.UPCCd = mDSUPCRow.UPCCd Then
                                mIsDupUPC = True
                                Exit For
                            End If
                        Next

                        If mIsDupUPC = False Then
                            mDSUPC.CVBInventory.ImportRow(mUPCRow)
                        End If
                    Next
                Else
                    For Each mDataRowView As DataRowView In mDataView
                        mIsDupUPC = False

                        Dim mUPCRow As dsInventory.AllowableUPCsRow = CType(mDataRowView.Row, dsInventory.AllowableUPCsRow)
                        For Each mDSUPCRow As dsInventory.AllowableUPCsRow In mDSUPC.AllowableUPCs
                            If mUPCRow.UPCCD = mDSUPCRow.UPCCD Then
                                mIsDupUPC = True
                                Exit For
                            End If
                        Next

                        If mIsDupUPC = False Then
                            mDSUPC.AllowableUPCs.ImportRow(mUPCRow)
                        End If
                    Next
                End If
                'set datagrid datasource to updated UPCPLU dataset
                If Me.CommonInput = False Then

                    ' The new table has no filter or sort of its own, so its rows appear in import
                    ' order, which is the sorted order.
                    Me.dgUpcPlu.DataSource = mDSUPC.CVBInventory.DefaultView


                    For Each mColumn As DataGridViewColumn In Me.dgUpcPlu.Columns
                        Select Case UCase(mColumn.Name)
                            Case "UPCCD"
                                mColumn.HeaderText = "UPC / PLU Code"
                                mColumn.Width = 150
                                mColumn.DisplayIndex = 0
                            Case "UPCDESCRIPTION"
                                mColumn.HeaderText = "Description"
                                mColumn.Width = 305
                                mColumn.DisplayIndex = 2
                            Case "UNITOFMEASURECD"
                                mColumn.HeaderText = "UOM"
                                mColumn.Width = 100
                                mColumn.DisplayIndex = 1
                            Case Else
                                mColumn.Visible = False
                        End Select

                        mColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft
                        mColumn.Resizable = DataGridViewTriState.True
                        mColumn.SortMode = DataGridViewColumnSortMode.Automatic
                        mColumn.HeaderCell.SortGlyphDirection = SortOrder.None
                        mColumn.ReadOnly = True

                    Next

                    If Me.dgUpcPlu.Rows.Count > 0 Then
                        Me.dgUpcPlu.Rows(0).Selected = True
                        dgUpcPlu.CurrentCell = Me.dgUpcPlu.Rows(0).Cells("UPCCD")

                    End If
                ElseIf mDataView.Count > 0 Then

                    Me.dgRedeemedFoodItems.DataSource = mDSUPC.AllowableUPCs.DefaultView
                    Me.dgRedeemedFoodItems.Refresh()

                    ' Columns are chosen by display position, not by name: the first displayed
                    ' column is shown as Description (405 wide), the second as UPC (146 wide), and
                    ' the rest are hidden.
                    For Each mColumn As DataGridViewColumn In Me.dgRedeemedFoodItems.Columns
                        If mColumn.DisplayIndex > 1 Then
                            mColumn.Visible = False
                        Else
                            If mColumn.DisplayIndex = 0 Then
                                mColumn.HeaderText = "Description"
                                mColumn.Width = 405
                            Else
                                mColumn.HeaderText = "UPC"
                                mColumn.Width = 146
                            End If
                            mColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft
                            mColumn.Resizable = DataGridViewTriState.True
                            mColumn.SortMode = DataGridViewColumnSortMode.Automatic
                            mColumn.HeaderCell.SortGlyphDirection = SortOrder.None
                            mColumn.ReadOnly = True

                        End If



                    Next

                    ' At least one row was imported whenever the view had rows, so row 0 exists
                    ' here.
                    Me.dgRedeemedFoodItems.Rows(0).Selected = True


                End If

                mDSUPC = Nothing
            End If
            ' Reports an empty result from the grid that belongs to the current mode.
            If Me.CommonInput = False Then
                If Me.dgUpcPlu.RowCount <= 0 Then
                    MsgBox("No results found.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            Else
                If Me.dgRedeemedFoodItems.RowCount <= 0 Then
                    MsgBox("No results found.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub
#End Region

#Region " Form Load "
    ''' <summary>
    ''' Sets the icon and context help, then builds the layout; the cursor is reset in Finally even
    ''' if setup fails.
    ''' </summary>
    Private Sub frmUpcPluSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.mResourceManager = New WIC.Common.ResourceManager

            'set form icon
            Me.Icon = Me.mResourceManager.GetIcon(4196D)

            'set up the help provider
            Me.hpDirectDistribution.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\directd.chm"
            Me.hpDirectDistribution.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.hpDirectDistribution.SetHelpKeyword(Me, "800700")

            'initialize form interface
            InitializeInterface()
            Me.btnSearch.Focus()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " Button Clicks "

    ''' <summary>
    ''' In the non-common mode a current row is required before the pick is read; otherwise the user
    ''' is prompted. Common mode goes straight to GetDataGridSelection, where Verify enforces the
    ''' selection rule. A failure leaves DialogResult at None so the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.CommonInput = False Then

                If Not IsNothing(Me.dgUpcPlu.CurrentRow) AndAlso Me.dgUpcPlu.CurrentRow.Index <> -1 Then
                    Me.GetDataGridSelection()
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                ElseIf Me.CommonInput = False Then
                    MsgBox("Please select a UPC/PLU.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            Else
                Me.GetDataGridSelection()
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
            Me.DialogResult = DialogResult.None
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears rules and error marks left by an earlier verification before starting a new search.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'clear broken rules collection
            Me.mBrokenRules.Clear()
            Me.ClearHalo()

            'call UPC/PLU search method
            Me.CVBSearch()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Reached only in the non-common mode, because InitializeInterface hides the button in common
    ''' mode; it empties the grid and reuses the UPC option handler to reset all inputs.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'clear dialog boxes
            Me.ClearUpcPluDatagrid()

            Me.radUpcPluCode_Click(sender, e)

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region " Radio Button Clicks "

    ''' <summary>
    ''' In the non-common mode each option enables only its own input and clears all three. In
    ''' common mode the one text box is cleared only when the option actually changes, and its
    ''' MaxLength is set to 20 for codes.
    ''' </summary>
    Private Sub radUpcPluCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radUpcPluCode.Click
        If CommonInput = False Then
            Me.umeUpcPluCode.Enabled = True
            Me.umeUpcPluCode.Text = ""
            Me.radUpcPluCode.Checked = True
            Me.umeUpcPluCode.Focus()

            Me.tbxUnitOfMeasure.Enabled = False
            Me.tbxUnitOfMeasure.Text = ""

            Me.tbxDescription.Enabled = False
            Me.tbxDescription.Text = ""
        Else
            ' Clicking the already active option keeps the typed text; switching options clears it
            ' and records the new label.
            If mLastSelectedOption <> radUpcPluCode.Text Then
                tbxDescription.Text = ""
                mLastSelectedOption = radUpcPluCode.Text
            End If
            Me.tbxDescription.MaxLength = 20
        End If
    End Sub

    Private Sub radUnitOfMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radUnitOfMeasure.Click
        If CommonInput = False Then
            Me.umeUpcPluCode.Enabled = False
            Me.umeUpcPluCode.Text = ""

            Me.tbxUnitOfMeasure.Enabled = True
            Me.tbxUnitOfMeasure.Text = ""
            Me.radUnitOfMeasure.Checked = True
            Me.tbxUnitOfMeasure.Focus()

            Me.tbxDescription.Enabled = False
            Me.tbxDescription.Text = ""
        Else
            If mLastSelectedOption <> radUnitOfMeasure.Text Then
                tbxDescription.Text = ""
                mLastSelectedOption = radUnitOfMeasure.Text
            End If
            Me.tbxDescription.MaxLength = 20
        End If
    End Sub

    Private Sub radDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDescription.Click
        If CommonInput = False Then
            Me.umeUpcPluCode.Enabled = False
            Me.umeUpcPluCode.Text = ""

            Me.tbxUnitOfMeasure.Enabled = False
            Me.tbxUnitOfMeasure.Text = ""

            Me.tbxDescription.Enabled = True
            Me.tbxDescription.Text = ""
            Me.radDescription.Checked = True
            Me.tbxDescription.Focus()
        Else
            If mLastSelectedOption <> radDescription.Text Then
                tbxDescription.Text = ""
                mLastSelectedOption = radDescription.Text
            End If
            ' Description text may be up to 60 characters, unlike the 20 allowed for UPC and PLU
            ' codes.
            Me.tbxDescription.MaxLength = 60
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A double-click picks a row only when data is bound, a row is current and the clicked cell is
    ''' not DBNull. GetDataGridSelection then sets DialogResult to OK through Verify, which closes
    ''' the modal dialog.
    ''' </summary>
    Private Sub dgUpcPlu_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgUpcPlu.DoubleClick
        Me.Cursor = Cursors.WaitCursor

        Try
            If Me.CommonInput = False Then
                If Not IsNothing(Me.dgUpcPlu.DataSource) AndAlso Not IsNothing(Me.dgUpcPlu.CurrentRow) AndAlso _
                CType(sender, WIC.Windows.Common.EditableDataGridView).CurrentCell.Value IsNot DBNull.Value Then
                    If Me.dgUpcPlu.CurrentRow.Index <> -1 Then
                        Me.GetDataGridSelection()
                    End If
                End If
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the results grid picks the current row in the same way as a double-click.
    ''' </summary>
    Private Sub dgUpcPlu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgUpcPlu.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'when Enter key pressed
            If Asc(e.KeyChar) = EnterKey Then
                If Me.dgUpcPlu.CurrentRow.Index <> -1 Then
                    Me.GetDataGridSelection()
                End If
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Enter starts a search. Any other character that IsNumericCharacter rejects is discarded by
    ''' marking the event handled.
    ''' </summary>
    Private Sub umeUpcPluCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umeUpcPluCode.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'when Enter key pressed
            If Asc(e.KeyChar) = EnterKey Then
                Me.CVBSearch()
            Else
                e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Enter starts a search; the unit-of-measure box accepts any character.
    ''' </summary>
    Private Sub tbxUnitOfMeasure_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbxUnitOfMeasure.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'when Enter key pressed
            If Asc(e.KeyChar) = EnterKey Then
                CVBSearch()
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The shared box accepts only numeric characters while the UPC or PLU option is checked;
    ''' description searches take free text.
    ''' </summary>
    Private Sub tbxDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbxDescription.KeyPress
        Me.Cursor = Cursors.WaitCursor

        Try
            'when Enter key pressed
            If Asc(e.KeyChar) = EnterKey Then
                CVBSearch()
            Else
                If Me.radUnitOfMeasure.Checked = True Or Me.radUpcPluCode.Checked = True Then
                    e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
                End If
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Common-mode counterpart of the dgUpcPlu double-click. It has no row-index check, because
    ''' Verify rejects a missing or -1 row in common mode.
    ''' </summary>
    Private Sub dgRedeemedFoodItems_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgRedeemedFoodItems.DoubleClick
        Me.Cursor = Cursors.WaitCursor

        Try
            If Me.CommonInput = True Then
                If Not IsNothing(Me.dgRedeemedFoodItems.DataSource) AndAlso Not IsNothing(Me.dgRedeemedFoodItems.CurrentRow) AndAlso _
                CType(sender, WIC.Windows.Common.EditableDataGridView).CurrentCell.Value IsNot DBNull.Value Then
                    Me.GetDataGridSelection()
                End If
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
