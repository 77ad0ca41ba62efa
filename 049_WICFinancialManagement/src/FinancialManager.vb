' Reads and writes the program's finance records: accounting periods, funds, statements, financial
' and natural accounts, journals with their account summaries, rebate suppliers, agreements,
' schedules and invoices, and bank exceptions against food instruments. Most methods build a
' Filters list of property-name conditions, call DBHelper Search, Load, Save or Delete with a
' mapping, and return the filled entity or collection. Their Finally blocks close DBHelper's
' shared connection only when no transaction is open. As a result, work called inside PostJournal,
' SaveFinancialAccount or the bank-exception posting methods keeps the connection until the outer
' commit or rollback. Bank-exception and reconciliation searches assemble parameterized SQL text
' themselves.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports System.Text
Imports WIC.Reporting
Imports WIC.Vendor
Imports WIC.FoodInstruments
Imports WIC.Utilities
Imports WIC.LocalCache


''' <summary>
''' Holds no state beyond two query constants. Each public method stands alone, except where a
''' transaction opened by one method spans calls to others in this class.
''' </summary>
Public Class FinancialManager
    Inherits BusinessManagerBase

#Region " Private Constants "

    ''' <summary>
    ''' Selects the distinct accounting years in AccountingPeriod in ascending order.
    ''' GetDistinctFinancialYears copies them into its result in this order, so the array it returns
    ''' runs from low to high.
    ''' </summary>
    Private Const FiscalQuery As String = "SELECT DISTINCT ACCTGYR FROM AccountingPeriod ORDER BY ACCTGYR ASC"
    ''' <summary>
    ''' The same distinct-year query over FundObligationVariant, feeding
    ''' GetDistinctFundObligationVariantYears. The ascending order here is the order of that
    ''' method's array.
    ''' </summary>
    Private Const FundObligationQuery As String = "SELECT DISTINCT ACCTGYR FROM FundObligationVariant ORDER BY ACCTGYR ASC"


#End Region
#Region " Public Functions "

    ''' <summary>
    ''' Not currently used.  Included for sample purposes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#Region " Accounting Period "

    ''' <summary>
    ''' Get a collection of all Accounting Periods.
    ''' </summary>
    Public Function GetAllAccountingPeriods() As AccountingPeriods
        Dim accountingPeriods As New AccountingPeriods()
        Try
            ' Search fills the collection handed to it rather than returning one, which is why the
            ' empty AccountingPeriods is created first. No Filters argument is passed, so only the
            ' mapping itself limits what is read.
            DBHelper.Search(Mapping.AccountingPeriodMapping.GetMappings, accountingPeriods)
            Return accountingPeriods
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is left open while DBHelper reports a transaction, because closing it
            ' then would cut off work that a caller such as PostJournal still has to commit. The
            ' method that began the transaction closes the connection in its own Finally after
            ' CommitTrans or RollbackTrans. The same check ends almost every method below.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Get a collection of accounting periods for the given fiscal year.
    ''' </summary>
    Public Function GetAccountingPeriods(ByVal accountingYear As Integer) As AccountingPeriods
        Dim accountingPeriods As New AccountingPeriods()
        Dim filters As New Filters()
        Try
            ' Filter names are entity property names resolved through the mapping, not column
            ' names. A year with no periods leaves the collection empty rather than Nothing.
            filters.Add(New Filter("AccountingYear", OperatorType.Equal, accountingYear))

            DBHelper.Search(Mapping.AccountingPeriodMapping.GetMappings, accountingPeriods, filters)
            filters = Nothing

            Return accountingPeriods
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Save accountingPeriods in collection
    ''' </summary>
    Public Function SaveAccountingPeriods(ByVal accountingPeriods As AccountingPeriods) As AccountingPeriods
        Try
            ' The whole collection goes to one Save call. The instance returned is the one the
            ' caller passed, so the caller's reference and the result are the same object.
            DBHelper.Save(accountingPeriods)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        ' This Return follows the Try, so it is reached only when Save did not throw.
        Return accountingPeriods

    End Function

    ''' <summary>
    ''' Save accountingPeriod
    ''' </summary>
    Public Function SaveAccountingPeriod(ByVal accountingPeriod As AccountingPeriod) As AccountingPeriod
        Try
            ' Single-period counterpart of SaveAccountingPeriods. Whatever Save sets on the object
            ' is visible through the returned reference, which is the argument itself.
            DBHelper.Save(accountingPeriod)
            Return accountingPeriod
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region " Fund "

    ''' <summary>
    ''' Get a collection of all funds.
    ''' </summary>
    Public Function GetAllFunds() As Funds
        Dim funds As New Funds()
        Try
            ' Unfiltered search over the fund mapping. GetFinancialsMaster calls this when its
            ' getFunds flag is set.
            DBHelper.Search(Mapping.FundMapping.GetMappings, funds)
            Return funds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Save a fund.
    ''' </summary>
    Public Function SaveFund(ByVal fund As Fund) As Fund
        Try
            DBHelper.Save(fund)
            Return fund
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Checks if the fund is in use before deleting the same.
    ''' </summary>
    Public Function IsFundInUse(ByVal selectedFundId As Integer) As Boolean
        Dim filters As New Filters()
        Dim fundFinancialAccounts As New FundFinancialAccounts()

        Try
            ' Only FundFinancialAccount links count as use here. Journal entries naming the fund
            ' are checked separately by IsJournalEntriesExistsForFund, so a caller that wants that
            ' guard too must call both.
            filters.Add(New Filter("FundId", OperatorType.Equal, selectedFundId))
            DBHelper.Search(Mapping.FundFinancialAccountMapping.GetMappings, fundFinancialAccounts, filters)
            ' A single link is enough. The count is used for nothing else, so one link and twenty
            ' give the same True.
            If fundFinancialAccounts.Count > 0 Then Return True

            Return False
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Delete a fund from the database.
    ''' </summary>
    Public Sub DeleteFund(ByVal fund As Fund)
        Try
            ' Deletes the given fund directly, with no in-use check of its own. IsFundInUse is the
            ' separate step meant to run first.
            DBHelper.Delete(fund)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

#End Region

#Region " Statement "

    ''' <summary>
    ''' Get a collection of all statements.
    ''' </summary>
    Public Function GetAllStatements() As Statements
        Dim statements As New Statements()
        Try
            ' Unfiltered search. Every statement the mapping returns comes back, with no paging.
            DBHelper.Search(Mapping.StatementMapping.GetMappings, statements)
            Return statements
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Save a statement.
    ''' </summary>
    Public Function SaveStatement(ByVal statement As Statement) As Statement
        Try
            DBHelper.Save(statement)
            Return statement
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' Get a statement from the database.
    ''' </summary>
    Public Function GetStatement(ByVal statementId As Integer) As Statement
        Dim statements As New Statements()
        Dim statement As New Statement()
        Dim filters As New Filters()

        Try
            ' Only the key is set before Load, which fills the remaining properties of this same
            ' instance from the stored statement with that id.
            statement.StatementId = statementId

            DBHelper.Load(statement)
            Return statement
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region " Statement Line "

    ''' <summary>
    ''' Returns all statement lines for the given statementId
    ''' </summary>
    Public Function GetStatementLines(ByVal statementId As Integer) As StatementLines
        Dim statementLines As New StatementLines()
        Dim filters As New Filters()

        Try
            ' Filters on statement id alone; page and row are not filtered, so the lines of every
            ' page come back together.
            filters.Add(New Filter("StatementId", OperatorType.Equal, statementId))
            DBHelper.Search(Mapping.StatementLineMapping.GetMappings, statementLines, filters)
            Return statementLines
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves one statement line and returns the same instance. Elsewhere a line's accounts are
    ''' found by StatementId, StatementPageNumber and StatementRowId together, so changing any of
    ''' those on a saved line separates it from accounts recorded under the old values.
    ''' </summary>
    Public Function SaveStatementLine(ByVal statementLine As StatementLine) As StatementLine
        Try
            DBHelper.Save(statementLine)
            Return statementLine
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Reports whether any StatementLineAccount matches all three of statement id, page number and
    ''' row id. An account on the same page but a different row does not count.
    ''' </summary>
    Public Function IsStatementLineInUse(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer) As Boolean
        Dim statementLineAccounts As New StatementLineAccounts()
        Dim filters As New Filters()
        Try
            filters.Add(New Filter("StatementId", OperatorType.Equal, statementId))
            filters.Add(New Filter("StatementPageNumber", OperatorType.Equal, statementPageNumber))
            filters.Add(New Filter("StatementRowId", OperatorType.Equal, statementRowId))
            DBHelper.Search(Mapping.StatementLineAccountMapping.GetMappings, statementLineAccounts, filters)
            If statementLineAccounts.Count > 0 Then Return True
            Return False
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes the line itself only; StatementLineAccounts under it are not touched here.
    ''' IsStatementLineInUse reports whether such accounts exist.
    ''' </summary>
    Public Sub DeleteStatementLine(ByVal statementLine As StatementLine)
        Try
            DBHelper.Delete(statementLine)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " Statement Line Account "

    ''' <summary>
    ''' Returns all statement line accounts for the given statementId, statementPageNumber, and statementRowId.
    ''' </summary>
    Public Function GetStatementLineAccounts(ByVal statementId As Integer, ByVal statementPageNumber As Integer, ByVal statementRowId As Integer) As StatementLineAccounts
        Dim statementLineAccounts As New StatementLineAccounts()
        Dim filters As New Filters()

        Try
            ' Uses the same three-part filter as IsStatementLineInUse. This method returns the
            ' matches, where that one only counts them.
            filters.Add(New Filter("StatementId", OperatorType.Equal, statementId))
            filters.Add(New Filter("StatementPageNumber", OperatorType.Equal, statementPageNumber))
            filters.Add(New Filter("StatementRowId", OperatorType.Equal, statementRowId))
            DBHelper.Search(Mapping.StatementLineAccountMapping.GetMappings, statementLineAccounts, filters)
            Return statementLineAccounts
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the whole collection in one call and returns the argument instance.
    ''' </summary>
    Public Function SaveStatementLineAccounts(ByVal statementLineAccounts As StatementLineAccounts) As StatementLineAccounts
        Try
            DBHelper.Save(statementLineAccounts)
            Return statementLineAccounts
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves a single account and returns the same instance.
    ''' </summary>
    Public Function SaveStatementLineAccount(ByVal statementLineAccount As StatementLineAccount) As StatementLineAccount
        Try
            DBHelper.Save(statementLineAccount)
            Return statementLineAccount
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes one statement line account. No in-use check is made before the delete.
    ''' </summary>
    Public Sub DeleteStatementLineAccount(ByVal statementLineAccount As StatementLineAccount)
        Try
            DBHelper.Delete(statementLineAccount)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " FundObligationVariant "

    ''' <summary>
    ''' Get all Fund obligations for a particular accounting year.
    ''' </summary>
    Public Function GetFundObligationVariants(ByVal fiscalYear As Integer) As FundObligationVariants
        Dim fundObligationVariants As New FundObligationVariants()
        Dim filters As New Filters()

        Try
            ' The FundObligationVariant property is AccountingYear even though the parameter is
            ' named fiscalYear; both carry the same integer.
            filters.Add(New Filter("AccountingYear", OperatorType.Equal, fiscalYear))

            DBHelper.Search(Mapping.FundObligationVariantMapping.GetMappings, fundObligationVariants, filters)
            filters = Nothing

            Return fundObligationVariants
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Get distinct Funds Years for which variants are present.
    ''' </summary>
    Public Function GetDistinctFundObligationVariantYears() As Integer()
        Dim statementLineVariant As New FundObligationVariant()
        Dim sbSql As New StringBuilder()
        Dim ds As New DataSet()
        Dim index As Integer = 0
        Dim fiscalYears() As Integer

        Try
            sbSql.Append(FundObligationQuery)

            ' Runs the constant query as raw SQL through ExecuteDataSet instead of a mapping, and
            ' reads only the first table of the result.
            ds = DBHelper.ExecuteDataSet(sbSql.ToString)

            ' The upper bound is Rows.Count - 1. With zero rows this becomes Dim arr(-1), a valid
            ' zero-length array, so the method returns an empty array instead of Nothing. With
            ' three years the bounds are 0 to 2.
            Dim arrFiscalYears(ds.Tables(0).Rows.Count - 1) As Integer
            For recIndex As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' index climbs in step with recIndex, so each row lands at its own position.
                ' Column 0 holds the year. A NULL year would make this CType throw, so the
                ' distinct list must not contain NULL.
                arrFiscalYears(index) = CType(ds.Tables(0).Rows(recIndex).Item(0), Integer)
                index += 1
            Next

            fiscalYears = arrFiscalYears
            Return fiscalYears
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Save fundObligationVariants in collection
    ''' </summary>
    Public Function SaveFundObligationVariants(ByVal fundObligationVariants As FundObligationVariants) As FundObligationVariants
        Try
            ' Saves the whole variant collection in one call and returns the argument.
            DBHelper.Save(fundObligationVariants)
            Return fundObligationVariants
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Save fundObligationVariant
    ''' </summary>
    Public Function SaveFundObligationVariant(ByVal fundObligationVariant As FundObligationVariant) As FundObligationVariant
        Try
            ' Saves a single variant and returns the argument instance.
            DBHelper.Save(fundObligationVariant)
            Return fundObligationVariant
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

#Region " AccountingPeriod "

    ''' <summary>
    ''' Get distinct Fiscal Years for which periods are present.
    ''' </summary>
    Public Function GetDistinctFinancialYears() As Integer()
        Dim accountingPeriod As New AccountingPeriods()
        Dim sbSql As New StringBuilder()
        Dim ds As New DataSet()
        Dim index As Integer = 0
        Dim fiscalYears() As Integer

        Try
            sbSql.Append(FiscalQuery)

            ' Same array build as GetDistinctFundObligationVariantYears, here over
            ' AccountingPeriod years. An empty table gives a zero-length array.
            ds = DBHelper.ExecuteDataSet(sbSql.ToString)

            Dim arrFiscalYears(ds.Tables(0).Rows.Count - 1) As Integer
            For recIndex As Integer = 0 To ds.Tables(0).Rows.Count - 1
                arrFiscalYears(index) = CType(ds.Tables(0).Rows(recIndex).Item(0), Integer)
                index += 1
            Next

            fiscalYears = arrFiscalYears
            Return fiscalYears
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


