Imports WIC.FinancialManagement

Public Class FinancialManagerTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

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
        manager.PostJournal(Journal(250, 100))
        manager.PostJournal(Journal(50))

        Dim helper = mServer.NewHelper()
        Assert.Equal(1, CInt(helper.ExecuteScalar("SELECT COUNT(*) FROM FINANCIALACCOUNTSUMMARY")))
        Assert.Equal(400, CInt(helper.ExecuteScalar("SELECT SUMMARYAMT FROM FINANCIALACCOUNTSUMMARY WHERE FUNDID = 1 AND ACCTGPERIOD = 3")))
    End Sub

End Class
