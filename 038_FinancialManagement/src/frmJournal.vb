' Lets a user create, edit or view one accounting journal and its entries, exchanging XML strings
' with the financial service and turning them into business objects through a Translator. On load,
' Initialize fills the period and type lists and builds the grid style. It then either starts a
' blank journal (Add) or fetches the JournalInfo for JournalId (Edit or View), locking the
' controls when the mode is View or the journal is posted. DisplayGridData rebuilds the grid from
' JournalListItems and recomputes the totals, while the selected entry is taken from
' JournalEntries at the same row index. Most buttons follow one order: Verify, then SaveJournal,
' then a dialog or service call, then a reload and redraw. Callers set JournalId and FormMode
' before the form loads.
Imports WIC.Windows.Common.GuiUtils
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.ServiceAgents
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.LocalCache.Dictionary
Imports WIC.Windows.Common
Imports WIC.FinancialManagement
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS

Public Class frmJournal

    Private Const AddTitle As String = "Add Journal"
    Private Const EditTitle As String = "Edit Journal"
    Private Const ViewTitle As String = "Journal"
    Private Const CloseCaption As String = "Close"
    ''' <summary>
    ''' Must equal the DataTable.TableName set in DisplayGridData, otherwise the DataGridTableStyle
    ''' built in LoadGridLayout is not applied and the grid shows default columns.
    ''' </summary>
    Private Const TableMappingName As String = "JournalListItems"
    Private Const JournalSeqColumnName As String = "JournalSeq"
    Private Const JournalSeqColumnHeading As String = "Seq|"
    Private Const JournalSeqColumnWidth As Integer = 30
    ''' <summary>
    ''' Each column name is used both as a DataTable column and as a grid column mapping, so the two
    ''' must stay spelled the same, including this one.
    ''' </summary>
    Private Const TransDateColumnName As String = "TransacationDate"
    Private Const TransDateColumnHeading As String = "Trans Date"
    Private Const TransDateColumnWidth As Integer = 70
    Private Const FundColumnName As String = "FundName"
    Private Const FundColumnHeading As String = "Fund"
    Private Const FundColumnWidth As Integer = 80
    Private Const FinancialAcctDescColumnName As String = "FinancialAccountName"
    Private Const FinancialAcctDescColumnHeading As String = "Financial Account"
    Private Const FinancialAcctDescColumnWidth As Integer = 110
    Private Const NaturalAcctDescColumnName As String = "NaturalAccountName"
    Private Const NaturalAcctDescColumnHeading As String = "Natural Account"
    Private Const NaturalAcctDescColumnWidth As Integer = 100
    Private Const AgencyColumnName As String = "AgencyName"
    Private Const AgencyColumnHeading As String = "Agency"
    Private Const AgencyColumnWidth As Integer = 70
    Private Const DebitColumnName As String = "DebitAmount"
    Private Const DebitColumnHeading As String = "Debit|"
    Private Const DebitColumnWidth As Integer = 80
    Private Const CreditColumnName As String = "CreditAmount"
    Private Const CreditColumnHeading As String = "Credit|"
    Private Const CreditColumnWidth As Integer = 80
    Private Const TransDescColumnName As String = "TransactionDescription"
    Private Const TransDescColumnHeading As String = "Description"
    Private Const TransDescColumnWidth As Integer = 90
    Private Const PostPeriodColumnName As String = "IsPostPeriod"
    Private Const PostPeriodColumnHeading As String = "Post Period"
    Private Const PostPeriodColumnWidth As Integer = 70
    ''' <summary>
    ''' Only an exact "D" counts as a debit in DisplayGridData; any other DebitCreditCode is shown
    ''' and totalled as a credit.
    ''' </summary>
    Private Const DebitCode As String = "D"
    Private Const CreditCode As String = "C"
    Private Const ZeroBalance As String = "0.00"
    ''' <summary>
    ''' These three codes map one to one onto radActual, radBudget and radForecast, both when a
    ''' journal is loaded and when it is saved.
    ''' </summary>
    Private Const ActualValueTypeCode As String = "A"
    Private Const BudgetValueTypeCode As String = "B"
    Private Const ForecastValueTypeCode As String = "F"
    ''' <summary>
    ''' The text is shown for a journal not yet saved, while the code is what SaveJournal writes on
    ''' every save.
    ''' </summary>
    Private Const SuspendedStatusText As String = "Suspended"
    Private Const SuspendedStatusCode As String = "S"
    Private Const PostedStatusCode As String = "P"
    ''' <summary>
    ''' Written into the Post Period column from each list item's IsPostPeriod flag.
    ''' </summary>
    Private Const YesCode As String = "Y"
    Private Const NoCode As String = "N"

    ''' <summary>
    ''' Zero while an Add-mode journal has not been saved; it is replaced with the service-assigned
    ''' id after the first save and then used for every reload.
    ''' </summary>
    Private mJournalId As Integer
    ''' <summary>
    ''' Holds the Journal header plus the JournalEntries and JournalListItems collections; reloads
    ''' refill this same object instead of replacing it.
    ''' </summary>
    Private mJournalInfo As JournalInfo
    ''' <summary>
    ''' Entry at the grid's current row, looked up by index in JournalEntries; Nothing when the
    ''' journal has no list items.
    ''' </summary>
    Private mSelectedJournalEntry As JournalEntry
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Set only by DisplayGridData: debits and credits are sums of absolute amounts, mTotalSum is
    ''' the signed sum, and Verify reads all three when posting.
    ''' </summary>
    Private mTotalDebits As Decimal, mTotalCredits As Decimal, mTotalSum As Decimal
    Private mResourceManager As ResourceManager
    Private mDataTable As DataTable
    Private mUtils As Utilities

#Region " Public Properties"

    ''' <summary>
    ''' Read by Initialize and the reload calls, so it must be set before the form loads in Edit or
    ''' View mode.
    ''' </summary>
    Public Property JournalId() As Integer
        Get
            Return mJournalId
        End Get
        Set(ByVal Value As Integer)
            mJournalId = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses the Initialize branch and, with the journal status, whether editing controls stay
    ''' enabled.
    ''' </summary>
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

#End Region

#Region " Private Procedures"

    ''' <summary>
    ''' Runs once from the Load handler. The lists and grid style are prepared before any journal
    ''' data is shown, because the Edit branch selects a period by its text and the grid needs its
    ''' style before data is bound.
    ''' </summary>
    Private Sub Initialize()

        Dim xmlTranslator As Translator
        Try
            xmlTranslator = New Translator
            mResourceManager = New WIC.Common.ResourceManager
            ' Set the form icon.
            Me.Icon = mResourceManager.GetIcon(4126D)
            ' Must run before the Edit branch below, which looks the saved period up in these
            ' items.
            LoadAccountingPeriods()
            LoadJournalTypes()
            mTotalDebits = 0
            mTotalCredits = 0
            mTotalSum = 0
            ' The table style is registered before DisplayGridData sets a DataSource, so the bound
            ' table picks up these columns.
            LoadGridLayout()

            'Set the form according to the mode 
            'Add Mode : Create a new Journal object
            'Edit Mode : Retrieve the Journal information and populate the form with the attributes of the Journal object retrieved
            'View Mode : Retrieve the Journal information and populate the form with the attributes of the Journal object retrieved
            '            Disable or make read only all controls
            mJournalInfo = New JournalInfo

            ' Add only resets controls to defaults; View and Edit both load the journal from the
            ' service and differ only in the locking step below.
            Select Case mFormMode
                Case FormModeTypeEnum.Add
                    Me.Text = AddTitle
                    txtJournalID.Text = String.Empty
                    lblStatusValue.Text = SuspendedStatusText
                    ' The current staff member is cast to IPrincipal to read the login name shown
                    ' as creator.
                    lblCreatedByValue.Text = CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
                    radActual.Checked = True
                    radBudget.Checked = False
                    radForecast.Checked = False
                    txtJournalDescription.Text = String.Empty
                    lblTotalDebitsValue.Text = "$" & ZeroBalance
                    lblTotalCreditsValue.Text = "$" & ZeroBalance
                    btnEditTrans.Enabled = False
                    btnDeleteTrans.Enabled = False
                    btnDetails.Enabled = False
                    btnDeleteEntry.Enabled = False

                Case FormModeTypeEnum.View, FormModeTypeEnum.Edit
                    ' The service returns XML that fromXML unpacks into mJournalInfo, including
                    ' the header and both entry collections.
                    xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetJournalInfo(mJournalId), CType(mJournalInfo, Object))
                    Me.Text = EditTitle
                    With mJournalInfo.Journal
                        txtJournalID.Text = .JournalId.ToString
                        lblStatusValue.Text = GetListItemDescription(DictionaryCategoryEnum.JournalStatus, .JournalStatusCode, False)
                        ' Items hold "period/year" text, so AccountingPeriod 7 and AccountingYear
                        ' 12 look for "7/12"; if no item matches, IndexOf gives -1 and the combo
                        ' shows no selection.
                        cboAccountingPeriod.SelectedIndex = cboAccountingPeriod.Items.IndexOf(.AccountingPeriod.ToString & "/" & .AccountingYear.ToString)
                        lblCreatedByValue.Text = .UserId
                        cboJournalType.SelectedValue = .JournalTypeCode
                        ' A code other than A, B or F leaves the radio buttons as they were.
                        Select Case .ValueTypeCode
                            Case ActualValueTypeCode : radActual.Checked = True
                            Case BudgetValueTypeCode : radBudget.Checked = True
                            Case ForecastValueTypeCode : radForecast.Checked = True
                        End Select
                        txtJournalDescription.Text = .JournalDescription
                    End With

                    ' Fills the grid and totals and sets mSelectedJournalEntry from the grid's
                    ' current row.
                    DisplayGridData(dgJournalEntries.CurrentCell.RowNumber)

                    'Verify if selected item is not on suspend state
                    If mFormMode = FormModeTypeEnum.View Or mJournalInfo.Journal.JournalStatusCode = PostedStatusCode Then
                        Me.Text = ViewTitle
                        cboAccountingPeriod.Enabled = False
                        cboJournalType.Enabled = False
                        grpValueType.Enabled = False
                        txtJournalDescription.ReadOnly = True
                        btnAddTrans.Enabled = False
                        btnEditTrans.Enabled = False
                        btnDeleteTrans.Enabled = False
                        btnPost.Enabled = False
                        btnSuspend.Enabled = False
                        btnImport.Enabled = False
                        btnDeleteEntry.Enabled = False
                        btnCancel.Text = CloseCaption
                    End If
                    'End verification of mFormMode
            End Select
            xmlTranslator = Nothing

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Binds the journal-type combo to dictionary items; the selected value is later saved as
    ''' JournalTypeCode.
    ''' </summary>
    Private Sub LoadJournalTypes()

        Dim journalTypes As DictionaryListItems
        Try
            ' Dictionary items of the JournalType category are fetched through GetList.
            journalTypes = GetList(DictionaryCategoryEnum.JournalType, False, False)
            ' When the list is empty the combo stays unbound, its text stays empty, and the save
            ' checks in Verify then report a missing journal type.
            If journalTypes.Count > 0 Then
                ' The sort property and display member reuse the "Description" text of
                ' TransDescColumnHeading as the name of the dictionary item's description
                ' property.
                journalTypes.Sort(TransDescColumnHeading, SortDirection.Ascending)
                With cboJournalType
                    ' A fresh BindingContext gives this combo its own currency manager, so its
                    ' position does not follow other controls bound to the same list.
                    .BindingContext = New BindingContext()
                    ' SelectedValue returns the item's ExternalID, which SaveJournal stores as the
                    ' journal type code.
                    .ValueMember = "ExternalID"
                    .DisplayMember = TransDescColumnHeading
                    .DataSource = journalTypes
                End With
            End If

        Catch ex As Exception
            Throw ex
        Finally
            journalTypes = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Fills the period combo from a comma-separated string returned by the service for the actual
    ''' value type.
    ''' </summary>
    Private Sub LoadAccountingPeriods()

        Dim accountingPeriods As String()
        Dim allAccountingPeriods As String
        Dim xmlTranslator As New Translator

        Try
            cboAccountingPeriod.Items.Clear()
            allAccountingPeriods = String.Empty
            xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetSortedAccountingPeriods(ActualValueTypeCode), allAccountingPeriods)
            ' Splitting an empty string yields one empty element, which the blank check below
            ' drops, so an empty reply leaves the combo with no items.
            accountingPeriods = allAccountingPeriods.Split(CType(",", Char))
            If accountingPeriods.Length > 0 Then
                For x As Integer = 0 To accountingPeriods.Length - 1
                    ' Trimmed blank pieces, such as from a trailing comma, are skipped so no empty
                    ' item is added.
                    If accountingPeriods(x).Trim <> String.Empty Then
                        cboAccountingPeriod.Items.Add(accountingPeriods(x).Trim)
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        Finally
            xmlTranslator = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Defines the ten visible grid columns, their headings, widths and alignment; the order
    ''' matches the columns DisplayGridData adds.
    ''' </summary>
    Private Sub LoadGridLayout()

        Dim tableStyle As New DataGridTableStyle

        Try
            tableStyle.RowHeadersVisible = False
            ' This mapping ties the style to the table named TableMappingName.
            tableStyle.MappingName = TableMappingName
            tableStyle.AllowSorting = False

            AddColumnToTableStyle(tableStyle, JournalSeqColumnName, JournalSeqColumnHeading, JournalSeqColumnWidth, String.Empty, HorizontalAlignment.Right, False)
            AddColumnToTableStyle(tableStyle, TransDateColumnName, TransDateColumnHeading, TransDateColumnWidth, String.Empty, HorizontalAlignment.Center, False)
            AddColumnToTableStyle(tableStyle, FundColumnName, FundColumnHeading, FundColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            AddColumnToTableStyle(tableStyle, FinancialAcctDescColumnName, FinancialAcctDescColumnHeading, FinancialAcctDescColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            AddColumnToTableStyle(tableStyle, NaturalAcctDescColumnName, NaturalAcctDescColumnHeading, NaturalAcctDescColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            AddColumnToTableStyle(tableStyle, AgencyColumnName, AgencyColumnHeading, AgencyColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            AddColumnToTableStyle(tableStyle, DebitColumnName, DebitColumnHeading, DebitColumnWidth, String.Empty, HorizontalAlignment.Right, False)
            AddColumnToTableStyle(tableStyle, CreditColumnName, CreditColumnHeading, CreditColumnWidth, String.Empty, HorizontalAlignment.Right, False)
            AddColumnToTableStyle(tableStyle, TransDescColumnName, TransDescColumnHeading, TransDescColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            AddColumnToTableStyle(tableStyle, PostPeriodColumnName, PostPeriodColumnHeading, PostPeriodColumnWidth, String.Empty, HorizontalAlignment.Center, False)

            dgJournalEntries.TableStyles.Add(tableStyle)
            ' Turns off navigation to child rows, so the grid shows only the flat list of entries.
            dgJournalEntries.AllowNavigation = False

        Catch ex As Exception
            Throw ex
        Finally
            tableStyle = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from JournalListItems, recomputes the totals and selects rowIndex; every
    ''' add, edit, delete and reload goes through here.
    ''' </summary>
    Private Sub DisplayGridData(ByVal rowIndex As Integer)

        Dim row As DataRow
        Dim listItem As JournalListItem

        Try
            ' The grid is detached and totals reset first, so an empty journal ends with no data
            ' and zero totals.
            dgJournalEntries.DataSource = Nothing
            mTotalCredits = 0
            mTotalDebits = 0
            mTotalSum = 0
            ' With no list items the else branch disables row actions and clears the selection.
            If mJournalInfo.JournalListItems.Count > 0 Then
                ' Both collections are sorted by sequence so that grid row i, JournalListItems(i)
                ' and JournalEntries(i) describe the same entry; the selection code relies on that
                ' alignment.
                mJournalInfo.JournalEntries.Sort("JournalEntrySequence", SortDirection.Ascending)
                mJournalInfo.JournalListItems.Sort(JournalSeqColumnName, SortDirection.Ascending)
                mDataTable = New DataTable
                mDataTable.TableName = TableMappingName
                ' All columns are strings, so amounts and dates are placed as already formatted
                ' text.
                mDataTable.Columns.Add(New DataColumn(JournalSeqColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(TransDateColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(FundColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(FinancialAcctDescColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(NaturalAcctDescColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(AgencyColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(DebitColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(CreditColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(TransDescColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(PostPeriodColumnName, Type.GetType("System.String")))

                For Each listItem In mJournalInfo.JournalListItems
                    row = mDataTable.NewRow
                    With listItem
                        row(0) = .JournalSeq
                        ' Dates are shown as month/day/year text.
                        row(1) = .TransactionDate.ToString("MM/dd/yyyy")
                        row(2) = .FundName
                        row(3) = .FinancialAccountName
                        row(4) = .NaturalAccountName
                        row(5) = .AgencyName
                        ' An amount is placed in exactly one of the Debit and Credit columns,
                        ' chosen by the code, never both.
                        If .DebitCreditCode = DebitCode Then
                            ' The absolute value is shown: -1234.5 becomes "1,234.50"; with
                            ' "#,###.00" a value under one, such as 0.5, shows as ".50".
                            row(6) = Format(CType(Math.Abs(.TransactionAmount), Decimal), "#,###.00")
                            row(7) = String.Empty
                        Else
                            row(6) = String.Empty
                            row(7) = Format(CType(Math.Abs(.TransactionAmount), Decimal), "#,###.00")
                        End If
                        row(8) = .TransactionDescription
                        row(9) = IIf(.IsPostPeriod, YesCode, NoCode)
                        mDataTable.Rows.Add(row)

                        ' Debit and credit totals use absolute amounts while mTotalSum adds signed
                        ' amounts. A debit of +100 and a credit of -100 give totals of 100 and 100
                        ' with a sum of 0, which is what posting requires.
                        If .DebitCreditCode = DebitCode Then
                            mTotalDebits += CType(Math.Abs(.TransactionAmount), Decimal)
                        Else
                            mTotalCredits += CType(Math.Abs(.TransactionAmount), Decimal)
                        End If
                        mTotalSum += .TransactionAmount
                    End With
                Next
                'Prevents new rows from being added to grid.
                mDataTable.DefaultView.AllowNew = False

                ' Binding after the rows are added lets the table style apply to the completed
                ' table.
                dgJournalEntries.DataSource = mDataTable
                dgJournalEntries.Select(rowIndex)
                ' The selected entry is taken by the same index as the grid row, which depends on
                ' the sorting above.
                mSelectedJournalEntry = mJournalInfo.JournalEntries(rowIndex)

                ' Row actions are enabled only when the journal is editable, keeping locked
                ' journals read-only after each redraw.
                If mFormMode <> FormModeTypeEnum.View And mJournalInfo.Journal.JournalStatusCode <> PostedStatusCode Then
                    btnEditTrans.Enabled = True
                    btnDeleteTrans.Enabled = True
                    btnDetails.Enabled = True
                End If
            Else
                btnEditTrans.Enabled = False
                btnDeleteTrans.Enabled = False
                btnDetails.Enabled = False
                mSelectedJournalEntry = Nothing
            End If
            ' Totals use "$#,##0.00", so zero shows as "$0.00".
            lblTotalDebitsValue.Text = Format(mTotalDebits, "$#,##0.00")
            lblTotalCreditsValue.Text = Format(mTotalCredits, "$#,##0.00")

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Counts the selected rows among the visible rows and returns True only when exactly one is
    ''' selected.
    ''' </summary>
    Private Function IsItemSelectedInGrid() As Boolean

        Dim itemSelectedCount As Integer = 0
        Dim x As Integer

        Try
            For x = 0 To dgJournalEntries.VisibleRowCount - 1
                If dgJournalEntries.IsSelected(x) Then
                    itemSelectedCount += 1
                End If
            Next

            Return (itemSelectedCount = 1)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Collects rule violations and throws a FormVerificationException carrying them. isPost is
    ''' checked first, then isDelete; with neither, the header fields needed by SaveJournal are
    ''' checked.
    ''' </summary>
    Private Sub Verify(Optional ByVal isAddMode As Boolean = False, Optional ByVal isPost As Boolean = False, Optional ByVal isDelete As Boolean = False)

        'final_it_014 changes
        Dim businessRules As New Rules

        Try
            ' Clears previous field highlights before new rules are collected.
            ClearHalo()

            If isPost Then ' This block is relevant only if execution comes from Post action
                If mJournalInfo Is Nothing Then
                    ' A missing JournalInfo, a missing Journal and an empty entry list each add
                    ' the same error, tied to the grid's Tag.
                    businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10392D), String.Empty, dgJournalEntries.Tag)
                ElseIf mJournalInfo.Journal Is Nothing Then
                    businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10392D), String.Empty, dgJournalEntries.Tag)
                ElseIf mJournalInfo.JournalEntries.Count = 0 Then
                    businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10392D), String.Empty, dgJournalEntries.Tag)
                End If
                'end final_it_014 changes

                If mJournalInfo.Journal IsNot Nothing Then
                    ' Posting needs equal, positive debit and credit totals: 100 and 100 passes,
                    ' 100 and 90 fails, and an empty journal with 0 and 0 fails.
                    If mTotalDebits <> mTotalCredits Or mTotalDebits <= 0 Or mTotalCredits <= 0 Then
                        businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10393D), String.Empty, String.Empty)
                    End If
                    'final_it_014 changes
                    If mTotalSum <> 0 Then
                        businessRules.Add(Rule.LevelTypeEnum.Error, "The sum of the debits and credits must be equal to zero and in balance based on the accounts normal balance", String.Empty, String.Empty)
                    End If
                End If
                'end final_it_014 changes

            ElseIf isDelete Then ' This block is for verifying Delete action
                ' A posted journal cannot be deleted.
                If mJournalInfo.Journal.JournalStatusCode = PostedStatusCode Then
                    businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10394D), String.Empty, String.Empty)
                End If
            Else ' This block is to verify at save journal action
                ' An empty period text would also break the "period/year" split in SaveJournal.
                If cboAccountingPeriod.Text.Equals(String.Empty) Then
                    businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", "Accounting Period"), String.Empty, cboAccountingPeriod.Tag)
                End If
                If cboJournalType.Text.Equals(String.Empty) Then
                    businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", "Journal Type"), String.Empty, cboJournalType.Tag)
                End If
                If Not (radActual.Checked = radBudget.Checked = radForecast.Checked) Then
                    businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", "Value Type"), String.Empty, grpValueType.Tag)
                End If
                ' The description is checked after trimming, so whitespace alone counts as empty.
                If txtJournalDescription.Text.Trim.Equals(String.Empty) Then
                    businessRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Journal Description"), String.Empty, txtJournalDescription.Tag)
                End If
            End If

        Catch ex As Exception
            ' An unexpected error is turned into a rule, so callers receive only
            ' FormVerificationException from this method.
            businessRules.Add(Rule.LevelTypeEnum.Error, ex.Message, String.Empty, String.Empty)
        Finally
            ' The Finally block throws whenever any rule was collected, including one added by the
            ' catch.
            If businessRules.Count > 0 Then
                Throw New FormVerificationException(businessRules)
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Copies the header controls into mJournalInfo.Journal and sends it to the service. It expects
    ''' the period text to be "period/year", so values(1) exists, and it expects Journal to be set.
    ''' </summary>
    Private Sub SaveJournal()

        Dim xmlString As String
        Dim xmlTranslator As Translator
        Dim authManager As AuthenticationManager
        Dim values As String()

        ' "7/12" splits into "7" and "12", which become AccountingPeriod and AccountingYear.
        values = cboAccountingPeriod.Text.Split(CType("/", Char))
        authManager = New AuthenticationManager()

        With mJournalInfo.Journal
            .AccountingPeriod = CType(values(0), Integer)
            .AccountingYear = CType(values(1), Integer)
            ' Every save sets the status back to suspended.
            .JournalStatusCode = SuspendedStatusCode
            .JournalTypeCode = CType(cboJournalType.SelectedValue, String)
            If radActual.Checked Then
                .ValueTypeCode = ActualValueTypeCode
            ElseIf radBudget.Checked Then
                .ValueTypeCode = BudgetValueTypeCode
            Else
                .ValueTypeCode = ForecastValueTypeCode
            End If
            .JournalDescription = txtJournalDescription.Text.Trim
            ' The user id comes from the current authenticated user, not from the created-by
            ' label.
            .UserId = authManager.CurrentUser.UserId
        End With
        authManager = Nothing
        ' if this is a new record or the values of Journal had changed, then save.
        If mJournalInfo.Journal.IsNew Or mJournalInfo.Journal.PropertyValuesHaveChanged Then
            ' The business object's own checks run before anything is sent.
            mJournalInfo.Journal.Verify()
            xmlString = String.Empty
            xmlTranslator = New Translator
            xmlTranslator.toXML(mJournalInfo.Journal, xmlString)
            ' The service reply is unpacked into the same Journal object, giving a new journal its
            ' JournalId.
            xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveJournal(xmlString), CType(mJournalInfo.Journal, BusinessObject))
            xmlTranslator = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Opens the transaction form on the selected entry; on OK it reloads the whole journal from
    ''' the service and redraws the grid at the current row.
    ''' </summary>
    Private Sub ShowEditJournalTransactionDialog()

        Dim transactionForm As frmJournalTransaction
        Dim xmlTranslator As Translator

        'final_it_014 changes
        transactionForm = New frmJournalTransaction
        'end final_it_014 changes
        With transactionForm
            .FormMode = FormModeTypeEnum.Edit
            .Journal = mJournalInfo.Journal
            .SelectedJournalEntry = mSelectedJournalEntry
            If .ShowDialog() = DialogResult.OK Then
                xmlTranslator = New Translator
                ' Both collections are replaced with empty ones before the reload, so the grid
                ' reflects only what the service returns.
                mJournalInfo.JournalEntries = New JournalEntries
                mJournalInfo.JournalListItems = New JournalListItems
                xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetJournalInfo(mJournalId), CType(mJournalInfo, Object))
                xmlTranslator = Nothing
                DisplayGridData(dgJournalEntries.CurrentCell.RowNumber)
            End If
        End With
    End Sub
#End Region

#Region " GUI Event Handlers"
    ''' <summary>
    ''' Builds the F1 help path from the application's base directory, then runs Initialize with any
    ''' error reported through HandleException.
    ''' </summary>
    Private Sub frmJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' Set the help file for F1 processing
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.App, HelpIntegration.MainExecutableModeEnum.Focus)
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Saves the header, creating the journal on the first call in Add mode, then opens the
    ''' transaction form to add an entry and reloads the journal afterwards.
    ''' </summary>
    Private Sub btnAddTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTrans.Click
        Me.Cursor = Cursors.WaitCursor
        Dim xmlTranslator As New Translator

        Try
            'final_it_014 changes, passed parameter for add button execution & moved calling of save() to here
            Verify(True)
            ' A new Journal is created only before the first save; once mJournalId is set, later
            ' clicks reuse the saved journal.
            If mFormMode = FormModeTypeEnum.Add And mJournalId = 0 Then
                mJournalInfo.Journal = New Journal
            End If
            SaveJournal()

            'final_it_014 changes
            btnDeleteEntry.Enabled = True
            'end final_it_014 changes

            mJournalId = mJournalInfo.Journal.JournalId
            ' The id the service just assigned is shown.
            txtJournalID.Text = mJournalId.ToString

            Dim transactionForm As New frmJournalTransaction
            With transactionForm
                .FormMode = FormModeTypeEnum.Add
                .Journal = mJournalInfo.Journal
                ' The last sequence comes from the final entry in JournalEntries, which
                ' DisplayGridData sorted ascending, so it is the highest one; 0 when there are
                ' none.
                .JournalLastSeqNumber = 0
                If mJournalInfo.JournalEntries IsNot Nothing Then
                    If mJournalInfo.JournalEntries.Count > 0 Then
                        .JournalLastSeqNumber = mJournalInfo.JournalEntries(mJournalInfo.JournalEntries.Count - 1).JournalEntrySequence
                    End If
                End If
                ' The dialog result is not checked; the journal is reloaded in every case.
                .ShowDialog()
            End With

            mJournalInfo.JournalEntries = New JournalEntries
            mJournalInfo.JournalListItems = New JournalListItems
            'NOTE: Retrieve list again is required to have the correct
            'display of posted items because they calculate it with the
            'same sequence number
            xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetJournalInfo(mJournalId), CType(mJournalInfo, Object))

            ' Redraws with the reloaded entries and totals.
            DisplayGridData(dgJournalEntries.CurrentCell.RowNumber)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xmlTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Validates and saves the header before the selected entry is opened for editing.
    ''' </summary>
    Private Sub btnEditTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditTrans.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'final_it_014 changes
            Verify()
            SaveJournal()
            'end final_it_014 changes
            ShowEditJournalTransactionDialog()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with No as the default button, deletes the selected entry on the
    ''' service, then removes it locally and redraws.
    ''' </summary>
    Private Sub btnDeleteTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteTrans.Click
        Me.Cursor = Cursors.WaitCursor
        Dim businessRules As New Rules
        Dim xmlTranslator As New Translator
        Dim xmlString As String

        Try
            ClearHalo()
            If MsgBox(mResourceManager.GetString(10396D), _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then

                xmlString = String.Empty
                ' The entry is serialized to XML for the service call.
                xmlTranslator.toXML(mSelectedJournalEntry, xmlString)

                WIC.ServiceAgents.ServiceInstance.FinancialServices.DeleteJournalEntry(xmlString)

                ' The entry is removed from both collections, the list item by grid row, so the
                ' two stay aligned.
                mJournalInfo.JournalEntries.Remove(mSelectedJournalEntry)
                mJournalInfo.JournalListItems.RemoveAt(dgJournalEntries.CurrentCell.RowNumber)
                ' The row above is selected afterwards: deleting row 3 selects row 2, while row 0
                ' stays 0.
                DisplayGridData(IIf(dgJournalEntries.CurrentCell.RowNumber > 0, dgJournalEntries.CurrentCell.RowNumber - 1, 0))
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            businessRules = Nothing
            xmlTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected entry in the transaction form in View mode without changing anything.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Dim businessRules As New Rules

        Try
            ClearHalo()

            'final_it_014 changes
            Dim transactionForm As New frmJournalTransaction
            'end final_it_014 changes

            With transactionForm
                .FormMode = FormModeTypeEnum.View
                .Journal = mJournalInfo.Journal
                .SelectedJournalEntry = mSelectedJournalEntry
                .ShowDialog()
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            businessRules = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Posting requires the PostJournal permission. After the posting checks pass, the journal is
    ''' marked posted with today's date, the whole JournalInfo is sent, and the form returns OK.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Me.Cursor = Cursors.WaitCursor
        Dim businessRules As New Rules
        Dim xmlTranslator As New Translator
        Dim xmlString As String

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Post, FeatureTypeEnum.PostJournal) Then
                ' If verification throws, the status and date below are never changed and the
                ' catch shows the rules.
                Verify(False, True)
                With mJournalInfo.Journal
                    .JournalPostingDate = Today.Date
                    .JournalStatusCode = PostedStatusCode
                End With
                xmlString = String.Empty
                ' The whole JournalInfo, header and entries, is sent in one XML string.
                xmlTranslator.toXML(CType(mJournalInfo, Object), xmlString)
                ' The reply is unpacked back into mJournalInfo before the form closes.
                xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.PostJournal(xmlString), CType(mJournalInfo, Object))
                Me.DialogResult = DialogResult.OK
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "post journal"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xmlTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Validates and saves the header, which leaves it suspended, then closes the form with OK.
    ''' </summary>
    Private Sub btnSuspend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuspend.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'final_it_014 changes, passed parameter for suspend button execution, moved calling of save() to here
            Verify(True)
            ' A new Journal is created only when an Add-mode journal has not been saved yet.
            If mFormMode = FormModeTypeEnum.Add And mJournalId = 0 Then
                mJournalInfo.Journal = New Journal
            End If
            SaveJournal()
            mJournalId = mJournalInfo.Journal.JournalId
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Requires the PostJournal permission, saves the header, then reads an XML file of import
    ''' items and saves each one as a new entry of this journal.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Me.Cursor = Cursors.WaitCursor
        Dim log As System.IO.StreamReader
        Dim xmlImportJournalEntries As String
        Dim bytes() As Byte
        Dim encoding As System.Text.ASCIIEncoding
        Dim formatter As System.Runtime.Serialization.Formatters.Soap.SoapFormatter
        Dim importJournalEntries As ImportJournalEntryListItems
        Dim importEntry As ImportJournalEntryListItem
        Dim objRes As Object
        Dim stream As System.IO.MemoryStream
        Dim xmlString As String
        Dim xmlTranslator As Translator
        Dim newJournalEntry As JournalEntry

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Post, FeatureTypeEnum.PostJournal) Then
                'final_it_014 changes, passed parameter for import button execution
                Verify(True)

                If mFormMode = FormModeTypeEnum.Add And mJournalId = 0 Then
                    mJournalInfo.Journal = New Journal
                End If
                SaveJournal()

                btnDeleteEntry.Enabled = True
                'end change for final_it_014
                mJournalId = mJournalInfo.Journal.JournalId

                With ofdImportJournal
                    .Title = "Import Journal Entry"
                    .Filter = "Xml Files (*.xml)|*.xml"
                    If .ShowDialog() = DialogResult.OK Then
                        ' The whole file is read as text and re-encoded as ASCII, so any non-ASCII
                        ' character becomes "?" before deserialization.
                        log = System.IO.File.OpenText(.FileName)
                        xmlImportJournalEntries = log.ReadToEnd
                        encoding = New System.Text.ASCIIEncoding
                        bytes = encoding.GetBytes(xmlImportJournalEntries)
                        stream = New System.IO.MemoryStream(bytes)
                        formatter = New System.Runtime.Serialization.Formatters.Soap.SoapFormatter
                        ' The binder limits the types the SoapFormatter will create to the list in
                        ' ImportJournalBinder; any other type stops the import with an exception.
                        formatter.Binder = New ImportJournalBinder()
                        objRes = formatter.Deserialize(stream)
                        importJournalEntries = CType(objRes, ImportJournalEntryListItems)

                        xmlTranslator = New Translator

                        xmlString = String.Empty

                        ' Each imported item is saved to the service on its own, one call per
                        ' entry.
                        For Each importEntry In importJournalEntries
                            newJournalEntry = New JournalEntry
                            With importEntry
                                newJournalEntry.JournalId = mJournalId
                                newJournalEntry.JournalEntrySequence += 1
                                newJournalEntry.TransactionDate = .TransactionDate
                                newJournalEntry.FundId = .FundId
                                ' The import's FinancialAccountId goes into FinancialAccountCode,
                                ' and TransactionType below becomes DebitCreditCode, so the file's
                                ' type values must be the "D"/"C" codes the grid reads.
                                newJournalEntry.FinancialAccountCode = .FinancialAccountId
                                newJournalEntry.NaturalAccountCode = .NaturalAccountCode
                                newJournalEntry.AgencyId = .AgencyId
                                newJournalEntry.DebitCreditCode = .TransactionType
                                newJournalEntry.TransactionAmount = .TransactionAmount
                                newJournalEntry.TransactionDescription = .TransactionDescription

                            End With
                            xmlTranslator.toXML(newJournalEntry, xmlString)
                            WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveJournalEntry(xmlString)
                        Next
                    End If
                End With
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "import journal file"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' With no Journal loaded, it only confirms and closes. Otherwise it checks that the journal is
    ''' not posted, requires the PostJournal permission, confirms, deletes the journal on the
    ''' service and closes with OK.
    ''' </summary>
    Private Sub btnDeleteEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteEntry.Click
        Me.Cursor = Cursors.WaitCursor
        Dim xmlString As String
        Dim xmlTranslator As New Translator
        Try
            If mJournalInfo.Journal Is Nothing Then
                If MsgBox(mResourceManager.GetString(10399D), _
                        MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    Me.DialogResult = DialogResult.OK
                End If
            Else
                ' With isDelete True, the only check is the one rejecting a posted journal.
                Verify(False, False, True)

                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Post, FeatureTypeEnum.PostJournal) Then
                    If MsgBox(mResourceManager.GetString(10399D), _
                                MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        xmlString = String.Empty
                        xmlTranslator.toXML(mJournalInfo.Journal, xmlString)
                        WIC.ServiceAgents.ServiceInstance.FinancialServices.DeleteJournal(xmlString)
                        Me.DialogResult = DialogResult.OK
                    End If
                Else
                    ' A separate ResourceManager supplies the permission message, using the same
                    ' resource as the other permission checks.
                    Dim resourceMessageManager As New ResourceManager
                    MsgBox(resourceMessageManager.GetString(5001D).Replace("#MSG#", "delete journals."), MsgBoxStyle.Exclamation, Me.Text)
                    resourceMessageManager = Nothing
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Disposing the form closes it without setting a DialogResult.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' For a locked journal the entry opens read-only. Otherwise, when the grid is bound, the
    ''' header is saved without Verify, so the period text must already be "period/year", and the
    ''' edit dialog opens.
    ''' </summary>
    Private Sub dgJournalEntries_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgJournalEntries.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try

            If mFormMode = FormModeTypeEnum.View Or mJournalInfo.Journal.JournalStatusCode = PostedStatusCode Then
                'final_it_014 changes
                Dim transactionForm As New frmJournalTransaction
                'end final_it_014 changes

                With transactionForm
                    .FormMode = FormModeTypeEnum.View
                    .Journal = mJournalInfo.Journal
                    .SelectedJournalEntry = mSelectedJournalEntry
                    .ShowDialog()
                End With
            Else
                If Not dgJournalEntries.DataSource Is Nothing Then
                    SaveJournal()
                    ShowEditJournalTransactionDialog()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Keys whose character code IsAddressValid rejects are marked handled, so they never reach the
    ''' description box.
    ''' </summary>
    Private Sub txtJournalDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJournalDescription.KeyPress
        Try
            e.Handled = Not IsAddressValid(Asc(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps mSelectedJournalEntry on the current row, relying on the list and grid order that
    ''' DisplayGridData sets up.
    ''' </summary>
    Private Sub dgJournalEntries_SelectionChanged() Handles dgJournalEntries.SelectionChanged
        mSelectedJournalEntry = mJournalInfo.JournalEntries(dgJournalEntries.CurrentCell.RowNumber)
    End Sub

    Private Sub lblStatusValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStatusValue.Click

    End Sub

    Private Sub lblCreatedByValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCreatedByValue.Click

    End Sub
#End Region

    ''' <summary>
    ''' An import file is read only as a list of journal entry items with their rules and plain values.
    ''' </summary>
    Private Class ImportJournalBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Returns a listed type only when both its full name and simple assembly name match the
        ''' stream's; assembly version and culture are not compared. Any other type throws a
        ''' SerializationException, which stops Deserialize and reaches the import's catch block.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            For Each allowed As Type In New Type() {GetType(ImportJournalEntryListItems), GetType(ImportJournalEntryListItem), GetType(Rules), GetType(Rule), GetType(Rule.LevelTypeEnum), _
                    GetType(ArrayList), GetType(Object()), GetType(String), GetType(Integer), GetType(Long), GetType(Boolean), GetType(Decimal), GetType(Date)}
                If allowed.FullName = typeName AndAlso allowed.Assembly.GetName().Name = New System.Reflection.AssemblyName(assemblyName).Name Then
                    Return allowed
                End If
            Next
            Throw New System.Runtime.Serialization.SerializationException("Type " & typeName & " is not part of a journal import file.")
        End Function
    End Class

End Class