#End Region

#Region " FinancialAccount "

    ''' <summary>
    ''' Get a collection of all Financial accounts.
    ''' </summary>
    Public Function GetAllFinancialAccounts() As FinancialAccounts
        Try
            Dim financialAccounts As New FinancialAccounts()

            ' Unfiltered search over the financial account mapping. GetFinancialsMaster calls this
            ' when getFinancialAccounts is True.
            DBHelper.Search(Mapping.FinancialAccountMapping.GetMappings, financialAccounts)
            Return financialAccounts
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Save a financial Account.
    ''' </summary>
    Public Function SaveFinancialAccount(ByVal financialAccount As FinancialAccount, ByVal fundFinancialAccounts As FundFinancialAccounts) As FinancialAccount
        Try
            ' The account and its fund links are saved in one transaction, so a failure in either
            ' is rolled back for both in the Catch below.
            DBHelper.BeginTrans()

            'Save the Financial Account
            DBHelper.Save(financialAccount)

            'Update Financial account code for all the funds in the collection
            For Each fundFinancialAccount As FundFinancialAccount In fundFinancialAccounts
                ' The copy runs after the account's Save, so each link takes the code the account
                ' holds once saved. Every link in the collection is rewritten to this account's
                ' code, whatever it held before.
                fundFinancialAccount.FinancialAccountCode = financialAccount.FinancialAccountCode
            Next

            ' Called while the transaction is open, so the Finally in SaveFundFinancialAccounts
            ' leaves the connection open. The close happens in this method's Finally after the
            ' commit. An empty collection still reaches this call.
            SaveFundFinancialAccounts(fundFinancialAccounts)

            ' The commit comes only after both saves have succeeded. The object returned is the
            ' argument itself.
            DBHelper.CommitTrans()
            Return financialAccount

        Catch ex As Exception
            ' Rolls back the account save together with any link saves, then rethrows.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Checks if the financial account is in use or not, before deleting
    ''' </summary>
    Public Function IsFinancialAccountInUse(ByVal selectedFinancialAccountId As Integer) As Boolean
        Dim filters As New Filters()
        Dim fundFinancialAccounts As New FundFinancialAccounts()
        Dim statementLineAccounts As New StatementLineAccounts()
        Dim blnInUse As Boolean
        Try
            ' The id is matched against FinancialAccountCode, so callers pass the account code
            ' here. One Filters object serves both searches, which means StatementLineAccount must
            ' also expose a FinancialAccountCode property.
            filters.Add(New Filter("FinancialAccountCode", OperatorType.Equal, selectedFinancialAccountId))
            DBHelper.Search(Mapping.FundFinancialAccountMapping.GetMappings, fundFinancialAccounts, filters)
            ' If a fund link exists, the statement-line search is skipped and the result is True
            ' after one query.
            blnInUse = fundFinancialAccounts.Count > 0
            If Not blnInUse Then
                ' This second search runs only when no fund link was found. A match here marks the
                ' account as in use just the same.
                DBHelper.Search(Mapping.StatementLineAccountMapping.GetMappings, statementLineAccounts, filters)
                blnInUse = statementLineAccounts.Count > 0
            End If
            Return blnInUse
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            statementLineAccounts = Nothing
            fundFinancialAccounts = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the financial account
    ''' </summary>
    Public Sub DeleteFinancialAccount(ByVal financialAccount As FinancialAccount)
        Try
            ' Deletes the account row alone; fund links are not removed here.
            ' IsFinancialAccountInUse reports whether any remain.
            DBHelper.Delete(financialAccount)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub


#End Region

#Region " NaturalAccount "

    ''' <summary>
    ''' Get a collection of all Natural accounts.
    ''' </summary>
    Public Function GetAllNaturalAccounts() As NaturalAccounts
        Try
            Dim naturalAccounts As New NaturalAccounts()

            ' Unfiltered natural account search, used by GetFinancialsMaster.
            DBHelper.Search(Mapping.NaturalAccountMapping.GetMappings, naturalAccounts)
            Return naturalAccounts
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Save a naturl Account.
    ''' </summary>
    Public Function SaveNaturalAccount(ByVal naturalAccount As NaturalAccount) As NaturalAccount
        Try
            ' Saves one natural account and returns the argument instance.
            DBHelper.Save(naturalAccount)
            Return naturalAccount
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Checks if the Natural account is in use or not, before deleting
    ''' </summary>
    Public Function IsNaturalAccountInUse(ByVal naturalAccountId As Integer) As Boolean
        Dim filters As New Filters()
        Dim statementLineAccounts As New StatementLineAccounts()
        Dim journalEntries As New JournalEntries()
        Dim blnInUse As Boolean
        Try
            ' Both searches match on NaturalAccountCode. Statement line accounts are checked
            ' first, and journal entries only when none exist.
            filters.Add(New Filter("NaturalAccountCode", OperatorType.Equal, naturalAccountId))
            DBHelper.Search(Mapping.StatementLineAccountMapping.GetMappings, statementLineAccounts, filters)
            blnInUse = statementLineAccounts.Count > 0
            If Not blnInUse Then
                ' Because the filter is shared, JournalEntry must expose NaturalAccountCode. A
                ' single entry is enough to return True.
                DBHelper.Search(Mapping.JournalEntryMapping.GetMappings, journalEntries, filters)
                blnInUse = journalEntries.Count > 0
            End If
            Return blnInUse
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            statementLineAccounts = Nothing
            journalEntries = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the naturl account
    ''' </summary>
    Public Sub DeleteNaturalAccount(ByVal naturalAccount As NaturalAccount)
        Try
            ' Deletes without an in-use test of its own; IsNaturalAccountInUse is the separate
            ' check.
            DBHelper.Delete(naturalAccount)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " Journal "

    ''' <summary>
    ''' Gets all fund financial accounts for the given financial account
    ''' </summary>
    Public Function GetFundFinancialAccounts(ByVal financialAccountId As Integer) As FundFinancialAccounts
        Dim filters As New Filters()
        Try
            Dim fundFinancialAccounts As New FundFinancialAccounts()

            ' Filtered by FinancialAccountCode. These are the links SaveFinancialAccount rewrites
            ' and saves.
            filters.Add(New Filter("FinancialAccountCode", OperatorType.Equal, financialAccountId))

            DBHelper.Search(Mapping.FundFinancialAccountMapping.GetMappings, fundFinancialAccounts, filters)
            Return fundFinancialAccounts
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Gets all journal entries for a given journalId.
    ''' </summary>
    Public Function GetJournalInfo(ByVal journalId As Integer) As JournalInfo
        ' Builds the journal view from three separate reads, each of which closes the connection
        ' itself when no transaction is open. This method has no Finally. A failure in any read
        ' abandons the rest.
        Try
            Dim journalInfo As New JournalInfo
            With journalInfo
                ' Header, entries and list items are all fetched by the same journalId.
                ' PostJournal later reads Journal and JournalEntries from an object of this shape.
                .Journal = GetJournal(journalId)
                .JournalEntries = GetJournalEntries(journalId)
                .JournalListItems = GetJournalListItems(journalId)
            End With

            Return journalInfo

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Saves the given journal
    ''' </summary>
    Public Function SaveJournal(ByVal journal As Journal) As Journal
        Try
            ' Saves only the journal header; its entries are saved through SaveJournalEntry.
            DBHelper.Save(journal)
            Return journal
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Saves the given journal entry.
    ''' </summary>
    Public Function SaveJournalEntry(ByVal journalEntry As JournalEntry) As JournalEntry
        Try
            ' Saves one entry on its own. PostJournal never calls this, so entries must already be
            ' saved if they are to persist after posting.
            DBHelper.Save(journalEntry)
            Return journalEntry
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Posts the given journal
    ''' </summary>
    Public Function PostJournal(ByVal journalInfo As JournalInfo) As JournalInfo
        Dim filters As Filters
        Dim journalEntry As JournalEntry
        Dim financialAccountSummary As FinancialAccountSummary
        Dim existingFinancialAccountSummaries As FinancialAccountSummaries
        Dim financialAccountSummaries As FinancialAccountSummaries

        Try
            ' Everything below runs in one transaction, so the header save and the summary save
            ' either both commit or both roll back. The helpers called inside keep the connection
            ' open because inTransaction is True.
            DBHelper.BeginTrans()

            With journalInfo
                ' The header is saved first and reassigned from the return value. Its
                ' AccountingYear, AccountingPeriod and ValueTypeCode then select which
                ' FinancialAccountSummary rows are loaded for updating on the next line.
                .Journal = SaveJournal(.Journal)
                'Collection of financial account summaries
                financialAccountSummaries = GetFinancialAccountSummaries(.Journal.AccountingYear, .Journal.AccountingPeriod, .Journal.ValueTypeCode)

                'Update calculate balance with the new amount
                For Each journalEntry In .JournalEntries
                    ' A new Filters per entry, keyed on fund, financial account and natural
                    ' account. Year, period and value type are already fixed by the loaded set, so
                    ' these three codes pick out one summary.
                    filters = New Filters
                    With filters
                        .Add(New Filter("FundId", OperatorType.Equal, journalEntry.FundId))
                        .Add(New Filter("FinancialAccountCode", OperatorType.Equal, journalEntry.FinancialAccountCode))
                        .Add(New Filter("NaturalAccountCode", OperatorType.Equal, journalEntry.NaturalAccountCode))
                    End With
                    'Check if the balance exists in collection
                    If financialAccountSummaries.Contains(filters) Then
                        ' Search returns the matching summaries, but only the first is updated, so
                        ' the running balance lives on element 0.
                        existingFinancialAccountSummaries = financialAccountSummaries.Search(filters)
                        ' Adds the entry's amount to the stored total. Example: a summary at 500
                        ' with entries of 100 and -30 for the same codes ends at 570.
                        existingFinancialAccountSummaries(0).SummaryAmount += journalEntry.TransactionAmount
                    Else
                        'Insert new entry
                        financialAccountSummary = New FinancialAccountSummary
                        ' No summary exists yet for these codes in this year, period and value
                        ' type. A new one starts at the entry's amount and takes its period keys
                        ' from the journal header rather than the entry.
                        With financialAccountSummary
                            .FundId = journalEntry.FundId
                            .FinancialAccountCode = journalEntry.FinancialAccountCode
                            .NaturalAccountCode = journalEntry.NaturalAccountCode
                            .AccountingYearCode = journalInfo.Journal.AccountingYear
                            .AccountingPeriod = journalInfo.Journal.AccountingPeriod
                            .ValueTypeCode = journalInfo.Journal.ValueTypeCode
                            .SummaryAmount = journalEntry.TransactionAmount
                        End With
                        ' The new summary joins the same collection, so a later entry with the
                        ' same three codes is found by Contains and added to it. Example: entries
                        ' of 100 and 40 for a new key yield one summary of 140, not two rows.
                        financialAccountSummaries.Add(financialAccountSummary)
                    End If
                Next

                ' Compact is called on the collection before it is saved. The amounts accumulated
                ' above are what Save then writes.
                financialAccountSummaries.Compact()
                ' One Save writes every summary in the collection. Its result is not passed back;
                ' the caller receives journalInfo.
                financialAccountSummaries = SaveFinancialAccountSummaries(financialAccountSummaries)
            End With

            ' Commits only after both the header and the summaries are saved.
            DBHelper.CommitTrans()
            Return journalInfo

        Catch ex As Exception
            ' Undoes the header and summary saves before rethrowing, so no balance is left half
            ' posted.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the journal from database
    ''' </summary>
    Public Sub DeleteJournal(ByVal journal As Journal)
        ' Entry rows go first through raw SQL keyed on JRNLID, then the journal object. Both run
        ' inside one transaction, so either both are gone or neither is.
        Try
            Dim deletequery As String

            'Delete Query
            deletequery = "DELETE FROM JOURNALENTRY WHERE JRNLID = " + CType(journal.JournalId, String)

            With DBHelper
                .BeginTrans()
                ' ExecuteScalar runs the DELETE and its return value is ignored. Removing entries
                ' before the journal means no entry ever refers to a deleted journal, even within
                ' the transaction.
                .ExecuteScalar(deletequery)
                .Delete(journal)
                .CommitTrans()
            End With
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the journal entry from database
    ''' </summary>
    Public Sub DeleteJournalEntry(ByVal journalEntry As JournalEntry)
        Try
            ' Deletes one entry. Summaries already posted from it are not adjusted here.
            DBHelper.Delete(journalEntry)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Gets all Fund Financial accounts
    ''' </summary>
    Public Function GetAllFundFinancialAccounts() As FundFinancialAccounts
        Try
            Dim fundFinancialAccounts As New FundFinancialAccounts()

            ' Unfiltered search over every fund-to-financial-account link, used by
            ' GetFinancialsMaster.
            DBHelper.Search(Mapping.FundFinancialAccountMapping.GetMappings, fundFinancialAccounts)
            Return fundFinancialAccounts
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Searches for the given journal criteria.
    ''' </summary>
    Public Function SearchJournal(ByVal transactionStartDate As Date, ByVal transactionEndDate As Date, ByVal journalId As Integer, ByVal accountingYear As Integer, _
                                ByVal accountingPeriod As Integer, ByVal journalTypeCode As String, ByVal fundId As Integer, ByVal financialAccountCode As Integer, _
                                ByVal naturalAccountCode As Integer, ByVal agencyId As String, ByVal journalStatusCode As String, _
                                ByVal valueTypeCode As String, ByVal createdBy As String) As JournalListItems
        ' Each argument adds a filter only when it holds a real value. With none set, Search
        ' receives an empty Filters list.
        Dim filters As New Filters()
        Try
            Dim journalListItems As New JournalListItems()

            ' Both dates must differ from the default Date for the range to apply, so passing only
            ' one leaves the date unfiltered. Both bounds are inclusive.
            If Not transactionStartDate = Nothing And Not transactionEndDate = Nothing Then
                filters.Add(New Filter("TransactionDate", OperatorType.GreaterThanOrEqual, transactionStartDate))
                filters.Add(New Filter("TransactionDate", OperatorType.LessThanOrEqual, transactionEndDate))
            End If

            ' Integer criteria use 0 or a negative value to mean "not given", so an id of 0 cannot
            ' be searched for.
            If journalId > 0 Then
                filters.Add(New Filter("JournalId", OperatorType.Equal, journalId))
            End If
            If accountingYear > 0 Then
                filters.Add(New Filter("AccountingYear", OperatorType.Equal, accountingYear))
            End If
            If accountingPeriod > 0 Then
                filters.Add(New Filter("AccountingPeriod", OperatorType.Equal, accountingPeriod))
            End If
            ' In Visual Basic a Nothing string equals String.Empty, so both Nothing and "" skip
            ' this filter. The same holds for every string criterion below.
            If Not journalTypeCode = String.Empty Then
                filters.Add(New Filter("JournalTypeCode", OperatorType.Equal, journalTypeCode))
            End If
            If fundId > 0 Then
                filters.Add(New Filter("FundId", OperatorType.Equal, fundId))
            End If
            If financialAccountCode > 0 Then
                filters.Add(New Filter("FinancialAccountCode", OperatorType.Equal, financialAccountCode))
            End If
            If naturalAccountCode > 0 Then
                filters.Add(New Filter("NaturalAccountCode", OperatorType.Equal, naturalAccountCode))
            End If
            If Not agencyId = String.Empty Then
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
            End If
            If Not journalStatusCode = String.Empty Then
                filters.Add(New Filter("JournalStatusCode", OperatorType.Equal, journalStatusCode))
            End If
            If Not valueTypeCode = String.Empty Then
                filters.Add(New Filter("ValueTypeCode", OperatorType.Equal, valueTypeCode))
            End If
            If Not createdBy = String.Empty Then
                ' createdBy is matched against the CreateUserId property.
                filters.Add(New Filter("CreateUserId", OperatorType.Equal, createdBy))
            End If

            ' Results come from the JournalListItem mapping, the same one GetJournalListItems
            ' uses.
            DBHelper.Search(Mapping.JournalListItemMapping.GetMappings, journalListItems, filters)
            Return journalListItems

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Gets current year and previous year balance for the given account.
    ''' </summary>
    Public Function GetFinancialAccountBalances(ByVal fundId As Integer, ByVal financialAccountId As Integer, ByVal naturalAccountId As Integer, ByVal accountingYear As Integer,
                                                ByVal accoutingPeriod As Integer, ByVal valueTypeCode As String) As FinancialAccountSummaries
        ' Returns two summaries: index 0 holds the period before the one requested, and index 1
        ' holds the requested period itself.
        Try
            Dim financialAccountSummaries As New FinancialAccountSummaries()
            With financialAccountSummaries
                ' The prior period wraps at the year boundary. Example: period 1 of year Y reads
                ' period 12 of year Y-1, while period 5 of year Y reads period 4 of year Y. This
                ' assumes periods numbered 1 to 12.
                .Add(GetFinancialAccountSummary(fundId, financialAccountId, naturalAccountId, CType(IIf(accoutingPeriod = 1, accountingYear - 1, accountingYear), Integer),
                                     CType(IIf(accoutingPeriod = 1, 12, accoutingPeriod - 1), Integer), valueTypeCode))
                ' Loads the current-period summary the same way, by full key, through
                ' GetFinancialAccountSummary.
                .Add(GetFinancialAccountSummary(fundId, financialAccountId, naturalAccountId, accountingYear, accoutingPeriod, valueTypeCode))
            End With
            Return financialAccountSummaries
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Checks if journal entries exists for the given fund
    ''' </summary>
    Public Function IsJournalEntriesExistsForFund(ByVal fundId As Integer) As Boolean
        Dim journalEntries As New JournalEntries()
        Dim filters As New Filters()
        Try
            ' Checks JournalEntry rows naming the fund, alongside IsFundInUse, which looks only at
            ' fund links.
            filters.Add(New Filter("FundId", OperatorType.Equal, fundId))
            DBHelper.Search(Mapping.JournalEntryMapping.GetMappings, journalEntries, filters)
            If journalEntries.Count > 0 Then Return True

            Return False
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region " RebateSupplier "

    ''' <summary>
    ''' Saves one rebate supplier and returns the argument.
    ''' </summary>
    Public Function SaveRebateSupplier(ByVal rebateSupplier As RebateSupplier) As RebateSupplier

        Try
            DBHelper.Save(rebateSupplier)
            Return rebateSupplier
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds a supplier with only its id, loads it, then deletes it. Because of the Load, Delete
    ''' receives the stored values rather than just the key.
    ''' </summary>
    Public Sub DeleteRebateSupplier(ByVal supplierId As Integer)
        Dim rebateSupplier As RebateSupplier

        Try
            rebateSupplier = New RebateSupplier
            rebateSupplier.SupplierId = supplierId
            DBHelper.Load(rebateSupplier)
            DBHelper.Delete(rebateSupplier)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

