' Shows a dialog for adding, editing or viewing one entry of a journal, using reference data
' loaded from the financial service and the local cache. The caller sets Journal, FormMode and,
' for Edit or View, SelectedJournalEntry before the form loads; Initialize then binds the lookup
' combos and fills the controls. On OK, Verify checks the inputs and stores the debit and credit
' amounts, and btnOK_Click builds the entry, signs the amount by the natural account's normal
' balance, and saves it as XML. Add mode stays open for further entries and advances
' JournalLastSeqNumber; Edit mode closes with OK.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports WIC.FinancialManagement
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities

Public Class frmJournalTransaction
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private Const AddTitle As String = "Add Journal Transaction"
    Private Const EditTitle As String = "Edit Journal Transaction"
    Private Const ViewTitle As String = "Journal Transaction"
    Private Const CloseCaption As String = "Close"
    Private Const SaveCaption As String = "&Save"
    ''' <summary>
    ''' The literals "D" and "C" compared against NormalAccountBalanceCode in btnOK_Click use the
    ''' same codes as these constants.
    ''' </summary>
    Private Const DebitCode As String = "D"
    Private Const CreditCode As String = "C"
    ''' <summary>
    ''' Text written into the debit or credit box that is not in use, so the unused side reads as
    ''' zero when Verify converts it.
    ''' </summary>
    Private Const ZeroBalance As String = "0.00"
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Read on load and on every save, so it must be set before the form is shown.
    ''' </summary>
    Private mJournal As WIC.FinancialManagement.Journal
    Private mSelectedJournalEntry As WIC.FinancialManagement.JournalEntry
    ''' <summary>
    ''' In Add mode each new entry gets this value plus one, and it is increased after every
    ''' successful save, so the caller can read it back to learn the last number used.
    ''' </summary>
    Private mJournalLastSeqNumber As Integer
    Private mFormMode As FormModeTypeEnum
    Private mFinancialsMaster As New FinancialsMaster
    ''' <summary>
    ''' Filled by Verify and read by btnOK_Click, so Verify must run before the entry is built.
    ''' </summary>
    Private mDebitAmount, mCreditAmount As Decimal
    Private mResourceManager As WIC.Common.ResourceManager

    Public Property Journal() As WIC.FinancialManagement.Journal
        Get
            Return mJournal
        End Get
        Set(ByVal value As WIC.FinancialManagement.Journal)
            mJournal = value
        End Set
    End Property
    Public Property SelectedJournalEntry() As WIC.FinancialManagement.JournalEntry
        Get
            Return mSelectedJournalEntry
        End Get
        Set(ByVal Value As WIC.FinancialManagement.JournalEntry)
            mSelectedJournalEntry = Value
        End Set
    End Property
    ''' <summary>
    ''' Chooses the title, which controls are editable, and what OK and Cancel do after the form
    ''' loads.
    ''' </summary>
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
    Public Property JournalLastSeqNumber() As Integer
        Get
            Return mJournalLastSeqNumber
        End Get
        Set(ByVal Value As Integer)
            mJournalLastSeqNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the reference data, binds the combos, then fills controls from the journal and, in
    ''' Edit or View, from the selected entry. The combos must be bound before their values are set
    ''' from the entry.
    ''' </summary>
    Private Sub Initialize()
        Dim lTranslator As New Translator
        Try
            mResourceManager = New WIC.Common.ResourceManager
            Icon = mResourceManager.GetIcon(ApplicationIconEnum.FinancialManagementSystem)
            ' The master reference data comes back as XML and is read into mFinancialsMaster,
            ' which the Load methods and the index lookups in Verify and btnOK_Click use.
            lTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetFinancialsMaster(True, True, True, True, True), mFinancialsMaster)
            LoadFunds()
            LoadNaturalAccounts()
            LoadAgencies()
            With mJournal
                lblJournalIDValue.Text = .JournalId.ToString
                lblStatusValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.JournalStatus, .JournalStatusCode, False)
                lblAccountingPeriodValue.Text = .AccountingPeriod.ToString & "/" & .AccountingYear.ToString
                lblCreatedByValue.Text = .UserId
                lblJournalTypeValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.JournalType, .JournalTypeCode, False)
                lblValueTypeValue.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ValueTypes, .ValueTypeCode, False)
                lblJournalDescriptionValue.Text = .JournalDescription
                ' The post-period box can be enabled only when the journal's period equals 9 and
                ' the form is not in View mode; in every other case it keeps its designer state.
                If .AccountingPeriod = 9 And mFormMode <> FormModeTypeEnum.View Then
                    chkPostPeriod.Enabled = True
                End If
            End With
            Select Case mFormMode
                Case FormModeTypeEnum.Add
                    Text = AddTitle
                    btnOK.Text = SaveCaption
                    btnCancel.Text = CloseCaption
                    txtTransactionDesc.Text = mJournal.JournalDescription
                    ' A new entry starts with no date, so Verify reports the date as required
                    ' until one is chosen.
                    uccTransactionDate.Value = String.Empty
                Case FormModeTypeEnum.Edit, FormModeTypeEnum.View
                    Text = EditTitle
                    With SelectedJournalEntry
                        lblJournalSequenceValue.Text = .JournalEntrySequence.ToString
                        uccTransactionDate.Value = .TransactionDate
                        ' Setting the fund fires cboFund_SelectedIndexChanged, which loads that
                        ' fund's financial accounts. That is why the financial account is set on
                        ' the next line, after its list exists.
                        cboFund.SelectedValue = .FundId
                        cboFinancialAccount.SelectedValue = .FinancialAccountCode
                        cboNaturalAccount.SelectedValue = .NaturalAccountCode
                        ' An empty agency id leaves no item selected instead of picking the
                        ' "(none)" row at index 0. Both cases count as no agency in Verify and
                        ' btnOK_Click.
                        If .AgencyId.Equals(String.Empty) Then
                            cboAgency.SelectedIndex = -1
                        Else
                            cboAgency.SelectedValue = .AgencyId
                        End If
                        ' The stored amount is signed by the natural account's normal balance, so
                        ' the absolute value is shown in whichever box DebitCreditCode names. For
                        ' example, a stored -150.00 with code "D" shows 150 as the debit and 0.00
                        ' as the credit.
                        If .DebitCreditCode = DebitCode Then
                            uneDebit.Text = Math.Abs(.TransactionAmount).ToString
                            uneCredit.Text = ZeroBalance
                        Else
                            uneDebit.Text = ZeroBalance
                            uneCredit.Text = Math.Abs(.TransactionAmount).ToString
                        End If
                        txtTransactionDesc.Text = .TransactionDescription
                        chkPostPeriod.Checked = .IsPostPaid
                    End With
                    ' Edit settings are applied first, then View locks every input and hides OK,
                    ' leaving only Close.
                    If mFormMode = FormModeTypeEnum.View Then
                        Text = ViewTitle
                        uccTransactionDate.ReadOnly = True
                        cboFund.Enabled = False
                        cboFinancialAccount.Enabled = False
                        cboNaturalAccount.Enabled = False
                        cboAgency.Enabled = False
                        uneDebit.ReadOnly = True
                        uneCredit.ReadOnly = True
                        txtTransactionDesc.ReadOnly = True
                        chkPostPeriod.Enabled = False
                        btnOK.Visible = False
                        btnCancel.Text = CloseCaption
                    End If
            End Select
        Catch lException As Exception
            Throw lException
        Finally
            lTranslator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' The handler is detached while binding, so setting DataSource and SelectedIndex does not load
    ''' financial accounts for a half-bound combo. Finally reattaches it even if binding fails.
    ''' </summary>
    Private Sub LoadFunds()
        Try
            RemoveHandler cboFund.SelectedIndexChanged, AddressOf cboFund_SelectedIndexChanged

            ' With no funds the combo is left unbound.
            If mFinancialsMaster.Funds.Count > 0 Then
                mFinancialsMaster.Funds.Sort("FundName", SortDirection.Ascending)
                With cboFund
                    ' A new BindingContext gives the combo its own currency manager, so its
                    ' position is not shared with other controls bound to the same data.
                    .BindingContext = New BindingContext
                    .DataSource = mFinancialsMaster.Funds
                    .ValueMember = "FundId"
                    .DisplayMember = "FundName"
                    .SelectedIndex = -1
                End With
            End If
        Catch lException As Exception
            Throw lException
        Finally
            AddHandler cboFund.SelectedIndexChanged, AddressOf cboFund_SelectedIndexChanged
        End Try
    End Sub
    ''' <summary>
    ''' Finds the financial accounts for a fund in two steps. First it gets the fund-to-account
    ''' links for aFundId, then it ORs one filter per linked account code and searches the account
    ''' list with them.
    ''' </summary>
    Private Sub LoadFinancialAccounts(ByVal aFundId As Integer)
        Dim lFilters As Filters
        Dim lFundFinancialAccounts As FundFinancialAccounts
        Dim lFinancialAccounts As FinancialAccounts
        Dim lFundFinancialAccount As FundFinancialAccount
        Try
            lFilters = New Filters
            lFilters.Add(New Filter("FundId", OperatorType.Equal, aFundId), ComparerType.And)
            lFundFinancialAccounts = CType(mFinancialsMaster.FundFinancialAccounts.Search(lFilters), FundFinancialAccounts)
            ' With no links the combo is emptied. With links but no matching accounts, the combo
            ' keeps the list it already had.
            If lFundFinancialAccounts.Count > 0 Then
                lFilters = New Filters
                For Each lFundFinancialAccount In lFundFinancialAccounts
                    lFilters.Add(New Filter("FinancialAccountCode", OperatorType.Equal, lFundFinancialAccount.FinancialAccountCode), ComparerType.Or)
                Next
                lFinancialAccounts = CType(mFinancialsMaster.FinancialAccounts.Search(lFilters), FinancialAccounts)
                If lFinancialAccounts.Count > 0 Then
                    lFinancialAccounts.Sort("FinancialAccountName", SortDirection.Ascending)
                    With cboFinancialAccount
                        .BindingContext = New BindingContext
                        .DataSource = lFinancialAccounts
                        .ValueMember = "FinancialAccountCode"
                        .DisplayMember = "FinancialAccountName"
                        .SelectedIndex = -1
                    End With
                End If
            Else
                With cboFinancialAccount
                    .DataSource = Nothing
                    .SelectedIndex = -1
                End With
            End If
        Catch lException As Exception
            Throw lException
        End Try
    End Sub
    ''' <summary>
    ''' Sorting happens in place on the shared collection, and the combo is bound to that same
    ''' collection. This keeps a combo position equal to an index into
    ''' mFinancialsMaster.NaturalAccounts, which Verify and btnOK_Click depend on.
    ''' </summary>
    Private Sub LoadNaturalAccounts()
        Dim lTranslator As New Translator
        Try
            If mFinancialsMaster.NaturalAccounts.Count > 0 Then
                mFinancialsMaster.NaturalAccounts.Sort("NaturalAccountName", SortDirection.Ascending)
                With cboNaturalAccount
                    .BindingContext = New BindingContext
                    .DataSource = mFinancialsMaster.NaturalAccounts
                    .ValueMember = "NaturalAccountCode"
                    .DisplayMember = "NaturalAccountName"
                    .SelectedIndex = -1
                End With
            End If
        Catch lException As Exception
            Throw lException
        Finally
            lTranslator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Reads only agencies whose HIDDENAGENCY flag equals "N" from the local reference data, sorts
    ''' them by name, and puts a "(none)" row with no id at index 0. With no agencies the combo
    ''' stays unbound.
    ''' </summary>
    Private Sub LoadAgencies()
        Dim lLocalReferenceData As LocalReferenceData = New LocalReferenceData()
        Try
            Dim lAgencies As Agencies
            Dim lFilters As Filters
            Dim llAgency As Agency

            lAgencies = New Agencies()
            lFilters = New Filters()

            lFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)

            lLocalReferenceData.GetData(LocalReferenceData.TableEnum.Agency, Mapping.AgencyMapping.GetMappings(), lAgencies, lFilters, False)

            If lAgencies.Count > 0 Then
                lAgencies.Sort("Name", SortDirection.Ascending)
                llAgency = New Agency()
                llAgency.Name = "(none)"
                lAgencies.Insert(0, llAgency)
                With Me.cboAgency
                    .BindingContext = New BindingContext()
                    .DataSource = lAgencies
                    .ValueMember = "AgencyId"
                    .DisplayMember = "Name"
                End With
                ' Starts on the "(none)" row, so index 0 means no agency throughout the form.
                cboAgency.SelectedIndex = 0
            End If
        Catch lException As Exception
            Throw lException
        Finally
            lLocalReferenceData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Gathers every failed check as an error rule instead of stopping at the first one. Any
    ''' exception raised during the checks also becomes a rule. If any rule exists, Finally throws
    ''' one FormVerificationException that carries them all.
    ''' </summary>
    Private Sub Verify()
        Dim lRules As New Rules
        Dim lTransactionDate As Date
        Try
            ClearHalo()

            'Transaction Date validation
            If uccTransactionDate.Value Is DBNull.Value Then
                lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.DateRequired).Replace("{Control Label}", "Transaction Date"), "", CStr(uccTransactionDate.Tag))
            Else
                lTransactionDate = CDate(uccTransactionDate.Value)
                ' The date must fall in the journal's accounting month and year. For example, for
                ' period 3 of 2024, 15 March 2024 passes and 1 April 2024 fails.
                If lTransactionDate.Month <> mJournal.AccountingPeriod Or lTransactionDate.Year <> mJournal.AccountingYear Then
                    lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.DateOutBoundOfPeriodYear), "", CStr(uccTransactionDate.Tag))
                End If
            End If
            'Fund validation
            If cboFund.Text.Equals(String.Empty) Then
                lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.SelectionRequired).Replace("{Control Label}", "Fund"), "", CStr(cboFund.Tag))
            End If
            'Financial Account validation
            If cboFinancialAccount.Text.Equals(String.Empty) Then
                lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.SelectionRequired).Replace("{Control Label}", "Financial Account"), "", CStr(cboFinancialAccount.Tag))
            End If
            'Natural Account validation
            If cboNaturalAccount.Text.Equals(String.Empty) Then
                lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.SelectionRequired).Replace("{Control Label}", "Natural Account"), "", CStr(cboNaturalAccount.Tag))
            End If
            'Agency Validation
            If Not cboNaturalAccount.Text.Equals(String.Empty) AndAlso mFinancialsMaster.NaturalAccounts(cboNaturalAccount.SelectedIndex).IsAgencyRequired AndAlso cboAgency.SelectedIndex <= 0 Then
                lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.SelectionRequired).Replace("{Control Label}", "Agency"), "", CStr(cboAgency.Tag))
            End If
            'Debit/Credit Amount Validation
            mDebitAmount = CDec(uneDebit.Value)
            mCreditAmount = CDec(uneCredit.Value)
            ' Together with the next check, this needs exactly one of debit and credit to be
            ' positive. Both zero and both positive raise the same message.
            If mDebitAmount = 0 And mCreditAmount = 0 Then
                lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.InputDebitCreditAmount), "", "")
            End If
            If mDebitAmount > 0 And mCreditAmount > 0 Then
                lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.InputDebitCreditAmount), "", "")
            End If
            'Transaction Description validation
            If txtTransactionDesc.Text.Trim.Equals(String.Empty) Then
                lRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(WIC.Common.ResourceManager.ResourceMessageEnum.ValueRequired).Replace("{Control Label}", "Transaction Description"), "", CStr(txtTransactionDesc.Tag))
            End If
        Catch lException As Exception
            lRules.Add(Rule.LevelTypeEnum.Error, lException.Message, "", "")
        Finally
            If lRules.Count > 0 Then Throw New FormVerificationException(lRules)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form after an Add save for the next entry. The transaction date is kept, and the
    ''' description goes back to the journal description.
    ''' </summary>
    Private Sub ClearControls()
        lblJournalSequenceValue.Text = String.Empty
        cboAgency.SelectedIndex = -1
        ' New binding contexts reset the combo positions before clearing them. Clearing the fund
        ' fires its change handler, which reloads the financial account list for the empty
        ' selection.
        cboNaturalAccount.BindingContext = New BindingContext()
        cboNaturalAccount.SelectedIndex = -1
        cboFinancialAccount.BindingContext = New BindingContext()
        cboFinancialAccount.SelectedIndex = -1
        cboFund.BindingContext = New BindingContext()
        cboFund.SelectedIndex = -1
        uneDebit.Text = ZeroBalance
        uneCredit.Text = ZeroBalance
        chkPostPeriod.Checked = False
        txtTransactionDesc.Text = mJournal.JournalDescription
    End Sub

#Region " Event Handlers "
    Private Sub frmJournalTransaction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        ' The help path is set before Initialize, so help is set up even if loading fails.
        ' Initialize errors are shown by HandleException, and the form stays open.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagementSystem, HelpIntegration.MainExecutableModeEnum.Default)
        Try
            Initialize()
        Catch lException As Exception
            HandleException(lException, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Dim lTranslator As New Translator
        Dim lDest As String
        Try
            ' Verify throws on any invalid input, so nothing below runs unless every check passed.
            ' It also sets mDebitAmount and mCreditAmount, which the amount logic below reads.
            Verify()
            If mFormMode = FormModeTypeEnum.Add Then
                mSelectedJournalEntry = New WIC.FinancialManagement.JournalEntry
                mSelectedJournalEntry.JournalId = mJournal.JournalId
                ' For example, with JournalLastSeqNumber 4 the new entry is number 5. After
                ' saving, the counter becomes 5, so the next entry gets 6.
                mSelectedJournalEntry.JournalEntrySequence = mJournalLastSeqNumber + 1
            End If
            With mSelectedJournalEntry
                .TransactionDate = CDate(uccTransactionDate.Value)
                .FundId = CInt(cboFund.SelectedValue)
                .FinancialAccountCode = CInt(cboFinancialAccount.SelectedValue)
                .NaturalAccountCode = CInt(cboNaturalAccount.SelectedValue)
                ' Index 0 is the "(none)" row, so only a real agency's id is stored; otherwise an
                ' empty string is stored.
                .AgencyId = CStr(IIf(cboAgency.SelectedIndex > 0, CStr(cboAgency.SelectedValue), String.Empty))
                If mDebitAmount > 0 Then
                    ' The sign follows the natural account's normal balance. A 150.00 debit on an
                    ' account whose normal balance is "D" is stored as 150.00; on a "C" account it
                    ' is stored as -150.00. The credit branch mirrors this, so a 75.00 credit on a
                    ' "C" account stays 75.00.
                    .TransactionAmount = CDec(IIf(mFinancialsMaster.NaturalAccounts(cboNaturalAccount.SelectedIndex).NormalAccountBalanceCode = "D", mDebitAmount, -1 * mDebitAmount))
                    .DebitCreditCode = DebitCode
                Else
                    .TransactionAmount = CDec(IIf(mFinancialsMaster.NaturalAccounts(cboNaturalAccount.SelectedIndex).NormalAccountBalanceCode = "C", mCreditAmount, -1 * mCreditAmount))
                    .DebitCreditCode = CreditCode
                End If
                .TransactionDescription = txtTransactionDesc.Text.Trim
                .IsPostPaid = chkPostPeriod.Checked
            End With
            ' Runs the entry's own check after all fields are set and before anything is sent to
            ' the service.
            mSelectedJournalEntry.Verify()

            lDest = String.Empty
            lTranslator.toXML(mSelectedJournalEntry, lDest)
            ' The entry is sent as XML, and the returned XML is read back into the same object.
            ' Values the service sets therefore replace the local ones.
            lTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveJournalEntry(lDest), mSelectedJournalEntry)
            ' Runs after every successful save in either mode.
            mJournalLastSeqNumber = mJournalLastSeqNumber + 1
            ' Edit closes the dialog with OK. Add clears the inputs and returns focus to the date
            ' for the next entry.
            If mFormMode = FormModeTypeEnum.Edit Then
                DialogResult = DialogResult.OK
            Else
                ClearControls()
                uccTransactionDate.Focus()
            End If
        Catch lException As Exception
            ' Verification failures and save errors end up here, and the form stays open with the
            ' user's input intact.
            HandleException(lException, Me.Text)

        Finally
            lTranslator = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub bntCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If mFormMode = FormModeTypeEnum.View Then
            ' In View mode the form is disposed directly; otherwise setting DialogResult to Cancel
            ' closes it.
            Dispose()
        Else
            DialogResult = DialogResult.Cancel
        End If
    End Sub
    Private Sub cboFund_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFund.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        Try
            ' Val turns the selected value into a number before CInt converts it. The fund id is
            ' then used to filter the fund-to-account links.
            LoadFinancialAccounts(CInt(Val(cboFund.SelectedValue)))
        Catch lException As Exception
            HandleException(lException, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Selecting the whole value on entry lets a typed amount replace the 0.00 instead of being
    ''' added to it.
    ''' </summary>
    Private Sub uneDebit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneDebit.Enter
        uneDebit.SelectAll()
    End Sub
    Private Sub uneCredit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneCredit.Enter
        uneCredit.SelectAll()
    End Sub
    Private Sub txtTransactionDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTransactionDesc.KeyPress
        Try
            ' Marking the key as handled drops any character that IsAddressValid rejects before it
            ' reaches the text box.
            e.Handled = Not WIC.Common.Utilities.IsAddressValid(Asc(e.KeyChar))
        Catch lException As Exception
            HandleException(lException, Me.Text)
        End Try
    End Sub
    Private Sub frmJournalTransaction_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyPreview is on, so Enter anywhere on the form runs the OK logic, except in View mode.
        ' EnterKey is a string and is compared with the character code.
        If Asc(e.KeyChar) = EnterKey AndAlso mFormMode <> FormModeTypeEnum.View Then
            ' The same sender and event arguments are passed on, so Enter goes through the same
            ' Verify and save path as a click.
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

End Class
