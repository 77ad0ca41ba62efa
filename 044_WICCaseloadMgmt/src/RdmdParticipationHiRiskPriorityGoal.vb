''' <summary>
''' Builds a report of redeemed participation counts for priorities 1 and 2 across a federal year.
''' GetReportData names a fresh table per run and calls CreateReport, which fills the shared CCYYMM
''' date fields and runs one SELECT INTO over CaseloadCount. It then builds the report parameters
''' from those same fields, copies the table into a DataSet with a fixed shape, and drops the table
''' in a Finally block. ReportBy picks the row blocks: one row per agency and priority, one 'ZZZ'
''' state row per priority, or both joined by UNION ALL. Each row holds an eligible estimate, twelve
''' monthly counts in October-to-September order and an average through the close-out month. After
''' each database step the shared connection is closed unless a transaction is open.
''' </summary>
Public Class RdmdParticipationHiRiskPriorityGoal
    Inherits CaseLoadReportBase
    'TFS 16550
    ' name used to drop the table with and build the table
    Private SelectedCCYYMM As String
    Private Printer As String
    Private ReportDestination As Integer
    Private ReportLocation As String
    Private MonthEndDate As String
    Private MonthEndCODate As String
    ''' <summary>
    ''' Upper bound of the ParticipationCYM range and the last month that gets a heading marker; it
    ''' comes from the current month end online, or from the selected month otherwise.
    ''' </summary>
    Private CurrentCCYYMM As Integer
    Private FederalStartDate As String
    ''' <summary>
    ''' Federal-year start as six-character CCYYMM text; it is the lower bound of the query range,
    ''' the start of the average's month count and the source of the two-digit heading years.
    ''' </summary>
    Private FederalStartCCYYMM As String
    Private FederalYearCCYY As String
    ''' <summary>
    ''' Close-out month as a CCYYMM number such as 202403; months at or before it feed AvgCnt and
    ''' get a C/O heading.
    ''' </summary>
    Private COCCYYMM As Long
    ''' <summary>
    ''' Current month end as CCYYMM; its heading reads ISSD unless it is already at or before the
    ''' close-out month.
    ''' </summary>
    Private IssuedCCYYMM As Long
    ''' <summary>
    ''' Prior month end as CCYYMM; its heading reads 30DY under the same close-out rule.
    ''' </summary>
    Private DY30CCYYMM As Long

    Private mAgency As String
    Private mServiceSite As String
    Private mReportName As String
    Private mReportData As New WIC.Reporting.ReportData
    ''' <summary>
    ''' Per-run table name, set only in GetReportData; CreateReport, GetDataset and the final drop
    ''' all rely on it, so they must run within that call.
    ''' </summary>
    Private mTempTable As String
    ''' <summary>
    ''' A GUID in N format (32 hex digits, no dashes) is appended to this prefix, so concurrent runs
    ''' never share or drop each other's table.
    ''' </summary>
    Private Const TempTableName As String = "RedeemPriority_Temp"
    Private Const USERNAME As String = "USERNAME"

#Region " Class Properties "

    ''' <summary>
    ''' Gets or sets the Value that determines the agency level report is to be prepared for. 
    ''' </summary>
    ''' <value>The Agency id.</value>
    Public Property Agency() As String
        Get
            Return mAgency
        End Get
        Set(ByVal Value As String)
            mAgency = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Value that determines the Clinic level.
    ''' </summary>
    ''' <value>Clinic id.</value>
    Public Property Clinic() As String
        Get
            Return mServiceSite
        End Get
        Set(ByVal Value As String)
            mServiceSite = Value
        End Set
    End Property

#End Region

#Region "Class Methods"

    ''' <summary>
    ''' Gets report data object.
    ''' </summary>
    ''' <returns>A Wic.Reporting.ReportData object containing the data for the report, as well as the Parameters for the report.</returns>
    Public Function GetReportData() As WIC.Reporting.ReportData
        PopulateDateValues()               ' populate date variables with selected date values

        ' Each run uses its own table name, built from the fixed prefix.
        mTempTable = TempTableName & "_" & Guid.NewGuid().ToString("N")
        ' Every step that touches the table sits inside the Try, so the drop in Finally runs
        ' whether a step succeeds or throws; any exception still reaches the caller after the
        ' drop.
        Try
            ' Must run first: it sets the CCYYMM fields that CreateReportParameters reads for
            ' headings and creates the table that GetDataset selects from.
            CreateReport()

            mReportData.SetReportParameters(CreateReportParameters())
            mReportData.SetReportData(GetDataset())
        Finally
            ' execute drop of temp tables, also after a failed step
            DropTable(mTempTable)
        End Try

        Return mReportData

    End Function

    ''' <summary>
    ''' Creates the report.
    ''' </summary>
    ''' <returns></returns>
    Public Function CreateReport() As Integer

        ' Each CCYYMM is the year text followed by the month padded to two digits, so year 2024
        ' and month 3 give "2024" & "03", i.e. 202403; the padding keeps the numbers in calendar
        ' order.
        COCCYYMM = CLng(CStr(Year(mProcessControl.CloseMonthEndDate)) & Month(mProcessControl.CloseMonthEndDate).ToString.PadLeft(2, CChar("0")))

        IssuedCCYYMM = CLng(CStr(Year(mProcessControl.CurrentMonthEndDate)) & Month(mProcessControl.CurrentMonthEndDate).ToString.PadLeft(2, CChar("0")))

        DY30CCYYMM = CLng(CStr(Year(mProcessControl.PriorMonthEndDate)) & Month(mProcessControl.PriorMonthEndDate).ToString.PadLeft(2, CChar("0")))

        MonthEndCODate = CStr(mProcessControl.CloseMonthEndDate)

        ' determine selected month end date
        If mInvokedFrom = Common.InvokedFromTypeEnum.Online Then
            ' Online runs report on the close-out month: its first day is built as text and passed
            ' to GetMonthEndDate.
            MonthEndDate = CStr(Common.Utilities.GetMonthEndDate(CDate(Month(mProcessControl.CloseMonthEndDate) & "/01/" & Year(mProcessControl.CloseMonthEndDate))))
            CurrentCCYYMM = CInt(CStr(Year(mProcessControl.CurrentMonthEndDate)) & Month(mProcessControl.CurrentMonthEndDate).ToString.PadLeft(2, CChar("0")))
            FederalStartDate = CStr(mProcessControl.FederalCurrentYearStartDate)

            FederalStartCCYYMM = CStr(Year(mProcessControl.FederalCurrentYearStartDate)) & Month(mProcessControl.FederalCurrentYearStartDate).ToString.PadLeft(2, CChar("0"))

            FederalYearCCYY = CStr(Year(mProcessControl.FederalCurrentYearStopDate))
        Else
            ' Other runs read mSelectedYearMonth as CCYYMM text, with characters 0-3 as the year
            ' and 4-5 as the month.
            MonthEndDate = Common.Utilities.GetMonthEndDate(CDate(mSelectedYearMonth.Substring(0, 4) & "/1/" & mSelectedYearMonth.Substring(4, 2))).ToString
            CurrentCCYYMM = CInt(mSelectedYearMonth)
            ' Here the federal start comes from the shared utilities, keyed by the current month
            ' end's CCYYMM, instead of straight from process control as in the online branch.
            FederalStartDate = Common.Utilities.DetermineFedStartDate(CStr(mProcessControl.FederalCurrentYearStartDate), mProcessControl.CurrentMonthEndDateYYYYMM)
            FederalStartCCYYMM = Common.Utilities.DetermineFedStartCCYYMM(CStr(mProcessControl.FederalCurrentYearStartDate), mProcessControl.CurrentMonthEndDateYYYYMM)
            ' Online runs take this year from the federal stop date; this branch takes it from the
            ' start date.
            FederalYearCCYY = CStr(Year(mProcessControl.FederalCurrentYearStartDate))
        End If

        ' The insert runs only when a table name exists and a month end was derived; otherwise no
        ' table is created.
        If Len(mTempTable) > 0 And MonthEndDate <> "" Then

            InsertRecords(mTempTable)


        End If

    End Function

    ''' <summary>
    ''' Populates the CaseloadCount data for the specified report month.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function InsertRecords(ByVal sTempTable As String) As Integer

        ' Builds one SQL statement for all selected blocks and runs it with a single
        ' ExecuteNonQuery; SELECT ... INTO creates the table, so a table with that name must not
        ' already exist.
        Try

            Dim sSQL As String = String.Empty
            ' Only indexes 1-12 are filled and index 0 stays empty. Slot 1 is OctCnt, slot 4
            ' JanCnt and slot 12 SepCnt, matching the federal-year order of the twelve sums built
            ' below.
            Dim strMonths(12) As String
            Dim ii As Integer
            Dim iFedStartYear As Integer
            Dim iMonthEndMonth As Integer
            Dim sParticipationYear As String
            Dim sParticipationMonth As String
            Dim iGroupID As Integer
            Dim iLastGroupID As Integer
            Dim iMonthCount As Integer
            ' setup an array containing the 12 month names for use in the summary columns
            For ii = 1 To 3
                ' ii + 9 maps 1, 2 and 3 to months 10, 11 and 12, so the aliases become OctCnt,
                ' NovCnt and DecCnt.
                strMonths(ii) = MonthName(ii + 9, True) & "Cnt"
            Next ii
            For ii = 4 To 12
                ' ii - 3 maps 4 through 12 to months 1 through 9, giving JanCnt through SepCnt.
                strMonths(ii) = MonthName(ii - 3, True) & "Cnt"
            Next ii



            '  find out the by option and set the first and last group numbers for the by
            Select Case ReportBy
                Case Common.StateOfficeReportEnum.Agency
                    iLastGroupID = 1
                    iGroupID = 1
                Case Common.StateOfficeReportEnum.State
                    iLastGroupID = 2
                    iGroupID = 2
                Case Common.StateOfficeReportEnum.AllAgencies
                    iLastGroupID = 2
                    iGroupID = 1
            End Select

            ' loop through the group id's performing the appropriate insert for each
            For ii = iGroupID To iLastGroupID
                ' Each block after the first is joined with UNION ALL, so rows from both blocks
                ' are kept side by side in one result.
                If ii > iGroupID Then
                    sSQL = sSQL & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf
                End If
                sSQL = sSQL & "SELECT      "
                Select Case ii
                    Case 1
                        ' The agency block groups by the Agency row, so the id and name come from
                        ' A and are NULL when no Agency row joins.
                        sSQL = sSQL & "A.AgencyID," & vbCrLf
                        sSQL = sSQL & "            A.Name" & Space(62) & "AS AgencyName," & vbCrLf
                    Case 2
                        ' The state block wraps an inner per-agency query in derived table X and
                        ' sums it per priority across all agencies.
                        sSQL = sSQL & "X.AgencyID," & vbCrLf
                        sSQL = sSQL & "            X.AgencyName," & vbCrLf
                        sSQL = sSQL & "            X.Priority," & vbCrLf
                        sSQL = sSQL & "            SUM(X.EstCnt) AS EstCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.OctCnt) AS OctCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.NovCnt) AS NovCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.DecCnt) AS DecCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.JanCnt) AS JanCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.FebCnt) AS FebCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.MarCnt) AS MarCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.AprCnt) AS AprCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.MayCnt) AS MayCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.JunCnt) AS JunCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.JulCnt) AS JulCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.AugCnt) AS AugCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.SepCnt) AS SepCnt," & vbCrLf
                        sSQL = sSQL & "            SUM(X.AvgCnt) AS AvgCnt " & vbCrLf
                        ' INTO belongs to the first SELECT of a union. The outer state query
                        ' carries it only when it is the sole block; for AllAgencies the agency
                        ' block carries it instead.
                        If iGroupID = 2 Then
                            sSQL = sSQL & "INTO        " & sTempTable & vbCrLf
                        End If
                        sSQL = sSQL & "FROM" & vbCrLf
                        sSQL = sSQL & "(" & vbCrLf
                        ' The state block groups the inner rows by agency, priority and estimate. The
                        ' outer query then collapses them to one row per priority, with the fixed
                        ' AgencyID 'ZZZ' and a blank name.
                        sSQL = sSQL & "SELECT      'ZZZ'" & Space(64) & "AS AgencyID," & vbCrLf
                        sSQL = sSQL & "            ' '" & Space(65) & "AS AgencyName," & vbCrLf
                End Select
                sSQL = sSQL & "            C.Priority," & vbCrLf
                ' select case for est count
                sSQL = sSQL & "            CASE" & vbCrLf
                ' EstCnt is the agency's eligible estimate for the row's priority, or 0 when no
                ' eligibles row joins. It is also in GROUP BY, so each group has one value, and
                ' the state block's outer SUM adds these per-agency values.
                sSQL = sSQL & "                WHEN C.Priority = 1 THEN ISNULL(L.Priority1, 0)" & vbCrLf
                sSQL = sSQL & "                WHEN C.Priority = 2 THEN ISNULL(L.Priority2, 0)" & vbCrLf
                sSQL = sSQL & "                ELSE 0" & vbCrLf
                sSQL = sSQL & "            END" & Space(65) & "AS EstCnt," & vbCrLf

                ' establish sums for the columns of data on the report and loop through 12 months for every cccymm
                For iMonthCount = 1 To 12
                    ' If we are on month 1-3 then the year for the participationcym is the same as federalstartyear
                    If iMonthCount < 4 Then
                        ' Loop months 1-3 (Oct-Dec) fall in the federal start's calendar year: a
                        ' start year of 2023 gives 202310, 202311 and 202312.
                        iFedStartYear = Year(FederalStartDate)
                        sParticipationYear = iFedStartYear.ToString("D4")
                        iMonthEndMonth = iMonthCount + 9
                        sParticipationMonth = iMonthEndMonth.ToString("D2")
                    Else

                        ' Loop months 4-12 (Jan-Sep) fall in the next calendar year: with a 2023
                        ' start, loop month 4 gives 202401 for JanCnt.
                        iFedStartYear = Year(FederalStartDate) + 1
                        sParticipationYear = iFedStartYear.ToString("D4")
                        iMonthEndMonth = iMonthCount - 3
                        sParticipationMonth = iMonthEndMonth.ToString("D2")

                    End If
                    'Create the participationcym from the above settings
                    sSQL = sSQL & "            SUM((CASE WHEN " & _
                    "(C.ParticipationCYM = " & sParticipationYear & sParticipationMonth & ") THEN 1 ELSE 0 END))    AS " & _
                    strMonths(iMonthCount) & "," & vbCrLf

                Next

                ' An average is built only when the close-out month is not before the federal
                ' start; otherwise AvgCnt is a literal 0.
                If CInt(FederalStartCCYYMM) <= COCCYYMM Then
                    ' The divisor counts the months from the federal start through the close-out
                    ' month inclusive: a start of 202310 and a close-out of 202403 give DateDiff
                    ' 5, plus 1, so 6.
                    iMonthCount = CInt(DateDiff(DateInterval.Month, CDate(Microsoft.VisualBasic.Right(FederalStartCCYYMM, 2) & "/1/" & _
                    Microsoft.VisualBasic.Left(FederalStartCCYYMM, 4)), _
                    CDate(Microsoft.VisualBasic.Right(COCCYYMM.ToString, 2) & "/1/" & _
                    Microsoft.VisualBasic.Left(COCCYYMM.ToString, 4))) + 1)

                    ' The numerator counts rows up to the close-out month. The ".0" makes the
                    ' division decimal, so 45 / 6.0 gives 7.50 rather than the integer 7.
                    sSQL = sSQL & "            CAST(SUM((CASE WHEN (C.ParticipationCYM <= " & COCCYYMM.ToString("D6") & ") THEN 1 ELSE 0 END)) / " & iMonthCount.ToString & ".0 AS DECIMAL(10,2)) AS AvgCnt" & vbCrLf
                Else
                    sSQL = sSQL & "            0" & Space(67) & "AS AvgCnt" & vbCrLf
                End If

                If ii = 1 Then
                    ' In the agency block INTO comes after the select list, so this block creates
                    ' the table and, under AllAgencies, the state rows of the union land in it
                    ' too.
                    sSQL = sSQL & "INTO        " & sTempTable & vbCrLf
                End If
                sSQL = sSQL & "FROM        CaseloadCount           C" & vbCrLf
                ' LEFT JOINs keep caseload rows that have no Agency or eligibles match; those rows
                ' get a NULL name or an EstCnt of 0.
                sSQL = sSQL & "LEFT JOIN   Agency                  A  ON  C.AgencyID = A.AgencyID" & vbCrLf
                sSQL = sSQL & "LEFT JOIN   LocalAgencyEligibles    L  ON  C.AgencyID = L.AgencyID" & vbCrLf
                sSQL = sSQL & "                                       AND CASE" & vbCrLf
                ' The eligibles row is matched on fiscal year: CCYY for months 1-9 and CCYY + 1
                ' for months 10-12, so 202311 matches 2024 and 202305 matches 2023.
                sSQL = sSQL & "                                               WHEN (CAST(C.ParticipationCYM AS INT) % 100) < 10" & vbCrLf
                sSQL = sSQL & "                                               THEN  FLOOR(C.ParticipationCYM / 100)" & vbCrLf
                sSQL = sSQL & "                                               ELSE (FLOOR(C.ParticipationCYM / 100) + 1)" & vbCrLf
                sSQL = sSQL & "                                           END = L.FiscalYearID" & vbCrLf
                ' The bounds are spliced in as bare numbers. Rows from the federal start through
                ' CurrentCCYYMM are counted, so months after CurrentCCYYMM sum to 0.
                sSQL = sSQL & "WHERE       C.ParticipationCYM BETWEEN " & FederalStartCCYYMM & " AND " & CurrentCCYYMM & vbCrLf
                ' Only rows flagged as redeemed this month are counted, and only for priorities 1
                ' and 2.
                sSQL = sSQL & "AND         C.RdmdThisMonth     = 'Y'" & vbCrLf
                sSQL = sSQL & "AND         C.Priority         IN ('1', '2')" & vbCrLf
                ' restrict to the agency property so only the one agency's data is listed.
                If ReportBy = Common.StateOfficeReportEnum.Agency And Len(AgencyId) > 0 Then
                    ' Single quotes in the id are doubled, so the whole value stays inside one SQL
                    ' string literal.
                    sSQL = sSQL & "AND         A.AgencyID          = '" & Replace(AgencyId, "'", "''") & "'" & vbCrLf
                End If
                sSQL = sSQL & "GROUP BY    "
                ' Add group by for the insert into  select statement
                If ii = 1 Then
                    ' The agency block groups by id and name from Agency, so one row comes out per
                    ' agency and priority.
                    sSQL = sSQL & "A.AgencyID," & vbCrLf
                    sSQL = sSQL & "            A.Name," & vbCrLf & "            "
                Else
                    ' The inner state query groups by C.AgencyID, so each agency's estimate
                    ' appears once before the outer query sums it.
                    sSQL = sSQL & "C.AgencyID," & vbCrLf & "            "
                End If
                sSQL = sSQL & "C.Priority," & vbCrLf
                sSQL = sSQL & "            CASE" & vbCrLf
                sSQL = sSQL & "                WHEN C.Priority = 1 THEN ISNULL(L.Priority1, 0)" & vbCrLf
                sSQL = sSQL & "                WHEN C.Priority = 2 THEN ISNULL(L.Priority2, 0)" & vbCrLf
                sSQL = sSQL & "                ELSE 0" & vbCrLf
                sSQL = sSQL & "            END" & vbCrLf
                If ii = 2 Then
                    ' Closes derived table X and groups it by the constant 'ZZZ' id, blank name
                    ' and priority, giving one state row per priority.
                    sSQL = sSQL & ") X" & vbCrLf
                    sSQL = sSQL & "GROUP BY    X.AgencyID," & vbCrLf
                    sSQL = sSQL & "            X.AgencyName," & vbCrLf
                    sSQL = sSQL & "            X.Priority" & vbCrLf

                End If

                ' ORDER BY is added only to the last block, so it orders the whole union: by
                ' column 1 (AgencyID), then column 3 (Priority).
                If ii = iLastGroupID Then
                    sSQL = sSQL & "ORDER BY    1, 3" & vbCrLf
                End If
            Next ii
            ' execute the SQL insert
            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            Throw ex
        Finally
            ' The shared connection is closed only outside a transaction, because an open
            ' transaction needs the connection to stay open until it ends.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Private Function UpdateRecords(ByVal sTempTable As String) As Integer

        Try

            Dim sSQL As String

            ' loop through the group id's performing the appropriate update for each
            'Set the first and last group numbers for the by

            Dim iLastGroupID As Integer
            Dim iGroupID As Integer

            Select Case ReportBy
                Case Common.StateOfficeReportEnum.Agency
                    iLastGroupID = 1
                    iGroupID = 1
                Case Common.StateOfficeReportEnum.State
                    iLastGroupID = 2
                    iGroupID = 2
                Case Common.StateOfficeReportEnum.AllAgencies
                    iLastGroupID = 2
                    iGroupID = 1

            End Select

            For ii As Integer = iGroupID To iLastGroupID

                Select Case ii

                    Case 1


                        sSQL = "UPDATE " & sTempTable & vbCrLf
                        sSQL = sSQL & "SET EstCnt = ISNULL(L.Priority1,0)" & vbCrLf
                        sSQL = sSQL & "FROM " & sTempTable & " R " & vbCrLf
                        sSQL = sSQL & "LEFT JOIN LocalAgencyEligibles L " & vbCrLf
                        sSQL = sSQL & "  ON R.AgencyID = L.AgencyID AND " & _
                        "L.FiscalYearID = '" & FederalYearCCYY & "' " & vbCrLf
                        sSQL = sSQL & "WHERE R.Priority = '1'" & vbCrLf

                        DBHelper.ExecuteNonQuery(sSQL)

                        sSQL = "UPDATE " & sTempTable & vbCrLf
                        sSQL = sSQL & "SET EstCnt = ISNULL(L.Priority2,0)" & vbCrLf
                        sSQL = sSQL & "FROM " & sTempTable & " R " & vbCrLf
                        sSQL = sSQL & "LEFT JOIN LocalAgencyEligibles L " & vbCrLf
                        sSQL = sSQL & "  ON R.AgencyID = L.AgencyID AND " & _
                            "L.FiscalYearID = '" & FederalYearCCYY & "' " & vbCrLf
                        sSQL = sSQL & "WHERE R.Priority = '2'" & vbCrLf

                        DBHelper.ExecuteNonQuery(sSQL)

                    Case 2  ' State
                        'set the sum to be shown for the totals in the Est in column.
                        sSQL = "UPDATE " & sTempTable & vbCrLf
                        sSQL = sSQL & "SET EstCnt = (SELECT SUM(ISNULL(L.Priority1,0))" & vbCrLf
                        sSQL = sSQL & "FROM AGENCY A" & vbCrLf
                        sSQL = sSQL & "LEFT JOIN LocalAgencyEligibles L ON L.AGENCYID = A.AGENCYID AND L.FiscalYearID = '" & FederalYearCCYY & "')" & vbCrLf
                        sSQL = sSQL & "where " & sTempTable & ".AGENCYID = 'ZZZ'" & vbCrLf
                        sSQL = sSQL & " and " & sTempTable & ".PRIORITY = '1'" & vbCrLf
                        DBHelper.ExecuteNonQuery(sSQL)

                        sSQL = "UPDATE " & sTempTable & vbCrLf
                        sSQL = sSQL & "SET EstCnt = (SELECT SUM(ISNULL(L.Priority2,0))" & vbCrLf
                        sSQL = sSQL & "FROM AGENCY A" & vbCrLf
                        sSQL = sSQL & "LEFT JOIN LocalAgencyEligibles L ON L.AGENCYID = A.AGENCYID AND L.FiscalYearID = '" & FederalYearCCYY & "')" & vbCrLf
                        sSQL = sSQL & "where " & sTempTable & ".AGENCYID = 'ZZZ'" & vbCrLf
                        sSQL = sSQL & " and " & sTempTable & ".PRIORITY = '2'" & vbCrLf


                        ' execute the SQL update
                        DBHelper.ExecuteNonQuery(sSQL)

                End Select

            Next ii


        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Populates the ReportParameter objects for this class.
    ''' </summary>
    ''' <returns></returns>
    Private Function CreateReportParameters() As Reporting.ReportParameter()

        Dim rptParam As New Wic.Reporting.ReportParameter
        ' 28 slots: 0-2 hold fixed values, 3-26 hold an HD1 and HD2 pair for each of twelve
        ' months, and 27 holds the user name.
        Dim rptParams As Wic.Reporting.ReportParameter() = Array.CreateInstance(rptParam.GetType, 28)
        Dim ll As Integer
        Dim iMonth As Integer
        Dim sDate As String

        rptParams(0) = New Reporting.ReportParameter
        rptParams(0).Name = "RPTHEADING"
        rptParams(0).Value = mReportHeading

        rptParams(1) = New Reporting.ReportParameter
        rptParams(1).Name = "REPORTPERIOD"
        ' The period text uses mMonthEndDate, not the MonthEndDate field set in CreateReport.
        rptParams(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)

        rptParams(2) = New Reporting.ReportParameter
        rptParams(2).Name = "ENDOFLISTING"
        rptParams(2).Value = "Y"
        ll = 2

        ' Months run in calendar order, January to December, each adding two parameters, so ll
        ' ends at 26.
        For iMonth = 1 To 12
            ll = ll + 1
            rptParams(ll) = New Reporting.ReportParameter
            rptParams(ll).Name = UCase(MonthName(iMonth, True)) & "HD1"
            ' HD1 is the month abbreviation plus a two-digit year: Oct-Dec use the start year's
            ' last two digits, other months that plus one. With FederalStartCCYYMM 202310, OCT
            ' gives "OCT 23" and JAN gives "JAN 24".
            rptParams(ll).Value = UCase(MonthName(iMonth, True)) & " " & (IIf(iMonth > 9, Mid(FederalStartCCYYMM, 3, 2), Mid(FederalStartCCYYMM, 3, 2) + 1)).ToString.PadLeft(2, CChar("0"))
            ll = ll + 1
            rptParams(ll) = New Reporting.ReportParameter
            rptParams(ll).Name = UCase(MonthName(iMonth, True)) & "HD2"
            ' sDate is the CCYYMM of the heading month within the federal year, e.g. 202401 for
            ' January when the start is 202310.
            sDate = (IIf(iMonth > 9, Left(FederalStartCCYYMM, 4), Left(FederalStartCCYYMM, 4) + 1) & (CStr(iMonth).PadLeft(2, CChar("0"))))
            ' Months after CurrentCCYYMM get a blank marker.
            If sDate <= CurrentCCYYMM Then
                ' Months at or before the close-out month read C/O. Of the rest, the prior month
                ' reads 30DY, the current month reads ISSD and any other month is blank; with
                ' close-out 202403, prior 202404 and current 202405 those three months read C/O,
                ' 30DY and ISSD.
                rptParams(ll).Value = IIf(sDate <= COCCYYMM, "C/O", (IIf(sDate = DY30CCYYMM, "30DY", IIf(sDate = IssuedCCYYMM, "ISSD", ""))))
            Else
                rptParams(ll).Value = ""
            End If

        Next

        'display the user name
        rptParams(27) = New Reporting.ReportParameter
        rptParams(27).Name = USERNAME
        rptParams(27).Value = mStaffMember

        Return rptParams

    End Function

    ''' <summary>
    ''' Populates the Dataset for this report class.
    ''' </summary>
    ''' <returns></returns>
    Private Function GetDataset() As DataSet

        Try

            ' Reads back every row the insert wrote, with the aliases used in the SQL as column
            ' names.
            Dim ds As DataSet = DBHelper.ExecuteDataSet("select * from " & mTempTable)

            ds.Tables(0).TableName = "RedeemedPartHiRiskPriGoal_ttx"

            Dim dataSetReport As New DataSet
            ' A new table with fixed names, types and lengths is filled instead of returning the
            ' query's table, so the report always receives the same schema.
            Dim dataTableReportDetail As New DataTable
            dataTableReportDetail.TableName = "RedeemedPartHiRiskPriGoal_ttx"

            'chrIS122    char  3   AGENCYID
            'chrIS122    char  50  AGENCYNAME  
            'chrIS036    char  1   Priority
            'CASE          EstCnt  int 
            'CASE          OCTCnt  int 
            'CASE          NOVCnt  int 
            'CASE          DECCnt  int 
            'CASE          JANCnt  int 
            'CASE          FEBCnt  int 
            'CASE          MARCnt  int 
            'CASE          APRCnt  int 
            'CASE          MAYCnt  int 
            'CASE          JUNCnt  int 
            'CASE          JULCnt  int 
            'CASE          AUGCnt  int 
            'CASE          SEPCnt  int 
            'CASE          AvgCnt  decimal 
            Dim dataColumnCol As DataColumn
            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "AgencyId"
            dataColumnCol.DataType = GetType(String)
            ' MaxLength is enforced when a value is assigned; an id, name or priority longer than
            ' 3, 50 or 1 characters makes the row copy throw.
            dataColumnCol.MaxLength = 3
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "AgencyName"
            dataColumnCol.DataType = GetType(String)
            dataColumnCol.MaxLength = 50
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "Priority"
            dataColumnCol.DataType = GetType(String)
            dataColumnCol.MaxLength = 1
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "EstCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)


            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "OctCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "NovCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "DecCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "JanCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "FebCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "MarCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "AprCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "MayCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "JunCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "JulCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "AugCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "SepCnt"
            dataColumnCol.DataType = GetType(Integer)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            dataColumnCol = New DataColumn
            dataColumnCol.ColumnName = "AvgCnt"
            ' Decimal matches the DECIMAL(10,2) average; the literal 0 used when close-out
            ' precedes the federal start is converted on assignment.
            dataColumnCol.DataType = GetType(Decimal)
            dataTableReportDetail.Columns.Add(dataColumnCol)

            '  Loop for all the table data
            '  define a rows in datatable
            Dim drData As DataRow
            Dim drNewRow As DataRow

            For Each drData In ds.Tables(0).Rows

                drNewRow = dataTableReportDetail.NewRow
                ' The loop runs over the source's column count but reads and writes by the target
                ' column name at each index. The source must therefore contain all 17 of these
                ' names, and a missing one throws.
                For addrow As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    drNewRow.Item(dataTableReportDetail.Columns(addrow).ColumnName) = _
                    drData(dataTableReportDetail.Columns(addrow).ColumnName)
                Next
                dataTableReportDetail.Rows.Add(drNewRow)

            Next

            dataSetReport.Tables.Add(dataTableReportDetail)

            Return dataSetReport

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
#End Region

End Class