#End Region

#Region " RebateManufacturerProduct "

    ''' <summary>
    ''' supplierId always filters. An empty basefoodCategoryCode returns every product of that
    ''' supplier, which is how GetRebateSupplierInfo asks for all of them.
    ''' </summary>
    Public Function GetRebateManufacturerProducts(ByVal supplierId As Integer, ByVal basefoodCategoryCode As String) As RebateManufacturerProducts
        Dim rebateManufacturerProducts As New RebateManufacturerProducts()
        Dim filters As New Filters()
        Try
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            ' The code is matched against the BaseFoodCategoryId property. Nothing is treated like
            ' "" in this test.
            If Not basefoodCategoryCode = String.Empty Then
                filters.Add(New Filter("BaseFoodCategoryId", OperatorType.Equal, basefoodCategoryCode))
            End If
            DBHelper.Search(Mapping.RebateManufacturerProductMapping.GetMappings, rebateManufacturerProducts, filters)
            Return rebateManufacturerProducts
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves one manufacturer product. IsProductInUse covers references to a product from agreement
    ''' and invoice items.
    ''' </summary>
    Public Function SaveRebateManufacturerProduct(ByVal rebateManufacturerProduct As RebateManufacturerProduct) As RebateManufacturerProduct
        Try
            DBHelper.Save(rebateManufacturerProduct)
            Return rebateManufacturerProduct
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the product row as given; no in-use check is made here.
    ''' </summary>
    Public Sub DeleteRebateManufacturerProduct(ByVal rebateManufacturerProduct As RebateManufacturerProduct)
        Try
            DBHelper.Delete(rebateManufacturerProduct)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub


#End Region

#Region " RebateAgreement "

    ''' <summary>
    ''' Saves one agreement and returns the argument.
    ''' </summary>
    Public Function SaveRebateAgreement(ByVal rebateAgreement As RebateAgreement) As RebateAgreement
        Try
            DBHelper.Save(rebateAgreement)
            Return rebateAgreement
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes the agreement as given. IsAgreementInUse is the separate check for items that
    ''' reference it.
    ''' </summary>
    Public Sub DeleteRebateAgreement(ByVal rebateAgreement As RebateAgreement)
        Try
            DBHelper.Delete(rebateAgreement)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " RebateSchedule "

    ''' <summary>
    ''' Supplier and agreement are both required filters, so every schedule of one agreement comes
    ''' back.
    ''' </summary>
    Public Function GetRebateSchedules(ByVal supplierId As Integer, ByVal AgreementID As Integer) As RebateSchedules
        Dim rebateSchedules As New RebateSchedules()
        Dim filters As New Filters()
        Try
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            filters.Add(New Filter("AgreementId", OperatorType.Equal, AgreementID))
            DBHelper.Search(Mapping.RebateScheduleMapping.GetMappings, rebateSchedules, filters)
            Return rebateSchedules
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves one schedule and returns the argument.
    ''' </summary>
    Public Function SaveRebateSchedule(ByVal rebateSchedule As RebateSchedule) As RebateSchedule
        Try
            DBHelper.Save(rebateSchedule)
            Return rebateSchedule
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region " RebateAgreementItem "

    ''' <summary>
    ''' Returns agreement items for one supplier and agreement. GetRebateScheduleInfo narrows the
    ''' same set further by ScheduleId.
    ''' </summary>
    Public Function GetRebateAgreementItems(ByVal supplierId As Integer, ByVal agreementId As Integer) As RebateAgreementItems
        Dim rebateAgreementItems As New RebateAgreementItems()
        Dim filters As New Filters()
        Try
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            filters.Add(New Filter("AgreementId", OperatorType.Equal, agreementId))
            DBHelper.Search(Mapping.RebateAgreementItemMapping.GetMappings, rebateAgreementItems, filters)
            Return rebateAgreementItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves one agreement item and returns it.
    ''' </summary>
    Public Function SaveRebateAgreementItem(ByVal rebateAgreementItem As RebateAgreementItem) As RebateAgreementItem
        Try
            DBHelper.Save(rebateAgreementItem)
            Return rebateAgreementItem
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes one agreement item as given, with no in-use check.
    ''' </summary>
    Public Sub DeleteRebateAgreementItem(ByVal rebateAgreementItem As RebateAgreementItem)
        Try
            DBHelper.Delete(rebateAgreementItem)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub


#End Region

#Region " RebateAgreementItemRx "

    ''' <summary>
    ''' Returns Rx items for one supplier and agreement, filtered the same way as
    ''' GetRebateAgreementItems.
    ''' </summary>
    Public Function GetRebateAgreementItemRxs(ByVal supplierId As Integer, ByVal agreementId As Integer) As RebateAgreementItemRxs
        Dim filters As New Filters()
        Dim rebateAgreementItemRxs As New RebateAgreementItemRxs()
        Try
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            filters.Add(New Filter("AgreementId", OperatorType.Equal, agreementId))
            DBHelper.Search(Mapping.RebateAgreementItemRxMapping.GetMappings, rebateAgreementItemRxs, filters)
            Return rebateAgreementItemRxs
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region


#Region " RebateSupplier "

#Region " RebateSupplierListItem "

    ''' <summary>
    ''' Unfiltered list of supplier list items from their own mapping.
    ''' </summary>
    Public Function GetRebateSupplierListItems() As RebateSupplierListItems
        Dim rebateSupplierListItems As New RebateSupplierListItems()
        Try
            DBHelper.Search(Mapping.RebateSupplierListItemMapping.GetMappings, rebateSupplierListItems)
            Return rebateSupplierListItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Assembles the supplier, all its products and its agreements from three reads. This method
    ''' has no Finally; each helper handles the connection in its own.
    ''' </summary>
    Public Function GetRebateSupplierInfo(ByVal supplierId As Integer) As RebateSupplierInfo
        Try
            Dim rebateSupplierInfo As New RebateSupplierInfo
            With rebateSupplierInfo
                .RebateSupplier = GetRebateSupplier(supplierId)
                ' Passing "" drops the food-category filter, so every product for the supplier is
                ' included.
                .RebateManufacturerProducts = GetRebateManufacturerProducts(supplierId, "")
                .RebateAgreements = GetRebateAgreements(supplierId)
            End With

            Return rebateSupplierInfo

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Each flag loads one master list. A False flag leaves that property as FinancialsMaster
    ''' initializes it, so callers fetch only the lists they need in one call.
    ''' </summary>
    Public Function GetFinancialsMaster(ByVal getFunds As Boolean, ByVal getFinancialAccounts As Boolean, ByVal getFundFinancialAccounts As Boolean, ByVal getNaturalAccounts As Boolean, ByVal getAccountingPeriods As Boolean) As FinancialsMaster
        Try
            Dim financialsMaster As New FinancialsMaster

            With financialsMaster
                ' Each getter runs its own query and connection close, so setting all five flags
                ' means five separate queries.
                If getFunds Then .Funds = GetAllFunds()
                If getFinancialAccounts Then .FinancialAccounts = GetAllFinancialAccounts()
                If getFundFinancialAccounts Then .FundFinancialAccounts = GetAllFundFinancialAccounts()
                If getNaturalAccounts Then .NaturalAccounts = GetAllNaturalAccounts()
                If getAccountingPeriods Then .AccountingPeriods = GetAllAccountingPeriods()
            End With

            Return financialsMaster

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns accounting periods whose status code is 'Y' as one comma-separated string of
    ''' period/year tokens.
    ''' </summary>
    Public Function GetSortedAccountingPeriods(ByVal sortOrder As String) As String
        Dim ds As DataSet
        Dim stringTokens As StringBuilder
        Dim index As Integer

        Try
            ' Only the exact string "A" sorts ascending by year, then period. Any other value,
            ' including Nothing or "a", sorts both descending.
            If sortOrder = "A" Then
                ds = DBHelper.ExecuteDataSet("SELECT CAST(ACCTGPERIOD As Varchar)+ '/' + CAST(ACCTGYR as Varchar) FROM ACCOUNTINGPERIOD where ACCTGPERIODSTATUSCD = 'Y' ORDER By ACCTGYR, ACCTGPERIOD")
            Else
                ds = DBHelper.ExecuteDataSet("SELECT CAST(ACCTGPERIOD As Varchar)+ '/' + CAST(ACCTGYR as Varchar) FROM ACCOUNTINGPERIOD where ACCTGPERIODSTATUSCD = 'Y'  ORDER By ACCTGYR DESC, ACCTGPERIOD DESC")
            End If

            stringTokens = New StringBuilder()
            ' Guards against a Nothing result from ExecuteDataSet. An empty table simply yields an
            ' empty string.
            If Not ds Is Nothing Then
                For index = 0 To ds.Tables(0).Rows.Count - 1
                    stringTokens.Append(ds.Tables(0).Rows(index)(0))
                    ' Every token is followed by a comma, so a non-empty result always ends with
                    ' one. Example: periods 1 and 2 of year Y in ascending order give "1/Y,2/Y,",
                    ' and a caller splitting on commas gets an empty last element.
                    stringTokens.Append(",")
                Next
            End If

            Return stringTokens.ToString()
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the Rx collection in one call and returns the argument.
    ''' </summary>
    Public Function SaveRebateAgreementItemRxs(ByVal rebateAgreementItemRxs As RebateAgreementItemRxs) As RebateAgreementItemRxs
        Try
            DBHelper.Save(rebateAgreementItemRxs)
            Return rebateAgreementItemRxs
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the RebateAgreementItemRx from database
    ''' </summary>
    Public Sub DeleteRebateAgreementItemRx(ByVal rebateAgreementItemRx As RebateAgreementItemRx)
        Try
            DBHelper.Delete(rebateAgreementItemRx)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Checks if RebateAgreementItem or RebateInvoiceItem contain the given ProductId
    ''' </summary>
    Public Function IsProductInUse(ByVal productId As Integer) As Boolean
        Dim filters As New Filters()
        Dim rebateAgreementItems As New RebateAgreementItems()
        Dim rebateInvoiceItems As New RebateInvoiceItems()

        Try
            ' One ProductId filter serves both searches, so RebateInvoiceItem must expose
            ' ProductId as well.
            filters.Add(New Filter("ProductId", OperatorType.Equal, productId))
            DBHelper.Search(Mapping.RebateAgreementItemMapping.GetMappings, rebateAgreementItems, filters)
            ' Both searches run before either count is looked at, so there are always two queries
            ' here.
            DBHelper.Search(Mapping.RebateInvoiceItemMapping.GetMappings, rebateInvoiceItems, filters)
            filters = Nothing

            ' Returns True when either collection has at least one row.
            If rebateAgreementItems.Count > 0 Or rebateInvoiceItems.Count > 0 Then
                Return True
            End If

            Return False
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Checks if Supplier is referred by any RebateManufacturer or RebateAgreement
    ''' </summary>
    Public Function IsSupplierInUse(ByVal supplierId As Integer) As Boolean
        Dim filters As Filters
        Dim rebateManufacturers As New RebateManufacturerProducts()
        Dim rebateAgreements As New RebateAgreements()

        Try
            ' One SupplierId filter drives both searches.
            filters = New Filters()
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            DBHelper.Search(Mapping.RebateManufacturerProductMapping.GetMappings, rebateManufacturers, filters)
            DBHelper.Search(Mapping.RebateAgreementMapping.GetMappings, rebateAgreements, filters)

            ' OrElse only skips a comparison here; both searches have already run by this point.
            If rebateManufacturers.Count > 0 OrElse rebateAgreements.Count > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Checks if AgreementId is referred by rebateInvoiceItem or RebateAgreementItem.
    ''' </summary>
    Public Function IsAgreementInUse(ByVal agreementId As Integer) As Boolean
        Dim filters As New Filters()
        Dim rebateAgreementItems As New RebateAgreementItems()
        Dim rebateInvoiceItems As New RebateInvoiceItems()

        Try
            ' AgreementId is matched on both agreement items and invoice items with the same
            ' filter.
            filters.Add(New Filter("AgreementId", OperatorType.Equal, agreementId))
            DBHelper.Search(Mapping.RebateAgreementItemMapping.GetMappings, rebateAgreementItems, filters)
            DBHelper.Search(Mapping.RebateInvoiceItemMapping.GetMappings, rebateInvoiceItems, filters)

            If rebateAgreementItems.Count > 0 Or rebateInvoiceItems.Count > 0 Then
                Return True
            End If

            Return False
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#Region "RebateScheduleInfo"

    ''' <summary>
    ''' Schedules, agreement items and Rx items are all read with the same three filters. The result
    ''' holds the three collections side by side.
    ''' </summary>
    Public Function GetRebateScheduleInfo(ByVal scheduleId As Integer, ByVal agreementId As Integer, ByVal supplierId As Integer) As RebateScheduleInfo
        Dim filters As New Filters
        Dim rebateAgreementItems As New RebateAgreementItems()
        Dim rebateAgreementItemRxs As New RebateAgreementItemRxs()
        Dim rebateSchedules As New RebateSchedules()
        Dim rebateScheduleInfo As New RebateScheduleInfo()

        Try
            ' All three mappings must expose ScheduleId, AgreementId and SupplierId, since the one
            ' Filters object goes to each search.
            filters.Add(New Filter("ScheduleId", OperatorType.Equal, scheduleId))
            filters.Add(New Filter("AgreementId", OperatorType.Equal, agreementId))
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))

            DBHelper.Search(Mapping.RebateScheduleMapping.GetMappings, rebateSchedules, filters)
            DBHelper.Search(Mapping.RebateAgreementItemMapping.GetMappings, rebateAgreementItems, filters)
            DBHelper.Search(Mapping.RebateAgreementItemRxMapping.GetMappings, rebateAgreementItemRxs, filters)

            rebateScheduleInfo.RebateSchedules = rebateSchedules
            rebateScheduleInfo.RebateAgreementItems = rebateAgreementItems
            rebateScheduleInfo.RebateAgreementItemRxs = rebateAgreementItemRxs

            Return rebateScheduleInfo
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Runs SQL text stored in the database after filling in its placeholders, then copies the rows
    ''' into a new RebateReport table of eight fixed columns.
    ''' </summary>
    Public Function GetSupplierRebateItems(ByVal endDate As Date, ByVal supplierId As Integer) As DataSet
        Dim ds As DataSet
        Dim dc As DataColumn
        Dim element As DataRow
        Dim dt As DataTable
        Dim dsResult As DataSet
        Dim rColumnIndex As Integer
        Dim SQLString As String
        Dim row As DataRow

        Try

            ' The query text comes from the SQLText column of V_SUPPLIER_REBATE. ExecuteScalar
            ' returns the first column of the first row.
            SQLString = DBHelper.ExecuteScalar("select SQLText from V_SUPPLIER_REBATE")

            ' Every occurrence of the literal MM/DD/YYYY is replaced by endDate converted to text
            ' under the current culture. The stored text must therefore contain that exact token
            ' where the date belongs.
            SQLString = SQLString.Replace("MM/DD/YYYY", endDate)
            ' Every SUPPLIERID token becomes the supplier number as text. String.Replace is
            ' case-sensitive, so only the upper-case token is replaced.
            SQLString = SQLString.Replace("SUPPLIERID", supplierId)

            ds = DBHelper.ExecuteDataSet(SQLString)

            dsResult = New DataSet

            ' The result table is built by hand, so its column names, types and lengths are fixed.
            ' String columns carry MaxLength 50 and 100, and a longer value raises an error when
            ' assigned.
            dt = New DataTable()
            dt.TableName = "RebateReport"

            dc = New DataColumn
            dc.ColumnName = "SupplierID"
            dc.DataType = GetType(Int32)
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "SupplierName"
            dc.DataType = GetType(String)
            dc.MaxLength = 50
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "ProductID"
            dc.DataType = GetType(Int32)
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "ProductDesc"
            dc.DataType = GetType(String)
            dc.MaxLength = 100
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "RebatePerUnit"
            dc.DataType = GetType(Int32)
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DistributionItemID"
            dc.DataType = GetType(Int32)
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "EffectiveDT"
            dc.DataType = GetType(Date)
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "ExpirationDT"
            dc.DataType = GetType(Date)
            dt.Columns.Add(dc)

            ' Source rows are copied one by one into new rows of the fixed table.
            For Each row In ds.Tables(0).Rows
                element = dt.NewRow()

                For rColumnIndex = 0 To ds.Tables(0).Columns.Count - 1
                    ' Columns are copied using the destination table's names, while the loop
                    ' counts the source's columns. The query must therefore return the eight names
                    ' used here and no more than eight columns. Values are converted to each
                    ' column's type on assignment.
                    element(dt.Columns(rColumnIndex).ColumnName) = row(dt.Columns(rColumnIndex).ColumnName)
                Next

                dt.Rows.Add(element)
            Next

            dsResult.Tables.Add(dt)

            Return dsResult
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Selects food instruments paid in the given month. It then keeps either those whose
    ''' participation period is after that month, or those whose period is more than two months
    ''' before it.
    ''' </summary>
    Public Function GetFoodInstrumentsRedeemed(ByVal redeemedEarly As Boolean, ByVal participantionDate As String) _
                                                As FoodInstrumentsRedeemeds

        Dim filters As New Filters()
        Dim foodInstrumentsRedeemed As New FoodInstrumentsRedeemeds()
        Dim foodIntrumentsRedeemedReturn As FoodInstrumentsRedeemeds

        Try
            Dim ParticipantionDateSplit() As String
            Dim endDate As Date
            Dim stardDate As Date

            ' participantionDate is expected as month/year: element 0 is the month and element 1
            ' the year. Fewer than two parts makes the indexing below throw.
            ParticipantionDateSplit = participantionDate.Split("/")

            ' The pieces are reordered into year/month/01 so CDate reads the first day of that
            ' month. GetMonthStartDate and GetMonthEndDate then give the bounds for PaidDate.
            stardDate = GetMonthStartDate(CDate(ParticipantionDateSplit(1).ToString() & "/" & ParticipantionDateSplit(0).ToString() & "/01"))
            endDate = GetMonthEndDate(CDate(ParticipantionDateSplit(1).ToString() & "/" & ParticipantionDateSplit(0).ToString() & "/01"))

            ' Both PaidDate bounds are inclusive.
            filters.Add(New Filter("PaidDate", OperatorType.GreaterThanOrEqual, stardDate))
            filters.Add(New Filter("PaidDate", OperatorType.LessThanOrEqual, endDate))

            DBHelper.Search(Mapping.FoodInstrumentsRedeemedMapping.GetMappings, foodInstrumentsRedeemed, filters)

            foodIntrumentsRedeemedReturn = New FoodInstrumentsRedeemeds()
            Dim selectedParticipationDate As String
            Dim threeParticipationDate As String
            ' Year followed by month, exactly as the input spelled them. This is the value
            ' ParticipationDate is compared against for early redemption.
            selectedParticipationDate = ParticipantionDateSplit(1) & ParticipantionDateSplit(0)
            ' The threshold is two months back from the first of the selected month, formatted by
            ' GetYearMonth. Example: month 5 of year Y gives month 3 of Y, and month 1 of Y gives
            ' month 11 of Y-1.
            threeParticipationDate = GetYearMonth(DateAdd(DateInterval.Month, -2, CDate(ParticipantionDateSplit(1).ToString() & "/" & ParticipantionDateSplit(0).ToString() & "/01")))
            For Each foodInstrument As FoodInstrumentsRedeemed In foodInstrumentsRedeemed
                If redeemedEarly = True Then
                    ' Early redemption: the participation period is strictly after the selected
                    ' month.
                    If foodInstrument.ParticipationDate > selectedParticipationDate Then
                        foodIntrumentsRedeemedReturn.Add(foodInstrument)
                    End If
                Else
                    ' Late redemption: the participation period is strictly before the
                    ' two-months-back threshold. An instrument whose period equals the threshold
                    ' is not kept.
                    If foodInstrument.ParticipationDate < threeParticipationDate Then
                        foodIntrumentsRedeemedReturn.Add(foodInstrument)
                    End If
                End If

            Next

            Return foodIntrumentsRedeemedReturn

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetAllRebateSuppliers() As RebateSuppliers
        Try
            Dim rebateSuppliers As New RebateSuppliers()

            ' Unfiltered list of every rebate supplier.
            DBHelper.Search(Mapping.RebateSupplierMapping.GetMappings, rebateSuppliers)
            Return rebateSuppliers
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reads every rebate invoice and compares each one's period in memory. The first match returns
    ''' True.
    ''' </summary>
    Public Function PreviousInvoiceThisPeriodExist(ByVal SelectedAccountingPeriod As String) As Boolean

        Dim rebateInvoices As New RebateInvoices
        Dim rebateInvoice As RebateInvoice
        Dim currentPeriod As String

        Try
            ' No filters are passed, so all invoices are loaded before the loop. The period match
            ' is done here rather than in the query.
            DBHelper.Search(Mapping.RebateInvoiceMapping.GetMappings, rebateInvoices)
            For Each rebateInvoice In rebateInvoices
                currentPeriod = rebateInvoice.RedeemedYear
                ' Builds "year/MM" with the month padded to two digits. Example: year Y, month 3
                ' gives "Y/03", so SelectedAccountingPeriod must use the same year-first,
                ' zero-padded form to match.
                currentPeriod = currentPeriod & "/" & rebateInvoice.RedeemedMonth.ToString().PadLeft(2, "0")

                If currentPeriod.Equals(SelectedAccountingPeriod) Then 'Invoice Exist for selected period
                    ' An exact, case-sensitive string match ends the scan early.
                    Return True
                End If
            Next

            Return False

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Redemption month and base food category always filter; the supplier filter is optional.
    ''' </summary>
    Public Function GetRebateProjections(ByVal redemptionMonth As String, ByVal baseFoodCategoryId As String, ByVal supplierId As Integer) As RebateProjectionListItems
        Dim filters As New Filters()

        Try
            Dim rebateProjectionListItems As New RebateProjectionListItems()

            filters.Add(New Filter("RedemptionMonth", OperatorType.Equal, redemptionMonth))
            ' Unlike GetRebateManufacturerProducts, an empty category is still added as a filter
            ' here. So "" matches only rows whose BaseFoodCategoryId equals "".
            filters.Add(New Filter("BaseFoodCategoryId", OperatorType.Equal, baseFoodCategoryId))
            ' 0 means all suppliers. Any other value, negatives included, is applied as a filter.
            If supplierId <> 0 Then
                filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            End If

            DBHelper.Search(Mapping.RebateProjectionListItemMapping.GetMappings, rebateProjectionListItems, filters)

            Return rebateProjectionListItems

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns all account transactions of one supplier. HasRebateAccountTransactions runs the same
    ''' search just to count them.
    ''' </summary>
    Public Function GetRebateAccountTransactions(ByVal supplierId As Integer) As RebateAccountTransactions
        Dim filters As New Filters()
        Try
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))

            Dim rebateAccountTransactions As New RebateAccountTransactions
            DBHelper.Search(Mapping.RebateAccountTransactionMapping.GetMappings, rebateAccountTransactions, filters)

            Return rebateAccountTransactions

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves a Rebate Account Transaction record.
    ''' </summary>
    Public Function SaveRebateAccountTransaction(ByVal rebateAccountTransaction As RebateAccountTransaction) As RebateAccountTransaction
        Try
            ' Save runs only for a new record or one whose properties changed; otherwise the
            ' argument comes back unchanged. Or does not short-circuit, so
            ' PropertyValuesHaveChanged is read even for new records.
            If rebateAccountTransaction.IsNew Or rebateAccountTransaction.PropertyValuesHaveChanged Then
                DBHelper.Save(rebateAccountTransaction)
            End If

            Return rebateAccountTransaction

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Sub DeleteRebateAccountTransaction(ByVal rebateAccountTransaction As RebateAccountTransaction)
        Try
            ' Only a positive AccountTransactionId reaches Delete. An id of 0 or less raises
            ' ApplicationException, which the Catch rethrows to the caller.
            If (rebateAccountTransaction.AccountTransactionId > 0) Then
                DBHelper.Delete(rebateAccountTransaction)
            Else
                Throw New ApplicationException("Invalid Account Transaction Id.")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Public Function HasRebateAccountTransactions(supplierId As Integer) As Boolean
        Dim hasTransactions As Boolean = False
        Dim rebateAccountTransactions As RebateAccountTransactions
        Dim filters As New Filters()

        Try
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            rebateAccountTransactions = New RebateAccountTransactions()

            DBHelper.Search(Mapping.RebateAccountTransactionMapping.GetMappings, rebateAccountTransactions, filters)
            ' An empty collection leaves hasTransactions False; a single transaction is enough for
            ' True.
            If Not rebateAccountTransactions Is Nothing Then
                If rebateAccountTransactions.Count > 0 Then
                    hasTransactions = True
                End If
            End If

            Return hasTransactions
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads one invoice with its items, fills each item's ProductName from the supplier's
    ''' products, and adds the supplier's name.
    ''' </summary>
    Public Function GetRebateInvoiceInfo(ByVal invoiceId As Integer) As RebateInvoiceInfo

        Dim filters As New Filters
        Dim rebateInvoice As New RebateInvoice
        Dim rebateInvoiceInfo As New RebateInvoiceInfo
        Dim rebateInvoiceItems As New RebateInvoiceItems
        Dim rebateSupplier As RebateSupplier

        Try
            rebateInvoice.InvoiceId = invoiceId
            DBHelper.Load(rebateInvoice)
            ' If IsNew is still set after Load, the invoice is treated as not found and the method
            ' throws instead of returning an empty shell.
            If rebateInvoice.IsNew Then
                Throw New Exception("Invalid Invoice ID")
            End If

            rebateSupplier = New RebateSupplier
            rebateSupplier.SupplierId = rebateInvoice.SupplierId
            ' The supplier is loaded by the invoice's SupplierId, only to supply SupplierName
            ' below.
            DBHelper.Load(rebateSupplier)

            filters.Add(New Filter("InvoiceId", OperatorType.Equal, invoiceId))

            DBHelper.Search(Mapping.RebateInvoiceItemMapping.GetMappings, rebateInvoiceItems, filters)

            '----GET RebateInvoiceItem Product Information----'
            Dim rebateManufacturerProducts As New RebateManufacturerProducts
            Dim rebateManufacturerProduct As RebateManufacturerProducts
            ' The same Filters object is cleared and reused for each query. Without Clear, the
            ' earlier InvoiceId condition would be combined with the new one.
            filters.Clear()
            filters.Add(New Filter("SupplierId", OperatorType.Equal, rebateInvoice.SupplierId))
            ' All of the supplier's products are fetched once and then matched per item in memory,
            ' so more items do not mean more queries.
            DBHelper.Search(Mapping.RebateManufacturerProductMapping.GetMappings, rebateManufacturerProducts, filters)
            If rebateInvoiceItems.Count > 0 Then
                For Each rebateInvoiceItem As RebateInvoiceItem In rebateInvoiceItems
                    filters.Clear()
                    filters.Add(New Filter("SupplierId", OperatorType.Equal, rebateInvoice.SupplierId))
                    filters.Add(New Filter("ProductId", OperatorType.Equal, rebateInvoiceItem.ProductId))
                    ' The in-memory Search on the loaded collection narrows to the item's
                    ' ProductId. Its SupplierId condition repeats one that every loaded product
                    ' already meets.
                    rebateManufacturerProduct = rebateManufacturerProducts.Search(filters) 'Only the product for the selected supplier
                    If rebateManufacturerProduct.Count > 0 Then
                        ' The first match wins. An item whose product is not among the supplier's
                        ' products keeps whatever ProductName it had.
                        rebateInvoiceItem.ProductName = rebateManufacturerProduct.Item(0).ProductDescription
                    End If
                Next
            End If
            rebateManufacturerProducts = Nothing

            rebateInvoiceInfo.RebateInvoice = rebateInvoice
            rebateInvoiceInfo.RebateInvoiceItems = rebateInvoiceItems
            ' SupplierName is copied from the supplier loaded above, not from the invoice.
            rebateInvoiceInfo.SupplierName = rebateSupplier.SupplierName

            Return rebateInvoiceInfo

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Function

    ''' <summary>
    ''' Deletes a schedule of the given supplier and agreement.
    ''' </summary>
    Public Sub DeleteRebateSchedule(ByVal supplierId As Integer, agreementId As Integer)
        Try
            Dim rebateSchedules As New RebateSchedules
            Dim filters As New Filters

            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            filters.Add(New Filter("AgreementId", OperatorType.Equal, agreementId))
            DBHelper.Search(Mapping.RebateScheduleMapping.GetMappings, rebateSchedules, filters)

            If rebateSchedules.Count > 0 Then

                ' Only element 0 is deleted. When several schedules match the rest remain, and
                ' when none match nothing happens.
                DBHelper.Delete(rebateSchedules(0))
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

#End Region

#Region "Temp Table"

    ''' <summary>
    ''' Runs the given SQL text unchanged as a non-query. CreateTable, InsertDataIntoTable and
    ''' DropTable have the same body and differ only in name.
    ''' </summary>
    Public Sub CreateTable(ByVal SQLText As String)
        Try
            DBHelper.ExecuteNonQuery(SQLText)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same execution as CreateTable; the caller supplies the complete INSERT text.
    ''' </summary>
    Public Sub InsertDataIntoTable(ByVal SQLText As String)
        Try
            DBHelper.ExecuteNonQuery(SQLText)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same execution again; the caller supplies the DROP statement.
    ''' </summary>
    Public Sub DropTable(ByVal SQLText As String)
        Try
            DBHelper.ExecuteNonQuery(SQLText)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to a new SystemManager. This method adds only the connection close in Finally.
    ''' </summary>
    Public Function GetTempTableName() As String
        Dim SystemMgr As New SystemManager

        Try
            Return SystemMgr.GetTempTableName
        Catch ex As Exception
            Throw ex
        Finally
            SystemMgr = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region "Bank Exceptions"

    ''' <summary>
    ''' Loads one bank exception by LOGID. There is no Catch, so errors reach the caller untouched
    ''' while Finally still closes the connection.
    ''' </summary>
    Public Function GetBankException(ByVal LogID As Integer) As BankException
        Dim BankException As New BankException
        Dim filters As New Filters

        Try
            BankException.LOGID = LogID
            DBHelper.Load(BankException)
            Return BankException
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the newest history row recorded against the given serial number as its posting
    ''' target, or Nothing.
    ''' </summary>
    Public Function GetBankExceptionHistoryBySerialNumberPostedTo(ByVal SerNum As String) As BankExceptionHistory

        Dim colReess As New BankExceptionHistorys
        Dim filters As New Filters

        Try
            filters.Add(New Filter("SerialNoPostedTo", OperatorType.Equal, SerNum))
            ' Only history rows whose ActionID is 2 are considered, in addition to the
            ' SerialNoPostedTo match.
            filters.Add(New Filter("ActionID", OperatorType.Equal, 2))
            DBHelper.Search(WIC.FoodInstruments.Mapping.BankExceptionHistoryMapping.GetMappings, colReess, filters)
            ' Sorting newest first by CreateDate puts the latest row at element 0.
            ' UnPostToFoodInstrument uses this to rebuild the most recent exception.
            colReess.Sort("CreateDate", SortDirection.Descending)

            If colReess.Count > 0 Then
                Return colReess(0)
            Else
                Return Nothing
            End If
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Saves a history row and its exception together, opening its own transaction only when the
    ''' caller has none.
    ''' </summary>
    Public Function SaveBankExceptionAndHistory(ByVal BE As BankException, ByVal BEH As BankExceptionHistory) As BankException
        ' The transaction state is captured before anything else, so this method commits only a
        ' transaction it began. Inside a caller's transaction, the commit is left to that caller.
        Dim InTrans As Boolean = DBHelper.inTransaction
        Try
            If Not InTrans Then
                DBHelper.BeginTrans()
            End If

            ' The history is written before the exception itself. Both are in the same
            ' transaction, so when this method owns it, a failure on the second save leaves
            ' neither.
            DBHelper.Save(BEH)
            DBHelper.Save(BE)

            If Not InTrans Then
                DBHelper.CommitTrans()
            End If
            Return BE

        Catch ex As Exception
            ' RollbackTrans is called whether or not this method began the transaction.
            DBHelper.RollbackTrans()
            ' A bare Throw rethrows the caught exception with its original stack trace.
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetdsV_ResolveException(ByVal LogID As Integer) As dsV_ResolveException
        Dim dsV_ResolveException As New dsV_ResolveException
        Dim filters As New Filters

        Try
            Return dsV_ResolveException
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' Searches the BankExceptions table with optional criteria. Each argument left as "" adds no
    ''' condition, and the values travel as SqlClient parameters rather than in the SQL text.
    ''' </summary>
    Public Function GetBankExceptions(Optional BenefitNumber As String = "", Optional ExceptionReason As String = "",
                                      Optional PaidDateBeg As String = "", Optional PaidDateEnd As String = "",
                                      Optional QuarantineDateBeg As String = "", Optional QuarantineDateEnd As String = "",
                                      Optional Status As String = "") As dsBankExceptions

        ' The command collects parameters while the text is built, and the two must stay in step:
        ' each clause that names @X is added together with that parameter.
        Using cmd As New System.Data.SqlClient.SqlCommand
            Dim studysqltext As String = ""
            studysqltext = studysqltext + " SELECT " & vbCrLf
            studysqltext = studysqltext + "coalesce(BE.SerialNo,'') as SerialNo" & vbCrLf
            studysqltext = studysqltext + ",BE.PaidDate" & vbCrLf
            studysqltext = studysqltext + ",BE.PaidAmt  AS RedeemedAmt" & vbCrLf
            studysqltext = studysqltext + ",RD.Description AS ExceptionReason" & vbCrLf
            studysqltext = studysqltext + ", coalesce(BE.StampNumber,'')  as StampNumber, BE.LogId, BE.ProgramCode, BE.ReapplyInd " & vbCrLf
            studysqltext = studysqltext + ", BE.CREATEDTTM as QuarantineDate, coalesce(BE.BankFileName,'')  as BankFileName " & vbCrLf
            studysqltext = studysqltext + ", BE.ACTIVE " & vbCrLf
            studysqltext = studysqltext + ", coalesce(BE.ConsignmentMachineID,'')   as ConsignmentMachineID " & vbCrLf
            studysqltext = studysqltext + " FROM " & vbCrLf
            studysqltext = studysqltext + " BankExceptions  BE" & vbCrLf
            studysqltext = studysqltext + " LEFT OUTER JOIN ReferenceDictionary RD" & vbCrLf
            studysqltext = studysqltext + " ON RD.ExternalID = BE.ErrorMsgId" & vbCrLf
            studysqltext = studysqltext + " AND RD.Category = 'BNKEXCPTREASON' " & vbCrLf
            ' Rows are always limited to ProgramCode '0'. The optional clauses below all start
            ' with AND, so they can follow this WHERE in any combination.
            studysqltext = studysqltext + " WHERE   BE.ProgramCode = '0' " & vbCrLf

            If BenefitNumber <> "" Then
                ' LIKE with % on both sides matches the benefit number anywhere within SerialNo.
                studysqltext = studysqltext + " AND  BE.SerialNo LIKE '%' + @BenefitNumber + '%'" & vbCrLf
                cmd.Parameters.Add("@BenefitNumber", SqlDbType.VarChar, 50).Value = BenefitNumber
            End If
            If PaidDateBeg <> "" OrElse PaidDateEnd <> "" Then
                ' Appended without a line break, but the leading spaces keep the following AND
                ' clauses valid SQL. When either bound is given, rows with no PaidDate are
                ' excluded.
                studysqltext = studysqltext + " AND  NOT  BE.PaidDate is NULL"
            End If
            ' Each date bound is added only when its string parses. An unparseable date is dropped
            ' without an error, which widens the search.
            AddDateClauseIfNeeded(studysqltext, cmd, "@PaidDateBeg", PaidDateBeg, "BE.PaidDate", True)
            AddDateClauseIfNeeded(studysqltext, cmd, "@PaidDateEnd", PaidDateEnd, "BE.PaidDate", False)
            AddDateClauseIfNeeded(studysqltext, cmd, "@QuarantineDateBeg", QuarantineDateBeg, "BE.CREATEDTTM", True)
            AddDateClauseIfNeeded(studysqltext, cmd, "@QuarantineDateEnd", QuarantineDateEnd, "BE.CREATEDTTM", False)

            If ExceptionReason <> "" Then
                studysqltext = studysqltext + " AND  BE.ErrorMsgId = @ExceptionReason " & vbCrLf
                ' The reason travels as an Int parameter set from a string. The conversion happens
                ' when the command runs, so a non-numeric value fails at Fill.
                cmd.Parameters.Add("@ExceptionReason", SqlDbType.Int).Value = ExceptionReason
            End If

            If Status <> "" Then
                studysqltext = studysqltext + " AND  BE.Active = @Status" & vbCrLf
                cmd.Parameters.Add("@Status", SqlDbType.VarChar, 1).Value = Status
            End If

            cmd.CommandText = studysqltext

            ' The helper's connection is taken into a Using, so it is disposed when the block
            ' ends. Fill opens the connection if it is closed and closes it again afterwards.
            Using cn As SqlClient.SqlConnection = DBHelper.DatabaseConnection
                cmd.Connection = cn
                Dim ds As New dsBankExceptions
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    ' Fill maps result columns to dtBankExceptions by name, so the aliases in the
                    ' SELECT decide which typed columns receive values.
                    da.Fill(ds.dtBankExceptions)
                End Using
                Return ds
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same optional-criteria search as GetBankExceptions, but over BankExceptionHistory, with an
    ''' action filter in place of status and no ProgramCode restriction.
    ''' </summary>
    Public Function GetBankExceptionHistoryDS(Optional BenefitNumber As String = "", Optional ExceptionReason As String = "",
                                      Optional PaidDateBeg As String = "", Optional PaidDateEnd As String = "",
                                      Optional QuarantineDateBeg As String = "", Optional QuarantineDateEnd As String = "",
                                              Optional ActionID As String = "") As dsBankExceptionHistories
        Using cmd As New System.Data.SqlClient.SqlCommand
            Dim studysqltext As String = ""
            studysqltext = studysqltext + " SELECT " & vbCrLf
            studysqltext = studysqltext + " BEH.bankexceptionhistoryid" & vbCrLf
            studysqltext = studysqltext + ", BEH.SerialNo" & vbCrLf
            studysqltext = studysqltext + ", BEH.PaidDate" & vbCrLf
            studysqltext = studysqltext + ", BEH.PaidAmt  AS RedeemedAmt" & vbCrLf
            studysqltext = studysqltext + ", RD.Description AS ExceptionReason" & vbCrLf
            studysqltext = studysqltext + ", Coalesce(BEH.StampNumber,'') as StampNumber " & vbCrLf
            studysqltext = studysqltext + ", BEH.LogId, BEH.ProgramCode, BEH.ReapplyInd " & vbCrLf
            studysqltext = studysqltext + ", BEH.archivedCREATEDTTM, coalesce(BEH.BankFileName,'')  as BankFileName " & vbCrLf
            studysqltext = studysqltext + ", BEH.ActionID " & vbCrLf
            studysqltext = studysqltext + ", BEH.Active " & vbCrLf
            studysqltext = studysqltext + ", BEH.BankExceptionHistoryID" & vbCrLf
            studysqltext = studysqltext + ", Coalesce(BEH.ConsignmentMachineID,'')   as ConsignmentMachineID " & vbCrLf
            studysqltext = studysqltext + ",RD2.description as ExceptionAction" & vbCrLf
            studysqltext = studysqltext + ", BEH.errormsgid " & vbCrLf
            studysqltext = studysqltext + ", BEH.presentmentAmt " & vbCrLf
            studysqltext = studysqltext + ", BEH.CREATEDTTM " & vbCrLf
            studysqltext = studysqltext + " FROM " & vbCrLf
            studysqltext = studysqltext + " BankExceptionHistory  BEH" & vbCrLf
            studysqltext = studysqltext + " LEFT OUTER JOIN ReferenceDictionary RD" & vbCrLf
            studysqltext = studysqltext + " ON RD.ExternalID = BEH.ErrorMsgId" & vbCrLf
            studysqltext = studysqltext + " AND RD.Category = 'BNKEXCPTREASON' " & vbCrLf
            ' A second ReferenceDictionary join, on ActionID with its own category, supplies the
            ' action description. LEFT joins keep history rows that have no matching description.
            studysqltext = studysqltext + "  LEFT OUTER JOIN ReferenceDictionary RD2" & vbCrLf
            studysqltext = studysqltext + " ON RD2.ExternalID = BEH.ActionID" & vbCrLf
            studysqltext = studysqltext + " AND RD2.Category = 'BNKEXCPTACTION' " & vbCrLf
            ' WHERE 1=1 gives every optional clause a condition it can follow with AND.
            studysqltext = studysqltext + " WHERE   1=1 " & vbCrLf

            If BenefitNumber <> "" Then
                studysqltext = studysqltext + " AND  BEH.SerialNo LIKE '%' + @BenefitNumber + '%'" & vbCrLf
                cmd.Parameters.Add("@BenefitNumber", SqlDbType.VarChar, 50).Value = BenefitNumber
            End If
            If PaidDateBeg <> "" OrElse PaidDateEnd <> "" Then
                studysqltext = studysqltext + " AND  NOT  BEH.PaidDate is NULL"
            End If
            AddDateClauseIfNeeded(studysqltext, cmd, "@PaidDateBeg", PaidDateBeg, "BEH.PaidDate", True)
            AddDateClauseIfNeeded(studysqltext, cmd, "@PaidDateEnd", PaidDateEnd, "BEH.PaidDate", False)
            ' Quarantine dates filter archivedCREATEDTTM here, not CREATEDTTM, even though both
            ' are selected.
            AddDateClauseIfNeeded(studysqltext, cmd, "@QuarantineDateBeg", QuarantineDateBeg, "BEH.archivedCREATEDTTM", True)
            AddDateClauseIfNeeded(studysqltext, cmd, "@QuarantineDateEnd", QuarantineDateEnd, "BEH.archivedCREATEDTTM", False)

            If ExceptionReason <> "" Then
                studysqltext = studysqltext + " AND  BEH.ErrorMsgId = @ExceptionReason " & vbCrLf
                cmd.Parameters.Add("@ExceptionReason", SqlDbType.Int).Value = ExceptionReason
            End If

            If ActionID <> "" Then
                studysqltext = studysqltext + " AND  BEH.ActionID = @ActionID" & vbCrLf
                ' ActionID is sent as a one-character VarChar.
                cmd.Parameters.Add("@ActionID", SqlDbType.VarChar, 1).Value = ActionID
            End If

            cmd.CommandText = studysqltext

            Using cn As SqlClient.SqlConnection = DBHelper.DatabaseConnection
                cmd.Connection = cn
                Dim ds As New dsBankExceptionHistories
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(ds.dtBankExceptionHistory)
                End Using
                Return ds
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Totals paid amounts and counts by day, or by month when Summary is set. Food instruments are
    ''' also grouped by first-use month, optionally followed by bank-exception totals.
    ''' </summary>
    Public Function GetBankReconciliations(ByVal IncludeExceptions As Boolean, ByVal Summary As Boolean,
                                      Optional PaidDateBeg As String = "", Optional PaidDateEnd As String = "") As dsBankReconciliations
        Using cmd As New System.Data.SqlClient.SqlCommand
            ' "10" truncates CONVERT style 120 output to yyyy-mm-dd, giving one group per day; "7"
            ' keeps yyyy-mm, giving one group per month. The same length is used in SELECT and
            ' GROUP BY so the two stay identical.
            Dim LenDate As String = "10"
            If Summary Then LenDate = "7"
            Dim studysqltext As String = ""
            'BeginMonth
            studysqltext = studysqltext + "Select " & vbCrLf
            studysqltext = studysqltext + vbTab & "convert(varchar(" + LenDate + "),PAIDDATE,120) as ReportPeriod, " & vbCrLf
            ' The first-use month of the instrument's set, as yyyy-mm, splits each report period
            ' further by when the set was first used.
            studysqltext = studysqltext + vbTab & "convert(varchar(7),FIS.firstusedate,120)   as BeginMonth, " & vbCrLf
            studysqltext = studysqltext + vbTab & "sum(PaidAmt) as PaidAmt, " & vbCrLf
            studysqltext = studysqltext + vbTab & "count(SerialNo) as CheckCount, " & vbCrLf
            studysqltext = studysqltext + vbTab & "'N' as BankException " & vbCrLf
            studysqltext = studysqltext + " from dbo.foodinstrument FI " & vbCrLf
            studysqltext = studysqltext + vbTab & "inner join dbo.foodinstrumentset FIS " & vbCrLf
            studysqltext = studysqltext + "    on FI.foodinstrumentsetid = fis.foodinstrumentsetid " & vbCrLf
            ' With no date bounds, instruments without a PaidDate form one group whose
            ' ReportPeriod is NULL.
            studysqltext = studysqltext + vbTab & vbTab & "where 1=1 "
            AddDateClauseIfNeeded(studysqltext, cmd, "@PaidDateBeg", PaidDateBeg, "PaidDate", True)
            AddDateClauseIfNeeded(studysqltext, cmd, "@PaidDateEnd", PaidDateEnd, "PaidDate", False)
            studysqltext = studysqltext + "      group by convert(varchar(" + LenDate + "),PAIDDATE,120) , convert(varchar(7),FIS.firstusedate,120)  " & vbCrLf

            If IncludeExceptions Then
                ' UNION ALL keeps every row of both parts. The exception part supplies the same
                ' five columns in the same order, with '' for BeginMonth and 'Y' for
                ' BankException.
                studysqltext = studysqltext + "UNION ALL " & vbCrLf
                studysqltext = studysqltext + " select " & vbCrLf
                studysqltext = studysqltext + vbTab & "convert(varchar(" + LenDate + "),PAIDDATE,120) as ReportPeriod," & vbCrLf
                studysqltext = studysqltext + vbTab & "'' as BeginMonth, " & vbCrLf
                studysqltext = studysqltext + vbTab & "sum(PaidAmt) as PaidAmt, " & vbCrLf
                studysqltext = studysqltext + vbTab & "count(SerialNo) as CheckCount, " & vbCrLf
                studysqltext = studysqltext + vbTab & "'Y' as BankException " & vbCrLf
                studysqltext = studysqltext + " from dbo.bankexceptions " & vbCrLf
                studysqltext = studysqltext + vbTab & vbTab & "where 1=1 "
                ' These parameter names differ from the first part because one SqlCommand cannot
                ' hold two parameters with the same name. The values are the same bounds.
                AddDateClauseIfNeeded(studysqltext, cmd, "@PaidDateBeg2", PaidDateBeg, "PaidDate", True)
                AddDateClauseIfNeeded(studysqltext, cmd, "@PaidDateEnd2", PaidDateEnd, "PaidDate", False)
                studysqltext = studysqltext + "        group by convert(varchar(" + LenDate + "),PAIDDATE,120) " & vbCrLf
            End If

            ' The ordinal ORDER BY sorts by report period, then begin month, then the N/Y flag,
            ' across the whole union. Example: within one period, the exception row, whose
            ' BeginMonth is '', sorts ahead of instrument rows that have a month.
            studysqltext = studysqltext + "            order by 1,2,5  " & vbCrLf

            cmd.CommandText = studysqltext

            Using cn As SqlClient.SqlConnection = DBHelper.DatabaseConnection
                cmd.Connection = cn
                Dim ds As New dsBankReconciliations
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(ds.dtBankReconciliations)
                End Using
                Return ds
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Used by Resolve Exceptions search
    ''' </summary>
    Public Function GetExceptionResolutions(Optional BenefitNumber As String = "", Optional FoodInstrumentID As String = "",
                                      Optional FDTUBeg As String = "", Optional FDTUEnd As String = "",
                                      Optional LastName As String = "", Optional FirstName As String = "",
                                      Optional StateWicID As String = "") As dsV_ResolveException

        Using cmd As New System.Data.SqlClient.SqlCommand
            ' Asks for one row more than GetMaxSearchRowsAllowed, so a result of that size shows
            ' that more rows matched than the limit. Example: a limit of 500 requests top(501).
            Dim SearchResultMaxRow As Integer = CType(WIC.LocalCache.BusinessRules.GetMaxSearchRowsAllowed + 1, Int32)
            Dim studysqltext As String = ""
            studysqltext = studysqltext + "SELECT top(" + SearchResultMaxRow.ToString + ")   " & vbCrLf
            studysqltext = studysqltext + "FOODINSTRUMENTID," & vbCrLf
            studysqltext = studysqltext + "SERIALNO," & vbCrLf
            studysqltext = studysqltext + "fis.STATEWICID," & vbCrLf
            studysqltext = studysqltext + "coalesce(m.LASTNAME,'') as LASTNAME, " & vbCrLf
            studysqltext = studysqltext + "coalesce(m.FIRSTNAME,'') as FIRSTNAME, " & vbCrLf
            studysqltext = studysqltext + "coalesce(m.MIDDLEINITIAL,'') as MIDDLEINITIAL, " & vbCrLf
            studysqltext = studysqltext + "fis.ISSUEDDATE," & vbCrLf
            studysqltext = studysqltext + "fis.FIRSTUSEDATE," & vbCrLf
            studysqltext = studysqltext + "fis.LASTUSEDATE," & vbCrLf
            studysqltext = studysqltext + "FI.PAIDDATE," & vbCrLf
            studysqltext = studysqltext + "FI.PAIDAMT," & vbCrLf
            studysqltext = studysqltext + "FI.VOIDEDDATE" & vbCrLf
            studysqltext = studysqltext + "FROM  dbo.FOODINSTRUMENT FI" & vbCrLf
            studysqltext = studysqltext + "inner join dbo.FOODINSTRUMENTSET fis on FI.FOODINSTRUMENTSETID = fis.FOODINSTRUMENTSETID" & vbCrLf
            ' The LEFT join keeps instruments whose set has no matching member; their names come
            ' back as '' through the coalesce.
            studysqltext = studysqltext + "LEFT join dbo.MEMBER m ON m.STATEWICID=FIs.STATEWICID" & vbCrLf
            studysqltext = studysqltext + " WHERE   1=1  " & vbCrLf

            If BenefitNumber <> "" Then
                studysqltext = studysqltext + " AND  fi.SerialNo LIKE '%' + @BenefitNumber + '%'" & vbCrLf
                cmd.Parameters.Add("@BenefitNumber", SqlDbType.VarChar, 50).Value = BenefitNumber
            End If

            If FoodInstrumentID <> "" Then
                studysqltext = studysqltext + " AND  fi.FoodInstrumentID = @FoodInstrumentID " & vbCrLf
                ' FoodInstrumentID is an Int parameter set from text, so it must be numeric by the
                ' time the command runs.
                cmd.Parameters.Add("@FoodInstrumentID", SqlDbType.Int).Value = FoodInstrumentID
            End If

            If FDTUBeg <> "" OrElse FDTUEnd <> "" Then
                studysqltext = studysqltext + " AND  NOT  fis.FIRSTUSEDATE is NULL"
            End If

            AddDateClauseIfNeeded(studysqltext, cmd, "@FDTUBeg", FDTUBeg, "fis.FIRSTUSEDATE", True)
            AddDateClauseIfNeeded(studysqltext, cmd, "@FDTUEnd", FDTUEnd, "fis.FIRSTUSEDATE", False)

            If LastName <> "" Then
                ' Name filters use substring LIKE. Rows without a member have NULL names, so they
                ' drop out once any name filter is given.
                studysqltext = studysqltext + " AND M.LastName LIKE '%' + @LastName + '%'" & vbCrLf
                cmd.Parameters.Add("@LastName", SqlDbType.VarChar, 25).Value = LastName
            End If

            If FirstName <> "" Then
                studysqltext = studysqltext + " AND M.FirstName LIKE '%' + @FirstName + '%'" & vbCrLf
                cmd.Parameters.Add("@FirstName", SqlDbType.VarChar, 20).Value = FirstName
            End If

            If StateWicID <> "" Then
                studysqltext = studysqltext + " AND  fis.StateWicID = @StateWicID" & vbCrLf
                cmd.Parameters.Add("@StateWicID", SqlDbType.VarChar, 8).Value = StateWicID
            End If

            cmd.CommandText = studysqltext

            Using cn As SqlClient.SqlConnection = DBHelper.DatabaseConnection
                cmd.Connection = cn
                Dim ds As New dsV_ResolveException
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(ds.dtV_ResolveException)
                End Using
                Return ds
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Resolves a bank exception by applying its payment to the food instrument with the given
    ''' serial number. It logs a Posted history row and deletes the exception, all in one
    ''' transaction.
    ''' </summary>
    Public Function PostToFoodInstrument(ByVal SerNum As String, ByVal BE As BankException) As BankException
        ' Follows the same join-or-own transaction rule as SaveBankExceptionAndHistory.
        Dim InTrans As Boolean = DBHelper.inTransaction
        Try
            Dim FI As FoodInstrument
            Dim BEH As BankExceptionHistory
            If Not InTrans Then
                DBHelper.BeginTrans()
            End If
            ' The history is built from the exception before it is deleted and records the serial
            ' number it was posted to. GetBankExceptionHistoryBySerialNumberPostedTo searches by
            ' that value.
            BEH = BE.CreateBankExceptionHistoryObject(Enums.BankExceptionActionID.Posted)
            BEH.SerialNoPostedTo = SerNum

            ' Returns Nothing when no instrument, or more than one, has this serial number.
            FI = GetFoodInstrumentBySerNum(SerNum)

            ' A CreateDate equal to the default Date, written as the #12:00:00 AM# literal, is
            ' treated as no instrument, just like Nothing.
            If FI Is Nothing OrElse FI.CreateDate = #12:00:00 AM# Then
                Throw New Exception("Food Instrument Not Found")
            End If
            FI.IssuedCode = "P"
            FI.PresentmentAmount = BE.PRESENTMENTAMT
            FI.PaidAmount = BE.PAIDAMT
            FI.PaidDate = BE.PAIDDATE
            FI.IsReconciled = True
            FI.StampNumber = BE.STAMPNUMBER

            ' FI.VendorId and FI.PeerGroupCode are properties passed ByRef, and Visual Basic
            ' copies the values back after the call, so the instrument receives the vendor found
            ' by stamp. With no matching vendor, both keep their prior values.
            GetVendorIDAndpeergroupFromStamp(FI.StampNumber, FI.VendorId, FI.PeerGroupCode)

            ' Order within the transaction: the instrument is updated, the history is written,
            ' then the exception is removed.
            DBHelper.Save(FI)
            DBHelper.Save(BEH)
            DBHelper.Delete(BE)

            If Not InTrans Then
                DBHelper.CommitTrans()
            End If
            ' Returns the exception object that was just deleted, as it stood when passed in.
            Return BE
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Looks up a vendor by stamp number and writes its id and peer group into the ByRef arguments.
    ''' It has no connection handling of its own and is called inside the callers' transactions.
    ''' </summary>
    Private Sub GetVendorIDAndpeergroupFromStamp(ByVal Stamp As String, ByRef VendorID As String, ByRef peergroup As Integer)
        Dim vendors As New Vendors_App
        Dim filters As New Filters

        filters.Add(New Filter("StampNumber", OperatorType.Equal, Stamp))
        DBHelper.Search(WIC.Vendor.Mapping.VendorMapping.GetMappings, vendors, filters)
        ' The first matching vendor is used. With no match, both arguments stay as they came in.
        If vendors.Count > 0 Then
            VendorID = vendors.Item(0).VendorId
            peergroup = vendors(0).PeerGroupCode
        End If
    End Sub
    ''' <summary>
    ''' Exact serial-number lookup that returns the instrument only when exactly one row matches;
    ''' zero and duplicate matches both give Nothing.
    ''' </summary>
    Private Function GetFoodInstrumentBySerNum(ByVal SerNum As String) As FoodInstrument
        Dim FIs As New WIC.FoodInstruments.FoodInstruments
        Dim filters As New Filters

        filters.Add(New Filter("SerialNo", OperatorType.Equal, SerNum))
        DBHelper.Search(WIC.FoodInstruments.Mapping.FoodInstrumentMapping.GetMappings, FIs, filters)
        If FIs.Count = 1 Then
            Return FIs(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Reverses a posting by clearing the instrument's payment fields and recreating a bank
    ''' exception. The exception is rebuilt from the latest matching history when one exists,
    ''' otherwise from the instrument's own payment values.
    ''' </summary>
    Public Function UnPostToFoodInstrument(ByVal SerNum As String) As FoodInstrument
        Dim InTrans As Boolean = DBHelper.inTransaction
        Try
            If Not InTrans Then
                DBHelper.BeginTrans()
            End If
            Dim FI As FoodInstrument = GetFoodInstrumentBySerNum(SerNum)
            If FI Is Nothing Then Throw New Exception("Food Instrument Not Found")

            'If Carepayfromstudy created it create a bankexception in atcore
            Dim BE As New BankException
            ' Finds the latest history whose SerialNoPostedTo is this serial, or Nothing when no
            ' such row exists.
            Dim BEH As BankExceptionHistory = GetBankExceptionHistoryBySerialNumberPostedTo(SerNum)


            ' With history present, the exception is rebuilt from the archived values, including
            ' its error message id. Unlike the other branch, Active is left as a new BankException
            ' has it.
            If Not BEH Is Nothing Then
                'If the foodinstrument was never put there in the first place do not do this
                BE.SERIALNO = BEH.SERIALNO
                BE.PAIDDATE = BEH.PAIDDATE
                BE.PAIDAMT = BEH.PAIDAMT
                BE.PRESENTMENTAMT = BEH.PRESENTMENTAMT
                BE.STAMPNUMBER = BEH.STAMPNUMBER
                BE.PROGRAMCODE = BEH.PROGRAMCODE
                BE.PAIDIND = BEH.PAIDIND
                BE.REAPPLYIND = BEH.REAPPLYIND
                BE.ERRORMSGID = BEH.ERRORMSGID
            Else
                ' Without history, the exception takes the instrument's current payment values.
                ' PAIDIND is "Y" or "N" from HasPaidDate, and the reason is ManuallyUnposted.
                BE.SERIALNO = SerNum
                BE.PAIDDATE = FI.PaidDate
                BE.PAIDAMT = Val(FI.PaidAmount)
                BE.PRESENTMENTAMT = FI.PresentmentAmount
                BE.STAMPNUMBER = FI.StampNumber
                BE.PROGRAMCODE = FI.ProgramCode
                BE.PAIDIND = If(FI.HasPaidDate, "Y", "N")
                BE.REAPPLYIND = "N"
                BE.ERRORMSGID = Enums.BankExceptionReason.ManuallyUnposted
                BE.Active = "Y"

            End If

            ' Payment fields are cleared only after the exception has copied them in the branch
            ' above. Reversing this order would store zeros in the exception.
            FI.IssuedCode = "I"
            FI.PresentmentAmount = 0
            FI.PaidAmount = 0
            FI.PaidDate = Nothing
            FI.IsReconciled = False
            FI.StampNumber = ""
            FI.VendorId = ""
            FI.PeerGroupCode = 0

            ' The instrument is saved first, then the recreated exception. Both commit together
            ' when this method owns the transaction.
            DBHelper.Save(FI)
            DBHelper.Save(BE)

            If Not InTrans Then
                DBHelper.CommitTrans()
            End If
            Return FI
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Moves the instrument's current payment into a new bank exception and applies the given
    ''' exception's payment in its place. It logs a Swapped history, deletes the old exception, and
    ''' returns the new one.
    ''' </summary>
    Public Function SwapToFoodInstrument(ByVal SerNum As String, ByVal BE As BankException) As BankException
        Dim InTrans As Boolean = DBHelper.inTransaction
        Try
            If Not InTrans Then
                DBHelper.BeginTrans()
            End If

            Dim FI As FoodInstrument = GetFoodInstrumentBySerNum(SerNum)
            If FI Is Nothing Then Throw New Exception("Food Instrument Not Found")

            ' nBE is filled from the instrument before the instrument is overwritten below. Built
            ' afterwards, it would capture the incoming exception's values instead of the
            ' displaced payment.
            Dim nBE As New BankException
            nBE.SERIALNO = FI.SerialNo
            nBE.PAIDDATE = FI.PaidDate
            nBE.PAIDAMT = Val(FI.PaidAmount)
            nBE.PRESENTMENTAMT = FI.PresentmentAmount
            nBE.STAMPNUMBER = FI.StampNumber
            nBE.PROGRAMCODE = FI.ProgramCode
            nBE.PAIDIND = If(FI.HasPaidDate, "Y", "N")
            nBE.REAPPLYIND = "N"
            nBE.ERRORMSGID = Enums.BankExceptionReason.ManuallyUnposted

            ' History of the incoming exception, tagged Swapped, created before that exception is
            ' deleted.
            Dim BEH As BankExceptionHistory = BE.CreateBankExceptionHistoryObject(Enums.BankExceptionActionID.Swapped)

            ' Same field updates as PostToFoodInstrument: status "P", amounts and date from the
            ' incoming exception, reconciled, and stamp copied.
            FI.IssuedCode = "P"
            FI.PresentmentAmount = BE.PRESENTMENTAMT
            FI.PaidAmount = BE.PAIDAMT
            FI.PaidDate = BE.PAIDDATE
            FI.IsReconciled = True
            FI.StampNumber = BE.STAMPNUMBER
            ' Vendor and peer group are looked up again from the new stamp, so the displaced
            ' vendor is replaced. If no vendor matches the stamp, the old vendor values remain.
            GetVendorIDAndpeergroupFromStamp(FI.StampNumber, FI.VendorId, FI.PeerGroupCode)

            ' Saves run in order: instrument, history, then new exception, after which the
            ' incoming exception is deleted.
            DBHelper.Save(FI)
            DBHelper.Save(BEH)
            DBHelper.Save(nBE)
            DBHelper.Delete(BE)

            If Not InTrans Then
                DBHelper.CommitTrans()
            End If
            ' Returns the new exception holding the displaced payment.
            Return nBE
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Appends one date condition and its parameter. SqlText is ByRef, so the caller's string grows
    ''' in place; an empty or unparseable value adds nothing.
    ''' </summary>
    Private Sub AddDateClauseIfNeeded(ByRef SqlText As String, ByRef Cmd As SqlClient.SqlCommand, ByVal ParamName As String, ByVal sDateTime As String, ByVal ColumnName As String, ByVal bGreaterThan As Boolean)
        ' Blank or whitespace-only input ends here with no clause.
        If sDateTime.Trim = "" Then Exit Sub
        Dim TheDateTime As DateTime
        ' TryParse uses the current culture. A string it cannot read is skipped silently rather
        ' than raising an error.
        If DateTime.TryParse(sDateTime, TheDateTime) Then
            SqlText = SqlText + " AND " + ColumnName
            If bGreaterThan Then
                SqlText = SqlText + " >=  "
            Else
                ' The upper bound is exclusive against the next day. Example: an end of day D at
                ' midnight becomes "< D+1 00:00:00", so every time on D is included; an end of D
                ' 14:30 becomes "< D+1 14:30".
                SqlText = SqlText + "<  "
                TheDateTime = TheDateTime.AddDays(1)
            End If
            SqlText = SqlText + ParamName
            ' The value is sent as VarChar text in yyyy-MM-dd HH:mm:ss form, for SQL Server to
            ' convert when comparing to the column. Each call on one command needs a distinct
            ' ParamName.
            Cmd.Parameters.Add(ParamName, SqlDbType.VarChar, 50).Value = TheDateTime.ToString("yyyy-MM-dd HH:mm:ss")
        End If
    End Sub

#End Region

#Region " Private Functions "

#Region " FundFinancialAccount "

    ''' <summary>
    ''' Saves the fund-to-financial-account links. It is called from SaveFinancialAccount while that
    ''' method's transaction is open, so the Finally here does not close the connection.
    ''' </summary>
    Private Sub SaveFundFinancialAccounts(ByVal fundFinancialAccounts As FundFinancialAccounts)
        Try
            DBHelper.Save(fundFinancialAccounts)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " Journal "

    ''' <summary>
    ''' Loads one journal header by id into a new Journal, for GetJournalInfo.
    ''' </summary>
    Private Function GetJournal(ByVal journalId As Integer) As Journal
        Try
            Dim journal As New Journal()
            With journal
                .JournalId = journalId
                DBHelper.Load(journal)
            End With

            Return journal
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the entries of one journal by JournalId. GetJournalInfo places them in
    ''' JournalEntries.
    ''' </summary>
    Private Function GetJournalEntries(ByVal journalId As Integer) As JournalEntries
        Dim filters As New Filters()
        Try
            Dim journalEntries As New JournalEntries()

            filters.Add(New Filter("JournalId", OperatorType.Equal, journalId))

            DBHelper.Search(Mapping.JournalEntryMapping.GetMappings, journalEntries, filters)
            Return journalEntries
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads every summary for one year, period and value type, so PostJournal can find existing
    ''' balances in memory instead of querying per entry.
    ''' </summary>
    Private Function GetFinancialAccountSummaries(ByVal accountingYear As Integer, ByVal accountingPeriod As Integer, ByVal valueTypeCode As String) As FinancialAccountSummaries
        Dim filters As New Filters()
        Try
            Dim financialAccountSummaries As New FinancialAccountSummaries

            With filters
                .Add(New Filter("AccountingYearCode", OperatorType.Equal, accountingYear))
                .Add(New Filter("AccountingPeriod", OperatorType.Equal, accountingPeriod))
                .Add(New Filter("ValueTypeCode", OperatorType.Equal, valueTypeCode))
            End With

            DBHelper.Search(Mapping.FinancialAccountSummaryMapping.GetMappings, financialAccountSummaries, filters)
            Return financialAccountSummaries
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Saves the whole summary collection and returns the argument. Inside PostJournal's
    ''' transaction, the connection stays open.
    ''' </summary>
    Private Function SaveFinancialAccountSummaries(ByVal financialAccountSummaries As FinancialAccountSummaries) As FinancialAccountSummaries

        Try
            DBHelper.Save(financialAccountSummaries)
            Return financialAccountSummaries

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sets all six key fields, then Load reads the stored summary for that exact combination into
    ''' the same object.
    ''' </summary>
    Private Function GetFinancialAccountSummary(ByVal fundId As Integer, ByVal financialAccountCode As Integer, ByVal naturalAccountCode As Integer, ByVal accountingYear As Integer, ByVal accountingPeriod As Integer,
                                                ByVal valueTypeCode As String) As FinancialAccountSummary

        Try
            Dim financialAccountSummary As New FinancialAccountSummary
            With financialAccountSummary
                .FundId = fundId
                .FinancialAccountCode = financialAccountCode
                .NaturalAccountCode = naturalAccountCode
                .AccountingYearCode = accountingYear
                .AccountingPeriod = accountingPeriod
                .ValueTypeCode = valueTypeCode
            End With
            DBHelper.Load(financialAccountSummary)

            Return financialAccountSummary

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns list items of one journal by JournalId, from the same mapping SearchJournal queries
    ''' with its wider criteria.
    ''' </summary>
    Private Function GetJournalListItems(ByVal journalId As Integer) As JournalListItems
        Dim filters As New Filters()
        Try
            Dim journalListItems As New JournalListItems()

            filters.Add(New Filter("JournalId", OperatorType.Equal, journalId))
            DBHelper.Search(Mapping.JournalListItemMapping.GetMappings, journalListItems, filters)
            Return journalListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region " RebateSupplier "

    ''' <summary>
    ''' Loads one rebate supplier by id for GetRebateSupplierInfo.
    ''' </summary>
    Private Function GetRebateSupplier(ByVal supplierId As Integer) As RebateSupplier
        Dim filters As Filters
        Dim rebateSupplier As New RebateSupplier()

        Try
            filters = New Filters

            With rebateSupplier
                .SupplierId = supplierId
                DBHelper.Load(rebateSupplier)
            End With

            Return rebateSupplier
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region " RebateAgreement "

    ''' <summary>
    ''' Returns all agreements of one supplier. IsSupplierInUse searches the same mapping by
    ''' SupplierId to decide whether the supplier is referenced.
    ''' </summary>
    Private Function GetRebateAgreements(ByVal supplierId As Integer) As RebateAgreements
        Dim filters As New Filters
        Dim rebateAgreements As New RebateAgreements()

        Try
            filters.Add(New Filter("SupplierId", OperatorType.Equal, supplierId))
            DBHelper.Search(Mapping.RebateAgreementMapping.GetMappings, rebateAgreements, filters)
            Return rebateAgreements
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region


#End Region

#Region "MSAccess"


    ''' <summary>
    ''' Executes caller-supplied SQL text and wraps the resulting DataSet in a ReportData through
    ''' SetReportData.
    ''' </summary>
    Public Function GetDataset(ByVal SQLText As String) As ReportData
        Dim dataSet As New ReportData

        Try
            dataSet.SetReportData(DBHelper.ExecuteDataSet(SQLText))
            Return dataSet
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Sub SaveDS(ByVal ds As DataSet)
        Try
            For Each element As DataRow In ds.Tables(0).Rows
            Next

        Catch ex As Exception
        End Try


    End Sub

#End Region
End Class
