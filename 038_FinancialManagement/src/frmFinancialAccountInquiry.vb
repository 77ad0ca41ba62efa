' Looks up one account balance. On load the form fetches the financials master data from the
' financial service, fills five drop-down lists from it and from the dictionary's value types, and
' styles the balance grid. Search runs Verify first, which throws if any list has no selection.
' Only after that passes does SearchBalances send the chosen fund, accounts, period and value type
' to the service and show the returned summaries. mFinancialsMaster is shared state: it supplies
' the list items and, by index, the period sent with the search. Errors from loading and searching
' are passed to HandleException under the window title.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.LocalCache
Imports WIC.Windows.Common

''' <summary>
''' Shows the balance of one fund, financial account and natural account for a value type at the
''' end of the chosen accounting period and of the period before it (period 1 of a year is preceded
''' by period 12 of the year before).
''' </summary>
Public Class frmFinancialAccountInquiry

#Region " Constants "
    Private Const Title As String = "Financial Account Inquiry"

    Private Const TableMappingName As String = "FinancialAccountSummaries"
    Private Const YearColumnName As String = "AccountingYearCode"
    Private Const YearColumnHeading As String = "Year"
    Private Const YearColumnWidth As Integer = 70
    Private Const PeriodColumnName As String = "AccountingPeriod"
    Private Const PeriodColumnHeading As String = "Period"
    Private Const PeriodColumnWidth As Integer = 70
    Private Const ValueTypeColumnName As String = "ValueType"
    Private Const ValueTypeColumnHeading As String = "Value Type"
    Private Const ValueTypeColumnWidth As Integer = 180
    Private Const AmountColumnName As String = "SummaryAmount"
    Private Const AmountColumnHeading As String = "Balance"
    Private Const AmountColumnWidth As Integer = 140
#End Region

#Region " Member Variables "
    ''' <summary>
    ''' Filled once in Initialize. Its AccountingPeriods collection backs cboAccountingPeriod, so a
    ''' selected index in that combo is also an index into this collection.
    ''' </summary>
    Private mFinancialsMaster As FinancialsMaster
    Private mResourceManager As ResourceManager
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Private Methods "
    Private Sub Initialize()
        Dim translator As New Translator
        Dim valueTypes As DictionaryListItems

        mResourceManager = New ResourceManager
        Me.Icon = mResourceManager.GetIcon(4126D)
        Me.Text = Title

        mFinancialsMaster = New FinancialsMaster
        ' The service returns XML, and fromXML fills the new FinancialsMaster in place, so the
        ' bindings below use whatever collections it produced.
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetFinancialsMaster(True, True, False, True, True), CObj(mFinancialsMaster))

        BindCombo(cboFund, mFinancialsMaster.Funds, "FundName", "FundId")
        BindCombo(cboFinancialAccount, mFinancialsMaster.FinancialAccounts, "FinancialAccountName", "FinancialAccountCode")
        BindCombo(cboNaturalAccount, mFinancialsMaster.NaturalAccounts, "NaturalAccountName", "NaturalAccountCode")
        BindCombo(cboAccountingPeriod, mFinancialsMaster.AccountingPeriods, "AccountingPeriodDescription", "AccountingPeriodValue")

        ' Value types come from the dictionary rather than the financials master. They are sorted
        ' by description so the list reads alphabetically, and their ExternalID is the value the
        ' search sends.
        valueTypes = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcValueType, False, False)
        valueTypes.Sort("Description", SortDirection.Ascending)
        BindCombo(cboValueType, valueTypes, "Description", "ExternalID")
    End Sub

    ''' <summary>
    ''' Each combo gets its own BindingContext, so its current position is kept apart from any other
    ''' control bound to the same list. SelectedIndex is reset to -1 after the DataSource is set so
    ''' that nothing starts chosen, and Verify treats -1 as a missing selection.
    ''' </summary>
    Private Sub BindCombo(ByVal combo As ComboBox, ByVal items As BusinessObjectCollection, ByVal displayMember As String, ByVal valueMember As String)
        With combo
            .BindingContext = New BindingContext
            .DisplayMember = displayMember
            .ValueMember = valueMember
            .DataSource = items
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub LoadGridLayout()
        Dim tableStyle As New DataGridTableStyle

        tableStyle.RowHeadersVisible = False
        ' Must equal the TableName set in SearchBalances, or the grid ignores this style and shows
        ' default columns.
        tableStyle.MappingName = TableMappingName
        tableStyle.AllowSorting = False
        GuiUtils.AddColumnToTableStyle(tableStyle, YearColumnName, YearColumnHeading, YearColumnWidth, "", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, PeriodColumnName, PeriodColumnHeading, PeriodColumnWidth, "", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ValueTypeColumnName, ValueTypeColumnHeading, ValueTypeColumnWidth, "", HorizontalAlignment.Left, False)
        ' Groups thousands and keeps two decimals, so 1234567.5 shows as 1,234,567.50 and 0 shows
        ' as 0.00.
        GuiUtils.AddColumnToTableStyle(tableStyle, AmountColumnName, AmountColumnHeading, AmountColumnWidth, "###,###,###,##0.00", HorizontalAlignment.Right, False)
        dgBalances.TableStyles.Add(tableStyle)
    End Sub

    ''' <summary>
    ''' Every selection is required; all missing ones are raised together.
    ''' </summary>
    Private Sub Verify()
        Dim rules As New Rules
        Dim combo As ComboBox
        Dim label As Label
        Dim index As Integer
        ' The two arrays are parallel: the label at an index names the combo at the same index in
        ' the error text, so both lists must keep the same order.
        Dim combos() As ComboBox = {cboFund, cboFinancialAccount, cboNaturalAccount, cboAccountingPeriod, cboValueType}
        Dim labels() As Label = {lblFund, lblFinancialAccount, lblNaturalAccount, lblAccountingPeriod, lblValueType}

        ClearHalo()
        For index = 0 To combos.Length - 1
            combo = combos(index)
            label = labels(index)
            If combo.SelectedIndex = -1 Then
                ' The resource message holds a {Control Label} placeholder, which is replaced by
                ' the label's text. The combo's Tag travels with each rule.
                rules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", label.Text), "", CStr(combo.Tag))
            End If
        Next
        If rules.Count > 0 Then
            ' Thrown only after every combo has been checked, so one exception carries a rule for
            ' each empty selection and the search never starts.
            Throw New FormVerificationException(rules)
        End If
    End Sub

    Private Sub SearchBalances()
        Dim translator As New Translator
        Dim summaries As New FinancialAccountSummaries
        Dim period As AccountingPeriod
        Dim table As New DataTable
        Dim row As DataRow
        Dim index As Integer

        ' Cleared first, so if the service call fails the grid stays empty instead of showing the
        ' previous result.
        dgBalances.DataSource = Nothing
        ' This index lookup works because the combo is bound straight to this collection in the
        ' same order. Verify has already made sure the index is not -1.
        period = mFinancialsMaster.AccountingPeriods(cboAccountingPeriod.SelectedIndex)

        ' The fund and account values are converted with CInt. The period's year and number are
        ' sent as separate arguments.
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetFinancialAccountBalances( _
                                CInt(cboFund.SelectedValue), CInt(cboFinancialAccount.SelectedValue), CInt(cboNaturalAccount.SelectedValue), _
                                period.AccountingYear, period.AccountingPeriodValue, CStr(cboValueType.SelectedValue)), summaries)

        table.TableName = TableMappingName
        table.Columns.Add(New DataColumn(YearColumnName, GetType(Integer)))
        table.Columns.Add(New DataColumn(PeriodColumnName, GetType(Integer)))
        table.Columns.Add(New DataColumn(ValueTypeColumnName, GetType(String)))
        table.Columns.Add(New DataColumn(AmountColumnName, GetType(Decimal)))
        For index = 0 To summaries.Count - 1
            row = table.NewRow()
            ' Values are placed by ordinal, so they must follow the order in which the columns
            ' were added above.
            row(0) = summaries(index).AccountingYearCode
            row(1) = summaries(index).AccountingPeriod
            ' The summaries carry no value type text, so every row repeats the combo's display
            ' text.
            row(2) = cboValueType.Text
            row(3) = summaries(index).SummaryAmount
            table.Rows.Add(row)
        Next
        ' Stops the grid from offering an empty row for new entries.
        table.DefaultView.AllowNew = False
        dgBalances.DataSource = table
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub frmFinancialAccountInquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Set outside the Try, so a failure here is not passed to HandleException.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagement, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            Initialize()
            LoadGridLayout()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' When a selection is missing, Verify throws and SearchBalances is skipped. The Catch
            ' reports the rules and the Finally restores the cursor.
            Verify()
            SearchBalances()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Disposing the form also closes it.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmFinancialAccountInquiry_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Drops the references to the master data and the resource manager when the window closes.
        mFinancialsMaster = Nothing
        mResourceManager = Nothing
    End Sub
#End Region

End Class
