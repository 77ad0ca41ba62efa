' Builds the data for a fund management summary report on one natural account code. It creates a
' scratch database table and fills it with one INSERT...SELECT that sums balance amounts per fund
' and financial account over a federal window and two state windows. It then copies the rows into
' an in-memory DataSet and pairs them with six report parameters. Callers set the account code and
' the year-month bounds through the properties, then call GetReportData, which runs
' CreateTempTable, InsertRecords, CreateReportParameters and GetDataset in that order. Those steps
' share the scratch table name in mTempTableName and rely on the same sixteen columns, in the same
' order and with the same names, at every stage.
Option Explicit On

Imports WIC.Reporting
Imports WIC.Utilities

'******************************************************************************
'                           Class FundMgmtSummary
'******************************************************************************
''' <summary>
''' Data Access Layer for the Fund Management Summary report.
''' </summary>
Public Class FundMgmtSummary : Inherits FinancialReportsBase

    ''' <summary>
    ''' Names under which CreateReportParameters hands values to the report, so each must match the
    ''' name the report expects.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const FedFiscalYearParameter As String = "FED_FISCAL_YR"
    Private Const NaturalAccountCodeParameter As String = "NATURAL_ACCT_CD"
    Private Const EndOfListingParameter As String = "ENDOFLISTING"
    Private Const NaturalAccountNameParameter As String = "NATURAL_ACCT_NAME"
    Private Const StaffMemberNameParameter As String = "USERNAME"

    Private mFedFiscalYr As String
    ''' <summary>
    ''' Concatenated straight into the query text in all three balance branches. Being a Long, it
    ''' can only ever add digits and a sign to the SQL.
    ''' </summary>
    Private mNaturalAccountCode As Long
    Private mNaturalAccountName As String
    ''' <summary>
    ''' Year-month bounds for the federal-fiscal branch. They reach the query only through
    ''' SqlDigits, so they must be digits only or that branch returns nothing.
    ''' </summary>
    Private mFedFiscalStartCYM As String
    Private mFedFiscalStopCYM As String
    ''' <summary>
    ''' Labels written into STATEFISCALYR for the prior and following state-year rows. They are
    ''' embedded as quoted SQL literals with single quotes doubled, and the temp column holds at
    ''' most four characters.
    ''' </summary>
    Private mStateFiscalYrPrior As String
    Private mStateFiscalYrAfter As String
    Private mStateFiscalAfterStartCYM As String
    Private mStateFiscalAfterStopCYM As String
    ''' <summary>
    ''' Year-month bounds for the prior state window. These, like the following-window bounds, pass
    ''' through SqlDigits.
    ''' </summary>
    Private mStateFiscalPriorStartCYM As String
    Private mStateFiscalPriorStopCYM As String
    ''' <summary>
    ''' Set by GetReportData from SystemManager on each call and read by every later step. An empty
    ''' value skips the whole build, and DropTempTable skips its drop.
    ''' </summary>
    Private mTempTableName As String
    ''' <summary>
    ''' Created once per instance and returned by every GetReportData call, so repeated calls on one
    ''' object hand back the same ReportData.
    ''' </summary>
    Private mReportData As New ReportData

    ''' <summary>
    ''' Used only as a report parameter and never in the query. Like every string setter here, it
    ''' trims its input, so assigning Nothing throws a NullReferenceException instead of storing a
    ''' null.
    ''' </summary>
    Public Property FedFiscalYr() As String
        Get
            Return mFedFiscalYr
        End Get
        Set(ByVal Value As String)
            mFedFiscalYr = Value.Trim
        End Set
    End Property
    ''' <summary>
    ''' Selects the natural account code that all three balance branches of the INSERT filter on. A
    ''' value of 0 is still sent to the query and matches only rows coded 0.
    ''' </summary>
    Public Property NaturalAcctCode() As Long
        Get
            Return mNaturalAccountCode
        End Get
        Set(ByVal Value As Long)
            mNaturalAccountCode = Value
        End Set
    End Property
    Public Property NaturalAccountName() As String
        Get
            Return mNaturalAccountName
        End Get
        Set(ByVal Value As String)
            mNaturalAccountName = Value.Trim
        End Set
    End Property
    ''' <summary>
    ''' Bounds are compared against a year followed by a two-digit period, so for example 202210
    ''' through 202309 covers twelve periods across a year boundary.
    ''' </summary>
    Public Property FedFiscalStartCYM() As String
        Get
            Return mFedFiscalStartCYM
        End Get
        Set(ByVal Value As String)
            mFedFiscalStartCYM = Value.Trim
        End Set
    End Property
    Public Property FedFiscalStopCYM() As String
        Get
            Return mFedFiscalStopCYM
        End Get
        Set(ByVal Value As String)
            mFedFiscalStopCYM = Value.Trim
        End Set
    End Property
    ''' <summary>
    ''' The label on rows from the prior state window, passed to the query as a literal. It does not
    ''' itself restrict which periods are summed.
    ''' </summary>
    Public Property StateFiscalYrPrior() As String
        Get
            Return mStateFiscalYrPrior
        End Get
        Set(ByVal Value As String)
            mStateFiscalYrPrior = Value.Trim
        End Set
    End Property
    Public Property StateFiscalYrAfter() As String
        Get
            Return mStateFiscalYrAfter
        End Get
        Set(ByVal Value As String)
            mStateFiscalYrAfter = Value.Trim
        End Set
    End Property
    ''' <summary>
    ''' These four state-window bounds limit which periods the two state-fiscal branches sum. Each
    ''' must be digits only, as SqlDigits requires.
    ''' </summary>
    Public Property StateFiscalPriorStartCYM() As String
        Get
            Return mStateFiscalPriorStartCYM
        End Get
        Set(ByVal Value As String)
            mStateFiscalPriorStartCYM = Value.Trim
        End Set
    End Property
    Public Property StateFiscalPriorStopCYM() As String
        Get
            Return mStateFiscalPriorStopCYM
        End Get
        Set(ByVal Value As String)
            mStateFiscalPriorStopCYM = Value.Trim
        End Set
    End Property
    Public Property StateFiscalAfterStartCYM() As String
        Get
            Return mStateFiscalAfterStartCYM
        End Get
        Set(ByVal Value As String)
            mStateFiscalAfterStartCYM = Value.Trim
        End Set
    End Property
    Public Property StateFiscalAfterStopCYM() As String
        Get
            Return mStateFiscalAfterStopCYM
        End Get
        Set(ByVal Value As String)
            mStateFiscalAfterStopCYM = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Implements Step 2.0 and subsequent Steps in the Data Design. 
    '''   For each state fund, the following actions must be taken:
    ''' For each financial account the state is using, add the appropriate data to
    ''' the temp table used to link the report parameters and the report dataset. The 
    ''' process is complete after all of the state's funds are reported for
    ''' all of the involved financial accounts.
    ''' </summary>
    Public Function GetReportData() As ReportData

        ' Supplies the unique scratch table name that keeps concurrent report runs from sharing
        ' one table.
        Dim oSysMgr As New SystemManager

        Try
            'Get the temp table name
            mTempTableName = oSysMgr.GetTempTableName

            ' When no name comes back, nothing is created or queried, and the same mReportData is
            ' returned without any new parameters or data.
            If Len(mTempTableName) > 0 Then

                ' The order matters. The table must exist before InsertRecords fills it, and
                ' GetDataset reads only what the insert wrote.
                CreateTempTable()       'Create a temp table to store report data
                InsertRecords()         'Insert report data into temp table
                ' Parameters are built from the current field values, so the properties must be
                ' set before this call, just as they must be for the query.
                mReportData.SetReportParameters(CreateReportParameters())
                mReportData.SetReportData(GetDataset())
            End If

            ' The Finally block still runs after this Return, so the scratch table is dropped once
            ' the DataSet has been copied into memory.
            Return mReportData

        Catch ex As Exception

            Throw ex

        Finally
            'Delete temp table
            DropTempTable()

        End Try
    End Function

    ''' <summary>
    ''' Creates temp table
    ''' </summary>
    Private Sub CreateTempTable()
        Try
            Dim sSQL As String

            ' The column order here is the order the INSERT...SELECT in InsertRecords fills
            ' positionally, because that insert lists no target columns.
            sSQL = "CREATE TABLE " & gsQualifier & "." & mTempTableName & " ( "
            sSQL = sSQL & "FUND_ID NUMERIC(10), "
            sSQL = sSQL & "FINANCIAL_ACCT_CD NUMERIC(9), "
            sSQL = sSQL & "FUND_PROGRAM_CD VARCHAR (1), "
            sSQL = sSQL & "FUND_CLASS_CD VARCHAR (1), "
            sSQL = sSQL & "FUND_TYPE_CD VARCHAR (1), "
            sSQL = sSQL & "FUND_SUB_CLASS_CD VARCHAR (1), "
            sSQL = sSQL & "FUND_NAME VARCHAR (50), "
            sSQL = sSQL & "FINANCIAL_ACCT_NAME VARCHAR (50), "
            sSQL = sSQL & "FUND_PROGRAM_DESC VARCHAR (35), "
            sSQL = sSQL & "FUND_CLASS_DESC VARCHAR (35), "
            sSQL = sSQL & "FUND_TYPE_DESC VARCHAR (35), "
            sSQL = sSQL & "FUND_SUB_CLASS_DESC VARCHAR (35), "
            ' Holds whole numbers of up to nine digits, so the summed balances land without a
            ' fractional part.
            sSQL = sSQL & "SUMMARY_AMT NUMERIC(9,0), "
            sSQL = sSQL & "FISCAL_YR_TYPE_CD VARCHAR(1), "
            sSQL = sSQL & "STATE_FISCAL_YR VARCHAR(4), "
            ' Receives the 0 to 4 sort rank computed in the query, stored as a single character.
            sSQL = sSQL & "FUND_PROGRAM_CD_SORT VARCHAR(1) "
            sSQL = sSQL & ") "

            ' Table creation goes through the base class, and any exception is thrown on to
            ' GetReportData, whose Finally still tries the drop.
            CreateTable(sSQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Build and run the data base query that fills
    ''' the designed temp table.
    ''' </summary>
    Private Sub InsertRecords()
        Try
            Dim sSQL As String

            ' No column list follows the table name, so the sixteen select items below map by
            ' position onto the sixteen columns made in CreateTempTable.
            sSQL = "INSERT INTO " & gsQualifier & "." & mTempTableName & " " & vbNewLine

            sSQL = sSQL & "SELECT F2.FUNDID, " & vbNewLine
            sSQL = sSQL & "      F2.FINACCTCD, " & vbNewLine
            sSQL = sSQL & "      F2.FUNDPROGRAMCD, " & vbNewLine
            sSQL = sSQL & "      F2.FUNDCLASSCD, " & vbNewLine
            sSQL = sSQL & "      F2.FUNDTYPECD, " & vbNewLine
            sSQL = sSQL & "      F2.FUNDSUBCLASSCD, " & vbNewLine
            sSQL = sSQL & "      FUNDNAME, " & vbNewLine
            sSQL = sSQL & "      FINACCTNAME, " & vbNewLine
            sSQL = sSQL & "      FUNDPROGRAMCDDESC, " & vbNewLine
            sSQL = sSQL & "      FUNDCLASSCDDESC, " & vbNewLine
            sSQL = sSQL & "      FUNDTYPECDDESC, " & vbNewLine
            sSQL = sSQL & "      FUNDSUBCLASSCDDESC, " & vbNewLine
            sSQL = sSQL & "      S2.SUMMARYAMT, " & vbNewLine
            sSQL = sSQL & "      F2.FISCALYRTYPECD, " & vbNewLine
            sSQL = sSQL & "      S2.STATEFISCALYR, " & vbNewLine

            ' Gives the program codes a fixed report order instead of alphabetical order. For
            ' example, W ranks 0, F 1, C 2, S 3, and any other code 4, so a fund with program code
            ' C sorts after every W and F fund.
            sSQL = sSQL & "      (CASE WHEN (F2.FUNDPROGRAMCD = 'W') THEN 0 " & vbNewLine
            sSQL = sSQL & "            WHEN (F2.FUNDPROGRAMCD = 'F') THEN 1 " & vbNewLine
            sSQL = sSQL & "            WHEN (F2.FUNDPROGRAMCD = 'C') THEN 2 " & vbNewLine
            sSQL = sSQL & "            WHEN (F2.FUNDPROGRAMCD = 'S') THEN 3 " & vbNewLine
            sSQL = sSQL & "       ELSE 4 " & vbNewLine
            sSQL = sSQL & "       END) AS FUNDPROGRAMCDSORT  " & vbNewLine

            sSQL = sSQL & "FROM " & vbNewLine
            ' S2 is the union of three grouped balance queries. Each branch yields one summed row
            ' per fund, financial account, natural account, value type and fiscal-year type.
            sSQL = sSQL & "    (SELECT * FROM  " & vbNewLine

            'Select the balance record for the federal fiscal year
            sSQL = sSQL & "       ( " & vbNewLine
            ' Federal-fiscal funds: rows with FISCALYRTYPECD F are summed over the federal window
            ' and carry four spaces as their state fiscal year.
            sSQL = sSQL & "       SELECT FAS.FUNDID, " & vbNewLine
            sSQL = sSQL & "            FAS.FINACCTCD, " & vbNewLine
            sSQL = sSQL & "            FAS.NATURALACCTCD, " & vbNewLine
            sSQL = sSQL & "            FAS.VALUETYPECD, " & vbNewLine
            sSQL = sSQL & "            F.FISCALYRTYPECD, " & vbNewLine
            sSQL = sSQL & "            SUM(FAS.SUMMARYAMT) AS SUMMARYAMT, " & vbNewLine
            ' A blank label of four characters fits STATE_FISCAL_YR and keeps federal rows
            ' distinct from the two labelled state-year rows.
            sSQL = sSQL & "            '    ' AS STATEFISCALYR " & vbNewLine
            sSQL = sSQL & "       FROM " & gsQualifier & ".FUND F, " & vbNewLine
            sSQL = sSQL & "            " & gsQualifier & ".FINANCIALACCOUNTSUMMARY FAS " & vbNewLine
            sSQL = sSQL & "       WHERE FAS.FUNDID = F.FUNDID " & vbNewLine

            sSQL = sSQL & "         AND FAS.NATURALACCTCD = " & mNaturalAccountCode & " /* Parm: USER SELECTED*/ " & vbNewLine
            ' Only value type B rows are summed. The other value types never enter any branch.
            sSQL = sSQL & "         AND FAS.VALUETYPECD = 'B' " & vbNewLine
            sSQL = sSQL & "         AND F.FISCALYRTYPECD = 'F' " & vbNewLine
            ' The year and the period padded to two digits form one year-month key. For example,
            ' year 2022 with period 10 gives 202210, which must lie within the federal bounds. A
            ' bound that SqlDigits turns into NULL makes the comparison unknown, so the branch
            ' returns no rows.
            sSQL = sSQL & "         AND FAS.ACCTGYR + " & gsQualifier & ".LPAD(FAS.ACCTGPERIOD, 2, '0') >= " & SqlDigits(mFedFiscalStartCYM) & " /* Parm: Process Control Fed Start, year derived from fund/selected fiscal year*/  " & vbNewLine
            sSQL = sSQL & "         AND FAS.ACCTGYR + " & gsQualifier & ".LPAD(FAS.ACCTGPERIOD, 2, '0') <= " & SqlDigits(mFedFiscalStopCYM) & " /* Parm: Process Control Fed End Month = 09*/  " & vbNewLine

            sSQL = sSQL & "       GROUP BY  " & vbNewLine
            sSQL = sSQL & "                FAS.FUNDID, " & vbNewLine
            sSQL = sSQL & "                FAS.FINACCTCD, " & vbNewLine
            sSQL = sSQL & "                FAS.NATURALACCTCD,  " & vbNewLine
            sSQL = sSQL & "                FAS.VALUETYPECD, " & vbNewLine
            sSQL = sSQL & "                F.FISCALYRTYPECD " & vbNewLine
            sSQL = sSQL & "       ) AS FINACCT" & vbNewLine

            'Select the balance record for the immediate prior state fiscal year
            sSQL = sSQL & "       UNION" & vbNewLine
            sSQL = sSQL & "       ( " & vbNewLine
            sSQL = sSQL & "       SELECT FAS.FUNDID, " & vbNewLine
            sSQL = sSQL & "            FAS.FINACCTCD, " & vbNewLine
            sSQL = sSQL & "            FAS.NATURALACCTCD, " & vbNewLine
            sSQL = sSQL & "            FAS.VALUETYPECD, " & vbNewLine
            sSQL = sSQL & "            F.FISCALYRTYPECD, " & vbNewLine
            sSQL = sSQL & "            SUM(FAS.SUMMARYAMT) AS SUMMARYAMT, " & vbNewLine
            ' Doubling each single quote keeps the label a single SQL string literal. For example,
            ' a label containing O'X becomes 'O''X'.
            sSQL = sSQL & "            '" & Replace(mStateFiscalYrPrior, "'", "''") & "' AS STATEFISCALYR " & vbNewLine
            sSQL = sSQL & "       FROM " & gsQualifier & ".FUND F, " & vbNewLine
            sSQL = sSQL & "          " & gsQualifier & ".FINANCIALACCOUNTSUMMARY FAS " & vbNewLine
            sSQL = sSQL & "       Where FAS.FUNDID = F.FUNDID " & vbNewLine

            sSQL = sSQL & "         AND FAS.NATURALACCTCD = " & mNaturalAccountCode & " /* Parm: USER SELECTED*/  " & vbNewLine
            sSQL = sSQL & "         AND FAS.VALUETYPECD = 'B' " & vbNewLine
            ' State-fiscal funds are counted twice, once per state window, each time with that
            ' window's own period bounds and year label.
            sSQL = sSQL & "         AND F.FISCALYRTYPECD = 'S' " & vbNewLine
            sSQL = sSQL & "         AND FAS.ACCTGYR + " & gsQualifier & ".LPAD(FAS.ACCTGPERIOD, 2, '0') >= " & SqlDigits(mStateFiscalPriorStartCYM) & " /* Parm: Process Control State Start, year derived from fund/selected fiscal year - 1 (prior) */ " & vbNewLine
            sSQL = sSQL & "         AND FAS.ACCTGYR + " & gsQualifier & ".LPAD(FAS.ACCTGPERIOD, 2, '0') <= " & SqlDigits(mStateFiscalPriorStopCYM) & " /* Parm: Process Control State End Month, year derived = fund/selected fiscal year*/  " & vbNewLine

            sSQL = sSQL & "       GROUP BY  " & vbNewLine
            sSQL = sSQL & "                FAS.FUNDID, " & vbNewLine
            sSQL = sSQL & "                FAS.FINACCTCD, " & vbNewLine
            sSQL = sSQL & "                FAS.NATURALACCTCD,  " & vbNewLine
            sSQL = sSQL & "                FAS.VALUETYPECD, " & vbNewLine
            sSQL = sSQL & "                F.FISCALYRTYPECD " & vbNewLine
            sSQL = sSQL & "       ) " & vbNewLine

            'Select the balance record for the immediate following state fiscal year
            sSQL = sSQL & "       UNION  " & vbNewLine
            sSQL = sSQL & "       ( " & vbNewLine
            sSQL = sSQL & "       SELECT FAS.FUNDID, " & vbNewLine
            sSQL = sSQL & "            FAS.FINACCTCD, " & vbNewLine
            sSQL = sSQL & "            FAS.NATURALACCTCD, " & vbNewLine
            sSQL = sSQL & "            FAS.VALUETYPECD, " & vbNewLine
            sSQL = sSQL & "            F.FISCALYRTYPECD, " & vbNewLine
            sSQL = sSQL & "            SUM(FAS.SUMMARYAMT) AS SUMMARYAMT, " & vbNewLine
            ' Rows for the following state year carry this label, which is how the report tells
            ' them apart from the prior-year rows for the same fund and account.
            sSQL = sSQL & "            '" & Replace(mStateFiscalYrAfter, "'", "''") & "' AS STATEFISCALYR " & vbNewLine
            sSQL = sSQL & "       FROM " & gsQualifier & ".FUND F, " & vbNewLine
            sSQL = sSQL & "          " & gsQualifier & ".FINANCIALACCOUNTSUMMARY FAS " & vbNewLine
            sSQL = sSQL & "       WHERE FAS.FUNDID = F.FUNDID " & vbNewLine

            sSQL = sSQL & "         AND FAS.NATURALACCTCD = " & mNaturalAccountCode & " /* USER SELECTED */ " & vbNewLine
            sSQL = sSQL & "         AND FAS.VALUETYPECD = 'B' " & vbNewLine
            sSQL = sSQL & "         AND F.FISCALYRTYPECD = 'S' " & vbNewLine
            ' These bounds are checked independently of the prior window, so overlapping windows
            ' would sum the same periods into both labelled rows.
            sSQL = sSQL & "         AND FAS.ACCTGYR + " & gsQualifier & ".LPAD(FAS.ACCTGPERIOD, 2, '0') >= " & SqlDigits(mStateFiscalAfterStartCYM) & " /* Parm: Process Control State Start, year derived = fund/selected fiscal year (after) */ " & vbNewLine
            sSQL = sSQL & "         AND FAS.ACCTGYR + " & gsQualifier & ".LPAD(FAS.ACCTGPERIOD, 2, '0') <= " & SqlDigits(mStateFiscalAfterStopCYM) & "/* Parm: Process Control State End Month, year derived = fund/selected fiscal year + 1 */  " & vbNewLine

            sSQL = sSQL & "       GROUP BY  " & vbNewLine
            sSQL = sSQL & "                FAS.FUNDID, " & vbNewLine
            sSQL = sSQL & "                FAS.FINACCTCD, " & vbNewLine
            sSQL = sSQL & "                FAS.NATURALACCTCD,  " & vbNewLine
            sSQL = sSQL & "                FAS.VALUETYPECD, " & vbNewLine
            sSQL = sSQL & "                F.FISCALYRTYPECD " & vbNewLine
            sSQL = sSQL & "       ) " & vbNewLine

            ' The comma makes S2 and F2 a cross product, which is cut down by the WHERE clause on
            ' fund and financial account near the end.
            sSQL = sSQL & ") S2, " & vbNewLine

            'Get fund data.
            sSQL = sSQL & "    ( " & vbNewLine
            ' F2 yields one row per fund and linked financial account, with the descriptions of
            ' the fund's four classification codes looked up in the reference dictionary.
            sSQL = sSQL & "       SELECT F.FUNDID, " & vbNewLine
            sSQL = sSQL & "            FFA.FINACCTCD, " & vbNewLine
            sSQL = sSQL & "            F.FUNDNAME, " & vbNewLine
            sSQL = sSQL & "            FA.FINACCTNAME, " & vbNewLine
            sSQL = sSQL & "            F.FUNDPROGRAMCD,  " & vbNewLine
            sSQL = sSQL & "            F.FUNDCLASSCD,  " & vbNewLine
            sSQL = sSQL & "            F.FUNDTYPECD, " & vbNewLine
            sSQL = sSQL & "            F.FUNDSUBCLASSCD, " & vbNewLine
            sSQL = sSQL & "            F.FISCALYRTYPECD, " & vbNewLine
            sSQL = sSQL & "            RDP.Description FUNDPROGRAMCDDESC, " & vbNewLine
            sSQL = sSQL & "            RDT.Description FUNDTYPECDDESC, " & vbNewLine
            sSQL = sSQL & "            RDC.Description FUNDCLASSCDDESC, " & vbNewLine
            sSQL = sSQL & "            RDS.Description FUNDSUBCLASSCDDESC " & vbNewLine
            sSQL = sSQL & "       FROM " & gsQualifier & ".FUND F " & vbNewLine
            ' Each code joins the dictionary on ExternalID alone, and the Category tests in the
            ' WHERE clause then pick the entry for that code's kind.
            sSQL = sSQL & "       LEFT OUTER JOIN " & gsQualifier & ".REFERENCEDICTIONARY RDP " & vbNewLine
            sSQL = sSQL & "        ON RDP.ExternalID = F.FUNDPROGRAMCD " & vbNewLine
            sSQL = sSQL & "       LEFT OUTER JOIN " & gsQualifier & ".REFERENCEDICTIONARY RDT " & vbNewLine
            sSQL = sSQL & "       ON RDT.ExternalID = F.FUNDTYPECD " & vbNewLine
            sSQL = sSQL & "       LEFT OUTER JOIN " & gsQualifier & ".REFERENCEDICTIONARY RDC " & vbNewLine
            sSQL = sSQL & "       ON RDC.ExternalID = F.FUNDCLASSCD " & vbNewLine
            sSQL = sSQL & "       LEFT OUTER JOIN   " & gsQualifier & ".REFERENCEDICTIONARY RDS " & vbNewLine
            sSQL = sSQL & "       ON RDS.ExternalID = F.FUNDSUBCLASSCD" & vbNewLine
            ' A fund linked to several financial accounts yields one F2 row per account. A fund
            ' with none gets a null account code, which cannot satisfy the join to S2.
            sSQL = sSQL & "       LEFT OUTER JOIN   " & gsQualifier & ".FUNDFINANCIALACCT FFA " & vbNewLine
            sSQL = sSQL & "       ON FFA.FUNDID = F.FUNDID " & vbNewLine
            sSQL = sSQL & "       LEFT OUTER JOIN   " & gsQualifier & ".FINANCIALACCOUNT FA " & vbNewLine
            sSQL = sSQL & "       ON FA.FINACCTCD = FFA.FINACCTCD " & vbNewLine
            ' Because these Category tests sit in WHERE, a fund is kept only if all four of its
            ' codes find a dictionary entry in the named category, despite the outer joins.
            sSQL = sSQL & "       WHERE RDP.Category = 'FUNDPROGRAM' " & vbNewLine
            sSQL = sSQL & "         AND RDT.Category = 'FUNDTYPE' " & vbNewLine
            sSQL = sSQL & "         AND RDC.Category = 'FUNDCLASS' " & vbNewLine
            sSQL = sSQL & "         AND RDS.Category = 'FUNDSUBCLASS' " & vbNewLine

            sSQL = sSQL & "    ) F2 " & vbNewLine

            'Join the state funds with the selected financial accounts.
            '(PROXY for 'FinancialAcctSummary' Table -- the list of Finacial Accounts for one mNaturalAccoutnCd to a fund)
            sSQL = sSQL & " WHERE F2.FUNDID = s2.FUNDID " & vbNewLine
            sSQL = sSQL & "  AND F2.FINACCTCD = S2.FINACCTCD " & vbNewLine

            ' The rank from the CASE expression comes first, then the codes, fund name and account
            ' name, which matches the grouping the report shows.
            sSQL = sSQL & " ORDER BY FUNDPROGRAMCDSORT, " & vbNewLine
            sSQL = sSQL & "       F2.FUNDPROGRAMCD, " & vbNewLine
            sSQL = sSQL & "       F2.FUNDCLASSCD, " & vbNewLine
            sSQL = sSQL & "       F2.FUNDTYPECD, " & vbNewLine
            sSQL = sSQL & "       F2.FUNDSUBCLASSCD, " & vbNewLine
            sSQL = sSQL & "       F2.FUNDNAME, " & vbNewLine
            sSQL = sSQL & "       F2.FINACCTNAME " & vbNewLine

            ' Runs the whole statement in one call. No rows are returned to the caller; the
            ' results stay in the scratch table for GetDataset.
            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when no transaction is open, because closing it
            ' mid-transaction would end work that belongs to the caller.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the value when it holds digits only, otherwise NULL,
    ''' so that it can be placed in the query text as a number.
    ''' </summary>
    Private Shared Function SqlDigits(ByVal value As String) As String
        ' Accepts only the characters 0 through 9, so signs, spaces, separators and an empty
        ' string all fail. For example, 202210 passes unchanged, while 2022-10 becomes NULL.
        If value IsNot Nothing AndAlso value.Length > 0 AndAlso value.All(Function(ch) ch >= "0"c AndAlso ch <= "9"c) Then
            Return value
        End If
        ' Substituting NULL keeps the query text valid. A comparison against NULL matches no row,
        ' so a bad bound empties its branch without raising an error.
        Return "NULL"
    End Function

    ''' <summary>
    ''' Creates parameters needed to fill the report
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()
        Dim oReportParam As New ReportParameter

        Try
            ' Builds a ReportParameter array of length six, with every slot filled below.
            Dim params() As ReportParameter = CType(Array.CreateInstance(oReportParam.GetType, 6), ReportParameter())

            params(0) = New ReportParameter   'Report heading
            params(0).Name = ReportHeadingParameter
            ' The heading comes from the inherited field, so whatever the base class holds at this
            ' point is what the report shows.
            params(0).Value = mReportHeading

            params(1) = New ReportParameter
            params(1).Name = FedFiscalYearParameter
            params(1).Value = mFedFiscalYr

            params(2) = New ReportParameter
            params(2).Name = NaturalAccountCodeParameter
            ' The Long code is passed as it is, while the account name follows as a separate
            ' parameter for display.
            params(2).Value = mNaturalAccountCode

            params(3) = New ReportParameter
            params(3).Name = NaturalAccountNameParameter
            params(3).Value = mNaturalAccountName

            params(4) = New ReportParameter
            params(4).Name = EndOfListingParameter
            ' The end-of-listing flag is always sent as Y.
            params(4).Value = "Y"

            params(5) = New ReportParameter
            params(5).Name = StaffMemberNameParameter
            ' The user name is always empty.
            params(5).Value = String.Empty

            Return params
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Gets report data
    ''' </summary>
    Private Function GetDataset() As DataSet
        Try

            ' The temp table name is qualified with gsQualifier, as in CreateTempTable and
            ' InsertRecords.
            Dim ds As DataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & gsQualifier & "." & mTempTableName)
            Dim myDataSet As New DataSet
            Dim myDataColumn As DataColumn
            Dim myDataTable As New DataTable()
            Dim myDataRow As DataRow
            Dim copyDataRow As DataRow
            Dim i As Integer

            ' The copied rows go into a new in-memory table under this name, which sets the table
            ' name the report's DataSet uses.
            myDataTable.TableName = "FundMgmtSummary_ttx"

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            ' The sixteen columns are defined in the same order and with the same names as the
            ' scratch table, because the copy loop below relies on both.
            myDataColumn.ColumnName = "FUND_ID"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 8
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FINANCIAL_ACCT_CD"
            ' The numeric account code and the summary amount are read as Double, so whole-number
            ' database values convert without loss.
            myDataColumn.DataType = GetType(System.Double)
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_PROGRAM_CD"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 1
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_CLASS_CD"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 1
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_TYPE_CD"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 1
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_SUB_CLASS_CD"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 1
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_NAME"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 50
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FINANCIAL_ACCT_NAME"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 50
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_PROGRAM_DESC"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 35
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_CLASS_DESC"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 35
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_TYPE_DESC"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 35
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FUND_SUB_CLASS_DESC"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 35
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "SUMMARY_AMT"
            myDataColumn.DataType = GetType(System.Double)
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "FISCAL_YR_TYPE_CD"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 1
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            myDataColumn.ColumnName = "STATE_FISCAL_YR"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 4
            myDataTable.Columns.Add(myDataColumn)

            ' Create new DataColumns, set DataType, 
            ' ColumnName and add to DataTable.    
            myDataColumn = New DataColumn
            ' The sort rank written by the CASE expression arrives here as a one-character string
            ' such as 0 or 4.
            myDataColumn.ColumnName = "FUND_PROGRAM_CD_SORT"
            myDataColumn.DataType = GetType(System.String)
            myDataColumn.MaxLength = 1
            myDataTable.Columns.Add(myDataColumn)

            ' Copies each fetched row into the typed table. An empty result yields a table with
            ' columns but no rows, which is still returned.
            For Each copyDataRow In ds.Tables(0).Rows
                ' Create new DataRow objects and add to DataTable.     
                myDataRow = myDataTable.NewRow()

                ' The loop bound comes from the source column count, while lookups use the target
                ' column name at the same index. The two tables must therefore have the same
                ' column count, and each target name must exist in the source.
                For i = 0 To ds.Tables(0).Columns.Count - 1
                    myDataRow(myDataTable.Columns(i).ColumnName) = copyDataRow(myDataTable.Columns(i).ColumnName)
                Next

                myDataTable.Rows.Add(myDataRow)
            Next

            'Add the table to the data set.
            myDataSet.Tables.Add(myDataTable)

            ' The in-memory DataSet no longer depends on the scratch table, so GetReportData can
            ' safely drop that table after this returns.
            Return myDataSet

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Drop the temp table
    ''' </summary>
    Private Sub DropTempTable()
        ' The name is trimmed the same way it is read from SystemManager. Nothing is dropped when
        ' mTempTableName is empty or not set.
        If Len(mTempTableName) > 0 Then
            ' The drop goes through the base class. Because it runs from GetReportData's Finally
            ' block, an error here replaces any exception that was already on its way out.
            DropTable(mTempTableName.Trim())
        End If
    End Sub

End Class
