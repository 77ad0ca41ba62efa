' Shows one rebate supplier's account transactions in a read-only grid and lets the user add,
' edit, view, delete, inspect and invoice them. The constructor stores the chosen supplier, and
' the Load handler fetches that supplier's transactions from the financial service as XML. It
' converts them into the in-memory collection and calls DisplayRebateAccountTransactions, which
' recomputes running balances, rebuilds the grid style and rebinds. Each button handler checks the
' current staff member's permission and validates the selected row through HasValidRowSelected. It
' then opens a modal child form or calls the service, redisplaying the grid when the collection
' changes. Validation failures are gathered in the shared mBrokenRules list and thrown as
' FormVerificationException, which the handler's Catch block passes to HandleException.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common
Imports Wic.FinancialManagement
Imports Wic.Security
Imports WIC.Windows.Common

Public Class frmRebateSupplierAccountDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>
    ''' Column layout for the transaction grid, created anew each time the grid is redisplayed.
    ''' </summary>
    Private mRebateSupplierAccountGridTableStyle As DataGridTableStyle
    ''' <summary>
    ''' Supplier given to the constructor; its SupplierId scopes the service query, new transactions
    ''' and the invoice forms, and its SupplierName fills the header label.
    ''' </summary>
    Private mSelectedRebateSupplierListItem As RebateSupplierListItem
    ''' <summary>
    ''' Transactions bound to the grid. Handlers index this collection with the grid's current row
    ''' number, so grid row order and collection order must stay the same.
    ''' </summary>
    Private mRebateAccountTransactions As RebateAccountTransactions
    ''' <summary>
    ''' Converts between XML strings exchanged with the financial service and objects; the delete
    ''' handler creates a fresh instance before each conversion.
    ''' </summary>
    Private mTranslator As Translator
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' One transaction form reused for add, edit and view; its RebateAccountTransaction and
    ''' FormMode are set before every ShowDialog. A form shown modally is hidden rather than
    ''' disposed when it closes, so it can be shown again.
    ''' </summary>
    Private mfrmRebateAccountTransaction As frmRebateAccountTransaction
    ''' <summary>
    ''' Shared list of validation messages; every check clears it before adding, so a thrown
    ''' FormVerificationException carries only the current failure.
    ''' </summary>
    Private mBrokenRules As New Rules
#End Region

#Region "Constants"
    ''' <summary>
    ''' The DataGrid applies a table style only when its MappingName matches the name of the bound
    ''' list, which for a plain collection is its type name; this must match the collection type
    ''' bound in DisplayRebateAccountTransactions or the grid shows default columns.
    ''' </summary>
    Private Const RebateAccountTransactionTableMappingName As String = "RebateAccountTransactions"

    ''' <summary>
    ''' Each group of three constants gives a transaction property to bind, its header text and its
    ''' width in pixels. DateColumnMapping is also the sort key after add and edit, so renaming that
    ''' property affects both the column and the sort.
    ''' </summary>
    Private Const DateColumnMapping As String = "TransactionDate"
    Private Const DateHeaderText As String = "Date"
    Private Const DateColumnWidth As Integer = 100

    Private Const TranTypeColumnMapping As String = "TransactionTypeDescription"
    Private Const TranTypeHeaderText As String = "Type"
    Private Const TranTypeColumnWidth As Integer = 100

    Private Const InvoiceIdColumnMapping As String = "InvoiceId"
    Private Const InvoiceIdHeaderText As String = "Invoice ID"
    Private Const InvoiceIdColumnWidth As Integer = 100

    ''' <summary>
    ''' Also used as the filter field name in btnDelete_Click, to find transactions printed on a
    ''' given invoice.
    ''' </summary>
    Private Const PrintedOnInvoiceColumnMapping As String = "PrintedInvoiceId"
    Private Const PrintedOnInvoiceHeaderText As String = "Printed On Invoice ID"
    Private Const PrintedOnInvoiceColumnWidth As Integer = 100

    Private Const AmountColumnMapping As String = "TransactionAmount"
    Private Const AmountHeaderText As String = "Amount"
    Private Const AmountColumnWidth As Integer = 100

    Private Const BalanceMapping As String = "Balance"
    Private Const BalanceHeaderText As String = "Balance"
    Private Const BalanceColumnWidth As Integer = 100

    Private Const RemarksMapping As String = "Remarks"
    Private Const RemarksHeaderText As String = "Remarks"
    Private Const RemarksColumnWidth As Integer = 200

    Private Const ReferenceMapping As String = "TransactionReference"
    Private Const ReferenceHeaderText As String = "Reference"
    Private Const ReferenceColumnWidth As Integer = 200

    Private Const AccountTranIdMapping As String = "AccountTransactionId"
    Private Const AccountTranIdHeaderText As String = "Account Trans ID"
    Private Const AccountTranIdColumnWidth As Integer = 100

#End Region

    ''' <summary>
    ''' Only stores the supplier; loading waits for the Load event, so the list item must be set
    ''' before the form is shown.
    ''' </summary>
    Public Sub New(ByVal rebateSupplierListItem As RebateSupplierListItem)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mSelectedRebateSupplierListItem = rebateSupplierListItem
    End Sub

#Region "Event Handers"
    ''' <summary>
    ''' Loads the data in order: resources and helpers, then the service call, the supplier label,
    ''' XML conversion and display. The label is set before conversion, so it still shows if
    ''' conversion throws; any exception leaves the grid unbound and skips the label colour change.
    ''' </summary>
    Private Sub frmRebateSupplierAccountDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rebateSupplierAccountXmlString As String

        Me.Cursor = Cursors.WaitCursor

        ' The help file path is the application's base directory joined with the path reported for
        ' the main executable in shell mode.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICApp, HelpIntegration.MainExecutableModeEnum.Shell)

        Me.ClearHalo()

        Try

            mResourceManager = New ResourceManager
            mRebateAccountTransactions = New RebateAccountTransactions
            mfrmRebateAccountTransaction = New frmRebateAccountTransaction
            mTranslator = New Translator

            Me.Icon = mResourceManager.GetIcon(4126)

            ' Returns the supplier's transactions as XML; their order comes from the service,
            ' since nothing sorts them before the first display.
            rebateSupplierAccountXmlString = WIC.ServiceAgents.ServiceInstance.FinancialServices().GetRebateAccountTransactions(mSelectedRebateSupplierListItem.SupplierId)

            Me.lblRebateSupplierValue.Text = mSelectedRebateSupplierListItem.SupplierName

            mTranslator.fromXML(rebateSupplierAccountXmlString, mRebateAccountTransactions)

            ' With an empty result the grid stays unbound and the row-dependent buttons are
            ' disabled.
            DisplayRebateAccountTransactions()

            lblRebateSupplierValue.ForeColor = System.Drawing.SystemColors.Highlight

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Adding needs full access. A new transaction seeded with the supplier id goes to the shared
    ''' transaction form in Add mode, and its result is examined only when the dialog returns OK.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Me.ClearHalo()

        Try
            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.AccessFull, FeatureTypeEnum.RebateSupplierAccount) Then
                Dim rebateAccountTransaction As RebateAccountTransaction

                rebateAccountTransaction = New RebateAccountTransaction
                rebateAccountTransaction.SupplierId = mSelectedRebateSupplierListItem.SupplierId

                mfrmRebateAccountTransaction.RebateAccountTransaction = rebateAccountTransaction
                mfrmRebateAccountTransaction.FormMode = FormModeTypeEnum.Add

                If mfrmRebateAccountTransaction.ShowDialog() = DialogResult.OK Then
                    rebateAccountTransaction = mfrmRebateAccountTransaction.RebateAccountTransaction

                    If Not (rebateAccountTransaction.IsNew() Or rebateAccountTransaction.PropertyValuesHaveChanged()) Then
                        mRebateAccountTransactions.Add(rebateAccountTransaction)
                        ' Re-sorted by date before redisplay because balances accumulate in list
                        ' order.
                        mRebateAccountTransactions.Sort(DateColumnMapping, SortDirection.Ascending)

                        DisplayRebateAccountTransactions()
                    End If

                End If
            Else
                ' Resource string 5001 is a message template whose #MSG# placeholder is replaced
                ' with the denied operation.
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "add rebate supplier account."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Each row's Balance is its TransactionAmount plus the previous row's Balance, with the first
    ''' row starting from zero, so balances follow the collection's current order. For example,
    ''' amounts 100, -30 and 50 give balances 100, 70 and 120. A Nothing collection leaves the grid
    ''' unbound and the buttons as they were.
    ''' </summary>
    Private Sub DisplayRebateAccountTransactions()
        Dim rebateAccountTransaction As RebateAccountTransaction
        Dim iIndex As Integer

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Unbound first, so a missing or empty collection leaves the grid blank.
            dgAccountTransaction.DataSource = Nothing

            If Not (mRebateAccountTransactions Is Nothing) Then

                If mRebateAccountTransactions.Count > 0 Then
                    Dim previousBalance As Decimal

                    For iIndex = 0 To mRebateAccountTransactions.Count - 1
                        previousBalance = 0

                        rebateAccountTransaction = mRebateAccountTransactions(iIndex)

                        ' The first row has no predecessor and keeps a previous balance of zero.
                        If (iIndex > 0) Then
                            previousBalance = mRebateAccountTransactions(iIndex - 1).Balance
                        End If

                        rebateAccountTransaction.Balance = rebateAccountTransaction.TransactionAmount + previousBalance
                    Next

                    dgAccountTransaction.DataSource = Nothing
                    ' A new BindingContext discards the old currency manager, so after rows are
                    ' added or removed the rebound list starts from a fresh position.
                    dgAccountTransaction.BindingContext = New BindingContext

                    ' The style is installed before the DataSource is set, so the columns apply
                    ' when binding happens.
                    SetRebateAccountTransactionGridTableStyles()

                    dgAccountTransaction.DataSource = mRebateAccountTransactions
                    dgAccountTransaction.Refresh()
                    ' Selecting row zero gives the row-based buttons a current row straight after
                    ' rebinding.
                    dgAccountTransaction.Select(0)

                    ' Row buttons are enabled only when at least one transaction exists; Add and
                    ' Generate Invoice are not affected here.
                    Me.btnEdit.Enabled = True
                    Me.btnDelete.Enabled = True
                    Me.btnDetails.Enabled = True
                    Me.btnShowInvoiceItems.Enabled = True
                    Me.btnReprintInvoice.Enabled = True

                Else
                    Me.btnEdit.Enabled = False
                    Me.btnDelete.Enabled = False
                    Me.btnDetails.Enabled = False
                    Me.btnShowInvoiceItems.Enabled = False
                    Me.btnReprintInvoice.Enabled = False
                End If

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Reports failure by throwing rather than by returning a value. Code "I" or "R" picks the
    ''' invoice message, "O" picks the general one, and any other code leaves the message empty. The
    ''' exception goes to the caller's Catch, so the rest of the caller is skipped.
    ''' </summary>
    Private Sub HasValidRowSelected(ByVal operationType As String)
        mBrokenRules.Clear()

        Dim BusinessRuleAnInvoiceItemMustBeSelected As String = "An Invoice item must be selected to {operation}"
        Dim BusinessRuleASelectionInTheListIsRequired As String = "A selection is required in the Account Transaction list."

        Dim message As String = String.Empty

        Select Case operationType
            Case "I"
                message = BusinessRuleAnInvoiceItemMustBeSelected.Replace("{operation}", "show invoice items.")
            Case "R"
                message = BusinessRuleAnInvoiceItemMustBeSelected.Replace("{operation}", "reprint an invoice.")
            Case "O"
                message = BusinessRuleASelectionInTheListIsRequired

        End Select

        Dim currentCell As DataGridCell

        currentCell = Me.dgAccountTransaction.CurrentCell
        ' Valid rows are 0 to Count-1; with 3 transactions, rows 0 to 2 pass and row 3 or -1
        ' fails. The collection must not be Nothing here.
        If currentCell.RowNumber < 0 Or Me.dgAccountTransaction.CurrentCell.RowNumber >= mRebateAccountTransactions.Count Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Information, message, String.Empty, CType(Me.dgAccountTransaction.Tag, String)))
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the style from scratch. Clearing first matters because adding a second table style
    ''' with the same MappingName throws.
    ''' </summary>
    Private Sub SetRebateAccountTransactionGridTableStyles()
        Me.dgAccountTransaction.TableStyles.Clear()

        mRebateSupplierAccountGridTableStyle = New DataGridTableStyle
        With mRebateSupplierAccountGridTableStyle
            .RowHeadersVisible = False
            .MappingName = RebateAccountTransactionTableMappingName
            ' Read-only cells mean changes go only through the transaction form.
            .ReadOnly = True
        End With

        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, DateColumnMapping, DateHeaderText, DateColumnWidth, String.Empty, HorizontalAlignment.Center, False)
        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, TranTypeColumnMapping, TranTypeHeaderText, TranTypeColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, InvoiceIdColumnMapping, InvoiceIdHeaderText, InvoiceIdColumnWidth, String.Empty, HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, PrintedOnInvoiceColumnMapping, PrintedOnInvoiceHeaderText, PrintedOnInvoiceColumnWidth, String.Empty, HorizontalAlignment.Right, False)
        ' Amount and Balance share one numeric format string; the other columns pass no format.
        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, AmountColumnMapping, AmountHeaderText, AmountColumnWidth, "###,####,###.##", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, BalanceMapping, BalanceHeaderText, BalanceColumnWidth, "###,####,###.##", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, RemarksMapping, RemarksHeaderText, RemarksColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, ReferenceMapping, ReferenceHeaderText, ReferenceColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(mRebateSupplierAccountGridTableStyle, AccountTranIdMapping, AccountTranIdHeaderText, AccountTranIdColumnWidth, String.Empty, HorizontalAlignment.Right, False)

        dgAccountTransaction.TableStyles.Add(mRebateSupplierAccountGridTableStyle)

        ' Stops the grid from offering links to child lists.
        Me.dgAccountTransaction.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' Editing needs full access and a valid row. A transaction with a positive PrintedInvoiceId is
    ''' refused with an error rule. On OK the collection is re-sorted by date and redisplayed, so
    ''' balances are recomputed for any changed amount or date.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim rebateAccountTransaction As RebateAccountTransaction

        Me.Cursor = Cursors.WaitCursor
        Me.ClearHalo()

        Try
            ' With no visible rows the click does nothing and shows no message.
            If Me.dgAccountTransaction.VisibleRowCount > 0 Then
                If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.AccessFull, FeatureTypeEnum.RebateSupplierAccount) Then
                    HasValidRowSelected("O")

                    rebateAccountTransaction = mRebateAccountTransactions(Me.dgAccountTransaction.CurrentCell.RowNumber)

                    If rebateAccountTransaction.PrintedInvoiceId <= 0 Then

                        mfrmRebateAccountTransaction.RebateAccountTransaction = rebateAccountTransaction
                        mfrmRebateAccountTransaction.FormMode = FormModeTypeEnum.Edit

                        If mfrmRebateAccountTransaction.ShowDialog() = DialogResult.OK Then
                            rebateAccountTransaction = mfrmRebateAccountTransaction.RebateAccountTransaction
                            mRebateAccountTransactions.Sort(DateColumnMapping, SortDirection.Ascending)
                            DisplayRebateAccountTransactions()
                        End If

                    Else

                        mBrokenRules.Clear()
                        mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "This Account Transaction has been invoiced and cannot be changed.", String.Empty, CType(Me.dgAccountTransaction.Tag, String)))
                        Throw New FormVerificationException(mBrokenRules)

                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "edit rebate supplier account."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Viewing needs only read-only permission; the form opens in View mode, its result is ignored
    ''' and the grid is not refreshed.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Dim rebateAccountTransaction As RebateAccountTransaction

        Me.Cursor = Cursors.WaitCursor
        Me.ClearHalo()

        Try
            If Me.dgAccountTransaction.VisibleRowCount > 0 Then
                If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.RebateSupplierAccount) Then
                    HasValidRowSelected("O")

                    rebateAccountTransaction = mRebateAccountTransactions(Me.dgAccountTransaction.CurrentCell.RowNumber)

                    mfrmRebateAccountTransaction.RebateAccountTransaction = rebateAccountTransaction
                    mfrmRebateAccountTransaction.FormMode = FormModeTypeEnum.View

                    mfrmRebateAccountTransaction.ShowDialog()
                Else
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "view rebate supplier account."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Deletion needs full access, a valid row and a Yes answer; DefaultButton2 makes No the
    ''' default. A transaction with a nonzero PrintedInvoiceId is refused. One with an InvoiceId is
    ''' refused while any listed transaction was printed on that invoice. Otherwise it goes to the
    ''' service, and the row is removed only on a True reply.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim message As String
        Dim isSuccess As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.ClearHalo()

        Try
            If Me.dgAccountTransaction.VisibleRowCount > 0 Then
                If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.AccessFull, FeatureTypeEnum.RebateSupplierAccount) Then
                    HasValidRowSelected("O")

                    message = "Do you want to delete the Account Transaction?"

                    If (MsgBox(message, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes) Then
                        Dim rebateAccountTransaction As RebateAccountTransaction
                        Dim xmlString As String = String.Empty

                        rebateAccountTransaction = mRebateAccountTransactions(Me.dgAccountTransaction.CurrentCell.RowNumber)

                        If rebateAccountTransaction.PrintedInvoiceId = 0 Then

                            If rebateAccountTransaction.InvoiceId <> 0 Then
                                Dim filterCriteria As Filters = New Filters

                                ' For example, if the selected row has InvoiceId 7, any row whose
                                ' PrintedInvoiceId is 7 blocks the deletion.
                                filterCriteria.Add(New Filter(PrintedOnInvoiceColumnMapping, OperatorType.Equal, rebateAccountTransaction.InvoiceId), ComparerType.[And])
                                Dim matchingTransaction As RebateAccountTransactions = CType(mRebateAccountTransactions.Search(filterCriteria), RebateAccountTransactions)

                                If matchingTransaction.Count = 0 Then
                                    Dim returnXmlString As String = String.Empty


                                    mTranslator = New Translator()
                                    mTranslator.toXML(rebateAccountTransaction, returnXmlString)

                                    returnXmlString = WIC.ServiceAgents.ServiceInstance.FinancialServices().DeleteRebateAccountTransaction(returnXmlString)

                                    mTranslator = New Translator()

                                    ' The reply converts to a Boolean; False leaves the collection
                                    ' and grid unchanged and shows no message.
                                    mTranslator.fromXML(returnXmlString, isSuccess)

                                    If (isSuccess) Then
                                        ' Removes by the grid's current row number, relying on
                                        ' grid and collection indexes matching; the redisplay then
                                        ' recomputes the balances of the following rows.
                                        mRebateAccountTransactions.RemoveAt(Me.dgAccountTransaction.CurrentCell.RowNumber)

                                        DisplayRebateAccountTransactions()
                                    End If
                                Else
                                    mBrokenRules.Clear()
                                    mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "Unable to delete. This Account Transaction is associated with at least one record.", String.Empty, CType(Me.dgAccountTransaction.Tag, String)))
                                    Throw New FormVerificationException(mBrokenRules)
                                End If

                            Else
                                ' With no InvoiceId there is nothing to check for links, so the
                                ' transaction is sent for deletion directly.
                                mTranslator = New Translator()
                                mTranslator.toXML(rebateAccountTransaction, xmlString)

                                xmlString = WIC.ServiceAgents.ServiceInstance.FinancialServices().DeleteRebateAccountTransaction(xmlString)

                                mTranslator = New Translator()

                                mTranslator.fromXML(xmlString, isSuccess)

                                If (isSuccess) Then
                                    mRebateAccountTransactions.RemoveAt(Me.dgAccountTransaction.CurrentCell.RowNumber)

                                    DisplayRebateAccountTransactions()
                                End If
                            End If
                        Else

                            mBrokenRules.Clear()
                            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "This Account Transaction has been invoiced and cannot be changed.", String.Empty, CType(Me.dgAccountTransaction.Tag, String)))
                            Throw New FormVerificationException(mBrokenRules)

                        End If

                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "delete rebate supplier account."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Only transactions with type code "I" have invoice items; their InvoiceId opens the item
    ''' dialog. The dialog is disposed after ShowDialog because a modally shown form is not disposed
    ''' when it closes.
    ''' </summary>
    Private Sub btnShowInvoiceItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowInvoiceItems.Click
        Me.Cursor = Cursors.WaitCursor
        Me.ClearHalo()

        Try
            If Me.dgAccountTransaction.VisibleRowCount > 0 Then
                If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.AccessFull, FeatureTypeEnum.RebateSupplierAccount) Then

                    HasValidRowSelected("I")

                    Dim rebateAccountTransaction As RebateAccountTransaction
                    Dim frmInvoiceItemDetailDialog As frmInvoiceItemDetailDialog

                    rebateAccountTransaction = mRebateAccountTransactions(Me.dgAccountTransaction.CurrentCell.RowNumber)

                    If rebateAccountTransaction.TransactionTypeCode = "I" Then

                        frmInvoiceItemDetailDialog = New frmInvoiceItemDetailDialog(rebateAccountTransaction.InvoiceId)
                        frmInvoiceItemDetailDialog.ShowDialog()
                        frmInvoiceItemDetailDialog.Dispose()

                    Else

                        mBrokenRules.Clear()
                        mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "An Invoice item must be selected to show invoice items.", String.Empty, CType(Me.dgAccountTransaction.Tag, String)))
                        Throw New FormVerificationException(mBrokenRules)

                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "view invoice items."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Reprinting is limited to type "I" transactions and passes both the supplier id and the
    ''' transaction's InvoiceId to the reprint form, which is disposed after it closes.
    ''' </summary>
    Private Sub btnReprintInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReprintInvoice.Click
        Me.Cursor = Cursors.WaitCursor
        Me.ClearHalo()

        Try
            If Me.dgAccountTransaction.VisibleRowCount > 0 Then
                If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.AccessFull, FeatureTypeEnum.RebateSupplierAccount) Then

                    HasValidRowSelected("R")

                    Dim rebateAccountTransaction As RebateAccountTransaction
                    Dim frmReprintRebateInvoice As frmReprintRebateInvoice

                    rebateAccountTransaction = mRebateAccountTransactions(Me.dgAccountTransaction.CurrentCell.RowNumber)

                    If rebateAccountTransaction.TransactionTypeCode = "I" Then

                        frmReprintRebateInvoice = New frmReprintRebateInvoice
                        frmReprintRebateInvoice.SupplierId = mSelectedRebateSupplierListItem.SupplierId
                        frmReprintRebateInvoice.InvoiceId = rebateAccountTransaction.InvoiceId
                        frmReprintRebateInvoice.ShowDialog()
                        frmReprintRebateInvoice.Dispose()

                    Else

                        mBrokenRules.Clear()
                        mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, "An Invoice item must be selected to reprint an invoice.", String.Empty, CType(Me.dgAccountTransaction.Tag, String)))
                        Throw New FormVerificationException(mBrokenRules)

                    End If
                Else
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "reprint invoice."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Needs no selected row, only full access; opens the print form for the supplier. The grid is
    ''' not reloaded afterwards, so transactions created by printing are not shown until the dialog
    ''' is reopened.
    ''' </summary>
    Private Sub btnGenerateInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateInvoice.Click
        Me.Cursor = Cursors.WaitCursor
        Me.ClearHalo()

        Try
            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.AccessFull, FeatureTypeEnum.RebateSupplierAccount) Then
                Dim frmPrintRebateInvoice As frmPrintRebateInvoice

                frmPrintRebateInvoice = New frmPrintRebateInvoice()
                frmPrintRebateInvoice.SupplierId = mSelectedRebateSupplierListItem.SupplierId
                frmPrintRebateInvoice.ShowDialog()
                frmPrintRebateInvoice.Dispose()
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "generate invoice."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Dispose closes this form and releases its resources.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub
#End Region

End Class
