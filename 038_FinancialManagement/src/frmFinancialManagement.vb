' Main window of the financial management program: it switches between a journal grid and a rebate
' supplier grid, and opens permission-checked dialogs for lists, reports, journals and suppliers.
' Journals come from a reusable filter dialog, are copied into an all-string DataTable by
' DisplayJournals and bound to dgJournals. Suppliers are fetched as XML from the financial
' service, translated into a collection, sorted and bound directly to dgRebateSupplier. Each grid
' keeps a selected-item field in step with its current row, and the edit, details, delete and
' account actions read those fields. The load handler must run first, because it creates the
' resource manager that the messages, icon and toolbar images use.
Imports Wic.Shared.Security
Imports Wic.Windows.Common
Imports Wic.FinancialManagement
Imports Wic.Common
Imports Wic.ServiceAgents
Imports DRALENIA.BPDS

Public Class frmFinancialManagement

    ' Constants
    Private Const JournalTitle As String = "Financial Management [Journal]"
    ''' <summary>
    ''' Must equal the TableName given to mDataTable in DisplayJournals, because the DataGrid
    ''' applies a table style only to a table whose name matches the style's MappingName.
    ''' </summary>
    Private Const TableMappingName As String = "JournalListItems"
    ''' <summary>
    ''' Each journal column name is used twice: once for the grid column in LoadGridLayout and once
    ''' for the DataTable column in DisplayJournals. The spelling only has to agree between those
    ''' two places, which holds because both use the constant.
    ''' </summary>
    Private Const JournalIDColumnName As String = "JournalId"
    Private Const JournalIDColumnHeading As String = "Jrnl ID|"
    Private Const JournalIDColumnWidth As Integer = 60
    Private Const JournalSeqColumnName As String = "JournalSeq"
    Private Const JournalSeqColumnHeading As String = "Seq|"
    Private Const JournalSeqColumnWidth As Integer = 30
    ''' <summary>
    ''' The spelling here is only the key shared by the table style and the DataTable. The value
    ''' itself is read from the TransactionDate property in DisplayJournals, so renaming this
    ''' constant changes no data.
    ''' </summary>
    Private Const TransDateColumnName As String = "TransacationDate"
    Private Const TransDateColumnHeading As String = "Trans Date"
    Private Const TransDateColumnWidth As Integer = 65
    Private Const JournalTypeColumnName As String = "JournalTypeCode"
    Private Const JournalTypeColumnHeading As String = "Type"
    Private Const JournalTypeColumnWidth As Integer = 40
    Private Const FundColumnName As String = "FundName"
    Private Const FundColumnHeading As String = "Fund"
    Private Const FundColumnWidth As Integer = 70
    Private Const FinancialAcctDescColumnName As String = "FinancialAccountName"
    Private Const FinancialAcctDescColumnHeading As String = "Financial Account"
    Private Const FinancialAcctDescColumnWidth As Integer = 110
    Private Const NaturalAcctDescColumnName As String = "NaturalAccountName"
    Private Const NaturalAcctDescColumnHeading As String = "Natural Account"
    Private Const NaturalAcctDescColumnWidth As Integer = 100
    Private Const AgencyColumnName As String = "AgencyName"
    Private Const AgencyColumnHeading As String = "Agency"
    Private Const AgencyColumnWidth As Integer = 65
    Private Const TransDescColumnName As String = "TransactionDescription"
    Private Const TransDescColumnHeading As String = "Description"
    Private Const TransDescColumnWidth As Integer = 90
    Private Const DebitColumnName As String = "DebitAmount"
    Private Const DebitColumnHeading As String = "Debit|"
    Private Const DebitColumnWidth As Integer = 80
    Private Const CreditColumnName As String = "CreditAmount"
    Private Const CreditColumnHeading As String = "Credit|"
    Private Const CreditColumnWidth As Integer = 80
    Private Const PostPeriodColumnName As String = "IsPostPeriod"
    Private Const PostPeriodColumnHeading As String = "Post Period"
    Private Const PostPeriodColumnWidth As Integer = 65
    Private Const PostedDateColumnName As String = "PostedDate"
    Private Const PostedDateColumnHeading As String = "Posted Date"
    Private Const PostedDateColumnWidth As Integer = 75
    ''' <summary>
    ''' Compared against each journal item's DebitCreditCode to decide whether its amount goes in
    ''' the Debit or the Credit column. Any other code, including an empty one, lands in Credit.
    ''' </summary>
    Private Const DebitCode As String = "D"
    Private Const CreditCode As String = "C"
    ''' <summary>
    ''' Written into the Post Period column in place of the item's IsPostPeriod Boolean, because
    ''' every column of the journal table is a string.
    ''' </summary>
    Private Const YesCode As String = "Y"
    Private Const NoCode As String = "N"
    Private Const RebateSupplierTitle As String = "Financial Management [Rebate Suppliers]"
    ''' <summary>
    ''' Mapping name of the supplier table style. The grid is bound straight to a
    ''' RebateSupplierListItems collection, so the style is applied only while this name matches
    ''' that collection's list name.
    ''' </summary>
    Private Const TableMapping As String = "RebateSupplierListItems"
    ''' <summary>
    ''' Also used as the sort key in DisplayRebateSuppliers. The column names of the supplier grid
    ''' are read as item properties of the bound collection, so they must match those property
    ''' names.
    ''' </summary>
    Private Const SupplierNameColumnName As String = "SupplierName"
    Private Const SupplierNameColumnHeading As String = "Supplier Name"
    Private Const SupplierNameColumnWidth As Integer = 200
    Private Const AddressColumnName As String = "Address"
    Private Const AddressColumnHeading As String = "Address"
    Private Const AddressColumnWidth As Integer = 310
    Private Const TelephoneColumnName As String = "TelephoneNumber"
    Private Const TelephoneColumnHeading As String = "Telephone"
    Private Const TelephoneColumnWidth As Integer = 80
    Private Const StatusColumnName As String = "Status"
    Private Const StatusColumnHeading As String = "Status"
    Private Const StatusColumnWidth As Integer = 60
    Private Const AgreementEffectiveColumnName As String = "EffectiveDate"
    Private Const AgreementEffectiveColumnHeading As String = "Agreement Effective"
    Private Const AgreementEffectiveColumnWidth As Integer = 120
    Private Const AgreementExpirationColumnName As String = "ExpirationDate"
    Private Const AgreementExpirationColumnHeading As String = "Agreement Expiration Date"
    Private Const AgreementExpirationColumnWidth As Integer = 120
    Private Const SupplierIdColumnName As String = "SupplierId"
    Private Const SupplierIdColumnHeading As String = "Supplier ID"
    Private Const SupplierIdColumnWidth As Integer = 65
    ''' <summary>
    ''' Title of the add dialog. The edit title below ends in a separator because the supplier's
    ''' name is appended to it, and the details view uses the same prefix.
    ''' </summary>
    Private Const RebateSupplierAddTitle As String = "Add Rebate Supplier"
    Private Const RebateSupplierEditTitle As String = "Edit Rebate Supplier - "
    ''' <summary>
    ''' The action phrases below are placed into resource string 5001 at its #MSG# placeholder when
    ''' the current staff member lacks the permission for that action.
    ''' </summary>
    Private Const RebateSupplierAdd As String = "add rebate supplier."
    Private Const RebateSupplierEdit As String = "edit rebate supplier."
    Private Const RebateSupplierDelete As String = "delete rebate supplier. "
    Private Const RebateSupplierView As String = "view rebate supplier."
    Private Const RebateSupplierAccount As String = "rebate supplier account."
    Private Const JournalView As String = "view journal."
    Private Const FinancialManagementMessage As String = "view financial management."
    Private Const FinancialReports As String = "view financial reports."
    Private Const FinancialStatements As String = "view financial statement."
    Private Const FinancialAccountInquiry As String = "financial account inquiry."
    Private Const NaturalAccount As String = "view natural accounts."
    Private Const FinancialAccountsView As String = "view financial account."
    Private Const JournalAdd As String = "add journal."
    Private Const JournalEdit As String = "edit journal."
    Private Const JournalDelete As String = "delete journal."
    Private Const Sep As String = ","

    ' Variables
    Private mFilterJournalView As frmFilterJournalView
    ''' <summary>
    ''' Result of the last accepted or refreshed journal search. The grid rows are built from it in
    ''' the same order, so a grid row number is also an index into this collection.
    ''' </summary>
    Private mJournalListItems As JournalListItems
    ''' <summary>
    ''' Journal used by the edit and details actions. DisplayJournals sets it to the first row and
    ''' dgJournals_SelectionChanged updates it.
    ''' </summary>
    Private mSelectedJournalListItem As JournalListItem
    ''' <summary>
    ''' Table bound to dgJournals. It is rebuilt from scratch on each DisplayJournals call that
    ''' finds rows.
    ''' </summary>
    Private mDataTable As DataTable
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Collects rule violations from the shared ContextMenu helpers. It is cleared before each use
    ''' so that earlier failures are not reported again.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mRebateSupplierListItems As RebateSupplierListItems
    ''' <summary>
    ''' Starts as an empty item rather than Nothing, so the supplier actions have an object to read
    ''' before any supplier list has been loaded.
    ''' </summary>
    Private mSelectedRebateSupplierListItem As New RebateSupplierListItem
    Private mUtils As Wic.Common.Utilities

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    '    ''' <summary>
    '    ''' Display the search form and then perform the search and display the
    '    ''' records in the grid.
    '    ''' </summary>
    Private Sub ShowJournalSearchDialog()
        ' The filter form is created once and then reused. It keeps its criteria between calls,
        ' and the add and edit paths call its SearchJournals to rerun the last search.
        If mFilterJournalView Is Nothing Then
            mFilterJournalView = New frmFilterJournalView
        End If
        ' A cancelled dialog leaves the grid and mJournalListItems as they were.
        If mFilterJournalView.ShowDialog() = DialogResult.OK Then
            mJournalListItems = mFilterJournalView.JournalListItems
            DisplayJournals()
            ' The grid has already been cleared by DisplayJournals at this point, so the message
            ' follows an empty grid rather than stale rows.
            If mJournalListItems.Count = 0 Then
                MsgBox(mResourceManager.GetString(10400D), MsgBoxStyle.Information, Me.Text)
            End If
        End If
    End Sub

    '    ''' <summary>
    '    ''' Add the columns to the Journals grid.
    '    ''' </summary>
    Private Sub LoadGridLayout()
        ' Builds one table style describing all thirteen journal columns. Their order and names
        ' must line up with the columns DisplayJournals creates.
        Dim objTableStyle As New DataGridTableStyle
        Try
            ' Clearing first keeps a second call from adding another style with the same mapping
            ' name, which the table style collection would not accept.
            dgJournals.TableStyles.Clear()

            objTableStyle.RowHeadersVisible = False
            objTableStyle.MappingName = TableMappingName
            ' Sorting is switched off so the displayed row order always matches mJournalListItems.
            ' The selection handler depends on that when it uses the row number as a collection
            ' index.
            objTableStyle.AllowSorting = False

            GuiUtils.AddColumnToTableStyle(objTableStyle, JournalIDColumnName, JournalIDColumnHeading, JournalIDColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, JournalSeqColumnName, JournalSeqColumnHeading, JournalSeqColumnWidth, "", HorizontalAlignment.Right, False)
            ' The date format here has no effect on the displayed text, because DisplayJournals
            ' already stores the date as a preformatted string.
            GuiUtils.AddColumnToTableStyle(objTableStyle, TransDateColumnName, TransDateColumnHeading, TransDateColumnWidth, "MM/dd/yyyy", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, JournalTypeColumnName, JournalTypeColumnHeading, JournalTypeColumnWidth, "", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, FundColumnName, FundColumnHeading, FundColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, FinancialAcctDescColumnName, FinancialAcctDescColumnHeading, FinancialAcctDescColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, NaturalAcctDescColumnName, NaturalAcctDescColumnHeading, NaturalAcctDescColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, AgencyColumnName, AgencyColumnHeading, AgencyColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, TransDescColumnName, TransDescColumnHeading, TransDescColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, DebitColumnName, DebitColumnHeading, DebitColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, CreditColumnName, CreditColumnHeading, CreditColumnWidth, "", HorizontalAlignment.Right, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, PostPeriodColumnName, PostPeriodColumnHeading, PostPeriodColumnWidth, "", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, PostedDateColumnName, PostedDateColumnHeading, PostedDateColumnWidth, "", HorizontalAlignment.Center, False)

            dgJournals.TableStyles.Add(objTableStyle)

            ' Prevents the grid from showing navigation links to child tables, so only the flat
            ' journal rows are displayed.
            dgJournals.AllowNavigation = False
        Catch ex As Exception
            Throw ex
        Finally
            ' Only drops the local reference. The grid keeps the style it was given.
            objTableStyle = Nothing
        End Try
    End Sub

    '    ''' <summary>
    '    ''' Load the collection to the grid.
    '    ''' </summary>
    Private Sub DisplayJournals()
        Dim newRow As DataRow
        Dim objJournalListItem As JournalListItem

        Try
            ' Unbinding first means an empty result leaves a blank grid instead of the previous
            ' search's rows.
            dgJournals.DataSource = Nothing
            If mJournalListItems.Count > 0 Then

                ' Create the table for the WicDataGrid to display
                mDataTable = New DataTable
                ' This name is what links the table to the style built in LoadGridLayout, through
                ' TableMappingName.
                mDataTable.TableName = TableMappingName

                ' Add the data columns with on-purpose weakly typed columns
                ' (Everything is a string).
                mDataTable.Columns.Add(New DataColumn(JournalIDColumnName, System.Type.GetType("System.String")))
                ' The row assignments below use positions 0 to 12. Adding or reordering a column
                ' here means changing those positions as well.
                mDataTable.Columns.Add(New DataColumn(JournalSeqColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(TransDateColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(JournalTypeColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(FundColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(FinancialAcctDescColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(NaturalAcctDescColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(AgencyColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(TransDescColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(DebitColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(CreditColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(PostPeriodColumnName, System.Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(PostedDateColumnName, System.Type.GetType("System.String")))

                ' Now load the values
                For Each objJournalListItem In mJournalListItems
                    newRow = mDataTable.NewRow

                    ' Populate the values to the table for the WicDataGrid control
                    With objJournalListItem
                        ' newRow(n) is written by position, so each index must match the column
                        ' order added above.
                        newRow(0) = .JournalId
                        newRow(1) = .JournalSeq
                        newRow(2) = .TransactionDate.ToString("MM/dd/yyyy")
                        newRow(3) = .JournalTypeCode
                        newRow(4) = .FundName
                        newRow(5) = .FinancialAccountName
                        newRow(6) = .NaturalAccountName
                        newRow(7) = .AgencyName
                        newRow(8) = .TransactionDescription
                        ' Amounts are shown unsigned, and the debit/credit code picks the column.
                        ' For example, code "D" with amount -1234.5 puts "1,234.50" under Debit
                        ' and leaves Credit blank, while code "C" with 50 puts "50.00" under
                        ' Credit.
                        If .DebitCreditCode = DebitCode Then
                            ' The "#,###.00" format adds thousands separators and always two
                            ' decimals, but no digit before the point when the value is below one.
                            ' For example, 0.5 is shown as ".50".
                            newRow(9) = Format(Math.Abs(.TransactionAmount), "#,###.00")
                            newRow(10) = String.Empty
                        Else
                            newRow(9) = String.Empty
                            newRow(10) = Format(Math.Abs(.TransactionAmount), "#,###.00")
                        End If
                        newRow(11) = IIf(.IsPostPeriod, YesCode, NoCode)
                        ' DateTime.MinValue marks a journal that has no posted date, which is
                        ' shown as a blank cell rather than as that minimum date.
                        newRow(12) = IIf(.PostedDate = DateTime.MinValue, String.Empty, .PostedDate.ToString("MM/dd/yyyy"))
                    End With

                    ' Add the populated row to the table
                    mDataTable.Rows.Add(newRow)
                Next
                ' Stops the grid from offering an empty new row for the user to type into.
                mDataTable.DefaultView.AllowNew = False

                ' Bind the WicDataGrid to the DataTable
                dgJournals.DataSource = mDataTable
                ' Highlights the first row so that the visible selection agrees with
                ' mSelectedJournalListItem, which is set just below.
                dgJournals.Select(0)

                ' Set the current selected item.
                ' Used when the details pop-up window is displayed.
                mSelectedJournalListItem = mJournalListItems(0)

                ' Enable the edit and details button
                miEdit.Enabled = True
                ' Edit and details act on mSelectedJournalListItem, so they are only enabled once
                ' there is at least one row to select.
                miDetails.Enabled = True
            Else
                ' Disable the edit and details button
                miEdit.Enabled = False
                ' With no rows there is no journal to act on. mSelectedJournalListItem is left as
                ' it was.
                miDetails.Enabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '    ''' <summary>
    '    ''' Exit the application.
    '    ''' </summary>
    Private Sub CloseFinancialManagement()
        Try
            ' Unload global objects
            mBrokenRules = Nothing
            mDataTable = Nothing
            mSelectedJournalListItem = Nothing
            mResourceManager = Nothing

            ' Close the app
            Application.Exit()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '    ''' <summary>
    '    ''' Add Columns to the Grid
    '    ''' </summary>
    Private Sub AddColumnsToRebateSuppliersGrid()
        Dim objTableStyle As New DataGridTableStyle
        Try
            ' A newly created style is never already in the collection, so existing styles are
            ' cleared before the new one is added. This keeps repeated switches to the supplier
            ' view from adding a second style with the same mapping name.
            If Not dgRebateSupplier.TableStyles.Contains(objTableStyle) Then
                dgRebateSupplier.TableStyles.Clear()
            End If
            objTableStyle.RowHeadersVisible = False
            objTableStyle.MappingName = TableMapping
            ' With sorting off, the row order stays the alphabetical order set in
            ' DisplayRebateSuppliers. This lets the selection handlers index
            ' mRebateSupplierListItems by row number.
            objTableStyle.AllowSorting = False

            GuiUtils.AddColumnToTableStyle(objTableStyle, SupplierNameColumnName, SupplierNameColumnHeading, SupplierNameColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, AddressColumnName, AddressColumnHeading, AddressColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, TelephoneColumnName, TelephoneColumnHeading, TelephoneColumnWidth, "", HorizontalAlignment.Center, False)
            GuiUtils.AddColumnToTableStyle(objTableStyle, StatusColumnName, StatusColumnHeading, StatusColumnWidth, String.Empty, HorizontalAlignment.Center, False)
            ' Supplier ID is placed last, after status. The Address column can show a single
            ' combined address value because the grid reads it as one property.
            GuiUtils.AddColumnToTableStyle(objTableStyle, SupplierIdColumnName, SupplierIdColumnHeading & " " & ChrW(3), SupplierIdColumnWidth, "", HorizontalAlignment.Right, False)

            dgRebateSupplier.TableStyles.Add(objTableStyle)
            dgRebateSupplier.AllowNavigation = False
        Catch ex As Exception
            Throw ex
        Finally
            objTableStyle = Nothing
        End Try
    End Sub

    '    ''' <summary>
    '    ''' Display Rebate Suppliers.
    '    ''' </summary>
    Private Sub DisplayRebateSuppliers()
        Dim objRebateSupplierListItem As RebateSupplierListItem

        Try
            ' Unbinding first makes sure the grid shows the rebuilt or reduced collection once it
            ' is bound again below.
            dgRebateSupplier.DataSource = Nothing
            ' Adding a supplier needs no selected item, so it stays available even when the list
            ' is empty.
            miRebSupplierAdd.Enabled = True
            If mRebateSupplierListItems.Count > 0 Then
                ' Sorts the collection in place, using the supplier name property in ascending
                ' order, so both the grid rows and index 0 follow alphabetical order.
                mRebateSupplierListItems.Sort(SupplierNameColumnName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                For Each objRebateSupplierListItem In mRebateSupplierListItems
                    ' A one-character status is treated as a code and replaced in place by its
                    ' description from the local dictionary. Longer values are skipped, so after a
                    ' delete the reused collection's statuses, such as a code already turned into
                    ' a longer description, are not looked up again.
                    If objRebateSupplierListItem.Status.Length = 1 Then
                        objRebateSupplierListItem.Status = Wic.LocalCache.Dictionary.GetListItemDescription(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.RebateSupplierStatus, objRebateSupplierListItem.Status, False)
                    End If
                Next
                dgRebateSupplier.Refresh()
                ' The collection itself is the data source, with no DataTable copy as the journals
                ' use. Changes made to the items, such as the status text above, show directly in
                ' the grid.
                dgRebateSupplier.DataSource = mRebateSupplierListItems
                dgRebateSupplier.Select(0)
                ' Selects the alphabetically first supplier, matching the grid row highlighted
                ' just above.
                mSelectedRebateSupplierListItem = mRebateSupplierListItems(0)
                miRebSupplierEdit.Enabled = True
                miRebSupplierDelete.Enabled = True
                miRebSupplierDetails.Enabled = True
            Else
                ' With no suppliers, the actions that need a selected supplier are disabled, and
                ' only add remains.
                miRebSupplierEdit.Enabled = False
                miRebSupplierDelete.Enabled = False
                miRebSupplierDetails.Enabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '    ''' <summary>
    '    ''' Display the form for editing the selected Journal.
    '    ''' </summary>
    Private Sub ShowEditJournalDialog()
        ' Opens the journal form in edit mode for the selected journal, then reruns the saved
        ' search and redraws the grid whether or not anything was changed.
        Dim objEditJournal As New frmJournal
        With objEditJournal
            .FormMode = FormModeTypeEnum.Edit
            .JournalId = mSelectedJournalListItem.JournalId
            ' Modal, so the refresh below runs only after the edit form has closed.
            .ShowDialog()
        End With
        objEditJournal.Dispose()
        ' Relies on mFilterJournalView already existing. Both callers can only be reached after a
        ' search has bound rows: miEdit is enabled only by DisplayJournals, and the double-click
        ' handler checks the grid's data source first.
        mFilterJournalView.SearchJournals()
        ' Replaces the list with fresh search results, so a journal whose changes now fall outside
        ' the filter drops out of the grid.
        mJournalListItems = mFilterJournalView.JournalListItems
        DisplayJournals()
    End Sub

    '    ''' <summary>
    '    ''' Load the images.
    '    ''' </summary>
    Private Sub LoadImages()
        Dim objImageList As New ImageList
        Try
            With objImageList
                ' Each toolbar image is 24 by 24 pixels. The position of each Add below is the
                ' index assigned to a button afterwards.
                .ImageSize = New Size(24, 24)
                With .Images
                    .Add(mResourceManager.GetImage(20D))    ' search
                    .Add(mResourceManager.GetImage(9D))     ' print
                    .Add(mResourceManager.GetImage(11D))    ' Tools
                    .Add(mResourceManager.GetImage(6D))     ' Exit
                    .Add(mResourceManager.GetImage(63D))    ' Journal
                End With
            End With
            ' The toolbar keeps the list, so clearing the local reference in Finally does not
            ' remove the images.
            tbFinancialManagement.ImageList = objImageList

            ' Set the image index
            tbbSearch.ImageIndex = 0
            tbbPrint.ImageIndex = 1
            tbbTools.ImageIndex = 2
            tbbExit.ImageIndex = 3
            tbbJournal.ImageIndex = 4
        Catch ex As Exception
            Throw ex
        Finally
            objImageList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for the Tools drop-down menu built in the load handler. It chooses the action
    ''' by the clicked item's caption, so changing a menu caption stops that item from working.
    ''' </summary>
    Public Sub ContextMenuEvents(ByVal sender As Object, ByVal e As EventArgs)

        ' Cleared first so that only the violations from this click are reported.
        mBrokenRules.Clear()
        Try

            Select Case DirectCast(sender, MenuItem).Text
                Case "Change Password"
                    FinancialManagement.ContextMenu.ChangePassword_Click(mBrokenRules, mResourceManager)
                Case "Select Default Printers"
                    FinancialManagement.ContextMenu.SelectPrinters_Click(mBrokenRules, mResourceManager)
            End Select

            ' The ContextMenu helpers add to mBrokenRules instead of throwing. Any entries are
            ' turned into one verification exception, which the Catch below passes to
            ' HandleException.
            If mBrokenRules.Count > 0 Then Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        End Try
    End Sub

    Private Sub frmFinancialManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help path is set before the Try, so an exception there is not handled by this
        ' handler's Catch.
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagement, HelpIntegration.MainExecutableModeEnum.StandardExecution)
        Try
            ' Must be created before LoadImages and before any permission message, because all of
            ' them read from it.
            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4126D)
            Me.Text = JournalTitle

            ' Load all the images
            LoadImages()

            ' Set the rebate suppliers grid in the form, so it won't be visible
            ' by default, only in the view as main window.
            miRebSuppliers.Visible = False
            dgRebateSupplier.Visible = False

            ' The journal grid is styled once here. Rows appear only after a search, through
            ' ShowJournalSearchDialog.
            LoadGridLayout()

            ' The Tools button's drop-down is built with ContextMenuEvents as its click handler,
            ' so its items reach the same ChangePassword_Click and SelectPrinters_Click helpers as
            ' the main menu.
            tbbTools.DropDownMenu = New FinancialManagement.ContextMenu(FinancialManagement.ContextMenu.WicMenuTypeEnum.mtSystemTools, AddressOf ContextMenuEvents)

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miAccountingScheduleList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAccountingScheduleList.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objFrmAccountingScheduleList As New frmAccountingScheduleList()

        Try

            ' Like the other list handlers, this one opens its form modally only when the staff
            ' member holds the given access level for the feature. Otherwise it puts the action
            ' phrase into message 5001.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMAcctSchedList) Then
                objFrmAccountingScheduleList = New frmAccountingScheduleList
                mBrokenRules.Clear()

                objFrmAccountingScheduleList.ShowDialog()
            Else

                ' This denial message reuses the financial reports phrase rather than a phrase of
                ' its own.
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", FinancialReports), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miFundsList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFundsList.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objFrmFundsList As New frmFundsList()
        Try

            ' Read access to the funds list feature is enough to open the list form.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMFundsList) Then

                mBrokenRules.Clear()
                objFrmFundsList.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", FinancialReports), MsgBoxStyle.Exclamation, Me.Text)

            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miFinancialAccountsList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFinancialAccountsList.Click
        Me.Cursor = Cursors.WaitCursor

        Dim objFrmFinancialAccountsList As New frmFinancialAccountsList()
        Try

            ' Opens the financial account list form modally when read access is granted.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMFinAcctsList) Then

                mBrokenRules.Clear()
                objFrmFinancialAccountsList.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", FinancialAccountsView), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miNaturalAccountsList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miNaturalAccountsList.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objFrmNaturalAccountsList As frmNaturalAccountsList
        Try
            ' The form is created only after the permission check succeeds, so a denied user never
            ' builds it.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMNaturalAcctsList) Then
                objFrmNaturalAccountsList = New frmNaturalAccountsList
                mBrokenRules.Clear()
                objFrmNaturalAccountsList.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NaturalAccount), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miFinancialStatementList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFinancialStatementList.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' Opens the financial statement list form when read access is granted.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMFinStatementList) Then

                Dim objFrmFinancialStatementsList As New frmFinancialStatementsList
                mBrokenRules.Clear()

                objFrmFinancialStatementsList.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", FinancialReports), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miFinancialAccountInquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFinancialAccountInquiry.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objfrmFinancialAccountInquiry As New frmFinancialAccountInquiry()
        Try

            ' Checks the Auditor access level against the natural accounts list feature before
            ' opening the inquiry form.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMNaturalAcctsList) Then
                mBrokenRules.Clear()
                objfrmFinancialAccountInquiry.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", FinancialAccountInquiry), MsgBoxStyle.Exclamation, Me.Text)

            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objAdd As frmJournal
        Try

            ' Adding a journal needs the Auditor access level on the journal feature, not Read.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMJournal) Then

                objAdd = New frmJournal
                With objAdd
                    .FormMode = FormModeTypeEnum.Add
                    .ShowDialog()
                End With
                ' The grid is refreshed only if a search has already been run, because
                ' SearchJournals reruns the filter dialog's stored criteria. Before any search,
                ' the new journal is saved but not shown.
                If Not mFilterJournalView Is Nothing Then
                    mFilterJournalView.SearchJournals()
                    mJournalListItems = mFilterJournalView.JournalListItems
                    DisplayJournals()
                End If

            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", JournalAdd), MsgBoxStyle.Exclamation, Me.Text)

            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Uses the same access check as adding a journal. The dialog logic is shared with the
            ' grid double-click through ShowEditJournalDialog.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMJournal) Then
                ' Made into a procedure so it can be used in more than one place
                ShowEditJournalDialog()

            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", JournalEdit), MsgBoxStyle.Exclamation, Me.Text)

            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDetails.Click
        Me.Cursor = Cursors.WaitCursor
        ' Starts as Nothing so the Finally block can tell whether a form was created and needs
        ' disposing.
        Dim objJournal As frmJournal = Nothing
        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMJournal) Then
                objJournal = New frmJournal
                mBrokenRules.Clear()
                With objJournal
                    ' View mode opens the selected journal read-only. No refresh follows, since
                    ' nothing can have changed.
                    .FormMode = FormModeTypeEnum.View
                    .JournalId = mSelectedJournalListItem.JournalId
                    .ShowDialog()
                End With
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", JournalView), MsgBoxStyle.Exclamation, Me.Text)

            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)

        Finally
            If Not objJournal Is Nothing Then
                objJournal.Dispose()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miFilterJournalView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFilterJournalView.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Read access is enough to run a journal search.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMJournal) Then

                ShowJournalSearchDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", JournalView), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tbFinancialManagement_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbFinancialManagement.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Dim fmGenerateReports As frmGenerateReports

        Dim objJournal As frmJournal

        Try
            ' Actions are chosen by the clicked button's position in the Buttons collection, not
            ' by the button itself. Adding or moving toolbar buttons changes which case runs, and
            ' positions with no case do nothing.
            Select Case tbFinancialManagement.Buttons.IndexOf(e.Button)
                Case 0
                    ' The toolbar search skips the permission check made by the Filter menu item
                    ' and opens the search dialog directly.
                    ShowJournalSearchDialog()
                Case 1
                    If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMReports) Then
                        fmGenerateReports = New frmGenerateReports
                        fmGenerateReports.ShowDialog()
                    Else
                        MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", FinancialReports), MsgBoxStyle.Exclamation, Me.Text)
                    End If
                Case 3
                    ' Position 3 closes the whole application, the same as the Exit menu item.
                    CloseFinancialManagement()
                Case 5
                    If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMJournal) Then
                        ' Position 5 opens a new journal form in add mode. Unlike miAdd_Click, it
                        ' does not rerun the search afterwards.
                        objJournal = New frmJournal
                        With objJournal
                            .FormMode = FormModeTypeEnum.Add
                            .ShowDialog()
                        End With
                    Else
                        MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", JournalAdd), MsgBoxStyle.Exclamation, Me.Text)
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            CloseFinancialManagement()
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miViewJournal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miViewJournal.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMJournal) Then
                ' Switches back to the journal view. It does not reload journals: mDataTable is
                ' still bound to dgJournals and reappears as it was.
                Me.Text = JournalTitle
                HelpProvider1.SetHelpKeyword(Me, "FinMgt\Financial_Management__Journal_SCREEN.htm")
                dgJournals.Visible = True
                dgRebateSupplier.Visible = False
                miViewJournal.Checked = True
                miRebateSuppliers.Checked = False
                miRebSuppliers.Visible = False
                ' Moves the Journal menu into the menu-bar slot the supplier menu held, so the two
                ' menus swap places as the view changes.
                miJournal.Index = miRebSuppliers.Index
                miFilterJournalView.Enabled = True
                miJournal.Visible = True
                tbFinancialManagement.Enabled = True
                tbbJournal.Enabled = True
                tbbSearch.Enabled = True
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", JournalView), MsgBoxStyle.Exclamation, Me.Text)

            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miRebateSuppliers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRebateSuppliers.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMJournalRebateSuppliers) Then
                ' Clicking the option while the supplier view is already showing does nothing, so
                ' the list is not fetched again.
                If Not Me.miRebateSuppliers.Checked Then
                    dgJournals.Visible = False
                    dgRebateSupplier.Visible = True
                    miViewJournal.Checked = False
                    miRebateSuppliers.Checked = True
                    ' Mirrors the index swap in miViewJournal_Click: the supplier menu takes the
                    ' slot the Journal menu occupied.
                    miRebSuppliers.Index = miJournal.Index
                    miJournal.Visible = False
                    miFilterJournalView.Enabled = False
                    tbbSearch.Enabled = False
                    tbbJournal.Enabled = False
                    miRebSuppliers.Visible = True
                    tbbJournal.Enabled = False
                    Me.Text = RebateSupplierTitle
                    HelpProvider1.SetHelpKeyword(Me, "FinMgt\Financial_Management__Rebate_Suppliers_SCREEN.htm")
                    ' The style is rebuilt on each switch to this view, and
                    ' AddColumnsToRebateSuppliersGrid clears the old one first.
                    AddColumnsToRebateSuppliersGrid()
                    mRebateSupplierListItems = New RebateSupplierListItems
                    ' The service returns the supplier list as XML. The translator fills the new
                    ' collection from it, and DisplayRebateSuppliers then sorts it, translates
                    ' status codes and binds it.
                    objTranslator.fromXML(ServiceInstance.FinancialServices().GetRebateSupplierListItems(), CType(mRebateSupplierListItems, BusinessObjectCollection))
                    DisplayRebateSuppliers()
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "view rebate suppliers "), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miRebSupplierAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRebSupplierAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Dim rebateSupplier As frmRebateSupplier
        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMJournalRebateSuppliers) Then
                rebateSupplier = New frmRebateSupplier
                rebateSupplier.Text = RebateSupplierAddTitle ' "Add Rebate Supplier"
                rebateSupplier.FormMode = FormModeTypeEnum.Add
                ' Modal. The list is fetched again afterwards whether the supplier was saved or
                ' the dialog was cancelled.
                rebateSupplier.ShowDialog()
                mRebateSupplierListItems = New RebateSupplierListItems
                objTranslator = New DRALENIA.BPDS.DataAccess.Translator
                ' Reloads the full list from the service so that a newly added supplier appears in
                ' its sorted position.
                objTranslator.fromXML(ServiceInstance.FinancialServices().GetRebateSupplierListItems(), CType(mRebateSupplierListItems, BusinessObjectCollection))
                DisplayRebateSuppliers()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", RebateSupplierAdd), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            objTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Also wired to the supplier grid's double-click, so double-clicking a row opens the edit
    ''' dialog for mSelectedRebateSupplierListItem.
    ''' </summary>
    Private Sub miRebSupplierEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRebSupplierEdit.Click, dgRebateSupplier.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Dim objRebateSupplierInfo As RebateSupplierInfo
        Dim objRebateSupplier As frmRebateSupplier
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMJournalRebateSuppliers) Then
                objRebateSupplier = New frmRebateSupplier
                objRebateSupplierInfo = New RebateSupplierInfo
                objTranslator = New DRALENIA.BPDS.DataAccess.Translator
                ' Loads the full supplier record by ID from the service, because the list items
                ' behind the grid carry only the columns the grid shows.
                objTranslator.fromXML(ServiceInstance.FinancialServices().GetRebateSupplierInfo(mSelectedRebateSupplierListItem.SupplierId), CType(objRebateSupplierInfo, BusinessObject))
                With objRebateSupplier
                    .FormMode = FormModeTypeEnum.Edit
                    ' The dialog's title is the edit prefix followed by the supplier's name, for
                    ' example "Edit Rebate Supplier - " and then the name shown in the grid.
                    .Text = RebateSupplierEditTitle & mSelectedRebateSupplierListItem.SupplierName
                    .RebateSupplierInfo = objRebateSupplierInfo
                End With

                objRebateSupplier.ShowDialog()

                mRebateSupplierListItems = New RebateSupplierListItems
                objTranslator = New DRALENIA.BPDS.DataAccess.Translator
                ' Fetches a fresh list after editing, since a changed name or status can move the
                ' supplier or change its displayed values.
                objTranslator.fromXML(ServiceInstance.FinancialServices().GetRebateSupplierListItems(), CType(mRebateSupplierListItems, BusinessObjectCollection))
                DisplayRebateSuppliers()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", RebateSupplierEdit), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miRebSupplierDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRebSupplierDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator
        ' A separate resource manager, local to this method, supplies the in-use and confirmation
        ' messages. The permission message still uses the form's shared one.
        Dim objResourceManager As New ResourceManager
        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMJournalRebateSuppliers) Then
                ' A supplier that the service reports as in use is not offered for deletion. Only
                ' the explanatory message is shown.
                If Not ServiceInstance.FinancialServices().IsSupplierInUse(mSelectedRebateSupplierListItem.SupplierId) Then
                    ' DefaultButton2 makes No the default answer, so pressing Enter does not
                    ' delete.
                    If MsgBox(objResourceManager.GetString(10430D), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        ServiceInstance.FinancialServices().DeleteRebateSupplier(mSelectedRebateSupplierListItem.SupplierId)
                        ' Removes the item from the local collection instead of fetching again.
                        ' DisplayRebateSuppliers then rebinds and reselects the first supplier, or
                        ' disables the row actions if the list is now empty.
                        mRebateSupplierListItems.Remove(mSelectedRebateSupplierListItem)
                        DisplayRebateSuppliers()
                    End If
                Else
                    MsgBox(objResourceManager.GetString(10437D), MsgBoxStyle.Exclamation, Me.Text)
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", RebateSupplierDelete), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miRebSupplierDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRebSupplierDetails.Click
        ' Nothing in this handler sets the wait cursor, so the cursor is the default throughout.
        Me.Cursor = Cursors.Default
        Dim objRebateSupplierInfo As RebateSupplierInfo
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim objRebateSupplier As frmRebateSupplier

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMJournalRebateSuppliers) Then
                objRebateSupplier = New frmRebateSupplier
                objRebateSupplierInfo = New RebateSupplierInfo
                objTranslator = New DRALENIA.BPDS.DataAccess.Translator
                ' Loads the full record as the edit handler does, but opens it in View mode and
                ' does not reload the list afterwards.
                objTranslator.fromXML(ServiceInstance.FinancialServices().GetRebateSupplierInfo(mSelectedRebateSupplierListItem.SupplierId), CType(objRebateSupplierInfo, BusinessObject))
                With objRebateSupplier
                    .FormMode = FormModeTypeEnum.View
                    .Text = RebateSupplierEditTitle + mSelectedRebateSupplierListItem.SupplierName
                    .RebateSupplierInfo = objRebateSupplierInfo
                End With
                objRebateSupplier.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", RebateSupplierView), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miRebSuppliersAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRebSuppliersAccount.Click
        If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMJournalRebSuppAccount) Then
            ' The dialog is given the currently selected list item itself, not a record fetched
            ' from the service.
            Dim purchasePrice As New frmRebateSupplierAccountDialog(mSelectedRebateSupplierListItem)
            purchasePrice.ShowDialog()
        Else
            MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", RebateSupplierAccount), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub dgJournals_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgJournals.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMJournal) Then
                ' A data source exists only after a search found rows. This also ensures that
                ' mFilterJournalView exists before ShowEditJournalDialog reruns the search.
                If Not dgJournals.DataSource Is Nothing Then
                    ' Double-clicking a journal opens the edit form, not the read-only view, even
                    ' though only Read permission is checked here.
                    ShowEditJournalDialog()
                End If
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", JournalView), MsgBoxStyle.Exclamation, Me.Text)

            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgRebateSupplier_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgRebateSupplier.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not dgRebateSupplier.DataSource Is Nothing Then
                ' The row number can be used as a collection index because the grid is bound
                ' directly to this collection and sorting is turned off in its style.
                mSelectedRebateSupplierListItem = mRebateSupplierListItems(dgRebateSupplier.CurrentCell.RowNumber)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miReports.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objGenerateReports As frmGenerateReports
        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Auditor, Wic.Security.FeatureTypeEnum.FMReports) Then
                objGenerateReports = New frmGenerateReports
                objGenerateReports.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", FinancialReports), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            objGenerateReports = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miChangePassword.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            mBrokenRules.Clear()
            FinancialManagement.ContextMenu.ChangePassword_Click(mBrokenRules, mResourceManager)
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miSetDefaultPrinters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSetDefaultPrinters.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            mBrokenRules.Clear()
            FinancialManagement.ContextMenu.SelectPrinters_Click(mBrokenRules, mResourceManager)
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgJournals_SelectionChanged() Handles dgJournals.SelectionChanged
        ' Runs whenever the current row moves. Rows were added in collection order and the grid
        ' cannot be sorted, so a row number of 3 selects mJournalListItems(3).
        mSelectedJournalListItem = mJournalListItems(dgJournals.CurrentCell.RowNumber)
    End Sub

    Private Sub dgRebateSupplier_SelectionChanged() Handles dgRebateSupplier.SelectionChanged
        ' Same row-to-index rule as for journals. The index refers to the collection after the
        ' name sort in DisplayRebateSuppliers.
        mSelectedRebateSupplierListItem = mRebateSupplierListItems(dgRebateSupplier.CurrentCell.RowNumber)
    End Sub

    Private Sub miHelpOnScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHelpOnScreen.Click
        ' Simulates F1 so that HelpProvider1 opens the help keyword set for the current view by
        ' miViewJournal_Click or miRebateSuppliers_Click.
        SendKeys.Send("{F1}")
    End Sub

    Private Sub miFinancialManagementHelpTopics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFinancialManagementHelpTopics.Click
        ' Opens the help file whose path was set as HelpNamespace in the load handler.
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub miAboutFinancialManagement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAboutFinancialManagement.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim objAbout As New Wic.Windows.Common.frmAbout()
            objAbout.ShowDialog()
            objAbout = Nothing
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miBankExceptions_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBankExceptions.Click
        Me.Cursor = Cursors.WaitCursor
        ' Starts as Nothing so the Finally block disposes the form only when one was created.
        Dim objfrmbankException As Wic.Windows.Common.frmBankExceptionList = Nothing
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Read, Wic.Security.FeatureTypeEnum.FMBankExceptions) Then
                mBrokenRules.Clear()
                objfrmbankException = New Wic.Windows.Common.frmBankExceptionList
                objfrmbankException.ShowDialog()

            Else
                ' The action phrase is written out here rather than kept as one of the constants.
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "view Bank Exceptions."), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
            If Not objfrmbankException Is Nothing Then
                ' Disposed in Finally so the form is released even when ShowDialog throws.
                objfrmbankException.Dispose()
            End If
        End Try
    End Sub

End Class
