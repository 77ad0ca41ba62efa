' Builds the rows and parameters for a food instrument package cost report: for each month of a
' federal year it shows average dollars and instrument counts per participant, by agency and for
' the whole state. GetReportData works out the month range and creates three tables named for this
' run. It fills a work table from CaseLoadCount and a reconciliation table from
' RedemptionReconciliation, then runs twenty line inserts that turn those monthly totals into
' twelve rounded month columns. Each database step assembles its SQL as text, runs it through
' DBHelper and closes the shared connection unless a transaction is open. The finished rows come
' back sorted by method and sort order, and the three tables are dropped whether the run succeeds
' or fails.
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.Utilities

''' <summary>
''' Report builder whose working state lives in fields that GetReportData sets and the private SQL
''' builders read. Members used here but not declared here, such as ReportBy, mProcessControl,
''' mInvokedFrom, mMonthEndDate, mSelectedYearMonth and DBHelper, come from CaseLoadReportBase or
''' the imported namespaces. Every SQL statement in this class reads these fields at the moment it
''' is built, so GetReportData has to set them before calling any builder.
''' </summary>
Public Class FoodInstrumentPackageCost
       Inherits CaseLoadReportBase

#Region "Class Member Variables"

	Private Const msMODULE As String = "RPTFIPackageCost"
	''' <summary>
	''' Report file name that GetDataSet places on mReportData, so the caller knows which layout to
	''' render the data with.
	''' </summary>
	Private Const msREPORT_NAME As String = "FIPackageCost.rpt"
	Private Const msQRY_NAME As String = "QRY_RPTFIPackageCost"

	Public Const giRPT_BY_AGENCY As Int32 = 1 'this should equal the value in delFood.aspx (Report by:)
       Public Const giRPT_BY_STATE As Int32 = 2 'this should equal the value in delFood.aspx (Report by:)
       Public Const giRPT_BY_ALL As Int32 = 3 'this should equal the value in delFood.aspx (Report by:)

	''' <summary>
	''' Name given to the last report parameter, slot 27, which carries the staff member value.
	''' </summary>
	Private Const USERNAME As String = "USERNAME"
	''' <summary>
	''' Appended after SQL fragments so that each clause starts on its own line. It also separates
	''' clauses: several fragments end with no trailing space (for example an INSERT INTO target
	''' followed by SELECT), so leaving the break out would run the tokens together and break the
	''' statement.
	''' </summary>
	Private Const cCRLF As String = vbCrLf

	''' <summary>
	''' Index 0 is never filled. Slots 1 to 12 hold the month column aliases, OctAVG through SepAVG,
	''' in federal-year order; they are built at the start of GetReportData and every line method
	''' uses them to label its twelve computed columns.
	''' </summary>
	Dim aColNamesCnt(12) As String
	Private Const sCNT_SUFFIX As String = "AVG"

	Dim msSelectedCCYYMM As String 'Issued Month, if the month is specified, then the value will be as specify, otherwise the current issue month
       Dim msPrinter As String
       ''' <summary>
       ''' Run suffix: an underscore plus 32 hex digits, added to all three table names. GetDataSet
       ''' and the Finally block of GetReportData rebuild the table names from it, so it must not
       ''' change between creating the tables and dropping them.
       ''' </summary>
       Dim msRunSuffix As String
       Dim miReportDest As Integer
       Dim msReportLocation As String
       Dim msMonthEndDate As String
	''' <summary>
	''' Last month of the reporting range as six-character CCYYMM text. It is the upper bound of
	''' every BETWEEN filter and the cut-off after which column headings get no status label.
	''' </summary>
	Dim msCurr_CCYYMM As String
	''' <summary>
	''' Start date of the federal year. Every line method counts its twelve month keys forward from
	''' this date, so it has to be a string that CDate can parse.
	''' </summary>
	Dim msFedStartDate As String
	''' <summary>
	''' First month of the range as CCYYMM text, for example '201310'. It is the lower bound of the
	''' BETWEEN filters and the source of the years shown in the column headings.
	''' </summary>
	Dim msFedStart_CCYYMM As String
       Dim msFedEnd_CCYYMM As String
	Dim mlCO_CCYYMM As Long
	Dim mlISSD_CCYYMM As Long
	Dim ml30DY_CCYYMM As Long
	Dim mbInvokedByMonthEnd As Boolean
	Dim msAgency As String
	Dim msStartPeriod As String
	Dim msEndPeriod As String
	Dim msProgramCode As String
       Dim msEndOfListing As String
       Dim msReportBy As String 'specifies if this is a single agency report or state report
       Dim mSelectedAgency As String 'the selected agency if Agency was chosen
#End Region

