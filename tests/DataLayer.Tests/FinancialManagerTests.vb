Imports WIC.FinancialManagement

Public Class FinancialManagerTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        ' Runs in the constructor, so it is done before any test body creates a FinancialManager.
        mServer.UseAsLocalDatabase()
    End Sub

    ''' <summary>
    ''' Builds a posted ("P") general journal for period 3 of 2024 with one entry per amount, all on
    ''' fund 1, financial account 100 and natural account 500. Callers override only the fields they
    ''' need. Passing no amounts gives an empty entry list.
    ''' </summary>
    Private Shared Function Journal(ParamArray amounts() As Decimal) As JournalInfo
        Dim info As New JournalInfo()
        info.Journal = New Journal()
        info.Journal.AccountingYear = 2024
        info.Journal.AccountingPeriod = 3
        info.Journal.ValueTypeCode = "A"
        info.Journal.JournalTypeCode = "G"
        info.Journal.JournalStatusCode = "P"
        info.Journal.JournalPostingDate = #3/15/2024#
        info.Journal.JournalDescription = "March food instrument payments"
        info.JournalEntries = New JournalEntries()
        For Each amount As Decimal In amounts
            Dim entry As New JournalEntry()
            entry.FundId = 1
            entry.FinancialAccountCode = 100
            entry.NaturalAccountCode = 500
            entry.TransactionAmount = amount
            info.JournalEntries.Add(entry)
        Next
        Return info
    End Function

    <Fact>
    Public Sub PostingAddsEachEntryToItsAccountsSummaryForThePeriod()
        Dim manager As New FinancialManager()
        ' Both journals share the fund, the accounts and the period, so their three entries fall
        ' into the same summary.
        manager.PostJournal(Journal(250, 100))
        manager.PostJournal(Journal(50))

        Dim helper = mServer.NewHelper()
        ' One row rather than one per entry shows that posting adds into an existing summary; the
        ' 400 checked below is 250 + 100 + 50.
        Assert.Equal(1, CInt(helper.ExecuteScalar("SELECT COUNT(*) FROM FINANCIALACCOUNTSUMMARY WHERE FINACCTCD = 100")))
        Assert.Equal(400, CInt(helper.ExecuteScalar("SELECT SUMMARYAMT FROM FINANCIALACCOUNTSUMMARY WHERE FUNDID = 1 AND ACCTGPERIOD = 3")))
    End Sub

    <Fact>
    Public Sub AJournalSavedWithItsEntriesIsFoundByItsPeriodWithTheNamesOfItsFundAndAccounts()
        Dim manager As New FinancialManager()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO FUND (FUNDID, FUNDNAME) VALUES (7, 'Food Grant 2024')")
        helper.ExecuteNonQuery("INSERT INTO FINANCIALACCOUNT (FINACCTCD, FINACCTNAME) VALUES (110, 'Food Benefits')")
        helper.ExecuteNonQuery("INSERT INTO NATURALACCOUNT (NATURALACCTCD, NATURALACCTNAME) VALUES (510, 'Food Expense')")

        Dim info As JournalInfo = Journal(75, 25)
        ' Moved to period 4, the period the search below filters on.
        info.Journal.AccountingPeriod = 4
        ' Saved before its entries, because the returned journal carries the JournalId each entry
        ' is linked to.
        info.Journal = manager.SaveJournal(info.Journal)
        Dim sequence As Integer = 0
        For Each entry As JournalEntry In info.JournalEntries
            ' Numbers the entries 1 and 2 in list order.
            sequence += 1
            entry.JournalId = info.Journal.JournalId
            entry.JournalEntrySequence = sequence
            entry.FundId = 7
            entry.FinancialAccountCode = 110
            entry.NaturalAccountCode = 510
            entry.TransactionDate = #4/2/2024#
            entry.DebitCreditCode = "D"
            entry.TransactionDescription = "April payments"
            manager.SaveJournalEntry(entry)
        Next

        ' Only the year 2024 and period 4 are given; the rest are empty or zero. The test expects
        ' the 75 entry first and the 25 entry second.
        Dim found As JournalListItems = manager.SearchJournal(Nothing, Nothing, 0, 2024, 4, "", 0, 0, 0, "", "", "", "")
        Assert.Equal(2, found.Count)
        Assert.Equal(info.Journal.JournalId, found(0).JournalId)
        Assert.Equal("Food Grant 2024", found(0).FundName)
        Assert.Equal("Food Expense", found(1).NaturalAccountName)
        Assert.Equal(25D, found(1).TransactionAmount)
    End Sub

    <Fact>
    Public Sub ABankExceptionPostedToTheBenefitItNamesPaysThatBenefitAndGoesToTheHistory()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID) VALUES (3, '00000077')")
        helper.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, CREATEDTTM) VALUES (31, 3, '00012345', '2024-04-01')")
        ' The exception's serial 00099999 matches no instrument, so it must be posted by hand to
        ' the instrument chosen from the resolutions.
        helper.ExecuteNonQuery("INSERT INTO BANKEXCEPTIONS (LOGID, SERIALNO, PAIDDATE, PAIDAMT, PRESENTMENTAMT, PROGRAMCODE) VALUES (5, '00099999', '2024-04-05', 23.40, 23.40, '0')")
        Dim manager As New FinancialManager()
        ' A lookup with "1234" offers instrument 00012345 as its first candidate.
        Assert.Equal("00012345", New FinancialManager().GetExceptionResolutions("1234").dtV_ResolveException(0).SERIALNO)

        ' Posting moves the exception's paid amount onto the instrument. The next three checks
        ' show the amount 23.40 on the instrument, the exception row removed, and the history
        ' recording the serial it went to.
        manager.PostToFoodInstrument("00012345", New FinancialManager().GetBankException(5))

        Assert.Equal(23.4D, CDec(helper.ExecuteScalar("SELECT PAIDAMT FROM FOODINSTRUMENT WHERE SERIALNO = '00012345'")))
        Assert.Equal(0, CInt(helper.ExecuteScalar("SELECT COUNT(*) FROM BANKEXCEPTIONS")))
        Assert.Equal("00012345", helper.ExecuteScalar("SELECT SerialNoPostedTo FROM BankExceptionHistory WHERE LOGID = 5"))
    End Sub

    <Fact>
    Public Sub TheFundsAccountsAndScheduleSavedAreWhatAJournalIsOfferedAndAnInquiryShowsThePostedBalance()
        Dim manager As New FinancialManager()
        Dim fund As New Fund()
        fund.FundName = "Infant Formula Grant"
        ' The returned fund carries the FundId that the account link below needs.
        fund = manager.SaveFund(fund)
        Dim account As New FinancialAccount()
        account.FinancialAccountCode = 120
        account.FinancialAccountName = "Formula Benefits"
        Dim links As New FundFinancialAccounts()
        Dim link As New FundFinancialAccount()
        link.FundId = fund.FundId
        link.FinancialAccountCode = 120
        links.Add(link)
        ' Saves the account together with its links to funds.
        manager.SaveFinancialAccount(account, links)
        Dim natural As New NaturalAccount()
        natural.NaturalAccountCode = 520
        natural.NaturalAccountName = "Formula Expense"
        natural.FinancialAccountTypeCode = "E"
        natural.NormalAccountBalanceCode = "D"
        manager.SaveNaturalAccount(natural)
        Dim period As New AccountingPeriod()
        period.AccountingYear = 2025
        period.AccountingPeriodValue = 1
        period.IsAcocuntingPeriodOpen = True
        period.StartDate = #1/1/2025#
        period.EndDate = #1/31/2025#
        manager.SaveAccountingPeriod(period)

        ' Every flag is set, so all the master lists are loaded.
        Dim master As FinancialsMaster = manager.GetFinancialsMaster(True, True, True, True, True)
        Assert.Contains(master.Funds.Cast(Of Fund)(), Function(f) f.FundName = "Infant Formula Grant")
        Assert.Contains(master.FundFinancialAccounts.Cast(Of FundFinancialAccount)(), Function(f) f.FundId = fund.FundId AndAlso f.FinancialAccountCode = 120)
        Assert.Contains(master.AccountingPeriods.Cast(Of AccountingPeriod)(), Function(a) a.AccountingYear = 2025)

        Dim info As JournalInfo = Journal(40)
        info.Journal.AccountingYear = 2025
        info.Journal.AccountingPeriod = 1
        info.JournalEntries(0).FundId = fund.FundId
        info.JournalEntries(0).FinancialAccountCode = 120
        info.JournalEntries(0).NaturalAccountCode = 520
        manager.PostJournal(info)
        ' Value type "A" matches the code the Journal helper gives every journal, so the 40 just
        ' posted shows as the summary amount.
        Dim balances As FinancialAccountSummaries = manager.GetFinancialAccountBalances(fund.FundId, 120, 520, 2025, 1, "A")
        Assert.Equal(40D, balances(1).SummaryAmount)
    End Sub

End Class
