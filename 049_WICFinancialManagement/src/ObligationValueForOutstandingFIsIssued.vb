' Builds the data for a report that counts food instruments by participation month within one
' fiscal year and totals the obligation amount still outstanding. GetReportData sets the call
' order. PopulateDateValues sets the fiscal range and month markers, CreateTempTable makes a
' scratch table, and BuildIssuanceSQL picks one of four grouped queries by mReportBy and passes it
' to ProcessData. ProcessData walks the sorted rows and writes each participation-month and SortCd
' group through InsertData, which reads the shared counter fields. GetDataset copies the scratch
' table into an in-memory DataSet for the report, and the table is dropped afterwards.
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities
Imports WIC.Vendor

''' <summary>
''' Report class built on FinancialReportsBase. It relies on base members such as mReportBy,
''' mProcessControl, AgencyId, ServiceSiteId and the year-month markers. PopulateDateValues reads
''' mProcessControl unconditionally, so it must be set before GetReportData runs.
''' </summary>
Public Class ObligationValueForOutstandingFIsIssued
    Inherits FinancialReportsBase

    ''' <summary>
    ''' These are the parameter names passed with the report data in CreateReportParameters. A fifth
    ''' parameter, USERNAME, is named inline there.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const ProgramCodeNameParameter As String = "PROGRAMCODENAME"
    Private Const FiscalYearParameter As String = "FISCALYEAR"
    Private Const EndOfListingParameter As String = "ENDOFLISTING"

    ' Table name for temporary table
    Private TempTableName As String
    ''' <summary>
    ''' Result object that GetReportData fills with parameters, data and the report file name. It is
    ''' created with the instance, so a second GetReportData call on the same instance overwrites
    ''' and returns the same object.
    ''' </summary>
    Private mReportData As Reporting.ReportData = New Reporting.ReportData
    ''' <summary>
    ''' The counter fields below carry one grouped query row from ProcessData to InsertData.
    ''' ProcessData assigns them from each row rather than adding to them, so at a break they hold
    ''' the last row read for the group being written. InsertData appends them to the INSERT in the
    ''' temp table's column order.
    ''' </summary>
    Private mCumCountFIIssued As Long
    Private mCumCountFIReIssued As Long
    Private mCumCountFIVoided As Long
    Private mCumCountFIStolen As Long
    Private mCumCountFILost As Long
    ''' <summary>
    ''' Holds the bank exception count for the participation month. InsertData resets it to 0 before
    ''' every written row and fills it only for rows whose AgencyID and ServiceSiteID are both
    ''' 'ZZZ'.
    ''' </summary>
    Private mCountUnmatchRedemption As Long
    Private mCumCountFIReturn As Long
    Private mCumCountFIExpired As Long
    Private mCumCountPending As Long
    Private mCumCountFIOutstanding As Long
    ''' <summary>
    ''' Summed ObligationAmt of outstanding instruments. It is a Double and is written with the
    ''' invariant culture, so the decimal point is always '.' in the SQL text.
    ''' </summary>
    Private mCumSumAmtOutstanding As Double
    ''' <summary>
    ''' Fiscal year in use. The caller sets it through FiscalYear, and PopulateDateValues overwrites
    ''' it when the run comes through the Reports path.
    ''' </summary>
    Private mFiscalyear As Integer

    ' Variables for current Month
    Private mFiscalStartCCYYMM As Long
    ''' <summary>
    ''' Year-month bounds for every query's BETWEEN filter on ParticipationDate, built from October
    ''' 1 of the prior year and September 1 of the fiscal year. They are Long values but are placed
    ''' inside single quotes in the SQL text.
    ''' </summary>
    Private mFiscalEndCCYYMM As Long
    ' Added 09/12/2011 - SPI-903
    Public Property FiscalYear() As Integer
        Get
            Return mFiscalyear
        End Get
        Set(ByVal Value As Integer)
            ' Setting this only has an effect when PopulateDateValues keeps the value, which is
            ' when mInvokedFrom is not InvokedFromTypeEnum.Reports.
            mFiscalyear = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs the whole report build and returns mReportData. The temp table name must exist before
    ''' CreateTempTable and DropTempTable use it, the dates must be set before BuildIssuanceSQL
    ''' builds its filters, and the table must be filled before GetDataset reads it. If any step
    ''' throws, the exception is rethrown and the Finally still tries to drop the temp table.
    ''' </summary>
    Public Function GetReportData() As Reporting.ReportData

        Try
            ' SystemManager supplies the name for the scratch table. The name is kept in
            ' TempTableName and reused by every later step, including the drop.
            Dim objSystemManager As New SystemManager
            'Creates a temp table to be used on this report
            TempTableName = objSystemManager.GetTempTableName
            objSystemManager = Nothing
            ' Must run before BuildIssuanceSQL, which reads the fiscal bounds, and before
            ' CreateReportParameters, which passes mFiscalyear.
            PopulateDateValues()
            ' Drops any table with the same name first, then creates the 17-column layout that the
            ' INSERTs fill.
            CreateTempTable()
            'Fill with Food Instrument Issuance data
            Me.BuildIssuanceSQL()

            ' Parameters are built after the data load. CreateReportParameters also replaces a
            ' Nothing mStaffMember with an empty string.
            mReportData.SetReportParameters(CreateReportParameters)
            ' GetDataset copies the temp table rows into an in-memory table. Because of that, the
            ' Finally can drop the temp table without affecting the returned data.
            mReportData.SetReportData(GetDataset)
            ' File name of the report that renders this data.
            mReportData.ReportName = "OblValueOutstanding.rpt"

        Catch ex As Exception
            ' The bare Throw keeps the original stack trace, and the Finally still runs before the
            ' exception leaves this method.
            Throw
        Finally
            ' always drop the temp table.
            Me.DropTempTable()
        End Try
        ' Reached only on success. It returns the same mReportData instance that was filled above.
        Return mReportData

    End Function

    ' *****************************************************************
    '  Purpose:	Validates the report parameters
    ' *****************************************************************
    Public Overrides Sub Verify()

    End Sub

    ' *****************************************************************
    '  Purpose:	Creates a new table in the database. 
    '
    '  Calls:      CreateTable()
    ' 
    ' *****************************************************************
    Private Sub CreateTempTable()

        'drop temporary table if it already exists
        Me.DropTempTable()

        Dim sbSQL As New StringBuilder

        Try

            ' The column order here is the value order of the positional INSERT built by
            ' ProcessData and InsertData: six text columns, then eleven numbers. GetDataset also
            ' copies these columns by name. Any column added, removed or moved here must be
            ' changed in all three places together.
            sbSQL.Length = 0
            sbSQL.Append("CREATE TABLE [{DatabaseOwner}].[{TempTableName}] ( " + vbCrLf)
            ' SortCd holds up to six characters: agency id plus site id, agency id plus 'ZZZ', or
            ' 'ZZZZZZ' for the state total.
            sbSQL.Append("SORTCD VarChar(6), " + vbCrLf)
            ' RptLocation carries the agency part and the site part separated by '#', or 'State
            ' Total#ZZZ' for state rows.
            sbSQL.Append("RPTLOCATION VarChar(250), " + vbCrLf)
            ' Six-character participation month, matching the six-character ParticipationDate
            ' column in GetDataset.
            sbSQL.Append("PARTICIPATIONDATE VarChar(6), " + vbCrLf)
            ' Three-letter status code chosen in ProcessData: FUT, ISS, 30D, C/O or empty.
            sbSQL.Append("PARTICIPATIONDATESTATUS VarChar(3), " + vbCrLf)
            sbSQL.Append("AGENCYID VarChar(3), " + vbCrLf)
            sbSQL.Append("SERVICESITEID VarChar(3), " + vbCrLf)
            ' GetDataset copies these Numeric(10) counts into Integer columns.
            sbSQL.Append("CUMCOUNTFIISSUED Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTFIREISSUED Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTFIVOIDED Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTFISTOLEN Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTFILOST Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTUNMATCHREDEMPTION Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTFIRETURN Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTFIEXPIRED Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTFIPENDING Numeric(10), " + vbCrLf)
            sbSQL.Append("CUMCOUNTFIOUTSTANDING Numeric(10), " + vbCrLf)
            ' Numeric(12,2) rounds the inserted amount to two decimals. GetDataset later exposes
            ' it as text.
            sbSQL.Append("CUMSUMOBLIGATIONAMTOUTSTANDING Numeric(12,2)) " + vbCrLf)

            ' Both placeholders are replaced throughout the builder text. gsQualifier is trimmed
            ' so stray spaces do not end up inside the bracketed owner name.
            sbSQL.Replace("{TempTableName}", TempTableName)
            'Add Technical database owner to Temp Table build
            sbSQL.Replace("{DatabaseOwner}", gsQualifier.Trim)

            ' Create the table
            Me.CreateTable(sbSQL.ToString)

        Catch
            Throw

        End Try
    End Sub

    ' *****************************************************************
    '  Purpose:	Drop a table from the database. 
    '
    '  Calls:      DropTable()
    ' 
    ' *****************************************************************
    Private Sub DropTempTable()

        ' Strip a trailing vbCrLf from the table name  we have seen it.
        If Len(TempTableName) > 0 Then
            ' Skips the drop when no name has been assigned. If GetTempTableName throws in
            ' GetReportData, the Finally calls this with an empty name, and the length check turns
            ' that call into a no-op.
            Me.DropTable(TempTableName.Trim)
        End If

    End Sub

    ' *****************************************************************
    '  Purpose:	Execute the SQL and fill the temporary table.
    '
    '  Calls:      ProcessData()
    ' 
    ' *****************************************************************
    Private Sub BuildIssuanceSQL()

        ' One builder holds the whole statement. Only the branch that matches mReportBy appends to
        ' it.
        Dim sbSQL As New StringBuilder
        ' Populate the temporary table with data from the State office
        Try
            ' Chooses the grouping level. Each branch returns the columns ProcessData reads by
            ' name: SortCd, RptLocation, ParticipationDate, AgencyID, ServiceSiteID and the ten
            ' aggregates. 'ZZZ' fills AgencyID or ServiceSiteID on rows that total above that
            ' level, and InsertData uses the pair 'ZZZ'/'ZZZ' to spot state rows.
            Select Case mReportBy
                Case StateOfficeReportEnum.ServiceSite
                    ' Clinic level. SortCd is the agency id followed by the site id, so one SortCd
                    ' identifies one clinic, and a change in it is a break in ProcessData.
                    sbSQL.Append("SELECT    FIS.Agencyid + FIS.ServiceSiteId                                   AS SortCd, " & vbCrLf)
                    sbSQL.Append("          FIS.Agencyid + '-' + A.NAME + '#' + FIS.ServiceSiteId + '-' + S.ServiceSiteName   AS RptLocation, " & vbCrLf)
                    sbSQL.Append("          FIS.ServiceSiteId + '-' + S.ServiceSiteName   AS RptLocation, " & vbCrLf)
                    sbSQL.Append("          FIS.ParticipationDate, " & vbCrLf)
                    sbSQL.Append("          FI.ProgramCode," & vbCrLf)
                    sbSQL.Append("          FIS.AgencyID, " & vbCrLf)
                    sbSQL.Append("          FIS.ServiceSiteID ," & vbCrLf)
                    ' COUNT(*) counts the joined rows of each group. Every SUM(CASE ...) column
                    ' below counts the subset meeting its condition, so no category can exceed
                    ' FIISSUED.
                    sbSQL.Append("          COUNT(*)                                                           AS FIISSUED," & vbCrLf)
                    ' An instrument counts as reissued when the left join found a print row whose
                    ' PrintReason is not '0'. Without such a row, FIP.PrintReason is NULL.
                    sbSQL.Append("          SUM(CASE WHEN (FIP.PrintReason         IS NOT NULL                                                                                                                     ) THEN 1                            ELSE 0 END) AS FIReIssued," & vbCrLf)
                    ' The voided, stolen and lost counts include only unpaid instruments. An
                    ' instrument with several of these dates set is counted in each matching
                    ' column.
                    sbSQL.Append("          SUM(CASE WHEN (FI.VoidedDate           IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FIVOIDED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedStolenDate   IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FISTOLEN," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedLostDate     IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FILOST," & vbCrLf)
                    ' Returned means a rejection exists and the instrument is unpaid, not voided
                    ' and not yet expired. CAST AS DATE drops the time of day, so an instrument
                    ' expiring today still counts. GETDATE() makes every date test depend on the
                    ' day the report runs.
                    sbSQL.Append("          SUM(CASE WHEN (FIR.RejectionDate       IS NOT NULL AND FI.PAIDDATE IS NULL AND FI.VOIDEDDATE IS NULL AND CAST(FI.EXPIRATIONDATE AS DATE) > = CAST(GetDate() AS DATE)        ) THEN 1                            ELSE 0 END) AS FIReturn," & vbCrLf)
                    sbSQL.Append("/* Commented Original and Added New by Alex - 07/29/2009 - SPI-871 " & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GetDate() AS DATE)                                                           ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          */" & vbCrLf)
                    ' Expired excludes paid, voided, stolen and lost instruments and needs an
                    ' expiration date before today. A NULL expiration date makes the comparison
                    ' unknown, so that instrument is not counted.
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.VOIDEDDATE           IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDSTOLENDATE   IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDLOSTDATE     IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GETDATE() AS DATE)                                                                                                    ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    ' Outstanding means unpaid, not voided and expiring today or later; stolen or
                    ' lost instruments that meet this test are included. FIReturn and FIPENDING
                    ' split this set by whether a rejection exists, so in every group
                    ' FIOUTSTANDING equals FIReturn plus FIPENDING. For example, 10 outstanding
                    ' with 3 rejected gives 3 returned and 7 pending.
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >=  CAST(GETDATE() AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN 1                            ELSE 0 END) AS FIOUTSTANDING," & vbCrLf)
                    ' Uses the same outstanding test. Every CASE result is a number, so the group
                    ' sum is never NULL, and ProcessData can assign it straight to a Double.
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >=  CAST(GETDATE() AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN ISNULL(FI.ObligationAmt, 0)  ELSE 0 END) AS FIOUTSTANDINGAMT ," & vbCrLf)
                    ' Pending is outstanding with no rejection on record.
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >=  CAST(GETDATE() AS DATE) AND FI.VOIDEDDATE IS NULL AND FIR.REJECTIONDATE IS NULL) THEN 1                            ELSE 0 END) AS FIPENDING" & vbCrLf)
                    sbSQL.Append("FROM      dbo.FoodInstrument          FI   " & vbCrLf)
                    sbSQL.Append("JOIN      dbo.FoodInstrumentSet       FIS ON FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID  " & vbCrLf)
                    ' The subquery keeps only the earliest rejection date per instrument. That
                    ' gives at most one row per instrument, so several rejections do not multiply
                    ' the instrument's row in the counts.
                    sbSQL.Append("Left JOIn (SELECT MIN(REJECTionDATE)REJECTIONDATE,FOODINSTRUMENTID FROM FoodInstrumentRejection  GROUP BY FOODINSTRUMENTID)FIR ON FI.FoodInstrumentId     = FIR.FoodInstrumentId " & vbCrLf)
                    ' PrintReason <> '0' sits in the ON clause. Instruments with no qualifying
                    ' print row are therefore kept with NULL print columns instead of being
                    ' dropped, as a WHERE filter would do.
                    sbSQL.Append("LEFT JOIN dbo.FoodInstrumentPrint     FIP ON FI.FoodInstrumentID    = FIP.FoodInstrumentId AND FIP.PrintReason <> '0'" & vbCrLf)
                    sbSQL.Append("JOIN      dbo.Agency           A   ON  FIS.AgencyID     = A.AgencyID " & vbCrLf)
                    ' Sites are matched on both site id and agency id, so a site id used under two
                    ' agencies picks up the right site name.
                    sbSQL.Append("JOIN      dbo.Servicesite             S   ON FIS.ServiceSiteID      = S.ServiceSiteId      AND FIS.AgencyID     = S.AgencyID " & vbCrLf)
                    ' Every branch counts only ProgramCode '0' instruments. ProgramCode is still
                    ' selected and grouped, so each group holds that one code.
                    sbSQL.Append("WHERE     FI.ProgramCode     = '0'" & vbCrLf)
                    ' Fiscal-year bounds from PopulateDateValues. ParticipationDate must fall
                    ' between the October month of the prior year and the September month of the
                    ' fiscal year.
                    sbSQL.Append("AND       FIS.ParticipationDate BETWEEN '" & mFiscalStartCCYYMM & "' AND '" & mFiscalEndCCYYMM & "' " & vbCrLf)
                    ' Single quotes in AgencyId are doubled so the value stays inside the SQL
                    ' string literal; for example, O'X becomes O''X.
                    sbSQL.Append("AND       FIS.AgencyID       = '" & Replace(AgencyId, "'", "''") & "'" & vbCrLf)
                    sbSQL.Append("AND       FIS.ServiceSiteID  = '" & Replace(ServiceSiteId, "'", "''") & "' " & vbCrLf)
                    ' Grouping by participation month, agency and site gives one row per clinic
                    ' per month. The agency and site names must appear here because they are
                    ' selected without an aggregate.
                    sbSQL.Append("GROUP BY  FIS.ParticipationDate, FIS.AgencyId,A.Name, FIS.ServiceSiteID, S.ServiceSiteName, FI.ProgramCode" & vbCrLf)
                    ' Sorts by ParticipationDate (column 4) and then SortCd (column 1).
                    ' ProcessData's break logic depends on this order.
                    sbSQL.Append("ORDER BY  4,1" & vbCrLf)

                ' Agency level for the single agency in AgencyId. SortCd is the agency id plus
                ' 'ZZZ' and ServiceSiteID is 'ZZZ', giving one row per participation month.
                Case StateOfficeReportEnum.Agency
                    ' 'ZZZ' fills the place that the site id takes in clinic-level SortCd values.
                    sbSQL.Append("SELECT    FIS.Agencyid + 'ZZZ'           AS SortCd," & vbCrLf)
                    sbSQL.Append("          FIS.Agencyid + '-' + A.Name + '#ZZZ'   AS RptLocation, " & vbCrLf)
                    sbSQL.Append("          FIS.ParticipationDate," & vbCrLf)
                    sbSQL.Append("          FI.ProgramCode," & vbCrLf)
                    sbSQL.Append("          FIS.AgencyID, " & vbCrLf)
                    sbSQL.Append("          'ZZZ'                           AS ServiceSiteID," & vbCrLf)
                    sbSQL.Append("          COUNT(*)                       AS FIISSUED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIP.PrintReason         IS NOT NULL                                                                                                                     ) THEN 1                            ELSE 0 END) AS FIReIssued," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.VoidedDate           IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FIVOIDED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedStolenDate   IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FISTOLEN," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedLostDate     IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FILOST," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIR.RejectionDate       IS NOT NULL AND FI.PAIDDATE IS NULL AND FI.VOIDEDDATE IS NULL AND CAST(FI.EXPIRATIONDATE AS DATE) > = CAST(GetDate() AS DATE)        ) THEN 1                            ELSE 0 END) AS FIReturn," & vbCrLf)
                    sbSQL.Append("/* Commented Original and Added New by Alex - 07/29/2009 - SPI-871 " & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GetDate() AS DATE)                                                           ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          */" & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.VOIDEDDATE           IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDSTOLENDATE   IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDLOSTDATE     IS     NULL AND " & vbCrLf)
                    ' A NULL expiration date is replaced by today here, which fails the '< today'
                    ' test. Such instruments are therefore not counted as expired, the same
                    ' outcome the NULL comparison gives in the other branches.
                    sbSQL.Append("                         CAST(ISNULL(FI.EXPIRATIONDATE,GETDATE()) AS DATE) <  CAST(GETDATE()  AS DATE)                                                                                                   ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate() AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN 1                            ELSE 0 END) AS FIOUTSTANDING," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate() AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN ISNULL(FI.ObligationAmt, 0)  ELSE 0 END) AS FIOUTSTANDINGAMT ," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate() AS DATE) AND FI.VOIDEDDATE IS NULL AND FIR.REJECTIONDATE IS  NULL) THEN 1                            ELSE 0 END) AS FIPENDING" & vbCrLf)
                    sbSQL.Append("FROM      dbo.FoodInstrument          FI   " & vbCrLf)
                    sbSQL.Append("JOIN      dbo.FoodInstrumentSet       FIS ON FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID  " & vbCrLf)
                    sbSQL.Append("Left JOIn (SELECT MIN(REJECTionDATE)REJECTIONDATE,FOODINSTRUMENTID FROM FoodInstrumentRejection  GROUP BY FOODINSTRUMENTID)FIR ON FI.FoodInstrumentId     = FIR.FoodInstrumentId " & vbCrLf)
                    sbSQL.Append("LEFT JOIN dbo.FoodInstrumentPrint     FIP ON FI.FoodInstrumentId    = FIP.FoodInstrumentId AND FIP.PrintReason <> '0'" & vbCrLf)
                    sbSQL.Append("JOIN      dbo.Agency                  A   ON FIS.AgencyID           = a.AgencyID " & vbCrLf)
                    sbSQL.Append("WHERE     FI.ProgramCode = '0'" & vbCrLf)
                    sbSQL.Append("AND       FIS.ParticipationDate BETWEEN '" & mFiscalStartCCYYMM & "' AND '" & mFiscalEndCCYYMM & "' " & vbCrLf)
                    ' Limits the result to one agency, with quotes doubled as in the clinic
                    ' branch. No hidden-agency filter applies in this branch.
                    sbSQL.Append("AND       FIS.AgencyID   = '" & Replace(AgencyId, "'", "''") & "' " & vbCrLf)
                    sbSQL.Append("GROUP BY  FIS.ParticipationDate, FIS.AgencyId, A.name ,FI.ProgramCode" & vbCrLf)
                    ' Column 3 is ParticipationDate here, so rows come ordered by month and then
                    ' SortCd, which is the order ProcessData's break logic needs.
                    sbSQL.Append("ORDER BY  3,1" & vbCrLf)

                ' State level: one row per participation month across all agencies that are not
                ' hidden. SortCd 'ZZZZZZ' and the two 'ZZZ' ids mark the row, and that id pair
                ' makes InsertData add the bank exception count.
                Case StateOfficeReportEnum.StateOffice
                    sbSQL.Append("SELECT    'ZZZZZZ' AS SortCd," & vbCrLf)
                    sbSQL.Append("          'State Total#ZZZ' AS RptLocation, " & vbCrLf)
                    sbSQL.Append("          FIS.ParticipationDate, " & vbCrLf)
                    sbSQL.Append("          FI.ProgramCode," & vbCrLf)
                    ' The constant ids make every state row identical in its key columns apart
                    ' from the month.
                    sbSQL.Append("          'ZZZ'                                                                                                                                                                                                                   AS AgencyID, " & vbCrLf)
                    sbSQL.Append("          'ZZZ'                                                                                                                                                                                                                   AS ServiceSiteID," & vbCrLf)
                    sbSQL.Append("          COUNT(*)                                                                                                                                                                                                               AS FIISSUED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIP.PrintReason         IS NOT NULL                                                                                                                     ) THEN 1                            ELSE 0 END) AS FIReIssued," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.VoidedDate           IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FIVOIDED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedStolenDate   IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FISTOLEN," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedLostDate     IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FILOST," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIR.RejectionDate       IS NOT NULL AND FI.PAIDDATE IS NULL AND FI.VOIDEDDATE IS NULL AND CAST(FI.EXPIRATIONDATE AS DATE) > = CAST(GetDate()AS DATE)        ) THEN 1                            ELSE 0 END) AS FIReturn," & vbCrLf)
                    sbSQL.Append("/* Commented Original and Added New by Alex - 07/29/2009 - SPI-871 " & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GetDate()  AS DATE)                                                          ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          */" & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.VOIDEDDATE           IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDSTOLENDATE   IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDLOSTDATE     IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GETDATE() AS DATE)                                                                                                    ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN 1                            ELSE 0 END) AS FIOUTSTANDING," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate() AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN ISNULL(FI.ObligationAmt, 0)  ELSE 0 END) AS FIOUTSTANDINGAMT ," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate() AS DATE) AND FI.VOIDEDDATE IS NULL AND FIR.REJECTIONDATE IS NULL) THEN 1                            ELSE 0 END) AS FIPENDING" & vbCrLf)
                    sbSQL.Append("FROM      dbo.FoodInstrument          FI   " & vbCrLf)
                    sbSQL.Append("JOIN      dbo.FoodInstrumentSet       FIS ON FI.FoodInstrumentSetID  = FIS.FoodInstrumentSetID  " & vbCrLf)
                    sbSQL.Append("Left JOIn (SELECT MIN(REJECTionDATE)REJECTIONDATE,FOODINSTRUMENTID FROM FoodInstrumentRejection  GROUP BY FOODINSTRUMENTID)FIR ON FI.FoodInstrumentId     = FIR.FoodInstrumentId " & vbCrLf)
                    sbSQL.Append("LEFT JOIN dbo.FoodInstrumentPrint     FIP ON FI.FoodInstrumentId     = FIP.FoodInstrumentId AND FIP.PrintReason <> '0'" & vbCrLf)
                    ' HIDDENAGENCY = 'N' keeps hidden agencies out of the totals. The StateOffice
                    ' and ManagingAgency branches filter on it; the single-agency and single-site
                    ' branches do not.
                    sbSQL.Append("JOIN AGENCY A ON FIS.AGENCYID=A.AGENCYID AND A.HIDDENAGENCY='N'" & vbCrLf)
                    sbSQL.Append("WHERE     FI.ProgramCode     = '0'" & vbCrLf)
                    sbSQL.Append("AND      A.HIDDENAGENCY='N'" & vbCrLf)
                    sbSQL.Append("AND       FIS.ParticipationDate BETWEEN '" & mFiscalStartCCYYMM & "' AND '" & mFiscalEndCCYYMM & "' " & vbCrLf)
                    ' There is no agency or site in the GROUP BY, so each participation month
                    ' collapses to one state row.
                    sbSQL.Append("GROUP BY  FIS.ParticipationDate, FI.ProgramCode" & vbCrLf)
                    sbSQL.Append("ORDER BY  3,1" & vbCrLf)

                ' Managing level. Three selects with the same column list, joined by UNION ALL,
                ' return clinic rows, agency rows and state rows for every non-hidden agency in
                ' one result.
                Case StateOfficeReportEnum.ManagingAgency
                    sbSQL.Append("/* CLINIC VERSION */" & vbCrLf)
                    ' Repeats the clinic-level query without the agency and site filters, so it
                    ' covers the clinics of every non-hidden agency.
                    sbSQL.Append("SELECT    FIS.Agencyid + FIS.ServiceSiteId                                   AS SortCd," & vbCrLf)
                    sbSQL.Append("          FIS.Agencyid + '-' + A.NAME + '#' + FIS.ServiceSiteId + '-' + S.ServiceSiteName   AS RptLocation, " & vbCrLf)
                    sbSQL.Append("          FIS.ParticipationDate," & vbCrLf)
                    sbSQL.Append("          FI.ProgramCode," & vbCrLf)
                    sbSQL.Append("          FIS.AgencyID, " & vbCrLf)
                    sbSQL.Append("          FIS.ServiceSiteID ," & vbCrLf)
                    sbSQL.Append("          COUNT(*)                                                                                                                                                                                                               AS FIISSUED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIP.PrintReason         IS NOT NULL                                                                                                                     ) THEN 1                            ELSE 0 END) AS FIReIssued," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.VoidedDate           IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FIVOIDED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedStolenDate   IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FISTOLEN," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedLostDate     IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FILOST," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIR.RejectionDate       IS NOT NULL AND FI.PAIDDATE IS NULL AND FI.VOIDEDDATE IS NULL AND CAST(FI.EXPIRATIONDATE AS DATE) > = CAST(GetDate() AS DATE)        ) THEN 1                            ELSE 0 END) AS FIReturn," & vbCrLf)
                    sbSQL.Append("/* Commented Original and Added New by Alex - 07/29/2009 - SPI-871 " & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GetDate() AS DATE)                                                           ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          */" & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.VOIDEDDATE           IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDSTOLENDATE   IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDLOSTDATE     IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GETDATE()  AS DATE)                                                                                                  ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN 1                            ELSE 0 END) AS FIOUTSTANDING," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN ISNULL(FI.ObligationAmt, 0)  ELSE 0 END) AS FIOUTSTANDINGAMT ," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate() AS DATE) AND FI.VOIDEDDATE IS NULL AND FIR.REJECTIONDATE IS NULL) THEN 1                            ELSE 0 END) AS FIPENDING" & vbCrLf)
                    sbSQL.Append("FROM      dbo.FoodInstrument               FI   " & vbCrLf)
                    sbSQL.Append("JOIN      dbo.FoodInstrumentSet            FIS ON FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID  " & vbCrLf)
                    ' Added for Outer join
                    sbSQL.Append("Left JOIn (SELECT MIN(REJECTionDATE)REJECTIONDATE,FOODINSTRUMENTID FROM FoodInstrumentRejection  GROUP BY FOODINSTRUMENTID)FIR ON FI.FoodInstrumentId     = FIR.FoodInstrumentId " & vbCrLf)
                    sbSQL.Append("LEFT      JOIN dbo.FoodInstrumentPrint     FIP ON FI.FoodInstrumentId    = FIP.FoodInstrumentId AND FIP.PrintReason <> '0'" & vbCrLf)
                    sbSQL.Append("JOIN      dbo.Agency           A   ON  FIS.AgencyID     = A.AgencyID " & vbCrLf)
                    sbSQL.Append("JOIN      dbo.Servicesite                  S   ON FIS.ServiceSiteID      = S.ServiceSiteId      AND FIS.AgencyID = S.AgencyID " & vbCrLf)
                    sbSQL.Append("WHERE     FI.ProgramCode = '0'" & vbCrLf)
                    sbSQL.Append("AND    A.HIDDENAGENCY = 'N'" & vbCrLf)
                    sbSQL.Append("AND       (FIS.ParticipationDate BETWEEN '" & mFiscalStartCCYYMM & "' AND '" & mFiscalEndCCYYMM & "') " & vbCrLf)
                    sbSQL.Append("GROUP BY  FIS.ParticipationDate, FIS.AgencyId,A.Name, FIS.ServiceSiteID, S.ServiceSiteName, FI.ProgramCode" & vbCrLf & vbCrLf)
                    ' End Clinic Version
                    sbSQL.Append("  UNION ALL" & vbCrLf & vbCrLf)
                    ' AGENCY Version
                    sbSQL.Append("/* AGENCY VERSION */" & vbCrLf)
                    ' Same as the single-agency query, but without the AgencyId filter.
                    sbSQL.Append("SELECT    FIS.Agencyid + 'ZZZ'           AS SortCd," & vbCrLf)
                    sbSQL.Append("          FIS.Agencyid + '-' + A.Name + '#ZZZ'   AS RptLocation, " & vbCrLf)
                    sbSQL.Append("          FIS.ParticipationDate," & vbCrLf)
                    sbSQL.Append("          FI.ProgramCode," & vbCrLf)
                    sbSQL.Append("          FIS.AgencyID, " & vbCrLf)
                    sbSQL.Append("          'ZZZ'                                                                                                                                                                                                                   AS ServiceSiteID," & vbCrLf)
                    sbSQL.Append("          COUNT(*)                                                                                                                                                                                                               AS FIISSUED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIP.PrintReason         IS NOT NULL                                                                                                                     ) THEN 1                            ELSE 0 END) AS FIReIssued," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.VoidedDate           IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FIVOIDED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedStolenDate   IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FISTOLEN," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedLostDate     IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FILOST," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIR.RejectionDate       IS NOT NULL AND FI.PAIDDATE IS NULL AND FI.VOIDEDDATE IS NULL AND CAST(FI.EXPIRATIONDATE AS DATE) > = CAST(GetDate() AS DATE)        ) THEN 1                            ELSE 0 END) AS FIReturn," & vbCrLf)
                    sbSQL.Append("/* Commented Original and Added New by Alex - 07/29/2009 - SPI-871 " & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GetDate() AS DATE)                                                           ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          */" & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.VOIDEDDATE           IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDSTOLENDATE   IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDLOSTDATE     IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GETDATE()  AS DATE)                                                                                                  ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN 1                            ELSE 0 END) AS FIOUTSTANDING," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN ISNULL(FI.ObligationAmt, 0)  ELSE 0 END) AS FIOUTSTANDINGAMT ," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL AND FIR.REJECTIONDATE IS  NULL) THEN 1                            ELSE 0 END) AS FIPENDING" & vbCrLf)
                    sbSQL.Append("FROM      dbo.FoodInstrument          FI   " & vbCrLf)
                    sbSQL.Append("JOIN      dbo.FoodInstrumentSet       FIS ON FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID" & vbCrLf)
                    sbSQL.Append("Left JOIn (SELECT MIN(REJECTionDATE)REJECTIONDATE,FOODINSTRUMENTID FROM FoodInstrumentRejection  GROUP BY FOODINSTRUMENTID)FIR ON FI.FoodInstrumentId     = FIR.FoodInstrumentId " & vbCrLf)
                    sbSQL.Append("LEFT JOIN dbo.FoodInstrumentPrint     FIP ON FI.FoodInstrumentId    = FIP.FoodInstrumentId AND FIP.PrintReason <> '0'" & vbCrLf)
                    sbSQL.Append("JOIN      dbo.Agency                  A   ON FIS.AgencyID           = a.AgencyID " & vbCrLf)
                    sbSQL.Append("WHERE     FI.ProgramCode = '0'" & vbCrLf)
                    sbSQL.Append("AND    A.HIDDENAGENCY = 'N'" & vbCrLf)
                    sbSQL.Append("AND       (FIS.ParticipationDate BETWEEN '" & mFiscalStartCCYYMM & "' AND '" & mFiscalEndCCYYMM & "' )" & vbCrLf)
                    sbSQL.Append("GROUP BY  FIS.ParticipationDate, FIS.AgencyId, A.name ,FI.ProgramCode" & vbCrLf & vbCrLf)
                    sbSQL.Append("  UNION ALL" & vbCrLf & vbCrLf)
                    'STATE version
                    sbSQL.Append("/* STATE VERSION */" & vbCrLf)
                    ' Same state total as the StateOffice branch.
                    sbSQL.Append("SELECT    'ZZZZZZ'               AS SortCd," & vbCrLf)
                    sbSQL.Append("          'State Total#ZZZ' AS RptLocation, " & vbCrLf)
                    sbSQL.Append("          FIS.ParticipationDate," & vbCrLf)
                    sbSQL.Append("          FI.ProgramCode," & vbCrLf)
                    sbSQL.Append("          'ZZZ'                                                                                                                                                                                                                   AS AgencyID, " & vbCrLf)
                    sbSQL.Append("          'ZZZ'                                                                                                                                                                                                                   AS ServiceSiteID," & vbCrLf)
                    sbSQL.Append("          COUNT(*)                                                                                                                                                                                                               AS FIISSUED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIP.PrintReason         IS NOT NULL                                                                                                                     ) THEN 1                            ELSE 0 END) AS FIReIssued," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.VoidedDate           IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FIVOIDED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedStolenDate   IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FISTOLEN," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.ReportedLostDate     IS NOT NULL AND FI.PAIDDATE IS NULL                                                                                             ) THEN 1                            ELSE 0 END) AS FILOST," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FIR.RejectionDate       IS NOT NULL AND FI.PAIDDATE IS NULL AND FI.VOIDEDDATE IS NULL AND CAST(FI.EXPIRATIONDATE AS DATE) > = CAST(GetDate() AS DATE)       ) THEN 1                            ELSE 0 END) AS FIReturn," & vbCrLf)
                    sbSQL.Append("/* Commented Original and Added New by Alex - 07/29/2009 - SPI-871 " & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GetDate() AS DATE)                                                            ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          */" & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.VOIDEDDATE           IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDSTOLENDATE   IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         FI.REPORTEDLOSTDATE     IS     NULL AND " & vbCrLf)
                    sbSQL.Append("                         CAST(FI.EXPIRATIONDATE AS DATE) <  CAST(GETDATE()  AS DATE)                                                                                                  ) THEN 1                            ELSE 0 END) AS FIEXPIRED," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN 1                            ELSE 0 END) AS FIOUTSTANDING," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL                                  ) THEN ISNULL(FI.ObligationAmt, 0)  ELSE 0 END) AS FIOUTSTANDINGAMT ," & vbCrLf)
                    sbSQL.Append("          SUM(CASE WHEN (FI.PAIDDATE             IS     NULL AND CAST(FI.EXPIRATIONDATE AS DATE) >= CAST(GetDate()AS DATE) AND FI.VOIDEDDATE IS NULL AND FIR.REJECTIONDATE IS NULL) THEN 1                            ELSE 0 END) AS FIPENDING" & vbCrLf)
                    sbSQL.Append("FROM      dbo.FoodInstrument          FI   " & vbCrLf)
                    sbSQL.Append("JOIN      dbo.FoodInstrumentSet       FIS ON FI.FoodInstrumentSetID  = FIS.FoodInstrumentSetID  " & vbCrLf)
                    sbSQL.Append("Left JOIn (SELECT MIN(REJECTionDATE)REJECTIONDATE,FOODINSTRUMENTID FROM FoodInstrumentRejection  GROUP BY FOODINSTRUMENTID)FIR ON FI.FoodInstrumentId     = FIR.FoodInstrumentId " & vbCrLf)
                    sbSQL.Append("LEFT JOIN dbo.FoodInstrumentPrint     FIP ON FI.FoodInstrumentId     = FIP.FoodInstrumentId AND FIP.PrintReason <> '0'" & vbCrLf)
                    sbSQL.Append("JOIN AGENCY A ON FIS.AGENCYID=A.AGENCYID AND A.HIDDENAGENCY='N'" & vbCrLf)
                    sbSQL.Append("WHERE     FI.ProgramCode = '0'" & vbCrLf)
                    sbSQL.Append("AND      A.HIDDENAGENCY='N'" & vbCrLf)
                    sbSQL.Append("AND       FIS.ParticipationDate BETWEEN '" & mFiscalStartCCYYMM & "' AND '" & mFiscalEndCCYYMM & "' " & vbCrLf)
                    sbSQL.Append("GROUP BY  FIS.ParticipationDate, FI.ProgramCode" & vbCrLf)
                    ' In SQL Server, an ORDER BY after the last select of a UNION ALL sorts the
                    ' whole combined result. In the managing branch, clinic, agency and state rows
                    ' therefore come interleaved by month and then SortCd.
                    sbSQL.Append("ORDER BY  3,1" & vbCrLf)
            End Select
            ' ProcessData runs the built text once. The Select Case has no Case Else, so the
            ' builder holds only what the matching branch appended.
            ProcessData(sbSQL.ToString)

        Catch
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads the grouped rows in query order and turns each run of rows with the same
    ''' ParticipationDate and SortCd into one temp table row. On a change, it first writes the
    ''' pending INSERT for the previous group, then starts a new INSERT prefix with the text
    ''' columns, and only then loads the counter fields from the current row. After the loop, it
    ''' writes the last group. This order of steps keeps each row's counts with its own keys.
    ''' </summary>
    Private Sub ProcessData(ByVal sqlStatement As String)

        Dim dsSelectedData As DataSet
        ' Set when a group starts, so the INSERT prefix is built once, from the first row of the
        ' group.
        Dim blnFirstTime As Boolean

        Try
            Dim strInsertStatement As String
            Dim lngRecordCount As Long
            ' Running number passed to InsertData with each written group, starting at 1.
            Dim lngRunningQNumber As Long
            Dim drv As DataRowView
            Dim strParticipationDate As String
            Dim strCurrentAgencyId As String
            Dim strCurrentServiceSiteId As String
            Dim strParticipationDateStatus As String
            Dim strCurrentSortCd As String

            dsSelectedData = New DataSet
            strParticipationDate = String.Empty
            strCurrentAgencyId = String.Empty
            strCurrentServiceSiteId = String.Empty
            strInsertStatement = String.Empty
            strParticipationDateStatus = String.Empty
            strCurrentSortCd = String.Empty

            ' On an empty result, the loop body never runs, strInsertStatement stays empty and no
            ' row is written.
            dsSelectedData = DBHelper.ExecuteDataSet(sqlStatement)
            For Each drv In dsSelectedData.Tables(0).DefaultView
                'Increment running record count
                lngRecordCount = lngRecordCount + 1

                ' Check whether Participation Date has changed.  If it has, insert out buffer record.
                ' This code needs to be here because if its the last record it wont reach the code
                ' if its within the "If Blnfirstime". It would reach the code after the for statement.
                If Common.Utilities.IsItNull(strParticipationDate) <> Common.Utilities.IsItNull(drv("ParticipationDate")) Or _
                    Common.Utilities.IsItNull(strCurrentSortCd) <> Common.Utilities.IsItNull(drv("SortCd")) Then


                    ' Insert the data.
                    If strInsertStatement <> String.Empty Then
                        ' Increment the "Question" number
                        lngRunningQNumber = lngRunningQNumber + 1
                        ' Writes the previous group. strParticipationDate and the ids still hold
                        ' its keys, and the counter fields still hold its last row, because they
                        ' are overwritten only further down.
                        Call InsertData(strParticipationDate, strCurrentAgencyId, strCurrentServiceSiteId, strInsertStatement, lngRunningQNumber)
                    End If

                    ' Save the broadest (agency or clinic) level break fields.
                    strParticipationDate = Common.Utilities.IsItNull(drv("ParticipationDate"))
                    ' SortCd and the date are the break keys. AgencyID and the site id are kept
                    ' for InsertData's state-row test.
                    strCurrentSortCd = Common.Utilities.IsItNull(drv("SortCd"))
                    strCurrentAgencyId = drv("AgencyID")
                    ' The site id is read through the shared column-name constant, the same one
                    ' GetDataset uses.
                    strCurrentServiceSiteId = drv(TableFoodInstrumentSetServicesiteID)

                    ' Need to set the flag to start a new temp record / cum count.
                    blnFirstTime = True
                End If

                ' Handle the first time to solve out-of-order data problem.
                If blnFirstTime = True Then

                    ' Have Dateranges.
                    blnFirstTime = False
                    ' Participation Data Status.
                    Select Case Common.Utilities.IsItNull(strParticipationDate)
                        ' The status comes from comparing the saved participation month with the
                        ' process-control markers, and the first matching Case wins. With current
                        ' yyyy05, prior yyyy04 and closeout yyyy02: yyyy06 gives FUT, yyyy05 gives
                        ' ISS, yyyy04 gives 30D, and yyyy02 or earlier gives C/O. yyyy03 falls to
                        ' Case Else and stays empty.
                        Case String.Empty
                            strParticipationDateStatus = String.Empty
                        Case Is > mCurrentYearMonth
                            strParticipationDateStatus = "FUT"
                        Case mCurrentYearMonth
                            strParticipationDateStatus = "ISS"
                        Case mPriorYearMonth
                            strParticipationDateStatus = "30D"
                        Case Is <= mCloseoutYearMonth
                            strParticipationDateStatus = "C/O"
                        Case Else
                            strParticipationDateStatus = String.Empty

                    End Select
                    ' Starts the positional INSERT with the six text columns, and InsertData
                    ' appends the eleven numbers and the closing parenthesis. SortCd, RptLocation
                    ' and the ids come from the first row of the group, since this block runs once
                    ' per group.
                    strInsertStatement = "INSERT INTO " & gsQualifier & "." & TempTableName & " VALUES ("
                    strInsertStatement = strInsertStatement & Common.Utilities.SQLFormat(Common.Utilities.IsItNull(drv("SortCd")))
                    strInsertStatement = strInsertStatement & ", " & Common.Utilities.SQLFormat(Common.Utilities.IsItNull(drv("RptLocation")), True)
                    strInsertStatement = strInsertStatement & ", " & Common.Utilities.SQLFormat(Common.Utilities.IsItNull(strParticipationDate))
                    strInsertStatement = strInsertStatement & ", " & Common.Utilities.SQLFormat(strParticipationDateStatus)
                    strInsertStatement = strInsertStatement & ", " & Common.Utilities.SQLFormat(Common.Utilities.IsItNull(drv("AgencyID")))
                    ' The statement is left open after this prefix. A non-empty strInsertStatement
                    ' is what marks a group as pending for the next flush.
                    strInsertStatement = strInsertStatement & ", " & Common.Utilities.SQLFormat(Common.Utilities.IsItNull(drv(TableFoodInstrumentSetServicesiteID)))
                End If

                ' Get the Column and total the data.
                mCumCountFIIssued = drv("FIISSUED")
                ' Each assignment replaces the previous value. If a group spanned several rows,
                ' only the last row's numbers would be written; the grouped queries return one row
                ' per group.
                mCumCountFIReIssued = drv("FIReIssued")
                mCumCountFIVoided = drv("FIVOIDED")
                mCumCountFIStolen = drv("FISTOLEN")
                mCumCountFILost = drv("FILOST")
                mCumCountFIReturn = drv("FIReturn")
                mCumCountFIExpired = drv("FIEXPIRED")
                mCumCountFIOutstanding = drv("FIOUTSTANDING")
                mCumSumAmtOutstanding = drv("FIOUTSTANDINGAMT")
                ' Adding pending to the database now, but don't sum it with return for retrieval.
                mCumCountPending = drv("FIPENDING")
            Next

            ' Close out the record.

            If strInsertStatement <> String.Empty Then
                ' Increment the "Question" number
                lngRunningQNumber = lngRunningQNumber + 1
                ' Writes the final group, which never meets a later key change inside the loop.
                Call InsertData(strParticipationDate, strCurrentAgencyId, strCurrentServiceSiteId, strInsertStatement, lngRunningQNumber)
            End If


        Catch
            Throw
        Finally
            ' Closes the shared connection only when no transaction is active and the connection
            ' is open, leaving it open while a transaction runs.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Completes and runs one INSERT for a group. The incoming insertStatement already holds the
    ''' six text values, and this method appends the eleven numeric values from the shared counter
    ''' fields, adding the bank exception count only for state rows.
    ''' </summary>
    Private Sub InsertData(ByVal participationDate As String, ByVal currentAgencyId As String, _
                           ByVal currentServiceSiteId As String, ByVal insertStatement As String, _
                           ByVal qNumber As Long)

        Try
            Dim strSelectStatement As String
            Dim dsSelectedData As DataSet
            Dim mStateOfficeAgencyId As String = StateOfficeAgencyId
            Dim mStateOfficeServiceSiteId As String = StateOfficeServiceSiteId
            Dim mMonthStartDate As Date
            Dim mMonthEndDate As Date

            ' Turns the participation month into the first and last day of that month. These
            ' locals shadow the class-level mMonthStartDate and mMonthEndDate, so the fiscal range
            ' set by PopulateDateValues is not changed.
            mMonthStartDate = Common.Utilities.GetMonthStartDate(participationDate)
            mMonthEndDate = Common.Utilities.GetMonthEndDate(mMonthStartDate)
            '*** Note:   If Code is run without Client data - mMonthEndDate is before mMonthStartDate
            '            Then 30 days prior is populated with 1/1/1900
            '            and issuance Data is populated with 1/1/1970

            mCountUnmatchRedemption = 0
            ' Insert total record.
            If currentAgencyId = "ZZZ" And currentServiceSiteId = "ZZZ" Then
                'Access Bank Exceptions Table to get appropriate Values of REAPPLYIND and PAIDIND 
                'Find all records which are Paid, Match them with issuance, if matched with issuance
                'Don't count the Bank Adjuster record in FI Issued
                strSelectStatement = "SELECT COUNT(*) "
                ' Counts bank exception rows paid within the participation month that have a
                ' positive PAIDAMT and both PAIDIND and REAPPLYIND set to 'Y'. CAST AS DATE drops
                ' the time, so a payment late on the last day still falls inside the BETWEEN.
                strSelectStatement = strSelectStatement & "from bankexceptions" & vbCrLf
                strSelectStatement = strSelectStatement & "where" & vbCrLf
                ' Both dates are formatted with StandardDateFormat and the invariant culture, so
                ' the literal does not change with the thread's regional settings.
                strSelectStatement = strSelectStatement & "CAST(PaidDate AS DATE) BETWEEN '" & mMonthStartDate.ToString(StandardDateFormat, System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & mMonthEndDate.ToString(StandardDateFormat, System.Globalization.CultureInfo.InvariantCulture) & "' " & vbCrLf
                strSelectStatement = strSelectStatement & "and PAIDAMT is not null" & vbCrLf
                strSelectStatement = strSelectStatement & "and PAIDAMT > 0" & vbCrLf
                strSelectStatement = strSelectStatement & "and PAIDIND = 'Y'" & vbCrLf
                ' The count is not split by agency or site, and it is used only for state rows.
                strSelectStatement = strSelectStatement & "and REAPPLYIND = 'Y'" & vbCrLf

                dsSelectedData = DBHelper.ExecuteDataSet(strSelectStatement)
                ' COUNT(*) without GROUP BY always returns exactly one row, so this branch is
                ' taken whenever the query succeeds; the count itself can be 0.
                If dsSelectedData.Tables(0).Rows.Count > 0 Then
                    ' Example: 120 issued and 4 matching bank exceptions write 124 as issued and 4
                    ' as unmatched redemptions on the state row. The addition changes the shared
                    ' field, which ProcessData overwrites from the next row before the next write.
                    mCountUnmatchRedemption = dsSelectedData.Tables(0).Rows(0).Item(0)
                    'Adding the two InstrumentIssued together because bank adjusters will believe that
                    'they are "new" records... they aren't going to the file... they are in the bank file
                    'and they need to be matched by our CURES system
                    mCumCountFIIssued = mCumCountFIIssued + mCountUnmatchRedemption
                Else
                    'No records found so do nothing
                End If
            End If


            ' Complete the insert.
            insertStatement = insertStatement & ", " & mCumCountFIIssued
            ' Values follow the CREATE TABLE order after SERVICESITEID: issued, reissued, voided,
            ' stolen, lost, unmatched redemptions, returned, expired, pending, outstanding,
            ' amount. The INSERT names no columns, so any change of order writes numbers into the
            ' wrong columns.
            insertStatement = insertStatement & ", " & mCumCountFIReIssued
            insertStatement = insertStatement & ", " & mCumCountFIVoided
            insertStatement = insertStatement & ", " & mCumCountFIStolen
            insertStatement = insertStatement & ", " & mCumCountFILost
            ' This value is set only in the state-row branch above. It is reset to 0 for
            ' every row.
            insertStatement = insertStatement & ", " & mCountUnmatchRedemption
            insertStatement = insertStatement & ", " & mCumCountFIReturn
            insertStatement = insertStatement & ", " & mCumCountFIExpired
            insertStatement = insertStatement & ", " & mCumCountPending
            insertStatement = insertStatement & ", " & mCumCountFIOutstanding
            ' The invariant culture keeps '.' as the decimal separator. Under a comma culture,
            ' 1234.5 would become 1234,5 and split into two values, breaking the column count.
            insertStatement = insertStatement & ", " & mCumSumAmtOutstanding.ToString(System.Globalization.CultureInfo.InvariantCulture)
            insertStatement = insertStatement & " )"

            ' ExecuteDataSet runs the INSERT, and its return value is not used.
            DBHelper.ExecuteDataSet(insertStatement)
            dsSelectedData = Nothing

        Catch
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the five report parameters in a fixed array: heading, program description, fiscal
    ''' year, an end-of-listing flag that is always 'Y', and the user name.
    ''' </summary>
    Private Function CreateReportParameters() As Reporting.ReportParameter()

        Try
            'Create an array of parameters to pass to the report
            Dim objParameter As New ReportParameter
            ' Array.CreateInstance makes a five-slot array of the parameter type, with indexes 0
            ' to 4, and each slot is filled with a new ReportParameter below.
            Dim rptParams() As ReportParameter = Array.CreateInstance(objParameter.GetType, 5)

            rptParams(0) = New ReportParameter
            rptParams(0).Name = ReportHeadingParameter
            rptParams(0).Value = mReportHeading
            rptParams(1) = New ReportParameter
            rptParams(1).Name = ProgramCodeNameParameter
            rptParams(1).Value = ProgramDescription
            rptParams(2) = New ReportParameter
            rptParams(2).Name = FiscalYearParameter
            ' The fiscal year passed is the value set by PopulateDateValues or through the
            ' FiscalYear property.
            rptParams(2).Value = mFiscalyear
            rptParams(3) = New ReportParameter
            rptParams(3).Name = EndOfListingParameter
            rptParams(3).Value = "Y"

            rptParams(4) = New ReportParameter
            rptParams(4).Name = "USERNAME"
            ' A Nothing staff member is replaced by an empty string, which also changes the field
            ' itself for the rest of this instance's life.
            If mStaffMember Is Nothing Then
                mStaffMember = ""
            End If
            rptParams(4).Value = mStaffMember

            ' Return the array of report parameters
            Return rptParams

        Catch
            Throw
        End Try

    End Function

    ' *****************************************************************
    '  Purpose:	Get the dataset for reporting.
    ' *****************************************************************
    Private Function GetDataset() As DataSet

        ' Copies the temp table into a DataTable with typed columns, so the report gets its data
        ' without the database table, which GetReportData drops next.
        Dim TempTableData As DataSet
        Dim TempTableDataRow As DataRow
        Dim ConsolidatedDataRow As DataRow
        Dim ConsolidatedData As DataSet
        Dim ConsolidatedDatatable As DataTable
        Dim ConsolidatedDataColumn As DataColumn

        Try

            'Fill a "temp" dataset from the temp database table
            TempTableData = DBHelper.ExecuteDataSet("SELECT * FROM " & gsQualifier & "." & TempTableName)

            ConsolidatedData = New DataSet

            ' Create the datatable which will hold the final data
            ConsolidatedDatatable = New DataTable
            ' Name given to the only table in the returned DataSet.
            ConsolidatedDatatable.TableName = "OblValueOutstanding_ttx"

            ' From the Pilot file set layout, create the columns for the new table
            ConsolidatedDataColumn = New DataColumn
            ' These column names differ from the temp table's only in letter case. DataRow lookup
            ' by name falls back to a case-insensitive match, which is how the copy loop finds
            ' CUMCOUNTFIISSUED for CumCountFIIssued.
            ConsolidatedDataColumn.ColumnName = "SortCd"
            ConsolidatedDataColumn.DataType = GetType(String)
            ConsolidatedDataColumn.MaxLength = 6
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "RptLocation"
            ConsolidatedDataColumn.DataType = GetType(String)
            ConsolidatedDataColumn.MaxLength = 250
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "ParticipationDate"
            ConsolidatedDataColumn.DataType = GetType(String)
            ConsolidatedDataColumn.MaxLength = 6
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "ParticipationDateStatus"
            ConsolidatedDataColumn.DataType = GetType(String)
            ConsolidatedDataColumn.MaxLength = 3
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "AgencyID"
            ConsolidatedDataColumn.DataType = GetType(String)
            ConsolidatedDataColumn.MaxLength = 3
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ' The site column name comes from the shared constant. The copy loop looks this name
            ' up in the temp table as well, so it must match the temp table's site column.
            ConsolidatedDataColumn.ColumnName = TableFoodInstrumentSetServicesiteID
            ConsolidatedDataColumn.DataType = GetType(String)
            ConsolidatedDataColumn.MaxLength = 3
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFIIssued"
            ' Numeric values from the temp table are converted to Integer when stored in these
            ' columns.
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFIReIssued"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFIVoided"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFIStolen"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFILost"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountUnmatchRedemption"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFIReturn"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFIExpired"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)


            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFIPending"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumCountFIOutstanding"
            ConsolidatedDataColumn.DataType = GetType(Integer)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            ConsolidatedDataColumn = New DataColumn
            ConsolidatedDataColumn.ColumnName = "CumSumObligationAmtOutstanding"
            ' The outstanding amount is kept as text, not as a number, in this table.
            ConsolidatedDataColumn.DataType = GetType(String)
            ConsolidatedDatatable.Columns.Add(ConsolidatedDataColumn)

            'Now that the columns have been created, fill them with the temp table data.
            'It's more efficient to do it here vs the dataset.
            For Each TempTableDataRow In TempTableData.Tables(0).Rows
                ConsolidatedDataRow = ConsolidatedDatatable.NewRow
                ' Loops over the temp table's column count and uses the same position in the
                ' consolidated columns, so both tables must have the same number of columns,
                ' currently 17. A name missing from the temp row makes the lookup throw.
                For i As Integer = 0 To TempTableData.Tables(0).Columns.Count - 1

                    ' Copies one value by column name. The value is converted to the target
                    ' column's type as it is stored.
                    ConsolidatedDataRow.Item(ConsolidatedDatatable.Columns(i).ColumnName) = TempTableDataRow(ConsolidatedDatatable.Columns(i).ColumnName)
                Next

                ConsolidatedDatatable.Rows.Add(ConsolidatedDataRow)
            Next

            ' Add the new table to the dataset
            ConsolidatedData.Tables.Add(ConsolidatedDatatable)

            ' Return the dataset
            Return ConsolidatedData

        Catch scriptEx As Exception
            Throw scriptEx
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sets the fiscal year, its month range and the status markers used by ProcessData. When
    ''' invoked from Reports, the year comes from the current month-end: a value ending in 11 in
    ''' year Y gives fiscal year Y+1, while one ending in 09 gives Y. Otherwise the FiscalYear set
    ''' by the caller is kept. For fiscal year Y, the range runs from October 1 of Y-1 to September
    ''' 1 of Y.
    ''' </summary>
    Protected Overrides Sub PopulateDateValues()

        'The fiscal year starts in October and ends in September
        'Intial part of the reporting run ie, July - Sept (week1 & week2) work on Prior Quarter values
        'From 3rd week of Sept. start working on the current fiscal year reports
        ' Singe this is a weekly run report we don't need to check if the month has crossed 30days window
        If mInvokedFrom = InvokedFromTypeEnum.Reports Then

            ' Left 4 and Right 2 read a six-character YYYYMM value, and CInt throws if those
            ' characters are not digits.
            mFiscalyear = CInt(Left(mProcessControl.CurrentMonthEndDateYYYYMM, 4))
            If CInt(Right(mProcessControl.CurrentMonthEndDateYYYYMM, 2)) >= 10 Then
                ' October through December belong to the next fiscal year.
                mFiscalyear = mFiscalyear + 1
            End If
        End If
        ' The dates are built from year, month and day values. September 1 is used as the end
        ' point because only its month falls in the
        ' range.
        mMonthStartDate = New DateTime(mFiscalyear - 1, 10, 1)
        mMonthEndDate = New DateTime(mFiscalyear, 9, 1)

        ' These become the BETWEEN bounds on ParticipationDate in every query.
        mFiscalStartCCYYMM = Common.Utilities.GetYearMonth(mMonthStartDate)
        mFiscalEndCCYYMM = Common.Utilities.GetYearMonth(mMonthEndDate)
        ' ProcessData compares these markers with each group's participation month to choose FUT,
        ' ISS, 30D or C/O.
        mCurrentYearMonth = mProcessControl.CurrentMonthEndDateYYYYMM
        mPriorYearMonth = mProcessControl.PriorMonthEndDateYYYYMM
        mCloseoutYearMonth = mProcessControl.CloseMonthEndDateYYYYMM

    End Sub
End Class
