' Builds the monthly enrollment caseload report for one federal year: counts of enrolled
' participants per month, plus an average, grouped by agency, service site, statewide total, WIC
' status and priority. GetReportData first fixes the reporting month and federal-year start from
' the process-control dates. InsertRecords then runs one UNION ALL query that creates a per-run
' scratch table, CreateReportParameters builds the 41 named header values, and GetDataSet copies
' the scratch table into the typed table the report layout reads. The scratch table name is kept
' in msTempTable between these calls, so InsertRecords must run before GetDataSet, and
' GetReportData's Finally drops the table afterwards. Each method closes the shared DBHelper
' connection on exit when no transaction is open.
Imports WIC.Common
Imports WIC.Common.Utilities

Public Class EnrollmentMonthly
    Inherits CaseLoadReportBase

    ''' <summary>
    ''' Layout file name handed to mReportData in GetDataSet.
    ''' </summary>
    Const msREPORT_NAME = "Enrollment.rpt"
    Const msQRY_PARTICIPATION As String = "QRY_PARTICIPATION"

    Public Const giRPT_BY_SERVICESITE As Integer = 0
    Public Const giRPT_BY_AGENCY As Integer = 1
    Public Const giRPT_BY_STATE As Integer = 2
    Public Const giRPT_BY_ALL As Integer = 3

    Public Const USERNAME As String = "USERNAME"

    Private msSelectedCCYYMM As String
    Private msTempTable As String


    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String

    Private msMonthEndDate As String
    Private msMonthEndCODate As String
    Private msReportingMonth_CCYYMM As String
    Private msFedStartDate As String
    Private msFedStart_CCYYMM As String

    Private mlCloseOutMonth_CCYYMM As Long
    Private mlCurrentMonth_CCYYMM As Long
    Private mlPriorMonth_CCYYMM As Long

    Private msReportType As String
    Private mbInvokedByMonthEnd As Boolean
    Private msAgency As String
    Private msServiceSite As String
    Private msReportBy As String

    Private mSelectedServiceSiteId As String
    ''' <summary>
    ''' Site filter, used only when ReportBy is ByAgencySite; an empty value adds no site filter.
    ''' Embedded single quotes are doubled before the value goes into the SQL text.
    ''' </summary>
    Public Property SelectedServiceSiteId() As String
        Get
            Return mSelectedServiceSiteId
        End Get
        Set(ByVal value As String)
            mSelectedServiceSiteId = value
        End Set
    End Property


    Private mSelectedAgencyId As String
    ''' <summary>
    ''' Agency filter, used for ByAgency and ByAgencySite; an empty value leaves every agency that
    ''' is not hidden in the query.
    ''' </summary>
    Public Property SelectedAgencyId() As String
        Get
            Return mSelectedAgencyId
        End Get
        Set(ByVal value As String)
            mSelectedAgencyId = value
        End Set
    End Property

    ''' <summary>
    ''' GetReportData sets its parameters and data, GetDataSet sets its report name, and
    ''' GetReportData returns it to the caller.
    ''' </summary>
    Private mReportData As New WIC.Reporting.ReportData

    ''' <summary>
    ''' Runs the whole report: sets the date fields that InsertRecords and CreateReportParameters
    ''' read, fills the scratch table, then packs the parameters and the copied data set into
    ''' mReportData. Any exception is rethrown after the Finally has dropped the scratch table.
    ''' </summary>
    Public Function GetReportData() As WIC.Reporting.ReportData

        Try

            PopulateDateValues()
            ' These three CCYYMM numbers drive the close-out / prior / current month split in the
            ' AvgCnt column that InsertRecords builds.
            mlCloseOutMonth_CCYYMM = mProcessControl.CloseMonthEndDateYYYYMM
            mlCurrentMonth_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
            mlPriorMonth_CCYYMM = mProcessControl.PriorMonthEndDateYYYYMM
            msMonthEndCODate = mProcessControl.CloseMonthEndDate

            ' A month-end run reports on the current month-end month and the current federal year.
            ' A non-routine run reports on the month the user picked, with the federal-year start
            ' worked out for that month.
            If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                msMonthEndDate = mMonthEndDate
                msReportingMonth_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = mProcessControl.FederalCurrentYearStartDate
                msFedStart_CCYYMM = GetYearMonth(mProcessControl.FederalCurrentYearStartDate)
            Else 'NonRoutine
                msMonthEndDate = mMonthEndDate
                msReportingMonth_CCYYMM = mSelectedYearMonth
                msFedStartDate = DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
                msFedStart_CCYYMM = DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
            End If
            ' Each run fills its own table, so runs at the same time do not share one.
            Dim lsTempTable As String = "dbo.Case011_" & Guid.NewGuid().ToString("N")
            msTempTable = lsTempTable
            If Len(lsTempTable) > 0 Then
                InsertRecords(lsTempTable)

                mReportData.SetReportParameters(CreateReportParameters())
                mReportData.SetReportData(GetDataSet())
                Return mReportData
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The table is dropped only after GetDataSet has read it, also after a failed step.
            If msTempTable <> "" Then DropTable(Trim(Replace(msTempTable, "dbo.", "")))
            ' Closing only when no transaction is open leaves a connection that carries a caller's
            ' transaction untouched.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                'clean up transaction
                'no Rollback required - if it's still open, then no update occured and we can just commit
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds one SQL statement with a SELECT block for each row type from liStartType to
    ''' liEndType, joined by UNION ALL. Only the first block carries the INTO clause, so the scratch
    ''' table takes that block's column names and types and receives the rows of all blocks.
    ''' </summary>
    Private Function InsertRecords(ByVal sTempTable As String) As Integer

        Try
            Dim lsSql As String
            Dim liStartType As Integer
            Dim liEndType As Integer
            Dim liSelect As Integer
            Dim lsMonthName(12) As String
            Dim liSpecialSw As Integer
            Dim lsComputedMonth As String
            Dim liIndex As Integer

            Dim liMonthIndex As Integer

            ' Column names follow a federal year that starts in October: indices 1–3 become
            ' OctCnt, NovCnt and DecCnt, and 4–12 become JanCnt through SepCnt. These match the
            ' month columns GetDataSet expects.
            For liMonthIndex = 1 To 3
                lsMonthName(liMonthIndex) = MonthName(liMonthIndex + 9, True) + "Cnt"
            Next
            For liMonthIndex = 4 To 12
                lsMonthName(liMonthIndex) = MonthName(liMonthIndex - 3, True) + "Cnt"
            Next

            ' Row types 1 and 2 give per-agency rows, 3 and 4 one statewide set, and 5 and 6
            ' per-site rows. Each odd type is a roll-up labelled WIC status 'W', and each even
            ' type splits by the real WICStatus. AllAgenciesAllSites takes all types from 1 to 6.
            Select Case ReportBy
                Case StateOfficeReportEnum.ByAgency
                    liStartType = 1
                    liEndType = 2

                Case StateOfficeReportEnum.AllAgencies
                    liStartType = 3
                    liEndType = 4

                Case StateOfficeReportEnum.ByAgencySite
                    liStartType = 5
                    liEndType = 6

                Case StateOfficeReportEnum.AllAgenciesAllSites
                    liStartType = 1
                    liEndType = 6
            End Select


            lsSql = ""

            For liSelect = liStartType To liEndType

                ' UNION ALL keeps every block's rows, so the select lists must line up by position
                ' across all blocks.
                If liSelect > liStartType Then
                    lsSql += vbCrLf & "UNION ALL" + vbCrLf + vbCrLf
                End If

                lsSql += "SELECT      "

                Select Case liSelect
                    Case 1
                        ' GroupID is padded with 'ZZZ' where no site or no agency applies. When
                        ' ordered on column 1, an agency's total row follows its site rows as long
                        ' as site IDs sort below 'ZZZ', and the statewide rows ('ZZZZZZ') come
                        ' last.
                        lsSql += "A.AgencyID + 'ZZZ'           AS GroupID," + vbCrLf
                        lsSql += "            A.AgencyID, " + vbCrLf
                        lsSql += "            A.Name                       AS AgencyName," + vbCrLf
                        lsSql += "            'ZZZ'                        AS ServiceSiteID," + vbCrLf
                        lsSql += "            ' '                          AS ServiceSiteName," + vbCrLf
                        lsSql += "            'W'                          AS WICStatus, " + vbCrLf
                    Case 2  'we are here for priority break
                        lsSql += "A.AgencyID + 'ZZZ'           AS GroupID," + vbCrLf
                        lsSql += "            A.AgencyID," + vbCrLf
                        lsSql += "            A.Name                       AS AgencyName," + vbCrLf
                        lsSql += "            'ZZZ'                        AS ServiceSiteID," + vbCrLf
                        lsSql += "            ' '                          AS ServiceSiteName," + vbCrLf
                        lsSql += "            C.WICStatus," + vbCrLf
                    Case 3
                        lsSql += "'ZZZ' + 'ZZZ'                AS GroupID," + vbCrLf
                        lsSql += "            'ZZZ'                        AS AgencyID," + vbCrLf
                        lsSql += "            ' '                          AS AgencyName," + vbCrLf
                        lsSql += "            'ZZZ'                        AS ServiceSiteID," + vbCrLf
                        lsSql += "            ' '                          AS ServiceSiteName," + vbCrLf
                        lsSql += "            'W'                          AS WICStatus, " + vbCrLf
                    Case 4
                        lsSql += "'ZZZ' + 'ZZZ'                As GroupID," + vbCrLf
                        lsSql += "            'ZZZ'                        AS AgencyID," + vbCrLf
                        lsSql += "            ' '                          AS AgencyName," + vbCrLf
                        lsSql += "            'ZZZ'                        AS ServiceSiteID," + vbCrLf
                        lsSql += "            ' '                          AS ServiceSiteName," + vbCrLf
                        lsSql += "            C.WICStatus, " + vbCrLf
                    Case 5
                        lsSql += "A.AgencyID + S.ServiceSiteID As GroupID," + vbCrLf
                        lsSql += "            A.AgencyID," + vbCrLf
                        lsSql += "            A.Name                       AS AgencyName," + vbCrLf
                        lsSql += "            S.ServiceSiteID," + vbCrLf
                        lsSql += "            S.ServiceSiteName            AS ServiceSiteName," + vbCrLf
                        lsSql += "            'W'                          AS WICStatus, " + vbCrLf
                    Case 6
                        lsSql += "A.AgencyID + S.ServiceSiteID As GroupID," + vbCrLf
                        lsSql += "            A.AgencyID," + vbCrLf
                        lsSql += "            A.Name                       AS AgencyName," + vbCrLf
                        lsSql += "            S.ServiceSiteID," + vbCrLf
                        lsSql += "            S.ServiceSiteName            AS ServiceSiteName," + vbCrLf
                        lsSql += "            C.WICStatus, " + vbCrLf
                End Select
                ' Rows with no matching PriorityPerWICStatus entry are grouped under priority 'U'.
                lsSql += "            ISNULL(P.Priority,'U')       AS Priority," + vbCrLf

                liSpecialSw = 0
                ' Example with a federal start of 10/01/2023: index 1 gives month "10" and year
                ' 2023, so OctCnt counts ParticipationCYM '202310'. Index 4 shifts to January, and
                ' liSpecialSw is now 1, so JanCnt counts '202401'. The year comes from the start
                ' date plus liSpecialSw, not from the shifted date, so indices 1–3 take the start
                ' year and 4–12 the next year.
                For liIndex = 1 To 12
                    If liIndex > 3 Then
                        liSpecialSw = 1
                    End If
                    lsComputedMonth = CStr(Month(DateAdd("m", liIndex - 1, msFedStartDate)))
                    lsComputedMonth = lsComputedMonth.PadLeft(2, "0"c)


                    lsSql += "            SUM((CASE WHEN (C.ParticipationCYM = '" + CStr(Year(DateAdd("yyyy", liSpecialSw, msFedStartDate))) + lsComputedMonth + "') THEN 1 ELSE 0 END)) AS " + lsMonthName(liIndex) + "," + vbCrLf
                Next


                ' While the reporting month falls within the first three months of the federal
                ' year, AvgCnt counts only the start month and does no division. Otherwise it
                ' counts rows outside the current and prior months and divides by the number of
                ' elapsed federal-year months.
                lsSql += "            SUM((CASE WHEN (C.ParticipationCYM "
                ' msFedStart_CCYYMM + 2 adds numerically, so a start of 202310 gives a window of
                ' 202310 to 202312.
                If msReportingMonth_CCYYMM >= msFedStart_CCYYMM And msReportingMonth_CCYYMM <= msFedStart_CCYYMM + 2 Then
                    lsSql += "= '" + CStr(msFedStart_CCYYMM) + "'"
                Else
                    lsSql += "NOT IN ('" + CStr(mlCurrentMonth_CCYYMM) + "','" + CStr(mlPriorMonth_CCYYMM) + "')"
                End If
                lsSql += ") THEN 1 ELSE 0 END))"

                If msReportingMonth_CCYYMM < msFedStart_CCYYMM Or msReportingMonth_CCYYMM > msFedStart_CCYYMM + 2 Then
                    lsSql += " / "
                    ' Example: with a federal start of 10/01/2023 and a month end of 03/31/2024,
                    ' the day after is 04/01/2024 and DateDiff gives 6, so the sum is divided by
                    ' 6. A reporting month after the close-out month measures to the close-out
                    ' date instead.
                    If msReportingMonth_CCYYMM <= mlCloseOutMonth_CCYYMM Then
                        lsSql += CStr(DateDiff(DateInterval.Month, CDate(msFedStartDate), DateAdd(DateInterval.Day, 1, CDate(msMonthEndDate))))
                    Else
                        lsSql += CStr(DateDiff(DateInterval.Month, CDate(msFedStartDate), DateAdd(DateInterval.Day, 1, CDate(msMonthEndCODate))))
                    End If
                End If

                lsSql += " AS AvgCnt" + vbCrLf

                ' Only the first SELECT may carry INTO in a SQL Server UNION, so later blocks just
                ' add rows to the new table.
                If liSelect = liStartType Then
                    lsSql += "INTO        " + sTempTable + vbCrLf
                End If

                lsSql += "FROM        Agency                  A" + vbCrLf
                lsSql += "JOIN        CaseloadCountEnrollment C ON A.AgencyID = C.AgencyId" + vbCrLf
                lsSql += "LEFT Outer JOIN PriorityPerWICStatus P ON C.WicStatus = P.WicStatus" + vbCrLf
                lsSql += "AND C.Priority= P.Priority " + vbCrLf
                ' Only the site-level types join ServiceSite, so types 1–4 count all sites of an
                ' agency together.
                If liSelect = 5 Or liSelect = 6 Then
                    lsSql += "JOIN        ServiceSite             S ON C.AgencyId          = S.AgencyID" + vbCrLf
                    lsSql += "                                     AND C.ServiceSiteId     = S.ServiceSiteID" + vbCrLf
                End If
                ' Rows are limited to the federal year up to the reporting month, program code 0,
                ' participants enrolled this month, and agencies that are not hidden.
                lsSql += "WHERE       C.ParticipationCYM >= '" + CStr(msFedStart_CCYYMM) + "'" + vbCrLf
                lsSql += "AND         C.ParticipationCYM <= '" + CStr(msReportingMonth_CCYYMM) + "'" + vbCrLf
                lsSql += "AND         C.ProgramCode       = '" + CStr(0) + "'" + vbCrLf
                lsSql += "AND         C.EnrolledThisMonth = 'Y'" + vbCrLf
                lsSql += "AND         A.HiddenAgency = 'N'" + vbCrLf

                ' User-chosen IDs are inlined as quoted literals with embedded quotes doubled.
                If (ReportBy = StateOfficeReportEnum.ByAgency Or ReportBy = StateOfficeReportEnum.ByAgencySite) _
                And Len(SelectedAgencyId) > 0 Then
                    lsSql += "AND         C.AgencyId          = '" + Replace(SelectedAgencyId, "'", "''") + "'" + vbCrLf
                End If

                If ReportBy = StateOfficeReportEnum.ByAgencySite And Len(SelectedServiceSiteId) > 0 Then
                    lsSql += "AND         C.ServiceSiteId     = '" + Replace(SelectedServiceSiteId, "'", "''") + "'" + vbCrLf
                End If


                ' Roll-up types count only statuses P, B and N under the 'W' label, while the
                ' split types include every status.
                If liSelect = 1 Or liSelect = 3 Or liSelect = 5 Then
                    lsSql += "AND         C.WICStatus        IN ('P','B','N')" + vbCrLf
                End If

                ' Each GROUP BY list mirrors that type's non-constant select columns. Type 3
                ' groups by priority alone, which gives one statewide row per priority.
                lsSql += "GROUP BY    "

                Select Case liSelect
                    Case 1
                        lsSql += "A.AgencyID," + vbCrLf
                        lsSql += "            A.Name," + vbCrLf
                    Case 2
                        lsSql += "A.AgencyID," + vbCrLf
                        lsSql += "            A.Name," + vbCrLf
                        lsSql += "            C.WICStatus," + vbCrLf
                    Case 4
                        lsSql += "C.WICStatus," + vbCrLf
                    Case 5
                        lsSql += "A.AgencyID," + vbCrLf
                        lsSql += "            A.Name," + vbCrLf
                        lsSql += "            S.ServiceSiteID," + vbCrLf
                        lsSql += "            S.ServiceSiteName," + vbCrLf
                    Case 6
                        lsSql += "A.AgencyID," + vbCrLf
                        lsSql += "            A.Name," + vbCrLf
                        lsSql += "            S.ServiceSiteID," + vbCrLf
                        lsSql += "            S.ServiceSiteName," + vbCrLf
                        lsSql += "            C.WICStatus," + vbCrLf
                End Select
                lsSql += "            ISNULL(P.Priority,'U')" + vbCrLf

            Next

            ' Sorts by GroupID, then WICStatus descending, then Priority (positions 1, 6 and 7 of
            ' the select list).
            lsSql += "ORDER BY    1, 6 DESC, 7"

            ' The whole UNION runs as one command, so the table is created and filled in a single
            ' step.
            DBHelper.ExecuteNonQuery(lsSql)

        Catch ex As Exception

            Throw ex

        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                'clean up transaction

                'no Rollback required - if it's still open, then no update occured and we can just commit

                DBHelper.DatabaseConnection.Close()

            End If

        End Try

    End Function

#Region " Report Specific Processing "

    ''' <summary>
    ''' Builds the 41 parameters in fixed slots. Slots 0–3 hold the heading, period, end flag and
    ''' user name; 4–27 hold two header values per calendar month from January to December; 28 holds
    ''' the close-out month count; and 29–40 hold a Y/N close-out flag per month from October to
    ''' September. The report reads them by name.
    ''' </summary>
    Private Function CreateReportParameters() As WIC.Reporting.ReportParameter()

        Dim moParam As New WIC.Reporting.ReportParameter
        Dim msOctCO As String
        Dim msNovCO As String
        Dim msDecCO As String
        Dim msJanCO As String
        Dim msFebCO As String
        Dim msMarCO As String
        Dim msAprCO As String
        Dim msMayCO As String
        Dim msJunCO As String
        Dim msJulCO As String
        Dim msAugCO As String
        Dim msSepCO As String

        Dim liCloseOutMonths As Integer
        Dim lsMonthYear As String

        ' Every month starts as not closed out, and the loop below sets Y for months at or before
        ' mCloseOutMothCCYYMM.
        msJanCO = "N"
        msFebCO = "N"
        msMarCO = "N"
        msAprCO = "N"
        msMayCO = "N"
        msJunCO = "N"
        msJulCO = "N"
        msAugCO = "N"
        msSepCO = "N"
        msOctCO = "N"
        msNovCO = "N"
        msDecCO = "N"

        liCloseOutMonths = 0

        'Create report parameters
        Dim sa() As WIC.Reporting.ReportParameter = Array.CreateInstance(moParam.GetType(), 41)
        sa(0) = New WIC.Reporting.ReportParameter
        sa(0).Name = "RPTHEADING"
        sa(0).Value = mReportHeading

        sa(1) = New WIC.Reporting.ReportParameter
        sa(1).Name = "REPORTPERIOD"
        ' Built from mMonthEndDate, so a month end in March 2024 gives "Month of March 2024".
        sa(1).Value = "Month of " + MonthName(Month(mMonthEndDate), False) + " " + CStr(Year(mMonthEndDate))

        sa(2) = New WIC.Reporting.ReportParameter
        sa(2).Name = "ENDOFLISTING"
        sa(2).Value = "Y"

        sa(3) = New WIC.Reporting.ReportParameter
        sa(3).Name = USERNAME
        ' A null staff member is replaced with an empty string, so the USERNAME parameter always
        ' gets a value.
        If mStaffMember Is Nothing Then
            mStaffMember = String.Empty
        End If
        sa(3).Value = mStaffMember

        ' Each month uses two slots, so liIx runs from 4 and 5 for January to 26 and 27 for
        ' December, then ends at 28, the first fixed slot after the loop.
        Dim liIx As Integer = 4
        For liMonth As Integer = 1 To 12
            sa(liIx) = New WIC.Reporting.ReportParameter
            sa(liIx).Name = UCase(MonthName(liMonth, True)) + "HD1"
            ' October to December take the start year's two digits, and January to September add 1
            ' numerically. With msFedStart_CCYYMM "202310", this gives "OCT 23" and "JAN 24".
            ' PadLeft restores a leading zero the addition drops, as when "08" + 1 becomes 9 and
            ' then "09".
            Dim lsYY As String = IIf(liMonth > 9, Mid(msFedStart_CCYYMM, 3, 2), Mid(msFedStart_CCYYMM, 3, 2) + 1)
            lsYY = lsYY.PadLeft(2, "0"c)
            sa(liIx).Value = UCase(MonthName(liMonth, True)) + " " + lsYY
            liIx += 1
            sa(liIx) = New WIC.Reporting.ReportParameter
            sa(liIx).Name = UCase(MonthName(liMonth, True)) + "HD2"
            Dim lsMM As String = CStr(liMonth)
            lsMM = lsMM.PadLeft(2, "0"c)
            ' Full CCYYMM for this header month under the same year rule, for example "202401" for
            ' January when the start is 202310.
            lsMonthYear = IIf(liMonth > 9, Left(msFedStart_CCYYMM, 4), Left(msFedStart_CCYYMM, 4) + 1) & lsMM
            ' Months after the reporting month get an empty second header. Earlier months are
            ' checked in this order: C/O if closed out, then 30DY for the prior 30-day month, then
            ' ISSD for the current issue month, otherwise blank.
            If lsMonthYear <= CLng(msReportingMonth_CCYYMM) Then
                sa(liIx).Value = IIf(CInt(lsMonthYear) <= mCloseOutMothCCYYMM, "C/O", IIf(CInt(lsMonthYear) = mPriorMonth30DayCCYYMM, "30DY", IIf(CInt(lsMonthYear) = mCurrentIssueMonthCCYYMM, "ISSD", "")))
            Else
                sa(liIx).Value = ""
            End If

            liIx += 1
            ' Close-out counting ignores the reporting month, so it counts every federal-year
            ' month at or before the close-out month.
            If CInt(lsMonthYear) <= CInt(mCloseOutMothCCYYMM) Then
                liCloseOutMonths = liCloseOutMonths + 1
                ' The month part of the CCYYMM value (characters 5–6) picks which flag to set.
                If Mid(lsMonthYear, 5, 2) = "01" Then
                    msJanCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "02" Then
                    msFebCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "03" Then
                    msMarCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "04" Then
                    msAprCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "05" Then
                    msMayCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "06" Then
                    msJunCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "07" Then
                    msJulCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "08" Then
                    msAugCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "09" Then
                    msSepCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "10" Then
                    msOctCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "11" Then
                    msNovCO = "Y"

                ElseIf Mid(lsMonthYear, 5, 2) = "12" Then
                    msDecCO = "Y"

                End If
            Else
                liCloseOutMonths = liCloseOutMonths + 0
            End If

        Next


        'LAST INCREMENT IS 27 IF THE ITEMS ABOVE DOES INCREMENT DO NOT CHANGE
        sa(28) = New WIC.Reporting.ReportParameter
        sa(28).Name = "NumCloseOutMonths"
        ' Example: a close-out month of 202312 with a start of 202310 counts October, November and
        ' December, giving 3, and sets IsOctCO, IsNovCO and IsDecCO to Y.
        sa(28).Value = liCloseOutMonths

        sa(29) = New WIC.Reporting.ReportParameter
        sa(29).Name = "IsOctCO"
        sa(29).Value = msOctCO

        sa(30) = New WIC.Reporting.ReportParameter
        sa(30).Name = "IsNovCO"
        sa(30).Value = msNovCO

        sa(31) = New WIC.Reporting.ReportParameter
        sa(31).Name = "IsDecCO"
        sa(31).Value = msDecCO

        sa(32) = New WIC.Reporting.ReportParameter
        sa(32).Name = "IsJanCO"
        sa(32).Value = msJanCO

        sa(33) = New WIC.Reporting.ReportParameter
        sa(33).Name = "IsFebCO"
        sa(33).Value = msFebCO

        sa(34) = New WIC.Reporting.ReportParameter
        sa(34).Name = "IsMarCO"
        sa(34).Value = msMarCO

        sa(35) = New WIC.Reporting.ReportParameter
        sa(35).Name = "IsAprCO"
        sa(35).Value = msAprCO

        sa(36) = New WIC.Reporting.ReportParameter
        sa(36).Name = "IsMayCO"
        sa(36).Value = msMayCO

        sa(37) = New WIC.Reporting.ReportParameter
        sa(37).Name = "IsJunCO"
        sa(37).Value = msJunCO

        sa(38) = New WIC.Reporting.ReportParameter
        sa(38).Name = "IsJulCO"
        sa(38).Value = msJulCO

        sa(39) = New WIC.Reporting.ReportParameter
        sa(39).Name = "IsAugCO"
        sa(39).Value = msAugCO

        sa(40) = New WIC.Reporting.ReportParameter
        sa(40).Name = "IsSepCO"
        sa(40).Value = msSepCO


        Return sa

    End Function


    ''' <summary>
    ''' Get the Dataset for the report and rename column names to match table names in the RDL file
    ''' </summary>
    Private Function GetDataSet() As DataSet

        Dim loDataSet As DataSet
        Dim loDataColumn As DataColumn
        Dim loDataRow As DataRow
        Dim loEnrollmentDataSet As DataSet
        Dim loEnrollmentTable As DataTable
        Dim loEnrollmentRow As DataRow
        Dim liLoop As Integer


        Try

            ' Reads back every row of the scratch table built by InsertRecords. msTempTable must
            ' still name it here, and this call runs before GetReportData's Finally drops the
            ' table.
            loDataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & msTempTable)

            loDataSet.Tables(0).TableName = "Enrollment_ttx"
            ' The report name is set here rather than in GetReportData, so mReportData only gets
            ' it once this method runs.
            mReportData.ReportName = msREPORT_NAME


            ' A new typed table is built so that column names, types and lengths match the layout:
            ' GroupID allows 6 characters, and the agency and site IDs 3 each. Column order
            ' matters, because the copy below walks the columns by position.
            loEnrollmentDataSet = New DataSet
            loEnrollmentTable = New DataTable
            loEnrollmentTable.TableName = "Enrollment_ttx"

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "GroupID"
            loDataColumn.DataType = GetType(String)
            loDataColumn.MaxLength = 6
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "AgencyId"
            loDataColumn.DataType = GetType(String)
            loDataColumn.MaxLength = 3
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "AgencyName"
            loDataColumn.DataType = GetType(String)
            loDataColumn.MaxLength = 50
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "ServiceSiteID"
            loDataColumn.DataType = GetType(String)
            loDataColumn.MaxLength = 3
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            ' This column's name comes from ClinicNameColumn. The copy reads the scratch row by
            ' this same name, so the scratch data must have a column of that name.
            loDataColumn.ColumnName = ClinicNameColumn
            loDataColumn.DataType = GetType(String)
            loDataColumn.MaxLength = 50
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "WicStatus"
            loDataColumn.DataType = GetType(String)
            loDataColumn.MaxLength = 1
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "Priority"
            loDataColumn.DataType = GetType(String)
            loDataColumn.MaxLength = 1
            loEnrollmentTable.Columns.Add(loDataColumn)


            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "OctCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "NovCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "DecCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "JanCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "FebCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "MarCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "AprCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "MayCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "JunCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "JulCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "AugCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "SepCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            loDataColumn.ColumnName = "AvgCnt"
            ' AvgCnt is Decimal because it can carry a divided value, while the month counts are
            ' Integer.
            loDataColumn.DataType = GetType(Decimal)
            loEnrollmentTable.Columns.Add(loDataColumn)

            loDataColumn = New DataColumn
            ' EstCnt is the 21st column, but the scratch table has 20, so the copy loop never
            ' reaches it and each row leaves it unset.
            loDataColumn.ColumnName = "EstCnt"
            loDataColumn.DataType = GetType(Integer)
            loEnrollmentTable.Columns.Add(loDataColumn)

            ' For each scratch row, the name of target column i is used to read the same-named
            ' source column, for i from 0 to the source column count less one.
            For Each loEnrollmentRow In loDataSet.Tables(0).Rows
                loDataRow = loEnrollmentTable.NewRow()
                For liLoop = 0 To loDataSet.Tables(0).Columns.Count - 1
                    ' Reading by name rather than by index lets the scratch table's column order
                    ' differ from the typed table's, as long as the names match.
                    loDataRow(loEnrollmentTable.Columns(liLoop).ColumnName) = loEnrollmentRow(loEnrollmentTable.Columns(liLoop).ColumnName)
                Next
                loEnrollmentTable.Rows.Add(loDataRow)
            Next

            loEnrollmentDataSet.Tables.Add(loEnrollmentTable)

            Return loEnrollmentDataSet

        Catch ex As Exception
            Throw ex
        Finally
            ' Same close rule as the other methods: a connection held in a transaction is left
            ' open.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                'clean up transaction
                'no Rollback required - if it's still open, then no update occured and we can just commit
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region


End Class
