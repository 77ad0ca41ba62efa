' Builds the data for a participation report that puts twelve months of reported participation
' counts, a monthly average and an estimated eligible count side by side, per agency and for the
' state as a whole. GetReportData first works out the fiscal-year, close-out and reporting months,
' then creates a uniquely named work table. It fills that table in a fixed order: priority rows,
' their estimates, status rows, rebate rows, then the status estimates. Every insert depends on
' the work table's column order, and the last update also touches the rebate rows, so that order
' must be kept. The table is then copied into a typed data set alongside the report parameters and
' dropped.
Option Explicit On

Imports System.Data.SqlClient
Imports System.IO
Imports WIC.Common.Enums
Imports WIC.Common.Types
Imports WIC.Reporting
Imports WIC.Common

''' <summary>
''' Works on one work table per GetReportData call; the private fields carry the dates computed
''' there into each SQL-building helper, so the helpers depend on that setup having run first.
''' </summary>
Public Class EstimatedEligCompRptdPart : Inherits CaseLoadReportBase

#Region " Private members --------------------------- "

    Private Const msMOD_NAME As String = "RPTRptdPartEstElig"
    Private Const msREPORT_NAME As String = "RptdParticEstEligible.rpt"

    Private Const msQRY_PARTICIPATION As String = "QRY_PARTICIPATION"
    Private Const msQRY_PRIORITY As String = "QRY_PRIORITY"
    Private Const msQRY_STATUS As String = "QRY_STATUS"
    Private Const msQRY_EST_ELIGIBLES As String = "QRY_EST_ELIGIBLES"

    Private Const msQRY_UPDATE As String = "QRY_UPDATE"

    Public Const giRPT_BY_AGENCY As Integer = 1 'Agency
    Public Const giRPT_BY_STATE As Integer = 2
    Public Const giRPT_BY_ALL As Integer = 3

    ''******************************
    '' Parameters
    ''******************************
    Public Const USERNAME As String = "USERNAME"

    ''******************************
    '' Report variables
    ''******************************
    Private msSelectedCCYYMM As String
    ''' <summary>
    ''' Name of this run's work table, set in GetReportData; GetDataSet and both drop statements
    ''' read it, so it must stay unchanged until the table has been dropped.
    ''' </summary>
    Private msTempTable As String
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String
    ''' <summary>
    ''' Month-end date of the reporting month; the day after it is the end point of the month count
    ''' that divides the average while the reporting month is not past close-out.
    ''' </summary>
    Private msMonthEndDate As String
    ''' <summary>
    ''' Close-out month-end date; the day after it replaces the reporting month end in the average's
    ''' month count once the reporting month is later than the close-out month.
    ''' </summary>
    Private msMonthEndCODate As String
    ''' <summary>
    ''' Reporting month as CCYYMM text; it is the upper bound of the ParticipationCYM range in every
    ''' insert and decides which divisor the average uses.
    ''' </summary>
    Private msCurr_CCYYMM As String
    ''' <summary>
    ''' First day of the fiscal year; the twelve month columns and the average's month count are
    ''' both measured from it.
    ''' </summary>
    Private msFedStartDate As String
    ''' <summary>
    ''' Fiscal start as CCYYMM text; it is the lower bound of the ParticipationCYM range, and adding
    ''' 1 and 2 to it numerically gives the other two months in which the average is divided by one.
    ''' </summary>
    Private msFedStart_CCYYMM As String
    ''' <summary>
    ''' Fiscal year key matched against LocalAgencyEligibles.FiscalYearID by every estimate update.
    ''' </summary>
    Private msFedYear_CCYY As String
    ''' <summary>
    ''' Close-out month as a number; reporting months at or before it use the reporting month end
    ''' for the average's divisor.
    ''' </summary>
    Private mlCO_CCYYMM As Long
    ''' <summary>
    ''' Months equal to this value or to ml30DY_CCYYMM are left out of the average's numerator but
    ''' still appear in their month column.
    ''' </summary>
    Private mlISSD_CCYYMM As Long
    Private ml30DY_CCYYMM As Long
    Private msReportType As String
    Private mbInvokedByMonthEnd As Boolean
    Private msAgency As String
    Private msServiceSite As String
    Private msReportBy As String
    Private msEstEligible As String
    Private mSelectedAgencyId As String
    ''' <summary>
    ''' Filled with parameters and data by GetReportData and returned to the caller.
    ''' </summary>
    Private mReportData As New ReportData

#End Region

#Region " Public members --------------------------- "

#End Region

