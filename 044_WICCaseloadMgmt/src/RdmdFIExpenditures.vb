' Builds the data and parameters for a federal-year report of redeemed FI dollars and FI counts
' per month, by agency, state-wide, or both. GetReportData first resolves the report month and the
' federal-year start. InsertRecords then runs one SELECT INTO that pivots CaseloadCount rows into
' a uniquely named dbo table, CreateReportParameters builds the month headings and status labels,
' and GetDataSet copies the table into a typed DataSet. Both results are stored in mReportData,
' and GetReportData's Finally drops the table. Each method closes the shared DBHelper connection
' when no transaction is open, so the work table has to be a named table that outlives the
' connection.
Imports WIC.Reporting
Imports WIC.Common

Public Class RdmdFIExpenditures
    Inherits CaseLoadReportBase
    Private Const msMOD_NAME As String = "RPTRedeemedFIExpnds"
    ''' <summary>
    ''' File name that GetDataSet assigns to mReportData.ReportName.
    ''' </summary>
    Private Const msREPORT_NAME As String = "RedeemedFIExpenditure.rpt"

    Private Const msQRY_REDEEMED_FIEXPND As String = "QRY_REDEEMED_FIEXPND"
    Private Const msQRY_PROCESS_CONTROL As String = "QRY_PROCESS_CONTROL"

    ''' <summary>
    ''' Pass numbers for the iYr loop in InsertRecords: pass 1 emits the per-agency SELECT and pass
    ''' 2 the single state-wide row. The loop counts up from iFrom, so when both run the agency rows
    ''' come first in the UNION ALL.
    ''' </summary>
    Public Const giRPT_BY_AGENCY As Integer = 1
    Public Const giRPT_BY_STATE As Integer = 2
    Public Const giRPT_BY_ALL As Integer = 3

    Private msSelectedCCYYMM As String
    ''' <summary>
    ''' Name of this run's work table, including the "dbo." prefix. GetDataSet selects from it and
    ''' GetReportData's Finally drops it.
    ''' </summary>
    Private msTempTable As String
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String
    Private msMonthEndDate As String
    Private msCurr_CCYYMM As String
    ''' <summary>
    ''' Start of the federal year as a date string. InsertRecords derives every month key from it
    ''' with DateAdd, and CreateReportParameters uses msFedStart_CCYYMM for the same year.
    ''' </summary>
    Private msFedStartDate As String
    Private msFedStart_CCYYMM As String

    ''' <summary>
    ''' Numeric forms of the process control's close-out, current and prior month-end months,
    ''' refreshed at the start of every GetReportData call.
    ''' </summary>
    Private mlCO_CCYYMM As Long
    Private mlISSD_CCYYMM As Long
    Private ml30DY_CCYYMM As Long
    Private mbInvokedByMonthEnd As Boolean

    Private msAgency As String
    Private msReportBy As String
    Private msReportType As String

    ''' <summary>
    ''' Agency filter. InsertRecords quotes it into the SQL only when ReportBy is Agency.
    ''' </summary>
    Private mSelectedAgencyId As String
    Private msMonthEndCODate As String


    ''' <summary>
    ''' A single instance per object. Every GetReportData call fills this same object and returns
    ''' it.
    ''' </summary>
    Private mReportData As New ReportData

    Public Property SelectedAgencyId() As String
        Get
            Return (mSelectedAgencyId)
        End Get
        Set(ByVal value As String)
            mSelectedAgencyId = value
        End Set
    End Property


    ''' <summary>
    ''' Runs the whole report: it resolves dates, fills a fresh work table, attaches parameters and
    ''' data to mReportData, and always drops the table on the way out. If msMonthEndDate comes out
    ''' empty, nothing is loaded and mReportData is returned unchanged.
    ''' </summary>
    Public Function GetReportData() As WIC.Reporting.ReportData
        Dim iNumberOfRec As Integer
        Dim sTempTable As String

        Try
            PopulateDateValues()

            ' CLng turns the CCYYMM strings into numbers, for example "202401" becomes 202401. A
            ' non-numeric value throws here, before any table name is set.
            mlCO_CCYYMM = CLng(mProcessControl.CloseMonthEndDateYYYYMM)
            mlISSD_CCYYMM = CLng(mProcessControl.CurrentMonthEndDateYYYYMM)
            ml30DY_CCYYMM = CLng(mProcessControl.PriorMonthEndDateYYYYMM)

            msMonthEndCODate = CStr(mProcessControl.CloseMonthEndDate)

            ' A month-end run takes the current month and federal start straight from process
            ' control. Any other run uses the user's selected year-month and asks Utilities for
            ' the federal start that goes with that month.
            If (mInvokedFrom = InvokedFromTypeEnum.MonthEnd) Then
                msMonthEndDate = CStr(mMonthEndDate)
                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = CStr(mProcessControl.FederalCurrentYearStartDate)
                msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
            Else
                msMonthEndDate = CStr(mMonthEndDate)
                msCurr_CCYYMM = mSelectedYearMonth
                msFedStartDate = WIC.Common.Utilities.DetermineFedStartDate(CStr(mProcessControl.FederalCurrentYearStartDate), mSelectedYearMonth)
                msFedStart_CCYYMM = WIC.Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
            End If

            ' Each run fills its own table, so runs at the same time do not share one.
            sTempTable = "dbo.Case016_" & Guid.NewGuid().ToString("N")
            ' Format "N" gives 32 hex digits with no hyphens, so the name needs no brackets in
            ' SQL. It is stored in the field so that GetDataSet and the Finally below see the same
            ' table.
            msTempTable = sTempTable

            ' When the month-end date is empty, the whole load is skipped and the caller gets
            ' mReportData without new parameters or data.
            If (Len(sTempTable) > 0 And msMonthEndDate <> "") Then
                ' Order matters here. The table must exist before GetDataSet reads it, and it is
                ' dropped only after the rows are copied out, below, also when a step throws.
                iNumberOfRec = InsertRecords(sTempTable)
                mReportData.SetReportParameters(CreateReportParameters)
                mReportData.SetReportData(GetDataSet)
            End If

            Return mReportData

        Catch ex As Exception
            Throw ex
        Finally
            ' DropTable receives the bare name, with "dbo." stripped and trimmed. Because this is
            ' in the Finally, the table is removed both after a normal load and after any step
            ' throws.
            If msTempTable <> "" Then DropTable(Trim(Replace(msTempTable, "dbo.", "")))
            ' The connection is closed only outside a transaction, so a caller's open transaction
            ' keeps its connection.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds one SQL statement and runs it with a single ExecuteNonQuery. The statement creates
    ''' sTempTable holding AgencyId, AgencyName and 84 month columns, which are seven measures times
    ''' twelve federal-year months. Column names must match those GetDataSet copies.
    ''' </summary>
    Private Function InsertRecords(ByVal sTempTable As String) As Integer

        Dim asMonth() As String
        Dim sSql As String
        Dim sFedYrMo As String
        Dim sFedYrStart As String
        Dim sMonthEndMo As String

        Dim iMo As Integer
        Dim iYear As Integer
        Dim iYr As Integer
        Dim ctr As Integer
        Dim sQuarter As String
        Dim iFrom As Integer
        Dim iTo As Integer

        Try
            sSql = String.Empty

            ' Slots 1 to 12 hold the column prefix for the nth month of the federal year. Slot 0
            ' is never filled.
            ReDim asMonth(12)

            ' Slots 1–3 get Oct, Nov, Dec and slots 4–12 get Jan to Sep. MonthName follows the
            ' current culture, while GetDataSet looks columns up by English names such as
            ' "OctDol", so the two must agree.
            For iMo = 1 To 3
                asMonth(iMo) = MonthName(iMo + 9, True)
            Next

            For iMo = 4 To 12
                asMonth(iMo) = MonthName(iMo - 3, True)
            Next

            ' Agency runs pass 1 only, State runs pass 2 only, and Both runs 1 then 2. Any other
            ' value leaves iFrom and iTo at 0, so one pass runs with neither agency column nor
            ' GROUP BY.
            Select Case ReportBy
                Case StateOfficeReportEnum.Agency
                    iFrom = giRPT_BY_AGENCY
                    iTo = giRPT_BY_AGENCY
                Case StateOfficeReportEnum.State
                    iFrom = giRPT_BY_STATE
                    iTo = giRPT_BY_STATE
                Case StateOfficeReportEnum.Both
                    iFrom = giRPT_BY_AGENCY
                    iTo = giRPT_BY_STATE
            End Select

            ' Every pass adds one SELECT to the same string. The first opens the statement and
            ' later ones join with UNION ALL, so a single statement returns all rows.
            For iYr = iFrom To iTo
                If iYr = iFrom Then
                    sSql = "  SELECT " & vbCrLf
                Else
                    sSql = sSql & "UNION ALL SELECT" & vbCrLf
                End If

                Select Case iYr
                    Case giRPT_BY_AGENCY
                        sSql = sSql & "A.AgencyID, A.Name AS AgencyName," & vbCrLf
                    Case giRPT_BY_STATE
                        ' The state pass has no GROUP BY and no agency filter, so it sums every
                        ' agency in range into one row tagged 'ZZZ' with a one-space name.
                        sSql = sSql & "'ZZZ'AS AgencyId, '" & Space(1) & "' AS AgencyName," & vbCrLf
                End Select

                ctr = 1

                ' Dollars redeemed in each single month, rounded to 2 places. The nth column gets
                ' the nth month after msFedStartDate, while its name comes from asMonth, so the
                ' labels match calendar months when that date falls in October.
                Do While ctr <= 12
                    ' The year steps up by one after the third column. For a start of 10/01/2023:
                    ' ctr 1 gives '202310', ctr 3 gives '202312', ctr 4 gives '202401', and ctr 12
                    ' gives '202409'.
                    iYear = IIf(ctr > 3, 1, 0)
                    sFedYrMo = CStr(Month(DateAdd("m", CDbl(ctr - 1), msFedStartDate)))
                    sFedYrMo = sFedYrMo.PadLeft(2, "0")

                    ' The key is the year followed by the zero-padded month and is compared as a
                    ' string with ParticipationCYM. Without PadLeft, January would read '20241'
                    ' and match nothing.
                    sSql = sSql & "ROUND(SUM((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", CDbl(iYear), msFedStartDate)) & CStr(sFedYrMo) & "')" & vbCrLf
                    sSql = sSql & "            THEN ISNULL(C.SumFIRedeemed,0)" & vbCrLf
                    sSql = sSql & "            ELSE 0 " & vbCrLf
                    sSql = sSql & "     END)),2 " & vbCrLf
                    sSql = sSql & ") AS " & asMonth(ctr) & "Dol," & vbCrLf

                    ctr = ctr + 1
                Loop

                'totals Dollars divided by 1000
                ctr = 1
                ' Year-to-date dollars in thousands. Each column sums from the federal start month
                ' through its own month. With a 10/2023 start, JanDolT covers '202310' to
                ' '202401', and 1,234,567 redeemed becomes 1234.57.
                Do While ctr <= 12
                    iYear = IIf(ctr > 3, 1, 0)

                    sFedYrStart = CStr(Month(CDate(msFedStartDate)))
                    sFedYrStart = sFedYrStart.PadLeft(2, "0")

                    sFedYrMo = CStr(Month(DateAdd("m", CDbl(ctr - 1), msFedStartDate)))
                    sFedYrMo = sFedYrMo.PadLeft(2, "0")

                    ' BETWEEN on these strings orders correctly only because both ends are always
                    ' six characters: four year digits and two month digits.
                    sSql = sSql & "ROUND(SUM((CASE WHEN (C.ParticipationCYM BETWEEN '" & Year(CDate(msFedStartDate)) & CStr(sFedYrStart) & "' "
                    sSql = sSql & "AND '" & Year(DateAdd("yyyy", CDbl(iYear), msFedStartDate)) & CStr(sFedYrMo) & "')"
                    sSql = sSql & "            THEN ISNULL(C.SumFIRedeemed,0) / 1000" & vbCrLf
                    sSql = sSql & "            ELSE 0 " & vbCrLf
                    sSql = sSql & "     END)),2 " & vbCrLf
                    sSql = sSql & ") AS " & asMonth(ctr) & "DolT," & vbCrLf

                    ctr = ctr + 1
                Loop

                ' Count of FIs redeemed in each single month, named <Mon>Cnt.
                ctr = 1
                Do While ctr <= 12
                    iYear = IIf(ctr > 3, 1, 0)
                    sFedYrMo = CStr(Month(DateAdd("m", CDbl(ctr - 1), msFedStartDate)))
                    sFedYrMo = sFedYrMo.PadLeft(2, "0")

                    sSql = sSql & "SUM((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", CDbl(iYear), msFedStartDate)) & CStr(sFedYrMo) & "')" & vbCrLf
                    sSql = sSql & "            THEN ISNULL(C.CountFIRedeemed,0)" & vbCrLf
                    sSql = sSql & "            ELSE 0 " & vbCrLf
                    sSql = sSql & "     END)) " & vbCrLf
                    sSql = sSql & "AS " & asMonth(ctr) & "Cnt," & vbCrLf

                    ctr = ctr + 1
                Loop

                ' Monthly sum of CountFIIssued, named <Mon>Tot.
                ctr = 1
                Do While ctr <= 12
                    iYear = IIf(ctr > 3, 1, 0)
                    sFedYrMo = CStr(Month(DateAdd("m", CDbl(ctr - 1), msFedStartDate)))
                    sFedYrMo = sFedYrMo.PadLeft(2, "0")

                    sSql = sSql & "SUM((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", CDbl(iYear), msFedStartDate)) & CStr(sFedYrMo) & "')" & vbCrLf
                    sSql = sSql & "            THEN ISNULL(C.CountFIIssued,0)" & vbCrLf
                    sSql = sSql & "            ELSE 0 " & vbCrLf
                    sSql = sSql & "     END)) " & vbCrLf
                    sSql = sSql & "AS " & asMonth(ctr) & "Tot," & vbCrLf

                    ctr = ctr + 1
                Loop

                ' This block sums the same CountFIIssued column as the Tot block, so <Mon>ISS and
                ' <Mon>Tot hold equal values.
                ctr = 1
                Do While ctr <= 12
                    iYear = IIf(ctr > 3, 1, 0)
                    sFedYrMo = CStr(Month(DateAdd("m", CDbl(ctr - 1), msFedStartDate)))
                    sFedYrMo = sFedYrMo.PadLeft(2, "0")

                    sSql = sSql & "SUM((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", CDbl(iYear), msFedStartDate)) & CStr(sFedYrMo) & "')" & vbCrLf
                    sSql = sSql & "            THEN ISNULL(C.CountFIIssued,0)" & vbCrLf
                    sSql = sSql & "            ELSE 0 " & vbCrLf
                    sSql = sSql & "     END)) " & vbCrLf
                    sSql = sSql & "AS " & asMonth(ctr) & "ISS," & vbCrLf

                    ctr = ctr + 1
                Loop

                ' Monthly sum of CountFIVoided, named <Mon>Void.
                ctr = 1
                Do While ctr <= 12
                    iYear = IIf(ctr > 3, 1, 0)
                    sFedYrMo = CStr(Month(DateAdd("m", CDbl(ctr - 1), msFedStartDate)))
                    sFedYrMo = sFedYrMo.PadLeft(2, "0")

                    sSql = sSql & "SUM((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", CDbl(iYear), msFedStartDate)) & CStr(sFedYrMo) & "')" & vbCrLf
                    sSql = sSql & "            THEN ISNULL(C.CountFIVoided,0)" & vbCrLf
                    sSql = sSql & "            ELSE 0 " & vbCrLf
                    sSql = sSql & "     END)) " & vbCrLf
                    sSql = sSql & "AS " & asMonth(ctr) & "Void," & vbCrLf

                    ctr = ctr + 1
                Loop

                ' Monthly sum of CountFIUnredeemedNotVoided. This block has to stay last in the
                ' select list.
                ctr = 1
                Do While ctr <= 12
                    iYear = IIf(ctr > 3, 1, 0)
                    sFedYrMo = CStr(Month(DateAdd("m", CDbl(ctr - 1), msFedStartDate)))
                    sFedYrMo = sFedYrMo.PadLeft(2, "0")

                    sSql = sSql & "SUM((CASE WHEN (C.ParticipationCYM = '" & Year(DateAdd("yyyy", CDbl(iYear), msFedStartDate)) & CStr(sFedYrMo) & "')" & vbCrLf
                    sSql = sSql & "            THEN ISNULL(C.CountFIUnredeemedNotVoided,0)" & vbCrLf
                    sSql = sSql & "            ELSE 0 " & vbCrLf
                    sSql = sSql & "     END)) " & vbCrLf

                    ' Only the twelfth column drops the trailing comma, because INTO or FROM
                    ' follows right after it.
                    sSql = sSql & "AS " & asMonth(ctr) & "UnRdm" & IIf(ctr = 12, " ", ",") & vbCrLf
                    ctr = ctr + 1
                Loop

                ' INTO goes only on the first SELECT. SQL Server then creates the table from the
                ' whole UNION ALL result, and its column names come from that first SELECT.
                If iYr = iFrom Then
                    sSql = sSql & "INTO " & sTempTable & " FROM " & vbCrLf
                Else
                    sSql = sSql & " FROM " & vbCrLf
                End If

                sSql = sSql & "Agency A" & vbCrLf
                ' Replace("C.", ".", "") evaluates to "C", which is the alias used throughout the
                ' statement.
                sSql = sSql & " LEFT OUTER JOIN CaseloadCount " & Replace("C.", ".", "") & " ON " & vbCrLf
                sSql = sSql & "A.AgencyID = C.AgencyID" & vbCrLf

                sFedYrStart = CStr(Month(CDate(msFedStartDate)))
                sFedYrStart = sFedYrStart.PadLeft(2, "0")

                sMonthEndMo = CStr(Month(CDate(msMonthEndDate)))
                sMonthEndMo = sMonthEndMo.PadLeft(2, "0")

                ' The range runs from the federal start month through the report month. Later
                ' months of the year have no rows, so their columns come out 0. These tests on C
                ' also drop agencies with no CaseloadCount rows in range, because a null
                ' ParticipationCYM fails both comparisons.
                sSql = sSql & "WHERE" & vbCrLf
                sSql = sSql & "C.ParticipationCYM" & " >= '" & CStr(Year(CDate(msFedStartDate))) & CStr(sFedYrStart) & "'" & vbCrLf
                sSql = sSql & "AND C.ParticipationCYM" & " <= '" & CStr(Year(CDate(msMonthEndDate))) & CStr(sMonthEndMo) & "'" & vbCrLf

                ' Only Agency mode filters by agency, and single quotes in the id are doubled.
                ' Both mode adds no filter, so it lists every agency plus the state row.
                If ReportBy = StateOfficeReportEnum.Agency Then
                    sSql = sSql & "AND C.AgencyID = '" & Replace(mSelectedAgencyId, "'", "''") & "'" & vbCrLf
                End If

                ' Only the agency pass groups, giving one row per agency. The ungrouped state pass
                ' always yields exactly one row, and when nothing matches its sums are NULL rather
                ' than 0.
                If (iYr = giRPT_BY_AGENCY) Then
                    sSql = sSql & "GROUP BY" & vbCrLf
                    sSql = sSql & "A.AgencyID," & vbCrLf
                    sSql = sSql & "A.Name" & vbCrLf
                End If
            Next

            ' The whole statement is a single batch, so the table either gets created with all
            ' passes or the call throws.
            DBHelper.ExecuteNonQuery(sSql)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Twenty-eight slots, indexes 0 to 27: four fixed parameters plus an HD1 and an HD2 for each
    ''' of the twelve calendar months.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()
        Dim prams(27) As ReportParameter
        Dim ctr, marker, i As Integer

        prams(0) = New ReportParameter
        prams(0).Name = "RPTHEADING"
        prams(0).Value = mReportHeading

        prams(1) = New ReportParameter
        prams(1).Name = "REPORTPERIOD"
        ' REPORTPERIOD spells out the month, for example mMonthEndDate 03/31/2024 gives "Month of
        ' March 2024".
        prams(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)

        prams(2) = New ReportParameter
        prams(2).Name = "ENDOFLISTING"
        prams(2).Value = "Y"

        prams(3) = New ReportParameter
        prams(3).Name = "USERNAME"
        ' A missing staff member is stored back into the field as "", so USERNAME is never
        ' Nothing.
        If mStaffMember Is Nothing Then
            mStaffMember = ""
        End If
        prams(3).Value = mStaffMember

        marker = 4
        Dim sFedYYMM As String
        Dim sFedYr As String
        ' This loop walks calendar months, January first. Each month's federal year is recomputed,
        ' because October to December belong to the start year and January to September to the
        ' next.
        For ctr = 1 To 12
            prams(marker) = New ReportParameter
            prams(marker).Name = UCase(MonthName(ctr, True)) & "HD1"
            ' With msFedStart_CCYYMM "202310", OCT gives "23" and JAN gives "24". Mid returns
            ' "23", and adding 1 makes it numeric 24.
            sFedYr = IIf(ctr > 9, Mid(msFedStart_CCYYMM, 3, 2), CDbl(Mid(msFedStart_CCYYMM, 3, 2) + 1)).ToString
            sFedYr = sFedYr.PadLeft(2, "0")
            prams(marker).Value = UCase(MonthName(ctr, True)) & " " & sFedYr

            marker = marker + 1
            prams(marker) = New ReportParameter
            prams(marker).Name = UCase(MonthName(ctr, True)) & "HD2"

            ' The same year rule with the full four digits plus the padded month: "202310" for
            ' October, "202401" for January.
            sFedYYMM = IIf(ctr > 9, Left(msFedStart_CCYYMM, 4), CDbl(Left(msFedStart_CCYYMM, 4) + 1)) & CStr(ctr).PadLeft(2, "0")

            ' Months later than msCurr_CCYYMM get an empty label. Only months up to the current
            ' one are tested further.
            If CDbl(sFedYYMM) <= CLng(msCurr_CCYYMM) Then
                ' Tests run in this order: at or before close-out gives "C/O", then equal to the
                ' prior month gives "30DY", then equal to the current issue month gives "ISSD".
                ' With close-out 202401, prior 202402, issue 202403 and current 202403, Oct to Jan
                ' read C/O, Feb 30DY, Mar ISSD, and Apr onward are blank. IIf evaluates every
                ' argument, so all three month values must convert to numbers.
                prams(marker).Value = IIf(CInt(sFedYYMM) <= CDbl(mCloseOutMothCCYYMM), "C/O", _
                                IIf(CInt(sFedYYMM) = CDbl(mPriorMonth30DayCCYYMM), "30DY", _
                                    IIf(CInt(sFedYYMM) = CDbl(mCurrentIssueMonthCCYYMM), "ISSD", "")))
            Else
                prams(marker).Value = ""
            End If
            marker = marker + 1
        Next

        Return prams

    End Function

    ''' <summary>
    ''' Reads the table InsertRecords built and copies it into a freshly typed table. This fixes the
    ''' column types and lengths the report sees, and the new DataSet is what gets returned.
    ''' </summary>
    Private Function GetDataSet() As DataSet
        Dim dsData As DataSet
        Dim dc As DataColumn
        Dim dr As DataRow
        Dim rNewData As DataSet
        Dim e As DataRow
        Dim tblNewData As DataTable
        Dim ctr As Integer

        Try
            ' Reads the table that InsertRecords created.
            dsData = DBHelper.ExecuteDataSet("SELECT * FROM " & msTempTable)
            dsData.Tables(0).TableName = "RedeemedFIExpenditure_ttx"
            ' The report file name is set here, so mReportData only names its report after a
            ' successful read of the work table.
            mReportData.ReportName = msREPORT_NAME

            rNewData = New DataSet
            tblNewData = New DataTable
            tblNewData.TableName = "RedeemedFIExpenditure_ttx"

            ' The schema holds two text columns, 24 Decimal dollar columns and 60 Int32 count
            ' columns: 86 in all, the same count InsertRecords produces.
            dc = New DataColumn
            dc.ColumnName = "AgencyId"
            dc.DataType = System.Type.GetType("System.String")
            ' Values longer than MaxLength are rejected when assigned to the row. The state row's
            ' 'ZZZ' fits in 3 characters.
            dc.MaxLength = 3
            tblNewData.Columns.Add(dc)


            dc = New DataColumn
            dc.ColumnName = "AgencyName"
            dc.DataType = System.Type.GetType("System.String")
            dc.MaxLength = 50
            tblNewData.Columns.Add(dc)

            ' The dollar columns are Decimal, so the values rounded by ROUND in SQL copy over
            ' without floating-point error.
            dc = New DataColumn
            dc.ColumnName = "OctDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "NovDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DecDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JanDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "FebDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)


            dc = New DataColumn
            dc.ColumnName = "MarDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AprDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MayDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JunDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JulDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AugDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "SepDol"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            'Currency divided by 1000
            dc = New DataColumn
            dc.ColumnName = "OctDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "NovDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DecDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JanDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "FebDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MarDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AprDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MayDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JunDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JulDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AugDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "SepDolT"
            dc.DataType = System.Type.GetType("System.Decimal")
            tblNewData.Columns.Add(dc)

            'Count
            dc = New DataColumn
            ' Count columns are Int32, and each copied SQL SUM is converted to that type on
            ' assignment.
            dc.ColumnName = "OctCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "NovCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DecCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JanCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "FebCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MarCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AprCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MayCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JunCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JulCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AugCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "SepCnt"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "OctTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "NovTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DecTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JanTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "FebTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MarTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AprTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MayTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JunTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JulTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AugTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "SepTot"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "OctISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "NovISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DecISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JanISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "FebISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MarISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AprISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MayISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JunISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JulISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AugISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "SepISS"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "OctVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "NovVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DecVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JanVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "FebVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MarVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AprVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MayVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JunVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JulVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AugVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "SepVoid"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "OctUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "NovUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "DecUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JanUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "FebUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MarUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AprUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "MayUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JunUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "JulUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "AugUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)


            dc = New DataColumn
            dc.ColumnName = "SepUnRdm"
            dc.DataType = System.Type.GetType("System.Int32")
            tblNewData.Columns.Add(dc)

            ' Each source row becomes one new row. Rows keep the UNION ALL order, so agency rows
            ' come before the state row.
            For Each e In dsData.Tables(0).Rows

                dr = tblNewData.NewRow

                ' The loop count comes from the source table, but both sides are indexed by the
                ' target column's name. The two tables must therefore have the same number of
                ' columns, and every target name must exist in the source; column order does not
                ' matter. NULL sums from an empty state row copy across as DBNull.
                For ctr = 0 To dsData.Tables(0).Columns.Count - 1
                    dr(tblNewData.Columns(ctr).ColumnName) = e(tblNewData.Columns(ctr).ColumnName)
                Next

                tblNewData.Rows.Add(dr)
            Next

            rNewData.Tables.Add(tblNewData)

            ' Only the new typed DataSet leaves this method. dsData, with its source table, is
            ' discarded.
            Return rNewData

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

End Class