#Region "Class Objects"

       ''' <summary>
       ''' Result object that GetReportData fills with parameters and data before returning it.
       ''' Because it is a field, repeated calls on one instance return the same object and refill
       ''' it each time.
       ''' </summary>
       Dim mReportData As New ReportData()

#End Region

#Region " Public Methods "

       ''' <summary>
       ''' Agency code used to narrow the data, but only when ReportBy is IncludeAllAgencies; an
       ''' empty value keeps every agency that is not hidden. Any single quote in it is doubled
       ''' before it goes into SQL text, so the value stays inside one string literal.
       ''' </summary>
       Public Property SelectedAgency() As String
           Get
               Return mSelectedAgency
           End Get
           Set(ByVal Value As String)
               mSelectedAgency = Value
           End Set
       End Property

	''' <summary>
	''' Runs the whole report in a fixed order: month aliases, date range, table creation, the two
	''' source inserts, the twenty line inserts, then parameters and data. The work and
	''' reconciliation tables must be filled before any line insert reads them. The line inserts can
	''' run in any order, because GetDataSet sorts by Method and SortOrder. If the month-end date is
	''' empty, nothing is built and mReportData comes back without new parameters or data.
	''' </summary>
	Public Function GetReportData() As ReportData

           Try
               ' Holds the two-digit end month while msFedEnd_CCYYMM is built in the month-end
               ' branch.
               Dim sFedEnd_CCYYMM As String 'Issued Month, if the month is specified, then the value will be as specify, otherwise the current issue month
               Dim miCtr As Integer

               ' Lays out the aliases in federal-year order: slots 1 to 3 get months 10 to 12
               ' (OctAVG, NovAVG, DecAVG) and slots 4 to 12 get months 1 to 9 (JanAVG to SepAVG).
               ' MonthName follows the current culture. The aliases only label the SELECT columns;
               ' each INSERT names no target columns and places values by position.
               For miCtr = 1 To 3
                   aColNamesCnt(miCtr) = MonthName(miCtr + 9, True) & sCNT_SUFFIX
               Next
               For miCtr = 4 To 12
                   aColNamesCnt(miCtr) = MonthName(miCtr - 3, True) & sCNT_SUFFIX
               Next

               ' Runs before the process-control month values and mMonthEndDate are read below, so
               ' those fields are set by the time they are copied.
               PopulateDateValues()

               ' Close-out, current issue and prior month as CCYYMM numbers taken from the process
               ' control at the start of the run.
               mlCO_CCYYMM = mProcessControl.CloseMonthEndDateYYYYMM
               mlISSD_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
               ml30DY_CCYYMM = mProcessControl.PriorMonthEndDateYYYYMM

               ' A run started from month end reports the process control's current month. Any
               ' other run reports the month the user selected and works out the federal year
               ' start from that month.
               If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                   msMonthEndDate = mMonthEndDate
                   msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                   msFedStartDate = mProcessControl.FederalCurrentYearStartDate
                   ' GetYearMonth turns the federal year start into CCYYMM text, which becomes the
                   ' lower bound of every month filter and the base for the heading years.
                   msFedStart_CCYYMM = Common.Utilities.GetYearMonth(mProcessControl.FederalCurrentYearStartDate)

                   '13-Feb-2013 - QA defect 199
                   sFedEnd_CCYYMM = CDbl(Right(msFedStart_CCYYMM, 2)) - 1
                   ' The end month is the start month minus one, with the year raised by one.
                   ' Example: start '201310' gives 10 - 1 = 9, padded to '09', and 2013 + 1 =
                   ' 2014, so msFedEnd_CCYYMM becomes '201409'.
                   sFedEnd_CCYYMM = sFedEnd_CCYYMM.PadLeft(2, "0")
                   msFedEnd_CCYYMM = CDbl(Left(msFedStart_CCYYMM, 4)) + 1 & sFedEnd_CCYYMM

               Else
                   'Caution: the selected month is an issued month, and each issued month has a base month,
                   'e.g. the base month for September is August
                   msMonthEndDate = mMonthEndDate
                   ' For a chosen month, the range ends at that month instead of the process
                   ' control's current month, so the columns after it stay empty or zero.
                   msCurr_CCYYMM = mSelectedYearMonth
                   ' Both start values come from shared utilities fed with the process-control
                   ' start and the selected month. The date form drives the twelve month keys; the
                   ' CCYYMM form drives the BETWEEN filters and the headings.
                   msFedStartDate = Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
                   msFedStart_CCYYMM = Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
               End If



               Dim sTempTable As String
               Dim sTempTableWrk As String
               Dim sTempTableRec As String


               ' These are tables in dbo rather than session temp tables. Each run has its own
               ' three, so runs at the same time do not share them; they are dropped when it ends.
               msRunSuffix = "_" & Guid.NewGuid().ToString("N")
               ' Guid format N gives 32 hex digits with no hyphens, so the table names stay plain
               ' identifiers. All three names share one suffix and differ only in prefix.
               sTempTableWrk = "dbo.TableWrk" & msRunSuffix
               sTempTableRec = "dbo.TableRec" & msRunSuffix
               ' This is the output table: the twenty line inserts write to it and GetDataSet
               ' reads it back.
               sTempTable = "dbo.Case017" & msRunSuffix 'the letters CASE is a key word, therefore it needs to append sql try except....

               ' The name test always passes for the name built above, so the month-end date
               ' decides whether anything is built. With an empty date the method returns
               ' mReportData untouched, but the Finally block still issues the three drops.
               If Len(sTempTable) > 0 And msMonthEndDate <> "" Then

                   ' All three tables are created before any insert. The line inserts read the
                   ' work and reconciliation tables and write the output table, so creating all
                   ' three first means no insert refers to a table that does not exist yet.
                   CreateTableRec(sTempTableRec)
                   CreateTableWrk(sTempTableWrk)
                   CreateTempTable(sTempTable)


                   'populate the work table
                   InsertWrkRecords(sTempTableWrk)

                   'populate the reconcilation tbale
                   InsertRecRecords(sTempTableRec)

                   'line1
                   InsertLine1Records(sTempTable, sTempTableWrk)
                   ' InsertLine2Records to InsertLine14Records read the work table built from
                   ' CaseLoadCount and each add one report line, or one line per status, to the
                   ' output table.
                   InsertLine2Records(sTempTable, sTempTableWrk)
                   InsertLine3Records(sTempTable, sTempTableWrk)
                   InsertLine4Records(sTempTable, sTempTableWrk)
                   InsertLine5Records(sTempTable, sTempTableWrk)
                   InsertLine6Records(sTempTable, sTempTableWrk)
                   InsertLine7Records(sTempTable, sTempTableWrk)
                   InsertLine8Records(sTempTable, sTempTableWrk)
                   InsertLine9Records(sTempTable, sTempTableWrk)
                   InsertLine10Records(sTempTable, sTempTableWrk)

                   InsertLine11Records(sTempTable, sTempTableWrk)
                   InsertLine12Records(sTempTable, sTempTableWrk)
                   InsertLine13Records(sTempTable, sTempTableWrk)
                   InsertLine14Records(sTempTable, sTempTableWrk)

                   ' InsertLine15Records to InsertLine20Records read the reconciliation table
                   ' instead. They apply the same style of formulas to redemption-month totals
                   ' taken from RedemptionReconciliation.
                   InsertLine15Records(sTempTable, sTempTableRec)
                   InsertLine16Records(sTempTable, sTempTableRec)
                   InsertLine17Records(sTempTable, sTempTableRec)
                   InsertLine18Records(sTempTable, sTempTableRec)
                   InsertLine19Records(sTempTable, sTempTableRec)
                   InsertLine20Records(sTempTable, sTempTableRec)

                   ' The parameters depend only on fields set earlier in this method and in the
                   ' base class, not on the inserted rows.
                   mReportData.SetReportParameters(CreateReportParameters())
                   ' GetDataSet finds the output table through msRunSuffix, so it must run here,
                   ' before the Finally block drops the table.
                   mReportData.SetReportData(GetDataSet())

               End If 'end if create table was OK

               Return mReportData

           Catch ex As Exception
               Throw ex
           Finally
               'We don't support temp tables with this component, we have to explicitly drop them
               'otherwise they will be preserved and cause this process to fail
               If msRunSuffix <> "" Then
                   ' Runs on success and on failure alike. The msRunSuffix test skips the drops
                   ' when no suffix has been set.
                   DropTable("TableWrk" & msRunSuffix)
                   DropTable("TableRec" & msRunSuffix)
                   DropTable("Case017" & msRunSuffix)
               End If
               ' Closes the shared connection unless DBHelper reports an open transaction, which
               ' leaves a caller's transaction in charge of its own connection.
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

	End Function 'GetReportData
#End Region

#Region " Private Methods "

	''' <summary>
	''' Creates the reconciliation table that InsertRecRecords fills and InsertLine15Records to
	''' InsertLine20Records read. The insert names no columns, so these six columns must stay in the
	''' same order as the SELECT list in InsertRecRecords. NUMERIC(9,2) holds at most 9,999,999.99,
	''' so a larger dollar sum makes the insert fail with an overflow error; the counts allow nine
	''' whole digits.
	''' </summary>
	Private Function CreateTableRec(ByVal sTempTableRec As String) As Integer
		'this function will create the temp table used to produce this report

		Try
			Dim s As String

			s = "CREATE TABLE " & Trim(sTempTableRec) & " (" & cCRLF
			s = s & "             AGENCYID          VARCHAR(3)," & cCRLF
			s = s & "             WICSTATUS         VARCHAR(1)," & cCRLF
			' PartCYM holds the redemption month as six CCYYMM characters. This lets the line
			' methods filter reconciliation rows with the same quoted month keys they use on the
			' work table.
			s = s & "             PartCYM           VARCHAR(6)," & cCRLF
               s = s & "             RedeemedCount     NUMERIC(9,0)," & cCRLF
               s = s & "             RedeemedDollars   NUMERIC(9,2)," & cCRLF
               s = s & "             RedeemedFICount   NUMERIC(9,0)" & cCRLF
               s = s & " )"


			' Runs the DDL directly. CREATE TABLE fails if a table with this name already exists;
			' the exception then reaches GetReportData, whose Finally block still runs the drops.
			DBHelper.ExecuteNonQuery(s)

		Catch ex As Exception
			Throw ex
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
		End Try

	End Function 'CreateTableRec

	''' <summary>
	''' Creates the work table: one row per agency (or 'ZZZ'), status and participation month.
	''' InsertWrkRecords fills it and InsertLine1Records to InsertLine14Records read it. Its nine
	''' columns must match the order of the SELECT list in InsertWrkRecords, because that insert
	''' names no columns.
	''' </summary>
	Private Function CreateTableWrk(ByVal sTempTableWrk As String) As Integer
		'this function will create the temp table used to produce this report

		Try
			Dim s As String

			s = "CREATE TABLE " & Trim(sTempTableWrk) & " (" & cCRLF
               s = s & "             AGENCYID               VARCHAR(3)," & cCRLF
               s = s & "             WICSTATUS              VARCHAR(1)," & cCRLF
               s = s & "             PartCYM                VARCHAR(6)," & cCRLF
               ' Number of participants reported in the month. It is the divisor for the
               ' reported-participation lines, which show 0 when it is zero.
               s = s & "             ReportedCount          NUMERIC(9,0)," & cCRLF
               s = s & "             RedeemedCount          NUMERIC(9,0)," & cCRLF
               s = s & "             RedeemedDollars        NUMERIC(9,2)," & cCRLF
               ' Rebate dollars are kept separate so that InsertLine4Records can subtract them
               ' from RedeemedDollars.
               s = s & "             RedeemedRebateDollars  NUMERIC(9,2)," & cCRLF
               s = s & "             RedeemedFICount        NUMERIC(9,0)," & cCRLF
               ' Number of reported participants who had at least one non-rebate instrument
               ' issued. InsertLine4Records divides by it.
               s = s & "             ReportedCountNonRebate NUMERIC(9,0) " & cCRLF
               s = s & " )"

			DBHelper.ExecuteNonQuery(s)

		Catch ex As Exception
			Throw ex
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
		End Try

	End Function 'CreateTableWrk

	''' <summary>
	''' Creates the output table: six descriptive columns followed by twelve monthly averages
	''' running from October to September. Every line insert writes by position, so each SELECT must
	''' list AGENCYID, AGENCYNAME, SORTORDER, LINEDESCRIPTION, WICSTATUS and METHOD, then the months
	''' from October on. GetDataSet later copies these columns by name into the report table.
	''' </summary>
	Private Function CreateTempTable(ByVal sTempTable As String) As Integer
		'this function will create the temp table used to produce this report

		Try
			Dim s As String

			s = "CREATE TABLE " & Trim(sTempTable) & " (" & cCRLF
               s = s & "             AGENCYID        VARCHAR(3)," & cCRLF
               s = s & "             AGENCYNAME      VARCHAR(50)," & cCRLF
               ' Two-character sort code, '01' to '44', set by the line methods. As text these
               ' codes sort in numeric order only because every one is zero padded, for example
               ' '09' before '10'; an empty code sorts ahead of all of them.
               s = s & "             SORTORDER       VARCHAR(2)," & cCRLF
               s = s & "             LINEDESCRIPTION VARCHAR(70)," & cCRLF
               s = s & "             WICSTATUS       VARCHAR(1)," & cCRLF
               ' One-letter method code, 'A' to 'N'. GetDataSet orders by it first, so it groups
               ' report lines before SORTORDER orders them within a group.
               s = s & "             METHOD          VARCHAR(1)," & cCRLF
               ' Holds a rounded average. A value above 9,999,999.99 would make that line's insert
               ' fail with an overflow error.
               s = s & "             OCTAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             NOVAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             DECAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             JANAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             FEBAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             MARAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             APRAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             MAYAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             JUNAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             JULAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             AUGAVG          NUMERIC(9,2)," & cCRLF
               s = s & "             SEPAVG          NUMERIC(9,2)" & cCRLF
               s = s & " )"

			DBHelper.ExecuteNonQuery(s)

		Catch ex As Exception
			Throw ex
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
		End Try

	End Function 'CreateTempTable

	''' <summary>
	''' Fills the work table from CaseLoadCount in one statement. For agency output it groups by
	''' agency, status and month; for summary output it groups by status and month under the agency
	''' code 'ZZZ'. The combined choice joins both SELECTs with UNION ALL, so the table then holds
	''' agency rows and 'ZZZ' rows side by side. Only program code '0', agencies that are not
	''' hidden, and months from the federal year start to the current month are kept.
	''' </summary>
	Private Function InsertWrkRecords(ByVal sTempTableWrk As String) As Integer
		Dim iStartReportBy As Integer
		Dim iStopReportBy As Integer
		Dim iCurrentReportBy As Integer

		Try
               Dim s As String = String.Empty
			' Turns the report choice into a range of branches. A single choice runs one SELECT;
			' the combined choice runs the agency SELECT first and the summary SELECT second,
			' because the loop below counts upward from the start value to the stop value.
			Select Case ReportBy
				Case StateOfficeReportEnum.IncludeAllAgencies
					iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
					iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
			End Select


			' Each pass adds one SELECT. The first pass opens with INSERT INTO and later passes
			' join with UNION ALL, so the whole insert goes to the database in a single call.
			For iCurrentReportBy = iStartReportBy To iStopReportBy

				If iCurrentReportBy = iStartReportBy Then
                       'first insert
					s = s & "INSERT INTO " & sTempTableWrk & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & " UNION ALL" & cCRLF & cCRLF
				End If

				s = s & "SELECT      "
				Select Case iCurrentReportBy
					' The agency branch selects the real agency code. The summary branch selects
					' the constant 'ZZZ' in its place, so all agencies collapse into one row per
					' status and month.
					Case StateOfficeReportEnum.IncludeAllAgencies
						'this is called as part of the agency report
						s = s & "C.AgencyID"
					Case StateOfficeReportEnum.SummaryOnly
						'this is called as part of the consolidated report
                           s = s & "'ZZZ'"
				End Select

                   ' The alias finishes whichever AGENCYID expression the branch above appended,
                   ' so both branches produce the same first column.
                   s = s & "                                                  AS AGENCYID," & cCRLF
                   s = s & "            C.WICStatus                                                 AS WICSTATUS," & cCRLF
                   s = s & "            C.ParticipationCYM                                          AS PartCYM," & cCRLF
                   ' A CaseLoadCount row adds 1 to ReportedCount when RptedThisMonth is 'Y', and 1
                   ' to RedeemedCount when RdmdThisMonth is 'Y'. Any other value, including NULL,
                   ' adds 0. Example: three rows flagged Y, N and Y give a ReportedCount of 2.
                   s = s & "            SUM(CASE WHEN (C.RptedThisMonth = 'Y') THEN 1 ELSE 0 END)   AS ReportedCount," & cCRLF
                   s = s & "            SUM(CASE WHEN (C.RdmdThisMonth  = 'Y') THEN 1 ELSE 0 END)   AS RedeemedCount," & cCRLF
                   ' ISNULL turns missing amounts into 0 before they are summed, so a group whose
                   ' amounts are all NULL stores 0 instead of NULL. Later divisions therefore
                   ' never see NULL in these columns.
                   s = s & "            SUM(ISNULL(C.SumFIRedeemed, 0))                             AS RedeemedDollars," & cCRLF
                   s = s & "            SUM(ISNULL(C.SumFIRedeemedRebate, 0))                       AS RedeemedRebateDollars," & cCRLF
                   s = s & "            SUM(ISNULL(C.CountFIRedeemed, 0))                           AS RedeemedFICount," & cCRLF
                   ' A reported row adds to ReportedCountNonRebate only when issued instruments
                   ' minus rebate instruments is above zero. Example: 5 issued and 3 rebate leave
                   ' 2, so the row counts; 5 and 5 leave 0, so it does not. A NULL in either
                   ' column makes the test unknown and adds 0.
                   s = s & "            SUM(CASE WHEN (C.RptedThisMonth = 'Y'" & cCRLF
                   s = s & "                      AND (C.CountFIIssued - C.CountFIIssuedRebate) > 0)" & cCRLF
                   s = s & "                     THEN 1" & cCRLF
                   s = s & "                     ELSE 0" & cCRLF
                   s = s & "                END)                                                    AS ReportedCountNonRebate" & cCRLF
                   s = s & "FROM        CaseLoadCount   C" & cCRLF
                   s = s & "JOIN        Agency          A ON C.AgencyID = A.AgencyID" & cCRLF


                   ' Months are six-character CCYYMM text, so a string BETWEEN orders them like
                   ' dates. Example: the range '201310' to '201403' keeps '201312' and '201401'
                   ' and drops '201404'.
                   s = s & "WHERE       C.ParticipationCYM BETWEEN '" & msFedStart_CCYYMM & "' AND '" & msCurr_CCYYMM & "'" & cCRLF


                   ' The number 0 is joined in as text, so the filter reads ProgramCode = '0'.
                   s = s & "AND         C.ProgramCode       = '" & 0 & "'" & cCRLF
                   ' The agency filter applies only when ReportBy is IncludeAllAgencies and an
                   ' agency has been chosen. The summary and combined choices always cover every
                   ' agency.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       'this is called as part of the agency report
                       s = s & "AND         C.AgencyId          = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If
                   ' Rows whose agency has HiddenAgency 'Y' are dropped. A NULL HiddenAgency also
                   ' fails the <> test in SQL, so those rows are dropped too.
                   s = s & "AND         A.HiddenAgency     <> 'Y' " & cCRLF ' 12/10/2010 Added where condition to derive records for active agencies
                   s = s & "GROUP BY    "
                   ' Only the agency branch groups by AgencyId. The summary branch groups by
                   ' status and month alone, which fits the constant 'ZZZ' it selects.
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report
                       s = s & "C.AgencyId, " & cCRLF & "            "
                   End If

                   s = s & "C.WICStatus," & cCRLF
                   s = s & "            C.ParticipationCYM" & cCRLF
			Next

			'insert the records
			DBHelper.ExecuteNonQuery(s)

		Catch ex As Exception
			Throw ex
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
		End Try


	End Function 'InsertWrkRecords

	''' <summary>
	''' Fills the reconciliation table from RedemptionReconciliation with the same branching and
	''' UNION ALL pattern as InsertWrkRecords, but keyed by redemption month instead of
	''' participation month. The counts and dollars are summed as stored rather than derived from
	''' flags. SUM skips NULLs, so a group whose values are all NULL stores NULL in that column.
	''' </summary>
	Private Function InsertRecRecords(ByVal sTempTableRec As String) As Integer
		Dim iStartReportBy As Integer
		Dim iStopReportBy As Integer
		Dim iCurrentReportBy As Integer

		Try
               Dim s As String = String.Empty
			Select Case ReportBy
				Case StateOfficeReportEnum.IncludeAllAgencies
					iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
					iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
			End Select


			For iCurrentReportBy = iStartReportBy To iStopReportBy

				If iCurrentReportBy = iStartReportBy Then
                       'first insert
					s = s & "INSERT INTO " & sTempTableRec & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & " UNION ALL" & cCRLF & cCRLF
				End If

				s = s & "SELECT      "
				Select Case iCurrentReportBy
					Case StateOfficeReportEnum.IncludeAllAgencies
						'this is called as part of the agency report
						s = s & "R.AgencyID"
					Case StateOfficeReportEnum.SummaryOnly
						'this is called as part of the consolidated report
						s = s & "'ZZZ'"
				End Select

                   s = s & "                                                  AS AGENCYID," & cCRLF
                   s = s & "            R.WICStatus                                                 AS WICSTATUS," & cCRLF
                   ' The redemption month goes into the PartCYM column. This lets the line methods
                   ' reuse the same month keys on both source tables.
                   s = s & "            R.RedemptionCYM                                             AS PartCYM," & cCRLF
                   s = s & "            SUM(R.CountParticipantsRedeemed)                            AS RedeemedCount," & cCRLF
                   s = s & "            SUM(R.SumFIRedeemed)                                        AS RedeemedDollars," & cCRLF
                   s = s & "            SUM(R.CountFIRedeemed)                                      AS RedeemedFICount" & cCRLF
                   s = s & "FROM        RedemptionReconciliation R" & cCRLF
                   s = s & "JOIN        Agency                   A ON R.AgencyId = A.AgencyId" & cCRLF
                   ' Same CCYYMM text range as for the work table, here applied to the redemption
                   ' month.
                   s = s & "WHERE       R.RedemptionCYM  BETWEEN '" & msFedStart_CCYYMM & "' AND '" & msCurr_CCYYMM & "'" & cCRLF
                   s = s & "AND         R.ProgramCode     = '" & 0 & "'" & cCRLF

                   ' Narrowing by agency, doubling of quotes and the hidden-agency exclusion
                   ' follow the same rules as in InsertWrkRecords.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       'this is called as part of the agency report
                       s = s & "AND         R.AgencyId  = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If
                   s = s & "AND         A.HiddenAgency <> 'Y' " & cCRLF ' 12/10/2010 Added where condition to derive records for active agencies
                   s = s & "GROUP BY    "

                   ' The group keys follow the branch: agency, status and month for agency rows;
                   ' status and month for the 'ZZZ' rows.
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report
                       s = s & "R.AgencyId, " & cCRLF & "            "
                   End If
                   s = s & "R.WICStatus," & cCRLF
                   s = s & "            R.RedemptionCYM" & cCRLF
			Next

			'insert the records
			DBHelper.ExecuteNonQuery(s)

		Catch ex As Exception
			Throw ex
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
		End Try


	End Function 'InsertRecRecords

       ''' <summary>
       ''' Writes the report line with sort order '01' and method 'A'. For each of the twelve months
       ''' it divides total redeemed dollars by total reported participants, rounded to two places,
       ''' across every status in the work table with no status filter. It produces one row per
       ''' agency, or one for the whole table in the summary branch. Unlike the other line methods,
       ''' its summary row gets an empty agency name rather than 'State'.
       ''' </summary>
       Private Function InsertLine1Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
		Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               ' Same branch range as in InsertWrkRecords. The combined choice writes the agency
               ' rows and then the summary row in one INSERT.
               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf
                   End If

                   s = s & "SELECT      "
                   ' Agency rows carry the work table's agency code and the name from Agency. The
                   ' summary row carries 'ZZZ' and an empty name.
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            ''                                                      AS AGENCYNAME," & cCRLF

                   End Select

                   ' Constant descriptive values for this line. It has no status breakdown, so
                   ' WICSTATUS is left empty.
                   s = s & "            '01'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'REPORTED PARTICIPATION METHOD FOOD PACKAGE COST AVG'   AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'A'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   ' Builds one computed column per month of the federal year, in the same
                   ' October-to-September order as the output table's columns.
                   For iCtr = 1 To 12

                       ' The year moves forward once the loop passes the third month. With a start
                       ' date in October, columns 1 to 3 are October to December of the start year
                       ' and columns 4 to 12 are January to September of the next year. The switch
                       ' is fixed at the third column, so the keys line up with the columns only
                       ' when the start month is October.
                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       ' The month is the start month moved forward iCtr - 1 months, padded to two
                       ' digits. Example: a start of 1 October 2013 with iCtr 4 gives month 1,
                       ' padded to '01', and year 2013 + 1, so the key is '201401'. With iCtr 1
                       ' the key is '201310'; with iCtr 12 it is '201409'.
                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       ' Quoted, because PartCYM is compared as text.
                       sReportedCM = "'" & sReportedCM & "'"

                       ' For each month: if the summed reported count is zero the column is 0,
                       ' otherwise summed dollars divided by summed count, rounded to two places.
                       ' Example: 1,250.00 dollars over 25 reported participants gives 50.00. If
                       ' there are no rows at all, both sums are NULL, the zero test is not true,
                       ' and the column becomes NULL.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN ISNULL(W.ReportedCount, 0) ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN ISNULL(W.RedeemedDollars, 0) ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN ISNULL(W.ReportedCount, 0) ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       ' Adds a comma after every month except the twelfth, so the column list
                       ' ends cleanly before FROM.
                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   ' Both source tables go by the alias W in every line method, so the same column
                   ' references and month keys serve the work and reconciliation tables.
                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   ' The agency branch joins Agency to get the name, which keeps only work rows
                   ' whose AGENCYID exists in Agency. The summary branch has no join and reads
                   ' every work row. Under the combined choice that includes the 'ZZZ' rows as
                   ' well as the agency rows, so each sum is twice the statewide total and the
                   ' ratio equals the statewide ratio.
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' This method has no status filter, so the agency condition is the only WHERE
                   ' clause and has to start it.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "WHERE       W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   ' The agency branch groups by agency and name to give one row per agency. The
                   ' summary branch has no GROUP BY, so its aggregates collapse into a single row,
                   ' which still appears, with NULL averages, when the work table is empty.
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine1Records

       Private Function InsertLine3Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
					iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy


                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & " UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "

                   ' Unlike InsertLine1Records, the summary branch here names its rows 'State'.
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "           'State'                                                  AS AGENCYNAME," & cCRLF

                   End Select

                   ' Maps each status to its sort code. Status F passes the WHERE below but
                   ' matches no WHEN, so its row is written with an empty sort order, which sorts
                   ' ahead of every numbered code within method 'B'.
                   s = s & "            CASE WHEN W.WICSTATUS= 'P' THEN '03' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'B' THEN '04' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'N' THEN '05' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'I' THEN '06' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'C' THEN '07' " & cCRLF
                   s = s & "                 ELSE ''" & cCRLF
                   s = s & "            END                                                 AS SORTORDER," & cCRLF
                   s = s & "            'REPORTED PARTICIPATION DETAIL'                     AS LINEDESCRIPTION," & cCRLF
                   ' The status itself is written to each row, so the report can label every
                   ' detail line.
                   s = s & "            W.WICSTATUS                                         AS WICSTATUS," & cCRLF
                   s = s & "            'B'                                                 AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12

                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Same guarded average as in InsertLine1Records, computed inside each
                       ' status group. A status with no reported participants in a month shows 0
                       ' for that month.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN ISNULL(W.ReportedCount, 0) ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN ISNULL(W.RedeemedDollars, 0) ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN ISNULL(W.ReportedCount, 0) ELSE 0 END )),2)) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   ' The summary branch reads every work row. Under the combined choice that
                   ' includes the 'ZZZ' rows, so each status sum doubles and the ratio stays the
                   ' statewide figure.
                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency A ON  W.AgencyID = A.AgencyID" & cCRLF
                   End If


                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N', 'I', 'F', 'C')" & cCRLF '18-Oct-2012 PA Defect#5826 and 5655 exclude ('F', 'C') rows twice therefore add back in

                   ' A status filter already opens the WHERE clause, so the agency condition joins
                   ' it with AND.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   ' Grouping by WICSTATUS gives one row per status. The agency branch also groups
                   ' by agency and name, giving one row per agency and status.
                   s = s & "GROUP BY    "
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "W.AGENCYID," & cCRLF
                       s = s & "            A.Name," & cCRLF
                       s = s & "            "
                   End If
                   s = s & "W.WICSTATUS" & cCRLF

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine3Records


       ''' <summary>
       ''' Writes the report line described as WOMEN TOTAL: sort order '02', method 'B'. It computes
       ''' the reported-participant average over statuses P, B and N only, with one row per agency
       ''' and one for the state. Because it shares method 'B' with InsertLine3Records, it sorts
       ''' directly above that method's per-status rows.
       ''' </summary>
       Private Function InsertLine2Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty
               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select
               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           ' The summary row is named 'State', matching the detail rows under the
                           ' same method.
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '02'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'WOMEN TOTAL'                                           AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'B'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       ' Month keys are built exactly as in InsertLine1Records, so the columns of
                       ' both lines refer to the same months.
                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Both the dollars and the divisor come only from P, B and N rows. Example:
                       ' in one month, P rows with 1,000.00 dollars and 20 reported participants
                       ' plus B rows with 500.00 and 10 give 1,500.00 / 30 = 50.00.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN ISNULL(W.ReportedCount, 0) ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN ISNULL(W.RedeemedDollars, 0) ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN ISNULL(W.ReportedCount, 0) ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' The status filter leaves out I, F, C and any other status, so this total
                   ' differs from the '01' line whenever those statuses have rows.
                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N')" & cCRLF

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   ' There is no grouping by status here, so the three statuses merge into one row
                   ' per agency.
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine2Records

       ''' <summary>
       ''' Writes the non-rebate cost average: sort order '08', method 'C'. For each month it takes
       ''' redeemed dollars minus rebate dollars and divides by the reported participants who had
       ''' non-rebate instruments issued, across all statuses, with one row per agency and one for
       ''' the state.
       ''' </summary>
       Private Function InsertLine4Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select


               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf
                   End If


                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           ' The summary row is labelled 'State' and takes the place of an agency
                           ' name.
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '08'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'COST AVG'                                              AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'C'                                                     AS METHOD," & cCRLF
                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Example: 2,000.00 redeemed, 400.00 of it rebate, over 32 non-rebate
                       ' participants gives 1,600.00 / 32 = 50.00. ISNULL wraps the difference, so
                       ' a row where either dollar value is NULL adds 0 instead of turning the
                       ' month NULL. A month with no non-rebate participants shows 0.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN ISNULL(W.ReportedCountNonRebate, 0) ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN ISNULL((W.RedeemedDollars - W.RedeemedRebateDollars), 0) ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN ISNULL(W.ReportedCountNonRebate, 0) ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If


                   ' Narrows to the chosen agency only. There is no status filter on this line.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "WHERE       W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   ' The agency branch gets one row per agency. The summary branch gets a single
                   ' row over the whole work table.
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine4Records

       ''' <summary>
       ''' Writes instruments per reported participant: sort order '09', method 'D'. For each month
       ''' it divides the redeemed instrument count by the reported participant count across all
       ''' statuses, with one row per agency and one for the state.
       ''' </summary>
       Private Function InsertLine5Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '09'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'CHECKS/REPORTED PART'                                  AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'D'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' These sums have no ISNULL. The work columns they read are filled by sums
                       ' that already turned missing values into 0, and the divisor comes from a
                       ' flag count that is never NULL. Example: 100 instruments over 40 reported
                       ' participants gives 2.50.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.ReportedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.ReportedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' Narrows to the chosen agency only, as on the other lines without a status
                   ' filter.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "WHERE       W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine5Records

       ''' <summary>
       ''' Writes the redeemed participation average: sort order '10', method 'E'. For each month it
       ''' divides redeemed dollars by the number of participants flagged as redeeming that month,
       ''' across all statuses. It is the redeemed counterpart of the '01' line.
       ''' </summary>
       Private Function InsertLine6Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf
                   End If


                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '10'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'REDEEMED PARTICIPATION METHOD FOOD PACKAGE COST AVG'   AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'E'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' The divisor here is RedeemedCount rather than ReportedCount. Example:
                       ' 1,200.00 dollars over 30 redeeming participants gives 40.00; a month with
                       ' no redeeming participants shows 0.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If


                   ' No status filter on this line, so the agency condition alone forms the WHERE
                   ' clause.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "WHERE       W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine6Records

       ''' <summary>
       ''' Writes the redeemed total for statuses P, B and N: sort order '11', method 'F'. It uses
       ''' the same redeemed-participant average as InsertLine6Records, restricted to those
       ''' statuses, with one row per agency and one for the state.
       ''' </summary>
       Private Function InsertLine7Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If


                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '11'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'REDEEMED WOMEN TOTAL'                                  AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'F'                                                     AS METHOD," & cCRLF


                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Example: P, B and N rows with 900.00 dollars and 18 redeeming
                       ' participants in a month give 50.00 for that month's column.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' Same status set as InsertLine2Records, so the reported and redeemed totals
                   ' cover the same statuses.
                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N')" & cCRLF

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine7Records

       Private Function InsertLine8Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF

                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select
                   ' Status F again matches no WHEN and gets an empty sort order, which places it
                   ' before '11' within method 'F'.
                   s = s & "            CASE WHEN W.WICSTATUS= 'P' THEN '12' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'B' THEN '13' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'N' THEN '14' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'I' THEN '15' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'C' THEN '16' " & cCRLF
                   s = s & "                 ELSE ''" & cCRLF
                   s = s & "            END                                                     AS SORTORDER," & cCRLF
                   s = s & "            'REDEEMED PARTICIPATION DETAIL'                         AS LINEDESCRIPTION," & cCRLF
                   s = s & "            W.WICSTATUS                                             AS WICSTATUS," & cCRLF
                   s = s & "            'F'                                                     AS METHOD," & cCRLF


                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' The same guarded average as in InsertLine6Records, computed inside each
                       ' status group.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N', 'I', 'F', 'C')" & cCRLF '18-Oct-2012 PA Defect#5826 and 5655 exclude ('F', 'C') rows twice therefore add back in

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   ' One row per status, and per agency as well in the agency branch.
                   s = s & "GROUP BY    "

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "W.AGENCYID," & cCRLF
                       s = s & "            A.Name," & cCRLF
                       s = s & "            "
                   End If
                   s = s & "W.WICSTATUS" & cCRLF
               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine8Records

       ''' <summary>
       ''' Writes the check cost average: sort order '17', method 'G'. For each month it divides
       ''' redeemed dollars by the redeemed instrument count across all statuses, with one row per
       ''' agency and one for the state.
       ''' </summary>
       Private Function InsertLine9Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '17'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'CHECK COST AVG'                                        AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'G'                                                     AS METHOD," & cCRLF


                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Example: 1,500.00 over 60 redeemed instruments gives 25.00. A month with
                       ' no redeemed instruments shows 0.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedFICount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' No status filter on this line, so the agency condition is the only WHERE
                   ' clause.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "WHERE       W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine9Records

       ''' <summary>
       ''' Writes the check cost total for statuses P, B and N: sort order '18', method 'H'. It is
       ''' the per-instrument average of InsertLine9Records limited to those statuses, with one row
       ''' per agency and one for the state.
       ''' </summary>
       Private Function InsertLine10Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If


                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '18'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'CHECK COST WOMEN TOTAL'                                AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'H'                                                     AS METHOD," & cCRLF
                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Example: P, B and N rows with 750.00 dollars and 30 instruments in a
                       ' month give 25.00.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedFICount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If


                   ' Leaves out statuses I, F and C, matching the other P, B and N totals.
                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N')" & cCRLF

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine10Records

       Private Function InsertLine11Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select


               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If


                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   ' As in the other detail lines, status F matches no WHEN and is written with an
                   ' empty sort order.
                   s = s & "            CASE WHEN W.WICSTATUS= 'P' THEN '19' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'B' THEN '20' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'N' THEN '21' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'I' THEN '22' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'C' THEN '23' " & cCRLF
                   s = s & "                 ELSE ''" & cCRLF
                   s = s & "            END                                                     AS SORTORDER," & cCRLF
                   s = s & "            'CHECK COST DETAIL'                                     AS LINEDESCRIPTION," & cCRLF
                   s = s & "            W.WICSTATUS                                             AS WICSTATUS," & cCRLF
                   s = s & "            'H'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Dollars over instruments inside each status group. A status with no
                       ' redeemed instruments in a month shows 0.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedFICount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N', 'I', 'F', 'C')" & cCRLF '18-Oct-2012 PA Defect#5826 and 5655 exclude ('F', 'C') rows twice therefore add back in

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   ' One row per status, and per agency as well in the agency branch.
                   s = s & "GROUP BY    "
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "W.AGENCYID," & cCRLF
                       s = s & "            A.Name," & cCRLF
                       s = s & "            "
                   End If
                   s = s & "W.WICSTATUS" & cCRLF

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine11Records

       ''' <summary>
       ''' Writes instruments per redeeming participant: sort order '24', method 'I', across all
       ''' statuses. It is the redeemed counterpart of InsertLine5Records, with one row per agency
       ''' and one for the state.
       ''' </summary>
       Private Function InsertLine12Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select


               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '24'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'CHECKS/Redeemed PARTIC.'                               AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'I'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Example: 90 redeemed instruments over 30 redeeming participants gives
                       ' 3.00. A month with no redeeming participants shows 0.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' No status filter on this line, so the agency condition opens the WHERE
                   ' clause.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "WHERE       W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine12Records

       ''' <summary>
       ''' Writes instruments per redeeming participant for statuses P, B and N: sort order '25',
       ''' method 'J'. One row per agency and one for the state.
       ''' </summary>
       Private Function InsertLine13Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy


                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '25'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'CHECKS/Redeemed PARTIC. WOMEN TOTAL'                   AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'J'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Example: 60 instruments over 20 redeeming P, B and N participants gives
                       ' 3.00.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' Restricts to the same three statuses as the other total lines.
                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N')" & cCRLF

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine13Records

       Private Function InsertLine14Records(ByVal sTempTable As String, ByVal sTempTableWrk As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select


               For iCurrentReportBy = iStartReportBy To iStopReportBy


                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   ' Status F rows are written with an empty sort order, because no WHEN matches
                   ' them.
                   s = s & "            CASE WHEN W.WICSTATUS= 'P' THEN '26' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'B' THEN '27' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'N' THEN '28' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'I' THEN '29' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'C' THEN '30' " & cCRLF
                   s = s & "                 ELSE ''" & cCRLF
                   s = s & "            END                                                     AS SORTORDER," & cCRLF
                   s = s & "            'CHECKS/Redeemed PARTIC. DETAIL'                        AS LINEDESCRIPTION," & cCRLF
                   s = s & "            W.WICSTATUS                                             AS WICSTATUS," & cCRLF
                   s = s & "            'J'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableWrk & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N', 'I', 'F', 'C')" & cCRLF '18-Oct-2012 PA Defect#5826 and 5655 exclude ('F', 'C') rows twice therefore add back in

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If


                   ' One row per status, and per agency as well in the agency branch.
                   s = s & "GROUP BY    "
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "W.AGENCYID," & cCRLF
                       s = s & "            A.Name," & cCRLF
                       s = s & "            "
                   End If
                   s = s & "W.WICSTATUS" & cCRLF

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine14Records

       ''' <summary>
       ''' Writes the reconciliation average from the reconciliation table: sort order '31', method
       ''' 'K'. For each redemption month it divides reconciled redeemed dollars by the reconciled
       ''' participant count, across all statuses, with one row per agency and one for the state.
       ''' </summary>
       Private Function InsertLine15Records(ByVal sTempTable As String, ByVal sTempTableRec As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select


               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '31'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'RECONCILIATION METHOD FOOD PACKAGE COST AVG.'          AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'K'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' RedeemedCount here is the summed CountParticipantsRedeemed, not a flag
                       ' count. SUM skips NULL values, so they add nothing to either side of the
                       ' division. Example: 2,400.00 over 48 participants gives 50.00.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   ' The reconciliation table has the same AGENCYID, WICSTATUS and PartCYM columns
                   ' as the work table, so the alias and month keys work unchanged.
                   s = s & "FROM        " & sTempTableRec & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' No status filter on this line, so only the agency condition can form a WHERE
                   ' clause.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "WHERE       W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine15Records

       ''' <summary>
       ''' Writes the reconciliation average for statuses P, B and N: sort order '32', method 'L',
       ''' with one row per agency and one for the state.
       ''' </summary>
       Private Function InsertLine16Records(ByVal sTempTable As String, ByVal sTempTableRec As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select


               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '32'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'RECONCILIATION METHOD WOMEN TOTAL'                     AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'L'                                                     AS METHOD," & cCRLF
                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Same division as InsertLine15Records, restricted to the three statuses.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableRec & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' Applies the same status restriction as the work-table totals, so these totals
                   ' can be compared with them.
                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N')" & cCRLF

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine16Records

       Private Function InsertLine17Records(ByVal sTempTable As String, ByVal sTempTableRec As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If


                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   ' Status F gets an empty sort order here as well, because no WHEN matches it.
                   s = s & "            CASE WHEN W.WICSTATUS= 'P' THEN '33' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'B' THEN '34' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'N' THEN '35' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'I' THEN '36' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'C' THEN '37' " & cCRLF
                   s = s & "                 ELSE ''" & cCRLF
                   s = s & "            END                                                     AS SORTORDER," & cCRLF
                   s = s & "            'RECONCILIATION METHOD DETAIL'                          AS LINEDESCRIPTION," & cCRLF
                   s = s & "            W.WICSTATUS                                             AS WICSTATUS," & cCRLF
                   s = s & "            'L'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedCount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedCount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next


                   s = s & "FROM        " & sTempTableRec & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N', 'I', 'F', 'C')" & cCRLF '18-Oct-2012 PA Defect#5826 and 5655 exclude ('F', 'C') rows twice therefore add back in

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       'this is called as part of the agency report                                        
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   ' One row per status, and per agency as well in the agency branch.
                   s = s & "GROUP BY    "
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "W.AGENCYID," & cCRLF
                       s = s & "            A.Name," & cCRLF
                       s = s & "            "
                   End If

                   s = s & "W.WICSTATUS" & cCRLF
               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine17Records

       ''' <summary>
       ''' Writes reconciled dollars per reconciled instrument: sort order '38', method 'M', across
       ''' all statuses, with one row per agency and one for the state.
       ''' </summary>
       Private Function InsertLine18Records(ByVal sTempTable As String, ByVal sTempTableRec As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select

               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If


                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '38'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'RECONCILIATION METHOD CHECK COST AVG.'                 AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'M'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Example: 1,000.00 reconciled dollars over 40 instruments gives 25.00. A
                       ' month with no instruments shows 0.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedFICount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   s = s & "FROM        " & sTempTableRec & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   ' No status filter on this line, so the agency condition opens the WHERE
                   ' clause.
                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "WHERE       W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next
               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine18Records

       ''' <summary>
       ''' Writes reconciled dollars per instrument for statuses P, B and N: sort order '39', method
       ''' 'N', with one row per agency and one for the state.
       ''' </summary>
       Private Function InsertLine19Records(ByVal sTempTable As String, ByVal sTempTableRec As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select


               For iCurrentReportBy = iStartReportBy To iStopReportBy

                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select

                   s = s & "            '39'                                                    AS SORTORDER," & cCRLF
                   s = s & "            'RECONCILIATION METHOD CHECK COST WOMEN TOTAL'          AS LINEDESCRIPTION," & cCRLF
                   s = s & "            ''                                                      AS WICSTATUS," & cCRLF
                   s = s & "            'N'                                                     AS METHOD," & cCRLF
                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       ' Same per-instrument division as InsertLine18Records, limited to the three
                       ' statuses.
                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedFICount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   s = s & "FROM        " & sTempTableRec & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N')" & cCRLF

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "GROUP BY    W.AgencyID," & cCRLF
                       s = s & "            A.Name" & cCRLF
                   End If

               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'InsertLine19Records

       ''' <summary>
       ''' Writes the per-status detail of reconciled dollars per instrument: method 'N', sort
       ''' orders '40' to '44'. These are the highest sort codes in the output, so these rows come
       ''' last after the '39' total.
       ''' </summary>
       Private Function InsertLine20Records(ByVal sTempTable As String, ByVal sTempTableRec As String) As Integer
           'Summary column insert
           Dim iStartReportBy As Integer
           Dim iStopReportBy As Integer
           Dim iCurrentReportBy As Integer

           Try
               Dim s As String = String.Empty

               Select Case ReportBy
                   Case StateOfficeReportEnum.IncludeAllAgencies
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.SummaryOnly
                       iStartReportBy = StateOfficeReportEnum.SummaryOnly
                       iStopReportBy = iStartReportBy
                   Case StateOfficeReportEnum.IncludeAllAgenciesAndSummary
                       iStartReportBy = StateOfficeReportEnum.IncludeAllAgencies
                       iStopReportBy = StateOfficeReportEnum.SummaryOnly
               End Select


               For iCurrentReportBy = iStartReportBy To iStopReportBy


                   If iCurrentReportBy = iStartReportBy Then
                       'first insert
                       s = s & "INSERT INTO " & sTempTable & cCRLF
                   Else 'subsequent inserts

                       s = s & cCRLF & "UNION ALL" & cCRLF & cCRLF
                   End If

                   s = s & "SELECT      "
                   Select Case iCurrentReportBy
                       Case StateOfficeReportEnum.IncludeAllAgencies
                           'this is called as part of the agency report
                           s = s & "W.AGENCYID                                              AS AGENCYID," & cCRLF
                           s = s & "            A.Name                                                  AS AGENCYNAME," & cCRLF
                       Case StateOfficeReportEnum.SummaryOnly
                           'this is called as part of the consolidated report
                           s = s & "'ZZZ'                                                   AS AGENCYID," & cCRLF
                           s = s & "            'State'                                                 AS AGENCYNAME," & cCRLF

                   End Select


                   ' Status F rows get an empty sort order, which places them ahead of '39' within
                   ' method 'N'.
                   s = s & "            CASE WHEN W.WICSTATUS= 'P' THEN '40' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'B' THEN '41' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'N' THEN '42' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'I' THEN '43' " & cCRLF
                   s = s & "                 WHEN W.WICSTATUS= 'C' THEN '44' " & cCRLF
                   s = s & "                 ELSE ''" & cCRLF
                   s = s & "            END                                                     AS SORTORDER," & cCRLF

                   s = s & "            'RECONCILIATION METHOD CHECK COST DETAIL'               AS LINEDESCRIPTION," & cCRLF
                   s = s & "            W.WICSTATUS                                             AS WICSTATUS," & cCRLF
                   s = s & "            'N'                                                     AS METHOD," & cCRLF

                   Dim sReportedCM As String
                   Dim iCtr As Integer
                   Dim iYear As Integer

                   iYear = 0
                   For iCtr = 1 To 12


                       If iCtr > 3 Then
                           'change state year 
                           iYear = 1
                       End If

                       sReportedCM = CStr(DateAdd("m", iCtr - 1, CDate(msFedStartDate)).Month)
                       sReportedCM = sReportedCM.PadLeft(2, "0")

                       sReportedCM = CStr(DateAdd("yyyy", iYear, CDate(msFedStartDate)).Year) & sReportedCM
                       sReportedCM = "'" & sReportedCM & "'"

                       s = s & "            (CASE WHEN (SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedFICount ELSE 0 END )) = 0 THEN 0 ELSE (ROUND((SUM(CASE WHEN W.PartCYM = " & sReportedCM
                       s = s & " THEN W.RedeemedDollars ELSE 0 END )) / (SUM(CASE WHEN W.PartCYM = " & sReportedCM & " THEN W.RedeemedFICount ELSE 0 END )),2) ) END) AS " & aColNamesCnt(iCtr)

                       If iCtr < 12 Then
                           s = s & ","
                       End If

                       s = s & cCRLF

                   Next

                   s = s & "FROM        " & sTempTableRec & " W " & cCRLF

                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "JOIN        Agency       A ON W.AgencyID = A.AgencyID" & cCRLF
                   End If

                   s = s & "WHERE       W.WICSTATUS IN ('P', 'B', 'N', 'I', 'F', 'C')" & cCRLF '18-Oct-2012 PA Defect#5826 and 5655 exclude ('F', 'C') rows twice therefore add back in

                   If ReportBy = StateOfficeReportEnum.IncludeAllAgencies And Len(SelectedAgency) > 0 Then
                       s = s & "AND         W.AGENCYID = '" & Replace(SelectedAgency, "'", "''") & "'" & cCRLF
                   End If

                   ' One row per status, and per agency as well in the agency branch.
                   s = s & "GROUP BY    "
                   If iCurrentReportBy = StateOfficeReportEnum.IncludeAllAgencies Then
                       'this is called as part of the agency report                                        
                       s = s & "W.AGENCYID," & cCRLF
                       s = s & "            A.Name," & cCRLF
                       s = s & "            "
                   End If
                   s = s & "W.WICSTATUS" & cCRLF
               Next

               'insert the records
               DBHelper.ExecuteNonQuery(s)

           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

	End Function 'InsertLine20Records

       ''' <summary>
       ''' Builds the 28 parameters the report expects. Slots 0 to 2 hold the heading, the period
       ''' text and the end-of-listing flag; slots 3 to 26 hold two headings for each calendar
       ''' month; slot 27 holds the user name. The month loop runs January to December, so slot 3 is
       ''' JANHD1, slot 4 is JANHD2, and so on up to DECHD2 in slot 26.
       ''' </summary>
       Private Function CreateReportParameters() As ReportParameter()
           ' An array of 28 empty slots. The fixed indexes below assume exactly twelve months with
           ' two entries each, between the three leading slots and the last one.
           Dim reportParams As ReportParameter() = DirectCast(Array.CreateInstance(GetType(ReportParameter), 28), ReportParameter())

           reportParams(0) = New ReportParameter
           reportParams(0).Name = "RPTHEADING"
           reportParams(0).Value = mReportHeading

           reportParams(1) = New ReportParameter
           reportParams(1).Name = "REPORTPERIOD"
           ' Example: a month-end date in March 2014 gives 'Month of March 2014' under English
           ' month names.
           reportParams(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)

           reportParams(2) = New ReportParameter
           reportParams(2).Name = "ENDOFLISTING"
           reportParams(2).Value = "Y"

           Dim iParamCtr As Integer = 3
           Dim sTemp As String
           For iCtr As Integer = 1 To 12
               reportParams(iParamCtr) = New ReportParameter
               ' Parameter names are the upper-case abbreviated month plus HD1 or HD2, for example
               ' OCTHD1, so they depend on the current culture's month names.
               reportParams(iParamCtr).Name = UCase(MonthName(iCtr, True)) & "HD1"
               ' October to December take the two-digit year of the federal start; January to
               ' September take that year plus one. Example: start '201310' gives OCT13, NOV13 and
               ' DEC13, then JAN14 to SEP14. Start '200810' gives 8 + 1 = 9, padded to '09'.
               Dim sMonthYear As String = IIf(iCtr > 9, Mid(msFedStart_CCYYMM, 3, 2), (CDbl(Mid(msFedStart_CCYYMM, 3, 2)) + 1))

               sMonthYear = sMonthYear.PadLeft(2, "0")
               reportParams(iParamCtr).Value = UCase(MonthName(iCtr, True)) & sMonthYear
               iParamCtr += 1

               reportParams(iParamCtr) = New ReportParameter
               reportParams(iParamCtr).Name = UCase(MonthName(iCtr, True)) & "HD2"
               ' Builds the month's CCYYMM with the same year rule and the four-digit year.
               ' Example: with start '201310', January becomes '201401'.
               sTemp = IIf(iCtr > 9, Left(msFedStart_CCYYMM, 4), (CDbl(Left(msFedStart_CCYYMM, 4)) + 1)) & iCtr.ToString.PadLeft(2, "0")
               ' Months after the current month get an empty second heading. Otherwise the first
               ' matching test wins: on or before the close-out month gives C/O, equal to the
               ' prior 30-day month gives 30DY, equal to the current issue month gives ISSD, and
               ' anything else gives empty. Example: current 201403, close-out 201401, 30-day
               ' 201402 and issue 201403 give OCT to JAN C/O, FEB 30DY, MAR ISSD and APR to SEP
               ' empty.
               If CDbl(sTemp) <= CLng(msCurr_CCYYMM) Then
                   reportParams(iParamCtr).Value = IIf(CInt(sTemp) <= mCloseOutMothCCYYMM, "C/O", IIf(CInt(sTemp) = mPriorMonth30DayCCYYMM, "30DY", IIf(CInt(sTemp) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
               Else
                   reportParams(iParamCtr).Value = ""
               End If

               iParamCtr += 1
           Next

           reportParams(27) = New ReportParameter
           reportParams(27).Name = USERNAME
           ' A missing staff member becomes an empty string, so the last parameter always holds a
           ' string.
           If mStaffMember Is Nothing Then mStaffMember = String.Empty
           reportParams(27).Value = mStaffMember

           Return reportParams
       End Function 'CreateReportParameters

       ''' <summary>
       ''' Reads the output table in Method, then SortOrder, order and copies each row into a new
       ''' table named FIPackageCost_ttx with fixed column types. That table is the only one in the
       ''' returned DataSet. The method also sets the report file name on mReportData.
       ''' </summary>
       Private Function GetDataSet() As DataSet

           Try
               ' The table name is rebuilt from msRunSuffix, so this query must run while the
               ' table still exists, before GetReportData's Finally block drops it. Sorting by the
               ' one-letter method first and the two-digit sort code second gives the report its
               ' line order.
               Dim ds As DataSet = DBHelper.ExecuteDataSet("SELECT * FROM dbo.CASE017" & msRunSuffix & " ORDER BY Method, SortOrder")
               Dim dt As DataTable, dc As DataColumn, dr As DataRow, drSource As DataRow

               ds.Tables(0).TableName = "FIPackageCost_ttx"
               mReportData.ReportName = msREPORT_NAME

               ' A fresh DataSet and table are built so the report sees fixed column names,
               ' lengths and types instead of whatever types the query returns.
               Dim dsRpt As New System.Data.DataSet
               dt = New DataTable
               dt.TableName = "FIPackageCost_ttx"

               dc = New DataColumn
               dc.ColumnName = "AgencyId"
               dc.DataType = System.Type.GetType("System.String")
               dc.MaxLength = 3
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "AgencyName"
               dc.DataType = System.Type.GetType("System.String")
               dc.MaxLength = 50
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "SortOrder"
               dc.DataType = System.Type.GetType("System.String")
               dc.MaxLength = 2
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "LineDescription"
               dc.DataType = System.Type.GetType("System.String")
               dc.MaxLength = 70
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "WicStatus"
               dc.DataType = System.Type.GetType("System.String")
               dc.MaxLength = 1
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "Method"
               dc.DataType = System.Type.GetType("System.String")
               dc.MaxLength = 1
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "OctAvg"
               ' The averages arrive as NUMERIC(9,2) values and are stored as Single. A NULL
               ' average arrives as DBNull and stays null in the copy.
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "NovAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "DecAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "JanAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "FebAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "MarAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "AprAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "MayAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "JunAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "JulAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "AugAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)

               dc = New DataColumn
               dc.ColumnName = "SepAvg"
               dc.DataType = System.Type.GetType("System.Single")
               dt.Columns.Add(dc)


               ' One new row per source row, kept in the order the query returned them.
               For Each drSource In ds.Tables(0).Rows
                   'Add rows
                   dr = dt.NewRow

                   ' Copies by target column name, for as many positions as the source has
                   ' columns. Both sides have the same 18 columns, so every target name is found
                   ' in the source. A column added to the output table without a matching column
                   ' here would push the loop past the end of the target columns.
                   For idx As Int32 = 0 To ds.Tables(0).Columns.Count - 1
                       dr(dt.Columns(idx).ColumnName) = drSource(dt.Columns(idx).ColumnName)
                   Next

                   'Add the row back into the table
                   dt.Rows.Add(dr)
               Next

               'dataset ready - add the table containing the report's datasource to the dataset for use by the report
               dsRpt.Tables.Add(dt)

               ' Returns the new DataSet with the typed table. The DataSet read from the database
               ' is not returned.
               Return dsRpt
           Catch ex As Exception
               Throw ex
           Finally
               If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
           End Try

       End Function 'GetDataSet

#End Region

End Class