#Region "Report Properties and Methods --------------------------- "

    ''' <summary>
    ''' This is used to set the agency id.
    ''' </summary>
    ''' <value></value>
    ''' <remarks>
    ''' This is used to set the agency id.
    ''' </remarks>
    Public Property SelectedAgencyId() As String
        Get
            SelectedAgencyId = mSelectedAgencyId
        End Get
        Set(ByVal value As String)
            ' Applied as an agency filter only when ReportBy is Agency and the value is not empty;
            ' an empty value lets the agency rows cover every non-hidden agency.
            mSelectedAgencyId = value
        End Set
    End Property

    ''' <summary>
    ''' Build the dataset & temptable and insert the records
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetReportData() As ReportData

        Dim bTableCreated As Boolean = False

        Try


            ' Base-class date setup runs before any process-control value is copied into the
            ' fields below.
            PopulateDateValues()

            ' These three months come from the process control whether the report runs at month
            ' end or on request, so the average's exclusions and divisor choice do not follow the
            ' selected month.
            mlCO_CCYYMM = mProcessControl.CloseMonthEndDateYYYYMM
            mlISSD_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
            ml30DY_CCYYMM = mProcessControl.PriorMonthEndDateYYYYMM
            msMonthEndCODate = mProcessControl.CloseMonthEndDate

            ' At month end the fiscal values are taken directly from the process control; on
            ' request they are derived from the selected month.
            If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                msMonthEndDate = mMonthEndDate
                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = mProcessControl.FederalCurrentYearStartDate
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
                msFedYear_CCYY = mProcessControl.FederalYear
            Else
                msMonthEndDate = mMonthEndDate
                msCurr_CCYYMM = mSelectedYearMonth
                ' The fiscal start date is derived from the selected month, and its CCYYMM form is
                ' then derived from that date, so the two stay consistent.
                msFedStartDate = WIC.Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
                msFedStart_CCYYMM = WIC.Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)

                ' The fiscal year is the start year plus one: a start of 202310 gives 2023 + 1,
                ' stored as "2024".
                msFedYear_CCYY = CStr(CDbl(Left(msFedStart_CCYYMM, 4)) + 1)
            End If

            ' Each run fills its own table, so runs at the same time do not share one.
            msTempTable = "Case028_" & Guid.NewGuid().ToString("N")
            ' The "N" format writes the Guid as 32 hex digits without hyphens, so the name is a
            ' plain identifier such as Case028_ followed by 32 characters.
            Call CreateTempTable(msTempTable)
            ' Set only once the create has succeeded, so the Finally block never tries to drop a
            ' table that was not made.
            bTableCreated = True
            ' Priority rows (Type 1) go in first and get their estimates straight away; the update
            ' matches only Type 1 rows, so the status rows added afterwards are not affected.
            Call InsertPtyRecords("dbo." & msTempTable)
            Call UpdatePtyRecords("dbo." & msTempTable)
            Call InsertStsRecords("dbo." & msTempTable)
            Call InsertRbtRecords("dbo." & msTempTable)
            ' Must follow InsertRbtRecords, because its infant update also matches the '1' and '2'
            ' status rows that InsertRbtRecords writes; run earlier, those rows would keep the 0
            ' written at insert.
            Call UpdateStsRecords("dbo." & msTempTable)

            ' The parameters read msFedStart_CCYYMM and msCurr_CCYYMM, so they are built only
            ' after those fields have been set above.
            mReportData.SetReportParameters(CreateReportParameters)
            mReportData.SetReportData(GetDataSet())
            ' Dropped here on success, and the flag is cleared straight afterwards so the Finally
            ' block does not issue a second drop for a table that is already gone.
            DBHelper.ExecuteNonQuery("Drop table dbo." & msTempTable)
            bTableCreated = False
            Return mReportData

        Catch myException As Exception
            Throw myException
        Finally
            ' Reached when a step after the create throws; the work table is removed before the
            ' exception continues to the caller.
            If bTableCreated Then
                DBHelper.ExecuteNonQuery("Drop table dbo." & msTempTable)
            End If
            ' The connection is closed only outside a transaction, leaving a caller's open
            ' transaction and its connection untouched; each helper below repeats this check.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' This function creates the Case028 temp table with 19 columns
    ''' </summary>
    ''' <param name="sTempTable"></param>
    ''' <returns>0</returns>
    ''' <remarks></remarks>
    Private Function CreateTempTable(ByVal sTempTable As String) As Integer

        Try
            Dim s As String

            ' Column order is what every INSERT ... SELECT relies on, since those inserts give no
            ' column list: Type, AgencyId, AgencyName, Priority, WICStatus, the twelve month
            ' counts from October to September, AvgCnt, EstCnt, for 19 columns in all.
            s = "CREATE TABLE [dbo].[" & sTempTable & "] ( "
            s = s & "Type VARCHAR(1), "
            s = s & "AgencyId  VARCHAR(3), "
            s = s & "AgencyName    VARCHAR(50), "
            s = s & "Priority   VARCHAR(1), "
            s = s & "WICStatus      VARCHAR(1), "
            s = s & "OctCnt      Numeric(9,2), "
            s = s & "NovCnt         Numeric(9,2), "
            s = s & "DecCnt         Numeric(9,2), "
            s = s & "JanCnt         Numeric(9,2), "
            s = s & "FebCnt         Numeric(9,2), "
            s = s & "MarCnt         Numeric(9,2), "
            s = s & "AprCnt         Numeric(9,2), "
            s = s & "MayCnt         Numeric(9,2), "
            s = s & "JunCnt         Numeric(9,2), "
            s = s & "JulCnt         Numeric(9,2), "
            s = s & "AugCnt         Numeric(9,2), "
            s = s & "SepCnt         Numeric(9,2), "
            s = s & "AvgCnt         Numeric(9,2), "
            s = s & "EstCnt            Numeric(9,2) "
            s = s & ") "

            ' Only the create runs here; the rows come from the insert helpers that GetReportData
            ' calls next.
            DBHelper.ExecuteNonQuery(s)
        Catch myexception As Exception
            Throw myexception
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' This function inserts the records into the Case028 temp table
    ''' </summary>
    ''' <param name="sTempTable"></param>
    ''' <returns>0</returns>
    ''' <remarks></remarks>
    Private Function InsertPtyRecords(ByVal sTempTable As String) As Integer

        Try
            Dim x As Integer
            Dim iType As Integer
            Dim iStartRcd As Integer
            Dim iEndRcd As Integer
            Dim sInsert As String
            Dim sDynamicCntMonth As String
            Dim aMonths() As String
            Dim iLoop1 As Integer
            Dim iLoop2 As Integer

            ' The month names go in positions 1 to 12, and position 0 is left unused so the index
            ' matches the fiscal month number.
            sInsert = String.Empty
            ReDim aMonths(12)

            x = 0
            ' Positions 1 to 3 take the abbreviated names for months 10 to 12 and positions 4 to
            ' 12 those for months 1 to 9; with "Cnt" added they give OctCnt through SepCnt,
            ' matching the work table column names.
            For iLoop1 = 1 To 3

                aMonths(iLoop1) = MonthName(iLoop1 + 9, True) & "Cnt"
            Next

            For iLoop1 = 4 To 12

                aMonths(iLoop1) = MonthName(iLoop1 - 3, True) & "Cnt"
            Next

            ' Agency scope builds one SELECT per agency, State scope builds one 'ZZZ' total, and
            ' All joins both with UNION ALL into a single statement.
            Select Case ReportBy
                Case StateOfficeReportEnum.Agency '= 1
                    iStartRcd = 1
                    iEndRcd = 1

                Case StateOfficeReportEnum.State '= 2
                    iStartRcd = 2
                    iEndRcd = 2

                Case StateOfficeReportEnum.All '= 3
                    iStartRcd = 1
                    iEndRcd = 2
            End Select

            For iType = iStartRcd To iEndRcd

                If iType = iStartRcd Then
                    ' The first block opens the INSERT and each later block adds UNION ALL, so the
                    ' whole scope is written by one statement.
                    sInsert = "INSERT INTO " & sTempTable & " SELECT " & vbCrLf
                Else
                    sInsert = sInsert & "UNION ALL SELECT" & vbCrLf
                End If

                Select Case iType
                    Case 1 'individual agency or summation of agencies

                        ' Type 1 marks priority rows; both estimate updates choose their rows by
                        ' this value.
                        sInsert = sInsert & "1 AS Type," & vbCrLf
                        sInsert = sInsert & "A.AgencyID, A.Name AS AgencyName," & vbCrLf

                    Case 2 'state

                        sInsert = sInsert & "1 AS Type," & vbCrLf
                        ' State rows use the agency id 'ZZZ' and a one-space name; the estimate
                        ' updates tell state rows from agency rows by that id.
                        sInsert = sInsert & "'ZZZ' AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf

                End Select

                ' The left join leaves Priority NULL for a status and priority pair with no
                ' PRIORITYPERWICSTATUS row, and those rows are then counted under 'U'.
                sInsert = sInsert & "ISNULL(P.Priority,'U') AS Priority," & vbCrLf
                ' Priority rows carry the placeholder status 'Z', which none of the status
                ' estimate updates match.
                sInsert = sInsert & "'Z' AS WICStatus, " & vbCrLf

                iLoop2 = 0

                ' Fiscal month n is the fiscal start date plus n - 1 months; the year is the start
                ' year for n = 1 to 3 and the start year plus one from n = 4 on. With a start of 1
                ' Oct 2023, n = 1 gives 202310 and n = 4 gives 202401.
                For iLoop1 = 1 To 12
                    If iLoop1 > 3 Then
                        iLoop2 = 1
                    End If

                    sDynamicCntMonth = Month(DateAdd("m", iLoop1 - 1, msFedStartDate))
                    ' Month returns a number, so it is padded to two digits: 3 becomes "03",
                    ' giving a CCYYMM such as 202403.
                    sDynamicCntMonth = sDynamicCntMonth.PadLeft(2, "0")
                    ' Each CaseloadCount row adds 1 to the column for its own month, so each month
                    ' column holds the number of matching rows for that month.
                    sInsert = sInsert & "SUM((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", iLoop2, msFedStartDate)) & sDynamicCntMonth & "') THEN 1 " & vbCrLf
                    sInsert = sInsert & "          ELSE 0" & vbCrLf
                    sInsert = sInsert & "     END)" & vbCrLf
                    sInsert = sInsert & ") AS " & aMonths(iLoop1) & "," & vbCrLf
                Next

                ' The numerator counts the rows in the range whose month is neither the ISSD nor
                ' the 30DY month; it is cast to DECIMAL so the division keeps two decimal places.
                sInsert = sInsert & "CAST((SUM(CAST(CASE   WHEN (C.ParticipationCYM NOT IN ('" & mlISSD_CCYYMM & "'," & vbCrLf
                sInsert = sInsert & "                                                  '" & ml30DY_CCYYMM & "')) THEN 1 /* Don't add if Participation_cym equal to ISSD or 30DY */" & vbCrLf
                sInsert = sInsert & "                ELSE 0" & vbCrLf
                sInsert = sInsert & "           END AS DECIMAL(10,2)))" & vbCrLf
                ' The divisor is 1 when the reporting month is one of the first three fiscal
                ' months, found by adding 1 and 2 to the fiscal start as a number: 202310 gives
                ' 202311 and 202312.
                sInsert = sInsert & "/ (CASE WHEN ('" & msCurr_CCYYMM & "' IN " & vbCrLf
                sInsert = sInsert & "             ('" & msFedStart_CCYYMM & "'," & vbCrLf
                sInsert = sInsert & "              '" & CStr(CDbl(msFedStart_CCYYMM) + 1) & "'," & vbCrLf
                sInsert = sInsert & "              '" & CStr(CDbl(msFedStart_CCYYMM) + 2) & "')) THEN 1   /* divide by one if reporting month is Oct,Nov,Dec of Curr fiscal */" & vbCrLf
                sInsert = sInsert & "        ELSE " & vbCrLf
                ' Otherwise the divisor is the number of month boundaries between the fiscal start
                ' and the day after the relevant month end: start 1 Oct 2023 and month end 31 Jan
                ' 2024 give DATEDIFF(mm) to 1 Feb 2024, which is 4.
                sInsert = sInsert & "          (CASE WHEN ('" & msCurr_CCYYMM & "' <= '" & mlCO_CCYYMM & "')" & vbCrLf
                sInsert = sInsert & "                THEN " & vbCrLf
                sInsert = sInsert & "                   DATEDIFF(mm, '" & msFedStartDate & "','" & DateAdd("d", 1, msMonthEndDate) & "')" & vbCrLf
                sInsert = sInsert & "                 ELSE " & vbCrLf
                ' Once the reporting month is past the close-out month, the close-out month end is
                ' used instead, so the divisor stops at the close-out point.
                sInsert = sInsert & "                   DATEDIFF(mm, '" & msFedStartDate & "','" & DateAdd("d", 1, msMonthEndCODate) & "')" & vbCrLf
                sInsert = sInsert & "           END) " & vbCrLf
                sInsert = sInsert & "   END)) AS DECIMAL(10,2)) AS AvgCnt, " & vbCrLf
                ' x is 0, so EstCnt starts at zero and is filled by UpdatePtyRecords.
                sInsert = sInsert & x & " AS EstCnt" & vbCrLf
                sInsert = sInsert & "FROM " & vbCrLf
                ' The Replace calls turn "A." into "A, " and "C." into "C", giving "Agency A,
                ' CaseloadCount C"; the join condition itself is in the WHERE clause.
                sInsert = sInsert & "Agency " & Replace("A.", ".", ", ") & "CaseloadCount " & Replace("C.", ".", "") & vbCrLf
                sInsert = sInsert & "LEFT OUTER JOIN PRIORITYPERWICSTATUS P ON C.WICStatus = P.WICStatus" & vbCrLf
                sInsert = sInsert & "AND C.Priority = P.Priority" & vbCrLf
                sInsert = sInsert & "WHERE" & vbCrLf
                sInsert = sInsert & "A.AgencyID = C.AgencyID" & vbCrLf
                sInsert = sInsert & "AND A.HIDDENAGENCY = 'N'" & vbCrLf
                ' CCYYMM values are fixed-width digit strings, so comparing them as text keeps
                ' calendar order.
                sInsert = sInsert & "AND C.ParticipationCYM >= '" & msFedStart_CCYYMM & "'" & vbCrLf
                sInsert = sInsert & "AND C.ParticipationCYM <= '" & msCurr_CCYYMM & "'" & vbCrLf
                ' Only rows flagged as reported this month are counted.
                sInsert = sInsert & "AND C.RptedThisMonth = 'Y'" & vbCrLf

                ' Single quotes in the agency id are doubled so the value stays inside the SQL
                ' string literal.
                If ReportBy = StateOfficeReportEnum.Agency And (Len(mSelectedAgencyId) > 0) Then
                    sInsert = sInsert & "AND C.AgencyID = '" & Replace(mSelectedAgencyId, "'", "''") & "'" & vbCrLf
                End If

                sInsert = sInsert & "GROUP BY" & vbCrLf

                ' Agency blocks group by agency and priority, giving one row per agency and
                ' priority; the state block groups by priority alone, giving one row per priority
                ' across all agencies.
                Select Case iType
                    Case 1
                        sInsert = sInsert & "A.AgencyID," & vbCrLf
                        sInsert = sInsert & "A.Name," & vbCrLf
                    Case 2
                End Select

                sInsert = sInsert & "ISNULL(P.Priority,'U')" & vbCrLf

            Next

            ' The single ORDER BY applies to the whole union and sorts it by AgencyId, then
            ' Priority.
            sInsert = sInsert & " ORDER BY 2, 4" & vbCrLf
            DBHelper.ExecuteNonQuery(sInsert)

        Catch myexception As Exception
            Throw myexception
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' This function updates the I&Q part of the records in the Case028 temp table
    ''' </summary>
    ''' <param name="sTempTable"></param>
    ''' <returns>0</returns>
    ''' <remarks></remarks>
    Private Function UpdatePtyRecords(ByVal sTempTable As String) As Integer

        Try

            Dim iType As Integer
            Dim iStartRcd As Integer
            Dim iEndRcd As Integer
            Dim sUpdate As String
            Dim aMonths(12) As String

            Select Case ReportBy
                Case StateOfficeReportEnum.Agency
                    iStartRcd = 1
                    iEndRcd = 1

                Case StateOfficeReportEnum.State
                    iStartRcd = 2
                    iEndRcd = 2

                Case StateOfficeReportEnum.All
                    iStartRcd = 1
                    iEndRcd = 2

            End Select

            ' Agency scope runs only the first update, State scope only the second, and All runs
            ' both.
            For iType = iStartRcd To iEndRcd

                Select Case iType
                    Case 1  'Agency

                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        ' The correlated subquery adds the four eligible groups from the agency's
                        ' LocalAgencyEligibles rows for the fiscal year; with no such row the sum
                        ' is NULL, and that is what EstCnt receives.
                        sUpdate = sUpdate & " = (select Sum(L.PregnantWomen" & vbCrLf
                        sUpdate = sUpdate & " + L.PostpartumWomen" & vbCrLf
                        sUpdate = sUpdate & " + L.Infants" & vbCrLf
                        sUpdate = sUpdate & " + L.Children)" & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AGENCYID = L.AgencyID" & vbCrLf
                        sUpdate = sUpdate & " and L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        ' Restricted to agency priority rows, so every priority row of one agency
                        ' gets the same agency total.
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID <> 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 1" & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)

                    Case 2 'State
                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        sUpdate = sUpdate & " = (select Sum(L.PregnantWomen" & vbCrLf
                        sUpdate = sUpdate & " + L.PostpartumWomen" & vbCrLf
                        sUpdate = sUpdate & " + L.Infants" & vbCrLf
                        sUpdate = sUpdate & " + L.Children)" & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        ' With no agency condition, the state total adds every
                        ' LocalAgencyEligibles row for the fiscal year.
                        sUpdate = sUpdate & "where L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 1" & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)

                End Select
            Next

        Catch myexception As Exception
            Throw myexception
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' This function inserts the rest of the records in the Case028 temp table
    ''' </summary>
    ''' <param name="sTempTable"></param>
    ''' <returns>0</returns>
    ''' <remarks></remarks>
    Private Function InsertStsRecords(ByVal sTempTable As String) As Integer

        Try
            Dim x As Integer
            Dim iType As Integer
            Dim iStartRcd As Integer
            Dim iEndRcd As Integer
            Dim sInsert As String
            Dim sDynamicCntMonth As String
            Dim aMonths() As String
            Dim iLoop1 As Integer
            Dim iLoop2 As Integer

            sInsert = String.Empty
            ReDim aMonths(12)

            x = 0
            For iLoop1 = 1 To 3

                aMonths(iLoop1) = MonthName(iLoop1 + 9, True) & "Cnt"
            Next

            For iLoop1 = 4 To 12

                aMonths(iLoop1) = MonthName(iLoop1 - 3, True) & "Cnt"
            Next

            ' Types 1 to 3 are agency blocks and 4 to 6 are the matching state blocks, so Agency
            ' runs 1 to 3, State runs 4 to 6 and All runs all six.
            Select Case ReportBy
                Case StateOfficeReportEnum.Agency '= 1
                    iStartRcd = 1
                    iEndRcd = 3
                Case StateOfficeReportEnum.State '= 2
                    iStartRcd = 4
                    iEndRcd = 6
                Case StateOfficeReportEnum.All '= 3
                    iStartRcd = 1
                    iEndRcd = 6
            End Select

            For iType = iStartRcd To iEndRcd

                If iType = iStartRcd Then
                    sInsert = "INSERT INTO " & sTempTable & " SELECT " & vbCrLf
                Else
                    sInsert = sInsert & "UNION ALL SELECT" & vbCrLf
                End If

                Select Case iType
                    Case 1  'individual agency or summation of agencies for Women
                        ' Type 2 marks status rows; UpdateStsRecords matches on it, and priority
                        ' is fixed at 'Z' because these rows are not split by priority.
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "A.AgencyID, A.Name AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        ' The 'W' row adds the pregnant, breastfeeding and non-breastfeeding
                        ' statuses together, using the status filter added further down.
                        sInsert = sInsert & "'W' AS WICStatus, " & vbCrLf

                    Case 2  'individual agency or summation of agencies for Infants
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "A.AgencyID, A.Name AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        ' The 'M' row adds the breastfeeding and non-breastfeeding statuses
                        ' together.
                        sInsert = sInsert & "'M' AS WICStatus, " & vbCrLf

                    Case 3  'individual agency or summation of agencies for Children
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "A.AgencyID, A.Name AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        ' Here the status comes from the data, giving one row per status actually
                        ' present, alongside the combined 'W' and 'M' rows.
                        sInsert = sInsert & "C.WICStatus, " & vbCrLf

                    Case 4  'State for Women
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "'ZZZ' AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        sInsert = sInsert & "'W' AS WICStatus, " & vbCrLf

                    Case 5  'State for Infants
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "'ZZZ' AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        sInsert = sInsert & "'M' AS WICStatus, " & vbCrLf

                    Case 6  'State for Children
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "'ZZZ' AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        sInsert = sInsert & "C.WICStatus, " & vbCrLf

                End Select

                iLoop2 = 0

                For iLoop1 = 1 To 12
                    If iLoop1 > 3 Then
                        iLoop2 = 1
                    End If

                    sDynamicCntMonth = Month(DateAdd("m", iLoop1 - 1, msFedStartDate))
                    sDynamicCntMonth = sDynamicCntMonth.PadLeft(2, "0")
                    sInsert = sInsert & "SUM((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", iLoop2, msFedStartDate)) & sDynamicCntMonth & "') THEN 1 " & vbCrLf
                    sInsert = sInsert & "          ELSE 0" & vbCrLf
                    sInsert = sInsert & "     END)" & vbCrLf
                    sInsert = sInsert & ") AS " & aMonths(iLoop1) & "," & vbCrLf
                Next

                sInsert = sInsert & "CAST((SUM(CAST(CASE  WHEN (C.ParticipationCYM NOT IN ('" & mlISSD_CCYYMM & "'," & vbCrLf
                sInsert = sInsert & "                                                  '" & ml30DY_CCYYMM & "')) THEN 1 /* Don't add if Participation_cym equal to ISSD or 30DY */" & vbCrLf
                sInsert = sInsert & "                ELSE 0" & vbCrLf
                sInsert = sInsert & "           END AS DECIMAL(10,2)))" & vbCrLf
                sInsert = sInsert & "/ (CASE WHEN ('" & msCurr_CCYYMM & "' IN " & vbCrLf
                sInsert = sInsert & "             ('" & msFedStart_CCYYMM & "'," & vbCrLf
                sInsert = sInsert & "              '" & CStr(CDbl(msFedStart_CCYYMM) + 1) & "'," & vbCrLf
                sInsert = sInsert & "              '" & CStr(CDbl(msFedStart_CCYYMM) + 2) & "')) THEN 1   /* divide by one if reporting month is Oct,Nov,Dec of Curr fiscal */" & vbCrLf
                sInsert = sInsert & "        ELSE " & vbCrLf
                sInsert = sInsert & "          (CASE WHEN ('" & msCurr_CCYYMM & "' <= '" & mlCO_CCYYMM & "')" & vbCrLf
                sInsert = sInsert & "                THEN " & vbCrLf
                sInsert = sInsert & "                   DATEDIFF(mm, '" & msFedStartDate & "','" & DateAdd("d", 1, msMonthEndDate) & "')" & vbCrLf
                sInsert = sInsert & "                 ELSE " & vbCrLf
                sInsert = sInsert & "                   DATEDIFF(mm, '" & msFedStartDate & "','" & DateAdd("d", 1, msMonthEndCODate) & "')" & vbCrLf
                sInsert = sInsert & "           END) " & vbCrLf
                sInsert = sInsert & "   END)) AS DECIMAL(10,2)) AS AvgCnt, " & vbCrLf
                ' EstCnt starts at 0 and is set by UpdateStsRecords for the statuses it handles;
                ' rows whose status matches none of its updates keep 0.
                sInsert = sInsert & x & " AS EstCnt" & vbCrLf
                sInsert = sInsert & "FROM " & vbCrLf
                ' Same comma join as the priority insert, but without the priority table, since
                ' these rows are not split by priority.
                sInsert = sInsert & "Agency " & Replace("A.", ".", ", ") & "CaseloadCount " & Replace("C.", ".", "") & vbCrLf
                sInsert = sInsert & "WHERE" & vbCrLf
                sInsert = sInsert & "A.AgencyID = C.AgencyID" & vbCrLf
                sInsert = sInsert & " AND A.HIDDENAGENCY='N'" & vbCrLf
                sInsert = sInsert & "AND C.ParticipationCYM >= '" & msFedStart_CCYYMM & "'" & vbCrLf
                sInsert = sInsert & "AND C.ParticipationCYM <= '" & msCurr_CCYYMM & "'" & vbCrLf
                sInsert = sInsert & "AND C.RptedThisMonth = 'Y'" & vbCrLf

                If ReportBy = StateOfficeReportEnum.Agency And (Len(mSelectedAgencyId) > 0) Then
                    sInsert = sInsert & "AND C.AgencyID = '" & Replace(mSelectedAgencyId, "'", "''") & "'" & vbCrLf
                End If


                ' The 'W' blocks (types 1 and 4) keep only the three women's status codes.
                If iType = 1 Or iType = 4 Then
                    sInsert = sInsert & "AND C.WICStatus IN ('" & WicStatusCode.Pregnant & "','" & WicStatusCode.BreastFeeding & "','" & WicStatusCode.NonBreastFeeding & "')" & vbCrLf
                End If

                ' The 'M' blocks (types 2 and 5) keep only the two postpartum status codes.
                If iType = 2 Or iType = 5 Then
                    sInsert = sInsert & "AND C.WICStatus IN ('" & WicStatusCode.BreastFeeding & "','" & WicStatusCode.NonBreastFeeding & "')" & vbCrLf
                End If


                ' GROUP BY is added for types 1, 2, 3 and 6. Types 4 and 5 have no GROUP BY, so
                ' each adds up everything it matches into exactly one state row.
                If (iType < 4) Or (iType > 5) Then
                    sInsert = sInsert & "GROUP BY" & vbCrLf

                    Select Case iType
                        Case 1
                            sInsert = sInsert & "A.AgencyID," & vbCrLf
                            sInsert = sInsert & "A.Name" & vbCrLf
                        Case 2
                            sInsert = sInsert & "A.AgencyID," & vbCrLf
                            sInsert = sInsert & "A.Name" & vbCrLf
                        Case 3
                            sInsert = sInsert & "A.AgencyID," & vbCrLf
                            sInsert = sInsert & "A.Name," & vbCrLf
                            sInsert = sInsert & "C.WICStatus" & vbCrLf
                        Case 4
                            sInsert = sInsert & "C.WICStatus" & vbCrLf
                        Case 5
                            sInsert = sInsert & "C.WICStatus" & vbCrLf
                        Case 6
                            sInsert = sInsert & "C.WICStatus" & vbCrLf
                    End Select

                End If

            Next

            ' The union is sorted by AgencyId, then WICStatus.
            sInsert = sInsert & " ORDER BY 2, 5" & vbCrLf
            DBHelper.ExecuteNonQuery(sInsert)

        Catch myexception As Exception
            Throw myexception
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' This function updates the T&P part of the records in the Case028 temp table
    ''' </summary>
    ''' <param name="sTempTable"></param>
    ''' <returns>0</returns>
    ''' <remarks></remarks>
    Private Function UpdateStsRecords(ByVal sTempTable As String) As Integer

        Try

            Dim iType As Integer
            Dim iStartRcd As Integer
            Dim iEndRcd As Integer
            Dim sUpdate As String
            Dim aMonths(12) As String

            Select Case ReportBy
                Case StateOfficeReportEnum.Agency
                    iStartRcd = 1
                    iEndRcd = 1

                Case StateOfficeReportEnum.State
                    iStartRcd = 2
                    iEndRcd = 2

                Case StateOfficeReportEnum.All
                    iStartRcd = 1
                    iEndRcd = 2

            End Select

            ' Agency scope updates only agency status rows, State only the 'ZZZ' rows, and All
            ' does both.
            For iType = iStartRcd To iEndRcd

                Select Case iType
                    Case 1  'Agency
                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        ' Pregnant status rows get the agency's PregnantWomen value for the fiscal
                        ' year; with no matching row the scalar subquery gives NULL.
                        sUpdate = sUpdate & " = (select L.PregnantWomen" & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = L.AgencyID" & vbCrLf
                        sUpdate = sUpdate & " and L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID <> 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".WICStatus = '" & WicStatusCode.Pregnant & "' " & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)

                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        ' 'M' rows get PostpartumWomen, the eligible figure that matches the two
                        ' postpartum statuses combined in that row.
                        sUpdate = sUpdate & " = (select L.PostpartumWomen" & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = L.AgencyID" & vbCrLf
                        sUpdate = sUpdate & " and L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID <> 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".WICStatus = 'M'" & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)

                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        ' The infant estimate goes to the Infant status row and to the '1' and '2'
                        ' rebate rows, so all three show the same agency Infants value.
                        sUpdate = sUpdate & " = (select L.Infants" & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = L.AgencyID" & vbCrLf
                        sUpdate = sUpdate & " and L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID <> 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and " & sTempTable & ".WICSTATUS IN (" & "'" & WicStatusCode.Infant & "', " & "'1', " & "'2'" & ")" & vbCrLf
                        DBHelper.ExecuteNonQuery(sUpdate)

                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        ' Child status rows get the agency's Children value.
                        sUpdate = sUpdate & " = (select L.Children" & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = L.AgencyID" & vbCrLf
                        sUpdate = sUpdate & " and L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID <> 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".WICStatus = '" & WicStatusCode.Child & "' " & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)

                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        ' 'W' rows get PregnantWomen plus PostpartumWomen, matching the three
                        ' women's statuses that the row combines.
                        sUpdate = sUpdate & " = (select sum(L.PostpartumWomen + " & vbCrLf
                        sUpdate = sUpdate & "L.PregnantWomen) " & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = L.AgencyID" & vbCrLf
                        sUpdate = sUpdate & " and L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID <> 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".WICStatus = 'W'" & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)


                    Case 2 'State
                        ' The state updates repeat the agency updates with SUM and without an
                        ' agency condition, so each 'ZZZ' status row gets the total over all
                        ' LocalAgencyEligibles rows for the fiscal year.
                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        sUpdate = sUpdate & " = (select sum(L.PregnantWomen) " & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".WICStatus = '" & WicStatusCode.Pregnant & "' " & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)

                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        sUpdate = sUpdate & " = (select sum(L.PostpartumWomen) " & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".WICStatus = 'M'" & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)

                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        sUpdate = sUpdate & " = (select sum(L.Infants) " & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        ' As for agencies, the state Infant row and the state '1' and '2' rows all
                        ' get the same summed Infants value.
                        sUpdate = sUpdate & " and " & sTempTable & ".WICSTATUS IN (" & "'" & WicStatusCode.Infant & "', " & "'1', " & "'2'" & ")" & vbCrLf
                        DBHelper.ExecuteNonQuery(sUpdate)

                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        sUpdate = sUpdate & " = (select sum(L.Children) " & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".WICStatus = '" & WicStatusCode.Child & "' " & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)


                        sUpdate = "UPDATE " & sTempTable & vbCrLf
                        sUpdate = sUpdate & "SET EstCnt" & vbCrLf
                        sUpdate = sUpdate & " = (select sum(L.PostpartumWomen + " & vbCrLf
                        sUpdate = sUpdate & "L.PregnantWomen) " & vbCrLf
                        sUpdate = sUpdate & "from LocalAgencyEligibles L" & vbCrLf
                        sUpdate = sUpdate & "where L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf
                        sUpdate = sUpdate & ")" & vbCrLf
                        sUpdate = sUpdate & "where " & sTempTable & ".AgencyID = 'ZZZ'" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".Type = 2" & vbCrLf
                        sUpdate = sUpdate & " and  " & sTempTable & ".WICStatus = 'W'" & vbCrLf

                        DBHelper.ExecuteNonQuery(sUpdate)

                End Select
            Next

        Catch myexception As Exception
            Throw myexception
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' This function inserts the rbt part of the records in the Case028 temp table
    ''' </summary>
    ''' <param name="sTempTable"></param>
    ''' <returns>0</returns>
    ''' <remarks></remarks>
    Private Function InsertRbtRecords(ByVal sTempTable As String) As Integer
        Try
            Dim x As Integer
            Dim iType As Integer
            Dim iStartRcd As Integer
            Dim iEndRcd As Integer
            Dim sInsert As String
            Dim sDynamicCntMonth As String
            Dim aMonths() As String
            Dim iLoop1 As Integer
            Dim iLoop2 As Integer

            sInsert = String.Empty
            ReDim aMonths(12)

            x = 0
            For iLoop1 = 1 To 3

                aMonths(iLoop1) = MonthName(iLoop1 + 9, True) & "Cnt"
            Next

            For iLoop1 = 4 To 12

                aMonths(iLoop1) = MonthName(iLoop1 - 3, True) & "Cnt"
            Next

            ' Types 1 and 2 are agency blocks and 3 and 4 the state blocks, so Agency runs 1 to 2,
            ' State runs 3 to 4 and All runs all four.
            Select Case ReportBy
                Case StateOfficeReportEnum.Agency '= 1
                    iStartRcd = 1
                    iEndRcd = 2
                Case StateOfficeReportEnum.State '= 2
                    iStartRcd = 3
                    iEndRcd = 4
                Case StateOfficeReportEnum.All
                    iStartRcd = 1
                    iEndRcd = 4
            End Select

            For iType = iStartRcd To iEndRcd

                If iType = iStartRcd Then
                    sInsert = "INSERT INTO " & sTempTable & " SELECT " & vbCrLf
                Else
                    sInsert = sInsert & "UNION ALL SELECT" & vbCrLf
                End If

                Select Case iType
                    Case 1 'individual agency or summation of agencies for fully breastfed infants
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "A.AgencyID, A.Name AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        ' Status '1' rows count infant rows with CountFIIssuedRebate above zero,
                        ' set by the join condition below.
                        sInsert = sInsert & "'1' AS WICStatus, " & vbCrLf
                    Case 2 'individual agency or summation of agencies for partially breastfed infants
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "A.AgencyID, A.Name AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        ' Status '2' rows count infant rows whose CountFIIssuedRebate is zero or
                        ' NULL.
                        sInsert = sInsert & "'2' AS WICStatus, " & vbCrLf

                    Case 3 'State for fully breastfed infants
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "'ZZZ' AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        sInsert = sInsert & "'1' AS WICStatus, " & vbCrLf

                    Case 4 'State for partially breastfed infants
                        sInsert = sInsert & "2 AS Type," & vbCrLf
                        sInsert = sInsert & "'ZZZ' AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbCrLf
                        sInsert = sInsert & "'Z' AS Priority, " & vbCrLf
                        sInsert = sInsert & "'2' AS WICStatus, " & vbCrLf

                End Select

                iLoop2 = 0

                For iLoop1 = 1 To 12
                    If iLoop1 > 3 Then
                        iLoop2 = 1
                    End If

                    sDynamicCntMonth = Month(DateAdd("m", iLoop1 - 1, msFedStartDate))
                    sDynamicCntMonth = sDynamicCntMonth.PadLeft(2, "0")
                    ' On the left-join path, an agency with no matching caseload row has a NULL
                    ' month, which the CASE sends to 0, so its month sums come out 0.
                    sInsert = sInsert & "SUM(ISNULL((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", iLoop2, msFedStartDate)) & sDynamicCntMonth & "') THEN 1 " & vbCrLf
                    sInsert = sInsert & "          ELSE 0" & vbCrLf
                    sInsert = sInsert & "     END),0)" & vbCrLf
                    sInsert = sInsert & ") AS " & aMonths(iLoop1) & "," & vbCrLf
                Next

                sInsert = sInsert & " CAST((SUM(CAST(CASE WHEN (C.ParticipationCYM NOT IN ('" & mlISSD_CCYYMM & "'," & vbCrLf
                sInsert = sInsert & "                                                  '" & ml30DY_CCYYMM & "')) THEN 1 /* Don't add if Participation_cym equal to ISSD or 30DY */" & vbCrLf
                sInsert = sInsert & "                ELSE 0" & vbCrLf
                sInsert = sInsert & "           END AS DECIMAL(10,2)))" & vbCrLf
                sInsert = sInsert & "/ (CASE WHEN ('" & msCurr_CCYYMM & "' IN " & vbCrLf
                sInsert = sInsert & "             ('" & msFedStart_CCYYMM & "'," & vbCrLf
                sInsert = sInsert & "              '" & CStr(CDbl(msFedStart_CCYYMM) + 1) & "'," & vbCrLf
                sInsert = sInsert & "              '" & CStr(CDbl(msFedStart_CCYYMM) + 2) & "')) THEN 1   /* divide by one if reporting month is Oct,Nov,Dec of Curr fiscal */" & vbCrLf
                sInsert = sInsert & "        ELSE " & vbCrLf
                sInsert = sInsert & "          (CASE WHEN ('" & msCurr_CCYYMM & "' <= '" & mlCO_CCYYMM & "')" & vbCrLf
                sInsert = sInsert & "                THEN " & vbCrLf
                sInsert = sInsert & "                   DATEDIFF(mm, '" & msFedStartDate & "','" & DateAdd("d", 1, msMonthEndDate) & "')" & vbCrLf
                sInsert = sInsert & "                 ELSE " & vbCrLf
                sInsert = sInsert & "                   DATEDIFF(mm, '" & msFedStartDate & "','" & DateAdd("d", 1, msMonthEndCODate) & "')" & vbCrLf
                sInsert = sInsert & "           END) " & vbCrLf
                sInsert = sInsert & "   END)) AS DECIMAL(10,2)) AS AvgCnt, " & vbCrLf
                sInsert = sInsert & x & " AS EstCnt" & vbCrLf
                sInsert = sInsert & "FROM " & vbCrLf
                ' Types 1 and 3 put every caseload filter in the ON clause of a left join, so the
                ' only WHERE condition is on the agency and non-hidden agencies with no rebate
                ' infants still get a row of zeros.
                If iType = 1 Or iType = 3 Then
                    sInsert = sInsert & "Agency " & Replace("A.", ".", " ") & vbCrLf
                    sInsert = sInsert & "LEFT JOIN CaseloadCount " & Replace("C.", ".", " ") & "ON A.AgencyId=C.AgencyID AND C.CountFIIssuedRebate > 0" & vbCrLf
                    sInsert = sInsert & "AND C.ParticipationCYM >= '" & msFedStart_CCYYMM & "'" & vbCrLf
                    sInsert = sInsert & "AND C.ParticipationCYM <= '" & msCurr_CCYYMM & "'" & vbCrLf
                    sInsert = sInsert & "AND C.RptedThisMonth = 'Y'" & vbCrLf
                    sInsert = sInsert & "AND C.WICStatus = '" & WicStatusCode.Infant & "'" & vbCrLf
                    sInsert = sInsert & "WHERE" & vbCrLf
                    sInsert = sInsert & "  A.HIDDENAGENCY='N'" & vbCrLf
                Else
                    ' Types 2 and 4 use the inner comma join, so only agencies with matching
                    ' caseload rows appear.
                    sInsert = sInsert & "Agency " & Replace("A.", ".", ", ") & "CaseloadCount " & Replace("C.", ".", "") & vbCrLf
                    sInsert = sInsert & "WHERE" & vbCrLf
                    sInsert = sInsert & "A.AGENCYID = C.AgencyID AND A.HIDDENAGENCY='N'" & vbCrLf
                    sInsert = sInsert & "AND C.ParticipationCYM >= '" & msFedStart_CCYYMM & "'" & vbCrLf
                    sInsert = sInsert & "AND C.ParticipationCYM <= '" & msCurr_CCYYMM & "'" & vbCrLf
                    sInsert = sInsert & "AND C.RptedThisMonth = 'Y'" & vbCrLf
                End If

                ' On the left-join path the agency filter is on A.AgencyID, because C.AgencyID is
                ' NULL for agencies without matches.
                If iType = 1 OrElse iType = 3 Then
                    If ReportBy = StateOfficeReportEnum.Agency And (Len(mSelectedAgencyId) > 0) Then
                        sInsert = sInsert & "AND A.AgencyID = '" & Replace(mSelectedAgencyId, "'", "''") & "'" & vbCrLf
                    End If
                Else
                    If ReportBy = StateOfficeReportEnum.Agency And (Len(mSelectedAgencyId) > 0) Then
                        sInsert = sInsert & "AND C.AgencyID = '" & Replace(mSelectedAgencyId, "'", "''") & "'" & vbCrLf
                    End If
                End If

                ' The infant status and the zero-or-NULL rebate test go in the WHERE clause here,
                ' after the date and reported-month filters.
                If iType = 2 Or iType = 4 Then
                    sInsert = sInsert & "AND C.WICStatus = '" & WicStatusCode.Infant & "'" & vbCrLf
                    sInsert = sInsert & "AND (C.CountFIIssuedRebate = 0 or " & vbCrLf
                    sInsert = sInsert & "C.CountFIIssuedRebate is Null)" & vbCrLf
                End If

                ' Only the agency blocks group by agency; the state blocks 3 and 4 aggregate into
                ' one 'ZZZ' row each.
                If (iType <> 3 AndAlso iType <> 4) Then
                    sInsert = sInsert & "GROUP BY" & vbCrLf
                End If

                Select Case iType
                    Case 3
                    Case 4
                    Case 1
                        sInsert = sInsert & "A.AgencyID," & vbCrLf
                        sInsert = sInsert & "A.Name" & vbCrLf

                    Case 2
                        sInsert = sInsert & "A.AgencyID," & vbCrLf
                        sInsert = sInsert & "A.Name" & vbCrLf

                End Select

            Next

            ' The union is sorted by AgencyId, then WICStatus.
            sInsert = sInsert & " ORDER BY 2, 5" & vbCrLf
            DBHelper.ExecuteNonQuery(sInsert)

        Catch myexception As Exception
            Throw myexception
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' This functions retrieves the yearly estimated eligibles amount into msEstEligible
    ''' </summary>
    ''' <returns>0</returns>
    ''' <remarks></remarks>
    Private Function GetEstEligibleAmt() As Integer

        Try
            Dim s As String

            'Returns Estimated Eligibles based on the fiscal year that was calculated based on month end date.
            s = "SELECT sum(L.PregnantWomen + " & vbCrLf
            ' The four eligible groups are added per row and then summed, in the Agency case over
            ' the selected agency's rows and in the State case over every row for the fiscal year.
            s = s & "L.PostpartumWomen + " & vbCrLf
            s = s & "L.Infants + " & vbCrLf
            s = s & "L.Children) " & vbCrLf
            s = s & "as EstAmt" & vbCrLf
            s = s & "FROM " & vbCrLf
            s = s & "LocalAgencyEligibles L" & vbCrLf
            s = s & "WHERE" & vbCrLf

            Select Case ReportBy
                Case StateOfficeReportEnum.Agency
                    s = s & "L.AgencyID = '" & Replace(mSelectedAgencyId, "'", "''") & "'" & vbCrLf
                    s = s & " and L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf

                Case StateOfficeReportEnum.State
                    s = s & "L.FiscalYearID = '" & msFedYear_CCYY & "' " & vbCrLf

            End Select

            ' The scalar result is stored in msEstEligible.
            msEstEligible = DBHelper.ExecuteScalar(s)

        Catch myexception As Exception
            Throw myexception
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Create all the report parameters.
    ''' </summary>
    ''' <returns>rptparams array of objects</returns>
    ''' <remarks></remarks>
    Private Function CreateReportParameters() As ReportParameter()

        ' 28 is the four fixed parameters plus a pair of heading parameters (HD1 and HD2) for each
        ' of the 12 months.
        Const PARAMS_COUNT As Integer = 28

        Dim rptparams() As ReportParameter
        Dim i As Integer
        Dim s As String
        Dim rptparam As New ReportParameter
        rptparams = Array.CreateInstance(rptparam.GetType, PARAMS_COUNT)

        rptparams(0) = New ReportParameter
        rptparams(0).Name = "RPTHEADING"
        rptparams(0).Value = mReportHeading

        rptparams(1) = New ReportParameter
        rptparams(1).Name = "REPORTPERIOD"
        ' Built from the month-end date; a month end in January 2024 gives "Month of January
        ' 2024".
        rptparams(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)


        rptparams(2) = New ReportParameter
        rptparams(2).Name = "ENDOFLISTING"
        rptparams(2).Value = "Y"

        rptparams(3) = New ReportParameter
        rptparams(3).Name = USERNAME
        ' A missing staff member becomes an empty string, so the user name parameter never carries
        ' Nothing.
        If mStaffMember Is Nothing Then
            mStaffMember = String.Empty
        End If
        rptparams(3).Value = mStaffMember

        i = 4
        ' x is the calendar month, so the parameter names run JANHD1, JANHD2 and so on, while the
        ' fiscal-year position is worked out from x inside the loop.
        For x As Integer = 1 To 12
            rptparams(i) = New ReportParameter
            rptparams(i).Name = UCase(MonthName(x, True)) & "HD1"
            ' October to December take the two-digit start year and other months take it plus one:
            ' with a fiscal start of 202310, OCT gives "OCT 23" and JAN gives "JAN 24".
            Dim sFedEndCCYY As String = IIf(x > 9, Mid(msFedStart_CCYYMM, 3, 2), CDbl(Mid(msFedStart_CCYYMM, 3, 2)) + 1).ToString.PadLeft(2, "0")

            rptparams(i).Value = UCase(MonthName(x, True)) & " " & sFedEndCCYY

            i = i + 1
            rptparams(i) = New ReportParameter
            rptparams(i).Name = UCase(MonthName(x, True)) & "HD2"
            ' The same year rule gives the full CCYYMM for the column: with a start of 202310, x =
            ' 10 gives "202310" and x = 1 gives "202401".
            s = IIf(x > 9, Left(msFedStart_CCYYMM, 4), CDbl(Left(msFedStart_CCYYMM, 4)) + 1) & CStr(x).PadLeft(2, "0")

            ' Months up to the reporting month are labelled C/O if at or before the close-out
            ' month, otherwise 30DY or ISSD when they match those months, otherwise left blank;
            ' later months are always blank.
            If s <= CLng(msCurr_CCYYMM) Then
                rptparams(i).Value = IIf(CInt(s) <= mCloseOutMothCCYYMM, "C/O", IIf(CInt(s) = mPriorMonth30DayCCYYMM, "30DY", IIf(CInt(s) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
            Else
                rptparams(i).Value = ""
            End If
            i = i + 1
        Next
        Return rptparams

    End Function

    ''' <summary>
    ''' Fills the report dataset
    ''' </summary>
    ''' <returns>ds - dataset</returns>
    ''' <remarks></remarks>
    Private Function GetDataSet() As DataSet

        Try
            Dim ds As DataSet
            Dim ds1 As DataSet
            Dim col As DataColumn
            Dim tbl As DataTable
            Dim row As DataRow
            Dim row2 As DataRow

            ' Reads every row of this run's work table, so it must run before GetReportData drops
            ' the table.
            ds = DBHelper.ExecuteDataSet("SELECT * FROM dbo." & msTempTable)
            ' The table name is what the report layout expects as its data source.
            ds.Tables(0).TableName = "RptdParticEstEligible_ttx"
            mReportData.ReportName = msREPORT_NAME

            ds1 = New DataSet

            ' A second table with fixed column types is built so that the data handed over matches
            ' the layout's field definitions rather than the Numeric types of the work table.
            tbl = New DataTable
            tbl.TableName = "RptdParticEstEligible_ttx"
            '----- must follow table definition in RptdParticEstEligible.rpt
            '      because it uses the database directly and just validates
            '      against the .rpt file at runtime.
            col = New DataColumn
            col.ColumnName = "Type"
            col.DataType = GetType(System.String)
            col.MaxLength = 1
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "AgencyId"
            col.DataType = GetType(System.String)
            col.MaxLength = 3
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "AgencyName"
            col.DataType = GetType(System.String)
            col.MaxLength = 50
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "Priority"
            col.DataType = GetType(System.String)
            col.MaxLength = 1
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "WICStatus"
            col.DataType = GetType(System.String)
            col.MaxLength = 1
            tbl.Columns.Add(col)

            ' The month counts are typed as Int32 here, although the work table stores them as
            ' Numeric(9,2).
            col = New DataColumn
            col.ColumnName = "OctCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "NovCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "DecCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "JanCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "FebCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "MarCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "AprCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "MayCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "JunCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "JulCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "AugCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "SepCnt"
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            ' AvgCnt alone stays Decimal, keeping the two decimal places from the average's
            ' division.
            col = New DataColumn
            col.ColumnName = "AvgCnt"
            col.DataType = GetType(System.Decimal)
            tbl.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = "EstCnt"
            ' EstCnt is typed as Int32 like the month counts.
            col.DataType = GetType(System.Int32)
            tbl.Columns.Add(col)

            ' Each work table row is copied into a new typed row, and the value conversion happens
            ' on assignment.
            For Each row2 In ds.Tables(0).Rows

                row = tbl.NewRow

                ' The loop counts the work table's columns but looks up names in the typed table,
                ' so the copy depends on both having the same 19 columns in the same positions.
                For i As Integer = 0 To ds.Tables(0).Columns.Count - 1

                    '----- add the columns to the new table
                    row(tbl.Columns(i).ColumnName) = row2(tbl.Columns(i).ColumnName)

                Next

                tbl.Rows.Add(row)

            Next

            ds1.Tables.Add(tbl)

            ' Only the typed copy is returned; the untyped data set read from the work table is
            ' left behind.
            Return ds1

        Catch myException As Exception
            Throw myException
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

#End Region

End Class
