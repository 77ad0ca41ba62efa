' Searches direct-shipped items by State WIC ID, household ID, benefit number, issue and paid date
' ranges, a formula food distribution item and two paid-amount/paid-date checkboxes, then lists
' them in a grid where only paid amount and paid date are edited. Load fills the item combo,
' resets the filters and builds the grid columns. Search runs VerifyForSearch, which throws on
' broken rules, then binds the service result to the grid. CellValidating checks each paid edit
' against the stored food instrument, CellValueChanged marks the row and the form as changed, and
' SaveChanges writes back only the marked rows that differ. Searching with rows shown, exporting
' and closing through the window ask to save first while HasChanges is set.
Imports Wic.FoodInstruments
Imports Wic.FoodInstruments.Mapping
Imports Wic.Windows.Common
Imports Wic.LocalCache
Imports WIC.Windows.Common.HaloSafe
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Public Class frmDirectShipmentItemRedemption


#Region "Member Variables"
    ''' <summary>
    ''' Supplies the form icon and all message texts here, each looked up by a numeric key.
    ''' </summary>
    Dim ResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Result of the last Search, bound as the grid's data source and reordered in place by header
    ''' sorting; it stays Nothing until the first search.
    ''' </summary>
    Private DirectShippedItems As WIC.FoodInstruments.DirectShippedItems
    ''' <summary>
    ''' SortColumn and SortDirection hold the current header sort; Search resets them to State WIC
    ''' ID ascending, and MouseUp toggles or keeps the direction.
    ''' </summary>
    Private SortDirection As System.ComponentModel.ListSortDirection
    Private SortColumn As DataGridViewColumn
    ''' <summary>
    ''' Set only by OK and Cancel so FormClosing skips its save prompt: OK has already saved and
    ''' Cancel discards on purpose.
    ''' </summary>
    Private FormClosedFromButton As Boolean
    ''' <summary>
    ''' Read once, when Load builds the columns, and passed to StyleColumn for the paid amount and
    ''' paid date columns in the argument position where every other visible column passes True;
    ''' setting it after the form loads has no effect.
    ''' </summary>
    Dim mViewOnly As Boolean
    ''' <summary>
    ''' Copied to HelpProvider1 in Load, so it must be set before the form is shown.
    ''' </summary>
    Dim mHelpNamespace As String
    ''' <summary>
    ''' Form-wide unsaved-edit flag: set by CellValueChanged, cleared by Search and by SaveChanges,
    ''' and checked before search, export and close.
    ''' </summary>
    Dim HasChanges As Boolean = False

    'Various datagrid constants
    Private Const TableMappingName As String = "DirectShippedItems"
    ''' <summary>
    ''' Each name is both the grid column name and the third argument of AddTextBoxColumn, and
    ''' header sorting passes the column Name to DirectShippedItems.Sort, so these strings are what
    ''' the collection is sorted by.
    ''' </summary>
    Private Const ColFoodInstrumentId As String = "FoodInstrumentId"
    Private Const ColStateWicId As String = "StateWicId"
    Private Const ColHouseholdId As String = "HouseholdId"
    Private Const ColLastName As String = "LastName"
    Private Const ColFirstName As String = "FirstName"
    Private Const ColMiddleInitial As String = "MiddleInitial"
    Private Const ColBenefitNumber As String = "BenefitNumber"
    Private Const ColPaidAmount As String = "PaidAmount"
    ''' <summary>
    ''' The paid date column is named PaidDateDisplay, and CellValidating and SaveChanges address
    ''' the cell by that name.
    ''' </summary>
    Private Const ColPaidDate As String = "PaidDateDisplay"
    Private Const ColIssuedDate As String = "IssuedDate"
    Private Const ColQuantity As String = "Quantity"
    Private Const ColDescription As String = "Description"
    ''' <summary>
    ''' Hidden column read as a Date in CellValidating and compared with today to decide whether a
    ''' blank paid entry is allowed.
    ''' </summary>
    Private Const ColFDTU As String = "FDTU"
    ''' <summary>
    ''' Hidden unbound checkbox column (added with Nothing as its third argument) that holds the
    ''' per-row edit flag SaveChanges looks for.
    ''' </summary>
    Private Const ColHasChanges As String = "HasChanges"

    Private Const StateWicIdHeader As String = "State WIC ID"
    Private Const HouseholdIdHeader As String = "Household ID"
    Private Const LastNameHeader As String = "Last Name"
    Private Const FirstNameHeader As String = "First Name"
    Private Const MiddleInitialHeader As String = "MI"
    Private Const BenefitNumberHeader As String = "Benefit Number"
    Private Const PaidAmountHeader As String = "Paid Amount"
    Private Const PaidDateHeader As String = "Paid Date"
    Private Const IssuedDateHeader As String = "Issued Date"
    Private Const QuantityHeader As String = "Quantity"
    Private Const DescriptionHeader As String = "Description"

    ''' <summary>
    ''' Each width is passed twice to StyleColumn, once in each of its two width arguments.
    ''' </summary>
    Private Const StateWicIdWidth As Integer = 100
    Private Const HouseholdIdWidth As Integer = 100
    Private Const LastNameWidth As Integer = 200
    Private Const FirstNameWidth As Integer = 120
    Private Const MiddleInitialWidth As Integer = 30
    Private Const BenefitNumberWidth As Integer = 110
    Private Const PaidAmountWidth As Integer = 100
    Private Const PaidDateWidth As Integer = 100
    Private Const IssuedDateWidth As Integer = 100
    Private Const QuantityWidth As Integer = 50
    Private Const DescriptionWidth As Integer = 400

    ''' <summary>
    ''' DateFormat is applied only to Issued Date and CurrencyFormat only to Paid Amount; C2 gives a
    ''' currency value with two decimals, so 12.5 shows as $12.50 under a US culture.
    ''' </summary>
    Private Const DateFormat As String = "MM/dd/yyyy"
    Private Const CurrencyFormat As String = "C2"
#End Region


#Region "Properties"

    ''' <summary>
    ''' Write-only; takes effect only if set before Load, when the grid columns are styled.
    ''' </summary>
    Public WriteOnly Property ViewOnly() As Boolean
        Set(ByVal value As Boolean)
            mViewOnly = value
        End Set
    End Property
    Public WriteOnly Property HelpNamespace() As String
        Set(ByVal value As String)
            mHelpNamespace = value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Order matters: binding the combo selects its first entry, ResetControls then clears that
    ''' selection, and the columns are built last so mViewOnly is already known.
    ''' </summary>
    Private Sub frmDirectShipmentItemRedemption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            HelpProvider1.HelpNamespace = mHelpNamespace
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "98700")
            Me.Icon = Me.ResourceManager.GetIcon(4195D)

            ' Must run before ResetControls, whose SelectedIndex = -1 would otherwise be undone
            ' when the DataSource is bound.
            PopulateFoodDistItemCombobox()

            ResetControls()

            InitializeDataGridView()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Reached for any close that did not come from OK or Cancel. With unsaved edits, Yes saves and
    ''' lets the form close, No closes and drops the edits, and Cancel keeps the form open.
    ''' </summary>
    Private Sub frmDirectShipmentItemRedemption_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not FormClosedFromButton AndAlso HasChanges Then
                Select Case AskSaveChanges(ResourceManager.GetString(10640D, Nothing), Me.Text)
                    Case DialogResult.Yes
                        Me.Cursor = Cursors.WaitCursor
                        SaveChanges()
                        Me.Cursor = Cursors.Default
                    Case DialogResult.Cancel
                        e.Cancel = True
                End Select
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' A failure while saving also stops the close, so the unsaved edits are still on
            ' screen.
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Pads a non-blank entry to eight characters with leading zeros, so 123 becomes 00000123; a
    ''' blank box stays blank, and text already eight or more characters long is left as is.
    ''' </summary>
    Private Sub umeBenefitNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeBenefitNumber.LostFocus
        If umeBenefitNumber.Text.Trim <> String.Empty Then
            umeBenefitNumber.Text = umeBenefitNumber.Text.PadLeft(8, CChar("0"))
        End If
    End Sub
    ''' <summary>
    ''' Same eight-character zero padding as the benefit number.
    ''' </summary>
    Private Sub umeHouseholdID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHouseholdID.LostFocus
        If umeHouseholdID.Text.Trim <> String.Empty Then
            umeHouseholdID.Text = umeHouseholdID.Text.PadLeft(8, CChar("0"))
        End If
    End Sub
    ''' <summary>
    ''' Same eight-character zero padding as the benefit number.
    ''' </summary>
    Private Sub umeStateWicID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeStateWicID.LostFocus
        If umeStateWicID.Text.Trim <> String.Empty Then
            umeStateWicID.Text = umeStateWicID.Text.PadLeft(8, CChar("0"))
        End If
    End Sub

    ''' <summary>
    ''' The prompt appears only when rows are shown and edited. No goes on to search, so Search
    ''' replaces the grid and the edits are lost; Cancel leaves the grid untouched.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim DoSearch As Boolean = True

            If (dgvDirectShipmentItems.RowCount > 0 And HasChanges) Then
                Select Case AskSaveChanges(ResourceManager.GetString(10640D, Nothing), Me.Text)
                    Case DialogResult.Yes
                        Me.Cursor = Cursors.WaitCursor
                        SaveChanges()
                        Me.Cursor = Cursors.Default
                    Case DialogResult.No

                    Case DialogResult.Cancel
                        DoSearch = False
                End Select
            End If

            If DoSearch Then
                Me.Cursor = Cursors.WaitCursor
                Search()
                Me.Cursor = Cursors.Default
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            ' Resets the cursor even when Search throws, such as the verification exception from
            ' VerifyForSearch.
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Resets only the filter controls; the grid, its edits and HasChanges are left as they are.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            ResetControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Exports exactly what the grid shows. With unsaved edits, Yes saves and exports the edited
    ''' grid, No re-runs Search so the export holds stored values instead of the dropped edits, and
    ''' Cancel skips the export; with no edits the grid is exported directly.
    ''' </summary>
    Private Sub btnExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportToExcel.Click
        Try
            Dim DoSearch As Boolean = True

            If HasChanges Then
                Select Case AskSaveChanges(ResourceManager.GetString(10640D, Nothing), Me.Text)
                    Case DialogResult.Yes
                        Me.Cursor = Cursors.WaitCursor
                        SaveChanges()
                        Me.Cursor = Cursors.Default
                    Case DialogResult.No
                        Me.Cursor = Cursors.WaitCursor
                        Search()
                        Me.Cursor = Cursors.Default
                    Case DialogResult.Cancel
                        DoSearch = False
                End Select
            End If

            If DoSearch Then
                Me.Cursor = Cursors.WaitCursor
                Dim exportFileDialog As New SaveFileDialog
                exportFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
                If exportFileDialog.ShowDialog() = DialogResult.OK Then
                    Dim fileName As String = exportFileDialog.FileName
                    ' An upper bound of -1 gives zero-length arrays, so ConvertDgvToFile gets two
                    ' empty lists.
                    Dim falseIntAry(-1) As Integer
                    Dim falseStrAry(-1) As String
                    Dim dgvExcelFileCreator = New Common.DatasetExcelConversion
                    dgvExcelFileCreator.DefaultAllFormatsToText = False
                    dgvExcelFileCreator.ConvertDgvToFile(Me.dgvDirectShipmentItems, falseStrAry, falseIntAry, fileName, False, False)
                End If
                Me.Cursor = Cursors.Default
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' The save happens before DialogResult is set; if SaveChanges throws, DialogResult stays
    ''' unset, the form stays open and FormClosedFromButton stays False, so a later close still
    ''' prompts.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SaveChanges()
            FormClosedFromButton = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes without prompting, dropping any unsaved edits.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            FormClosedFromButton = True
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A header click on the current sort column flips the direction, while a click on a new column
    ''' keeps the current direction. After a search (State WIC ID ascending), clicking Last Name
    ''' sorts it ascending, clicking it again sorts descending, and then clicking First Name sorts
    ''' that descending too.
    ''' </summary>
    Private Sub dgvDirectShipmentItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvDirectShipmentItems.MouseUp
        Try
            Dim ht As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
            If ht.Type = DataGridViewHitTestType.ColumnHeader Then
                ' Handling column header clicking for sorting
                If SortColumn Is dgvDirectShipmentItems.Columns(ht.ColumnIndex) Then
                    If SortDirection = System.ComponentModel.ListSortDirection.Ascending Then
                        SortDirection = System.ComponentModel.ListSortDirection.Descending
                    Else
                        SortDirection = System.ComponentModel.ListSortDirection.Ascending
                    End If
                Else
                    SortColumn = dgvDirectShipmentItems.Columns(ht.ColumnIndex)
                End If

                ' The change flags live in an unbound column, so they are gathered by food
                ' instrument ID before resetting the DataSource rebuilds the rows and loses them.
                Dim changedIds As New List(Of String)
                For Each row As DataGridViewRow In dgvDirectShipmentItems.Rows
                    If CType(row.Cells(ColHasChanges).Value, Boolean) Then changedIds.Add(CStr(row.Cells(ColFoodInstrumentId).Value))
                Next
                ' Sorting reorders the bound collection itself, so the rows come back in the new
                ' order only after it is bound again.
                DirectShippedItems.Sort(SortColumn.Name, SortDirection)
                dgvDirectShipmentItems.DataSource = DirectShippedItems
                dgvDirectShipmentItems.Refresh()
                ' The unbound change flags are set again on the rows of the same instruments.
                For Each row As DataGridViewRow In dgvDirectShipmentItems.Rows
                    Dim flagged As Boolean = changedIds.Contains(CStr(row.Cells(ColFoodInstrumentId).Value))
                    ' Only cells whose flag differs are written, since each write raises
                    ' CellValueChanged; the placeholder new row is skipped.
                    If Not row.IsNewRow AndAlso CType(row.Cells(ColHasChanges).Value, Boolean) <> flagged Then
                        row.Cells(ColHasChanges).Value = flagged
                    End If
                Next
                ' With Programmatic sort mode the grid draws no sort arrows itself, so all arrows
                ' are cleared and only the clicked column gets one.
                Dim dgvCol As DataGridViewColumn
                For Each dgvCol In dgvDirectShipmentItems.Columns
                    dgvCol.HeaderCell.SortGlyphDirection = SortOrder.None
                Next

                dgvDirectShipmentItems.Columns(ht.ColumnIndex).HeaderCell.SortGlyphDirection = If(SortDirection = System.ComponentModel.ListSortDirection.Ascending, SortOrder.Ascending, SortOrder.Descending)

            Else
                'Sets the current row to selected if not a column header
                If dgvDirectShipmentItems.CurrentRow IsNot Nothing Then
                    dgvDirectShipmentItems.CurrentRow.Selected = True
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Only Paid Amount and Paid Date are checked. Each check loads the stored food instrument by
    ''' the row's hidden ID, which costs one service call per validation. If no instrument comes
    ''' back, any entry passes unchecked. Setting e.Cancel keeps the user in the cell until the
    ''' value is fixed or the edit is undone.
    ''' </summary>
    Private Sub dgvDirectShipmentItems_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvDirectShipmentItems.CellValidating

        Dim cName As String = dgvDirectShipmentItems.Columns(e.ColumnIndex).Name
        Select Case cName
            Case ColPaidAmount
                'If the row being updated has a future FDTU
                'and no Paid Amount then allow the edit to go through
                Dim foodInstrumentId As Integer = CType(dgvDirectShipmentItems.Item(ColFoodInstrumentId, e.RowIndex).Value, Integer)
                Dim fi As FoodInstrument = Instance.FoodInstrumentServiceAgent.GetFoodInstrumentByID(foodInstrumentId)

                If fi IsNot Nothing Then
                    Dim fdtu As Date = CType(dgvDirectShipmentItems.Item(ColFDTU, e.RowIndex).Value, Date)
                    ' A blank entry passes when the stored amount is empty or FDTU is after today.
                    ' For example, with FDTU yesterday and a stored amount of 12.50, clearing the
                    ' cell falls through to the parse below and is rejected as invalid.
                    If (e.FormattedValue.ToString = String.Empty And (fi.PaidAmount.ToString = String.Empty Or fdtu > Today)) Then
                        Exit Select
                    End If

                    Dim formattedper As Object = e.FormattedValue
                    'Strip off formatting
                    Dim strApprovedPer As String = Replace(formattedper.ToString, "$", "")

                    ' The amount must be at least 0 and below 100000. For example, $99,999.99
                    ' becomes 99,999.99, which Double.TryParse accepts with its thousands
                    ' separator, and it passes; 100000 and -1 are rejected.
                    Const MaxValue As Decimal = 100000
                    Dim amount As Double
                    If Double.TryParse(strApprovedPer, amount) Then
                        If amount < 0 Then
                            MsgBox(ResourceManager.GetString(10688D).Replace("{Control Label}", PaidAmountHeader), MsgBoxStyle.Exclamation, Me.Text)
                            e.Cancel = True
                            Exit Sub
                        ElseIf amount >= MaxValue Then
                            MsgBox(ResourceManager.GetString(10664D, PaidAmountHeader, "$100,000.00"), MsgBoxStyle.Exclamation, Me.Text)
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        MsgBox(ResourceManager.GetString(10081D).Replace("{Control Label}", PaidAmountHeader), MsgBoxStyle.Exclamation, Me.Text)
                        e.Cancel = True
                    End If
                End If
            Case ColPaidDate
                'If the row being updated has a future FDTU
                'and no Paid Date then allow the edit to go through
                Dim foodInstrumentId As Integer = CType(dgvDirectShipmentItems.Item(ColFoodInstrumentId, e.RowIndex).Value, Integer)
                Dim fi As FoodInstrument = Instance.FoodInstrumentServiceAgent.GetFoodInstrumentByID(foodInstrumentId)

                If fi IsNot Nothing Then
                    Dim fdtu As Date = CType(dgvDirectShipmentItems.Item(ColFDTU, e.RowIndex).Value, Date)
                    ' The same blank rule as the amount, using the stored paid date instead of the
                    ' stored amount.
                    If (e.FormattedValue.ToString = String.Empty And (fi.PaidDate = Nothing Or fdtu > Today)) Then
                        Exit Select
                    End If
                    Dim dteDate As Date
                    If Date.TryParse(e.FormattedValue, dteDate) Then
                        ' Today is accepted; only a date after today is rejected, and text that
                        ' does not parse as a date is rejected below.
                        If dteDate > Date.Today Then
                            MsgBox(ResourceManager.GetString(10096D).Replace("{Control Label}", PaidDateHeader), MsgBoxStyle.Exclamation, Me.Text)
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        MsgBox(ResourceManager.GetString(10081D).Replace("{Control Label}", PaidDateHeader), MsgBoxStyle.Exclamation, Me.Text)
                        e.Cancel = True
                        Exit Sub
                    End If


                End If
        End Select
    End Sub

    ''' <summary>
    ''' Because this handler exists, conversion and commit errors raised by the bound grid come here
    ''' rather than to the grid's default error dialog.
    ''' </summary>
    Private Sub dgvDirectShipmentItems_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvDirectShipmentItems.DataError
        Try
            If Not e.Exception Is Nothing Then
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Any committed cell change marks its row and the whole form as changed; the Contains guard
    ''' skips marking until the hidden flag column has been added.
    ''' </summary>
    Private Sub dgvDirectShipmentItems_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDirectShipmentItems.CellValueChanged
        Try
            If dgvDirectShipmentItems.Columns.Contains(ColHasChanges) Then
                dgvDirectShipmentItems.Item(ColHasChanges, e.RowIndex).Value = True
                HasChanges = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Enter pressed in the grid ends cell edits instead of starting a search.
    ''' </summary>
    Private Sub dgvDirectShipmentItems_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvDirectShipmentItems.GotFocus
        Me.AcceptButton = Nothing
    End Sub

    Private Sub ResetAcceptButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeHouseholdID.GotFocus, umeStateWicID.GotFocus, _
                                                                                                        uccIssueDateFrom.GotFocus, uccIssueDateTo.GotFocus, uccPaidDateFrom.GotFocus, _
                                                                                                        uccPaidDateTo.GotFocus, umeBenefitNumber.GotFocus, cboFoodDistItem.GotFocus, _
                                                                                                        chkZeroPaidAmount.GotFocus, chkNullPaidDate.GotFocus
        ' Enter pressed in any filter control runs the search.
        Me.AcceptButton = Me.btnSearch
    End Sub

    ''' <summary>
    ''' Shared by both paid date pickers. The null-paid-date checkbox is usable only while both
    ''' bounds are empty; entering either bound unchecks it and disables it.
    ''' </summary>
    Private Sub uccPaidDateFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uccPaidDateFrom.ValueChanged, uccPaidDateTo.ValueChanged
        Try
            If (uccPaidDateFrom.Value Is DBNull.Value Or uccPaidDateFrom.Value Is Nothing) And _
            (uccPaidDateTo.Value Is DBNull.Value Or uccPaidDateTo.Value Is Nothing) Then
                chkNullPaidDate.Enabled = True
            Else
                chkNullPaidDate.Checked = False
                chkNullPaidDate.Enabled = False

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Loads the distribution items from the local cache, keeps only those whose BaseFoodCategoryID
    ''' equals Formula, and sorts them by description. A blank entry with ID 0 is put at index 0, so
    ''' choosing it sends 0 to the search, and VerifyForSearch treats index 0 or -1 as no item
    ''' filter.
    ''' </summary>
    Private Sub PopulateFoodDistItemCombobox()
        Dim fdis As New FooddistributionItems
        Dim lrd As New LocalReferenceData
        lrd.GetData(LocalReferenceData.TableEnum.FoodDistributionItems, FoodDistributionItemMapping.GetMappings, fdis, Nothing, False)
        lrd = Nothing

        Dim fil As Filters = New Filters
        fil.Add(New Filter("BaseFoodCategoryID", OperatorType.Equal, WIC.Common.Enums.BaseFoodCategory.Formula), ComparerType.[AND])
        fdis = fdis.Search(fil)
        fdis.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        Dim firstEmptyFoodInstrument As New FoodDistributionItem
        firstEmptyFoodInstrument.DistributionItemId = 0
        firstEmptyFoodInstrument.Description = ""
        fdis.Insert(0, firstEmptyFoodInstrument)

        With Me.cboFoodDistItem
            .DataSource = fdis
            .DisplayMember = "Description"
            .ValueMember = "DistributionItemID"
        End With
    End Sub
    ''' <summary>
    ''' Sets the issue range to the last 30 days through today and empties the ID boxes and paid
    ''' dates. Clearing the paid dates re-enables chkNullPaidDate through its ValueChanged handler;
    ''' neither checkbox is reset.
    ''' </summary>
    Private Sub ResetControls()
        umeStateWicID.Text = ""
        umeHouseholdID.Text = ""
        umeBenefitNumber.Text = ""
        ' The issue dates are always filled here, so the at-least-one-criterion rule in
        ' VerifyForSearch fires only after the user empties them.
        uccIssueDateFrom.Value = DateAdd(DateInterval.Day, -30, Today)
        uccIssueDateTo.Value = Today

        uccPaidDateFrom.Value = Nothing
        uccPaidDateTo.Value = Nothing

        cboFoodDistItem.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' AutoGenerateColumns is False, so only the columns added here appear. Every visible column
    ''' uses Programmatic sort mode, so header clicks are handled only by MouseUp. Paid Amount and
    ''' Paid Date differ from the rest in format, in their length argument and in taking mViewOnly.
    ''' The last three columns are hidden but carry the ID, FDTU and edit flag that validation,
    ''' sorting and saving read.
    ''' </summary>
    Private Sub InitializeDataGridView()
        With dgvDirectShipmentItems

            .AutoGenerateColumns = False

            .AddTextBoxColumn(ColStateWicId, GetType(String), ColStateWicId)
            .StyleColumn(ColStateWicId, StateWicIdHeader, DataGridViewContentAlignment.MiddleLeft, StateWicIdWidth, StateWicIdWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColHouseholdId, GetType(String), ColHouseholdId)
            .StyleColumn(ColHouseholdId, HouseholdIdHeader, DataGridViewContentAlignment.MiddleLeft, HouseholdIdWidth, HouseholdIdWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColLastName, GetType(String), ColLastName)
            .StyleColumn(ColLastName, LastNameHeader, DataGridViewContentAlignment.MiddleLeft, LastNameWidth, LastNameWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColFirstName, GetType(String), ColFirstName)
            .StyleColumn(ColFirstName, FirstNameHeader, DataGridViewContentAlignment.MiddleLeft, FirstNameWidth, FirstNameWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColMiddleInitial, GetType(String), ColMiddleInitial)
            .StyleColumn(ColMiddleInitial, MiddleInitialHeader, DataGridViewContentAlignment.MiddleLeft, MiddleInitialWidth, MiddleInitialWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColBenefitNumber, GetType(String), ColBenefitNumber)
            .StyleColumn(ColBenefitNumber, BenefitNumberHeader, DataGridViewContentAlignment.MiddleLeft, BenefitNumberWidth, BenefitNumberWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColPaidAmount, GetType(String), ColPaidAmount)
            .StyleColumn(ColPaidAmount, PaidAmountHeader, DataGridViewContentAlignment.MiddleLeft, PaidAmountWidth, PaidAmountWidth, CurrencyFormat, Nothing, True, DataGridViewColumnSortMode.Programmatic, mViewOnly, 8, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColPaidDate, GetType(String), ColPaidDate)
            .StyleColumn(ColPaidDate, PaidDateHeader, DataGridViewContentAlignment.MiddleLeft, PaidDateWidth, PaidDateWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, mViewOnly, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColIssuedDate, GetType(String), ColIssuedDate)
            .StyleColumn(ColIssuedDate, IssuedDateHeader, DataGridViewContentAlignment.MiddleLeft, IssuedDateWidth, IssuedDateWidth, DateFormat, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColQuantity, GetType(String), ColQuantity)
            .StyleColumn(ColQuantity, QuantityHeader, DataGridViewContentAlignment.MiddleLeft, QuantityWidth, QuantityWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColDescription, GetType(String), ColDescription)
            .StyleColumn(ColDescription, DescriptionHeader, DataGridViewContentAlignment.MiddleLeft, DescriptionWidth, DescriptionWidth, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)

            .AddTextBoxColumn(ColFoodInstrumentId, GetType(Int64), ColFoodInstrumentId)
            .Columns(ColFoodInstrumentId).Visible = False

            .AddTextBoxColumn(ColFDTU, GetType(String), ColFDTU)
            .Columns(ColFDTU).Visible = False

            .AddCheckBoxColumn(ColHasChanges, GetType(Boolean), Nothing)
            .Columns(ColHasChanges).Visible = False

        End With
    End Sub
    ''' <summary>
    ''' VerifyForSearch runs first and throws when any rule is broken, so nothing below runs and the
    ''' grid keeps its old results.
    ''' </summary>
    Private Sub Search()

        VerifyForSearch()
        Dim FoodDistributionItemId As Integer
        Dim parameterIssueDateFrom As Date
        Dim parameterIssueDateTo As Date
        Dim parameterPaidDateFrom As Date
        Dim parameterPaidDateTo As Date
        Dim strHouseholdID As String
        Dim strStateWicID As String
        Dim strBenefitNumber As String
        Dim includeNullPaidDate As Boolean

        strStateWicID = umeStateWicID.Text
        strHouseholdID = umeHouseholdID.Text
        strBenefitNumber = umeBenefitNumber.Text

        'Assign the date variables their values if they exist else assign them
        'a minimum date that the server will recognize as null and won't throw
        'an error on.  If we pass the server a string or a 0 for a date it will
        'throw an error.

        If uccIssueDateFrom.Value Is Nothing OrElse uccIssueDateFrom.Value.ToString = "" Then
            parameterIssueDateFrom = Nothing
        Else
            parameterIssueDateFrom = CDate(uccIssueDateFrom.Value)

        End If

        If uccIssueDateTo.Value Is Nothing OrElse uccIssueDateTo.Value.ToString = "" Then
            parameterIssueDateTo = Nothing
        Else
            parameterIssueDateTo = CDate(uccIssueDateTo.Value)
        End If

        If uccPaidDateFrom.Value Is Nothing OrElse uccPaidDateFrom.Value.ToString = "" Then
            parameterPaidDateFrom = Nothing
        Else
            parameterPaidDateFrom = CDate(uccPaidDateFrom.Value)
        End If

        If uccPaidDateTo.Value Is Nothing OrElse uccPaidDateTo.Value.ToString = "" Then
            parameterPaidDateTo = Nothing
        Else
            parameterPaidDateTo = CDate(uccPaidDateTo.Value)
        End If


        ' After a reset SelectedIndex is -1 and SelectedValue is Nothing, which CType turns into
        ' 0, the same value as the blank item.
        FoodDistributionItemId = CType(cboFoodDistItem.SelectedValue, Integer)

        Dim includeZeroPaidAmount As Boolean = chkZeroPaidAmount.Checked
        includeNullPaidDate = chkNullPaidDate.Checked

        DirectShippedItems = Instance.FoodInstrumentServiceAgent.SearchDirectShippedItems(strStateWicID, _
                                                                                         strHouseholdID, _
                                                                                         strBenefitNumber, _
                                                                                         parameterIssueDateFrom, _
                                                                                         parameterIssueDateTo, _
                                                                                         parameterPaidDateFrom, _
                                                                                         parameterPaidDateTo, _
                                                                                         FoodDistributionItemId, _
                                                                                         includeZeroPaidAmount, _
                                                                                         includeNullPaidDate)
        ' Rebinding replaces every row, so unsaved edits in the previous results are gone, which
        ' is why HasChanges is cleared at the end.
        dgvDirectShipmentItems.DataSource = DirectShippedItems
        dgvDirectShipmentItems.Refresh()

        If DirectShippedItems.Count > 0 Then

            dgvDirectShipmentItems.ClearSelection()
            dgvDirectShipmentItems.Rows(0).Cells(0).Selected = True

            ' The sort state is reset to State WIC ID ascending so the next header click on that
            ' column sorts it descending.
            SortColumn = dgvDirectShipmentItems.Columns(ColStateWicId)
            SortDirection = System.ComponentModel.ListSortDirection.Ascending
            dgvDirectShipmentItems.Columns(ColStateWicId).HeaderCell.SortGlyphDirection = If(SortDirection = System.ComponentModel.ListSortDirection.Ascending, SortOrder.Ascending, SortOrder.Descending)

            btnExportToExcel.Enabled = True
        Else

            MsgBox(ResourceManager.GetString(10641D), MsgBoxStyle.Exclamation, Me.Text)
            ' Export stays disabled until a search returns at least one row.
            btnExportToExcel.Enabled = False

        End If

        HasChanges = False
    End Sub

    ''' <summary>
    ''' Gathers every broken rule before throwing a single FormVerificationException, so all
    ''' problems are reported together; ClearHalo and the Clear call drop what the previous check
    ''' found.
    ''' </summary>
    Public Sub VerifyForSearch()

        ClearHalo()
        mRulesBroken.Clear()
        Dim BenefitNumberAndHouseholdAndwicID As Boolean = Trim(umeStateWicID.Text).Length = 0 And Trim(umeHouseholdID.Text).Length = 0 And Trim(umeBenefitNumber.Text).Length = 0
        Dim IssueDateFrom As Integer
        Dim IssueDateTo As Integer
        Dim PaidDateFrom As Integer
        Dim PaidDateTo As Integer

        ' Each date flag is 0 when the picker has a value and 1 when it is empty.
        If (Not uccIssueDateFrom.Value Is Nothing) AndAlso uccIssueDateFrom.Value.ToString <> "" Then
            IssueDateFrom = 0
        Else
            IssueDateFrom = 1
        End If

        If (Not uccIssueDateTo.Value Is Nothing) AndAlso uccIssueDateTo.Value.ToString <> "" Then
            IssueDateTo = 0
        Else
            IssueDateTo = 1
        End If

        If (Not uccPaidDateFrom.Value Is Nothing) AndAlso uccPaidDateFrom.Value.ToString <> "" Then
            PaidDateFrom = 0
        Else
            PaidDateFrom = 1
        End If

        If (Not uccPaidDateTo.Value Is Nothing) AndAlso uccPaidDateTo.Value.ToString <> "" Then
            PaidDateTo = 0
        Else
            PaidDateTo = 1
        End If

        ' Fires only when all three ID boxes are blank, all four date pickers are empty and no
        ' item is chosen (index 0 or -1); the two checkboxes do not count as criteria.
        If BenefitNumberAndHouseholdAndwicID And IssueDateFrom And IssueDateTo And PaidDateFrom And PaidDateTo And cboFoodDistItem.SelectedIndex <= 0 Then
            mRulesBroken.Add(, ResourceManager.GetString(10687D))
        End If

        ' An end date may be today but not after it; the message names the control through the
        ' label's Tag.
        If (Not uccIssueDateTo.Value Is Nothing) AndAlso uccIssueDateTo.Value.ToString <> "" Then
            If uccIssueDateTo.Value > Today Then
                mRulesBroken.Add(, ResourceManager.GetString(10516D).Replace("{Control Label}", lblIssueDateTo.Tag), , uccIssueDateTo.Tag)
            End If
        End If

        If (Not uccPaidDateTo.Value Is Nothing) AndAlso uccPaidDateTo.Value.ToString <> "" Then
            If uccPaidDateTo.Value > Today Then
                mRulesBroken.Add(, ResourceManager.GetString(10516D).Replace("{Control Label}", lblPaidDateTo.Tag), , uccPaidDateTo.Tag)
            End If
        End If

        ' The from-date check runs only when both bounds are set; an open-ended range is accepted.
        If (Not uccIssueDateFrom.Value Is Nothing) AndAlso uccIssueDateFrom.Value.ToString <> "" Then
            If (Not uccIssueDateTo.Value Is Nothing) AndAlso uccIssueDateTo.Value.ToString <> "" Then
                If uccIssueDateFrom.Value > uccIssueDateTo.Value Then
                    mRulesBroken.Add(, String.Format(ResourceManager.GetString(10612D), lblIssueDateFrom.Tag, lblIssueDateTo.Tag), , uccIssueDateFrom.Tag)
                End If
            End If
        End If

        If (Not uccPaidDateFrom.Value Is Nothing) AndAlso uccPaidDateFrom.Value.ToString <> "" Then
            If (Not uccPaidDateTo.Value Is Nothing) AndAlso uccPaidDateTo.Value.ToString <> "" Then
                If uccPaidDateFrom.Value > uccPaidDateTo.Value Then
                    mRulesBroken.Add(, String.Format(ResourceManager.GetString(10612D), lblPaidDateFrom.Tag, lblPaidDateTo.Tag), , uccPaidDateFrom.Tag)
                End If
            End If
        End If

        If mRulesBroken.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
        End If

    End Sub
    ''' <summary>
    ''' For each flagged row, a blank paid date becomes Nothing, and the stored instrument is loaded
    ''' and saved, alone in a one-item collection, only when its date or amount differs. If a save
    ''' throws, rows already saved stay saved and HasChanges stays True because the last line is not
    ''' reached.
    ''' </summary>
    Private Sub SaveChanges()
        Dim r As DataGridViewRow
        For Each r In dgvDirectShipmentItems.Rows
            If CType(r.Cells(ColHasChanges).Value, Boolean) Then
                Dim newPaidDate As Date
                Dim newAmount As String

                If r.Cells(ColPaidDate).Value.ToString = String.Empty Then
                    newPaidDate = Nothing
                Else
                    newPaidDate = CType(r.Cells(ColPaidDate).Value, Date)
                End If

                ' Any dollar sign is removed; "$12.50" and "12.50" are both saved as "12.50".
                If r.Cells(ColPaidAmount).Value Is Nothing OrElse r.Cells(ColPaidAmount).Value.ToString = String.Empty Then
                    newAmount = String.Empty
                Else
                    'Drop the dollar sign
                    newAmount = Replace(r.Cells(ColPaidAmount).Value.ToString, "$", "")
                End If

                Dim fi As FoodInstrument = Instance.FoodInstrumentServiceAgent().GetFoodInstrumentByID(CStr(r.Cells(ColFoodInstrumentId).Value))
                ' A row edited back to its stored values is not sent to the service, but its flag
                ' is still cleared.
                If fi IsNot Nothing AndAlso (fi.PaidDate <> newPaidDate OrElse fi.PaidAmount <> newAmount) Then
                    fi.PaidDate = newPaidDate
                    fi.PaidAmount = newAmount
                    Dim fis As New WIC.FoodInstruments.FoodInstruments
                    fis.Add(fi)
                    fis = Instance.FoodInstrumentServiceAgent().SaveFoodInstruments(fis)
                End If

                r.Cells(ColHasChanges).Value = False
            End If
        Next

        HasChanges = False
    End Sub
End Class
