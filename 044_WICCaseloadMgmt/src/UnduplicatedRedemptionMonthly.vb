' Builds the redeemed-participation report for one reporting month. GetReportData fixes the
' federal fiscal-year start and the current month as CCYYMM strings. BuildUnduplicatedSql turns
' them into a UNION ALL query kept in mSQL, and CreateReportParameters derives month headings and
' per-month flags from the same strings. GetDataSet then runs the query and copies its rows into a
' table of fixed layout. The private methods pass data only through instance and inherited fields,
' so they rely on being called in that order.
Imports WIC.Common

Public Class UnduplicatedRedemptionMonthly : Inherits CaseLoadReportBase

#Region "Declarations"

   Private msFedYear_CCYY As String
   Private msSelectedCCYYMM As String
   Private msPrinter As String
   Private miReportDest As Integer
   Private msReportLocation As String
   Private msMonthEndCODate As Date
   Private mCurr_CCYYMM As String
   ''' <summary>
   ''' CCYYMM of the first fiscal month; it is used as text in the SQL and also as a number when
   ''' later months are derived from it.
   ''' </summary>
   Private msFedStart_CCYYMM As String
   Private msReportType As String
   Private msMonthEndDate As String
   Private msFedStartDate As String
   Private mbInvokedByMonthEnd As Boolean
   Private mAgency As String
   Private msServiceSite As String
   Private msReportBy As String
   ''' <summary>
   ''' One ReportData instance per report object; every GetReportData call fills and returns this
   ''' same instance.
   ''' </summary>
   Private mReportData As New Reporting.ReportData
   Private mSQL As String
   Private mdMonthEndDate As Date

   ''' <summary>
   ''' Assigned as the report name in GetDataSet, next to the table name the report reads.
   ''' </summary>
   Private Const msREPORT_NAME As String = "RedeemedParticipation.rpt"

   '- enumerate values and assign to rpt parameter below
   '      arReportBy: Report(0) = By Agency, 1 = By State, 2 = By Clinic, and 3 = for all Agencies
   Public Const giRPT_BY_AGENCY As Integer = 0
   Public Const giRPT_BY_STATE As Integer = 1
   Public Const giRPT_BY_CLINIC As Integer = 2
   Public Const giRPT_BY_ALL As Integer = 3

   'Parameters
   Private Const RPTHEADING As String = "RPTHEADING"
   Private Const REPORTPERIOD As String = "REPORTPERIOD"
   Private Const ENDOFLISTING As String = "ENDOFLISTING"
   Private Const HD1_SUFFIX As String = "HD1"
   Private Const HD2_SUFFIX As String = "HD2"


   ''' <summary>
   ''' Appended to each month abbreviation so the query's month columns come out as names like
   ''' OctCnt and JanCnt, matching the columns GetDataSet creates.
   ''' </summary>
   Private Const mCNT_SUFFIX As String = "Cnt"

#End Region

#Region "Public Methods"

   ''' <summary>
   ''' Runs PopulateDateValues before reading the inherited month values, sets the fiscal-start and
   ''' current-month fields, then builds the query, the parameters and the data in that order.
   ''' </summary>
   Public Function GetReportData() As Reporting.ReportData
      Try

         PopulateDateValues()
         ' Month-end runs take the current month and fiscal start straight from the process
         ' control values. Otherwise the selected month is used and the fiscal start is worked out
         ' from the process control start date together with that month.
         If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
            msMonthEndDate = mMonthEndDate
            mCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
            msFedStartDate = mProcessControl.FederalCurrentYearStartDate
            msFedStart_CCYYMM = WIC.Common.Utilities.GetYearMonth(mProcessControl.FederalCurrentYearStartDate).ToString()
         Else
            msMonthEndDate = mMonthEndDate
            mCurr_CCYYMM = mSelectedYearMonth
            msFedStartDate = WIC.Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
            msFedStart_CCYYMM = WIC.Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
         End If

         ' Must be set before the SQL is built, because the AvgCnt divisor uses it once the
         ' current month is past the close-out month.
         msMonthEndCODate = mProcessControl.CloseMonthEndDate
         ' The query and the parameters both read the CCYYMM strings set above, and GetDataSet
         ' executes the mSQL this call stores.
         BuildUnduplicatedSql()

         mReportData.SetReportParameters(CreateReportParameters())

         mReportData.SetReportData(GetDataSet())

      Catch ex As Exception
         Throw ex
      End Try
      Return mReportData
   End Function
#End Region

#Region "Private Methods"


   ''' <summary>
   ''' Assembles one SELECT per grouping level, joined by UNION ALL, and stores the text in mSQL.
   ''' Each SELECT returns grouping columns, a priority, twelve monthly counts of redeemed rows and
   ''' an average. All values are spliced into the text as literals.
   ''' </summary>
   Private Sub BuildUnduplicatedSql()

      Dim liCount, liFirstMonth, liWithPartCnt, liWOPartCnt As Integer
      Dim lbWithParticipationCnt, lbWithOutParticipationCnt As Boolean
      Dim lsSurroundingIfWIC, lsSurroundingIfWOIC, lsSql, lsPiece As String
      Dim lsStartMonth, lsFiscalYear As String
      ' Index 0 is unused; positions 1 to 12 follow the fiscal order Oct through Sep shown above.
      Dim larColNames(12), lsDateField As String
      Dim liInitialGroupBy, liLastGroupLevel, liGroupLevel As Integer

      lsSql = String.Empty

      Try
            '           |----------------------------Fed Fiscal Year-------------------------------|
            'Month:     Oct  Nov  Dec  Jan  Feb  Mar  Apr  May  Jun  Jul  Aug  Sep  Oct  Nov  Dec
            'Position:   1    2    3    4    5    6    7    8    9   10   11   12   13   14   15

            '--load column names for each month into array; if 1 through 3, assign prior year; 
            '--else assign current fiscal year; Oct = October this year whereas October in an if condition = Month 10.
            For liCount = 1 To 3
                ' Positions 1-3 map to calendar months 10-12, giving OctCnt, NovCnt and DecCnt.
                larColNames(liCount) = MonthName(liCount + 9, True) & mCNT_SUFFIX
            Next

         For liCount = 4 To 12
            ' Positions 4-12 map to calendar months 1-9, giving JanCnt through SepCnt.
            larColNames(liCount) = MonthName(liCount - 3, True) & mCNT_SUFFIX
         Next

      ' Picks the range of grouping levels to union: StateOffice gives per-agency rows (levels
      ' 1-2), StateWithinAgency gives all-agency totals under ID 'ZZZ' (levels 3-4), and
      ' AllAgencies gives both (1-4). In each pair, the odd level folds the three statuses
      ' filtered below into one 'W' row, and the even level keeps each WICStatus separate.
      Select Case ReportBy
         Case StateOfficeReportEnum.StateOffice '-- states
            liInitialGroupBy = 1
            liLastGroupLevel = 2
         Case StateOfficeReportEnum.StateWithinAgency '--- regional
            liInitialGroupBy = 3
            liLastGroupLevel = 4
         Case StateOfficeReportEnum.AllAgencies '--- agency
            liInitialGroupBy = 1
            liLastGroupLevel = 4
      End Select

      For liGroupLevel = liInitialGroupBy To liLastGroupLevel

         ' Only the first level opens the statement; later levels append UNION ALL, so every
         ' branch must return the same columns in the same order.
         If liGroupLevel = liInitialGroupBy Then
            lsSql = "  SELECT " & vbNewLine
         Else
            lsSql = lsSql & "UNION ALL SELECT" & vbNewLine
         End If

            Select Case liGroupLevel
               Case 1
               lsSql = lsSql & "A.AgencyID, A.Name AS AgencyName," & vbNewLine
                  lsSql = lsSql & "'W' AS WICStatus, " & vbNewLine
               Case 2
                  lsSql = lsSql & "A.AgencyID, A.Name AS AgencyName," & vbNewLine
               lsSql = lsSql & "C.WICStatus, " & vbNewLine
            Case 3 'For State totals, set the AgencyID to ZZZ so that all states combined could show as equal to the JSON outbound file
               'As this needed to sum for all states, needed the agencyID to be 'ZZZ'
               lsSql = lsSql & "'ZZZ'AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbNewLine
               lsSql = lsSql & "'W' AS WICStatus, " & vbNewLine
            Case 4 'For State totals, set the AgencyID to ZZZ so that all states combined could show as equal to the JSON outbound file
               'As this needed to sum for all states, needed the agencyID to be 'ZZZ'
               lsSql = lsSql & "'ZZZ'AS AgencyID, '" & Space(1) & "' AS AgencyName," & vbNewLine
               lsSql = lsSql & "C.WICStatus, " & vbNewLine
            Case 5
               lsSql = lsSql & "A.AgencyID || S.ServiceSiteID As GroupID," & vbNewLine
               lsSql = lsSql & "A.AgencyID, A.Name AS AgencyName," & vbNewLine
               lsSql = lsSql & "S.ServiceSiteID, S.SERVICESITENAME AS ServiceSiteName," & vbNewLine
               lsSql = lsSql & "'W' AS WICStatus, " & vbNewLine
            Case 6
               lsSql = lsSql & "A.AgencyID || S.ServiceSiteID As GroupID," & vbNewLine
               lsSql = lsSql & "A.AgencyID, A.Name AS AgencyName," & vbNewLine
               lsSql = lsSql & "S.ServiceSiteID, S.SERVICESITENAME AS ServiceSiteName," & vbNewLine
               lsSql = lsSql & "C.WICStatus, " & vbNewLine
            End Select

         ' Rows with no matching priority from the left join are reported as priority 'U'; the
         ' same expression is repeated in GROUP BY so the groups line up.
         lsSql = lsSql & "ISNULL( P.Priority,'U') AS Priority," & vbNewLine
          
          
         ' Becomes a one-year offset from position 4 onward, where the fiscal year crosses into
         ' the next calendar year.
         liFirstMonth = 0

            For liCount = 1 To 12
               If liCount > 3 Then
                  liFirstMonth = 1
               End If

            ' Builds the CCYYMM literal for each position: the year is the fiscal start year plus
            ' liFirstMonth, and the month is the start month plus liCount-1. With an October start
            ' in year Y, position 1 gives Y10, position 4 gives (Y+1)01 and position 12 gives
            ' (Y+1)09. Each row adds 1 only to the column matching its ParticipationCYM.
            lsSql = lsSql & "SUM((CASE WHEN (C.ParticipationCYM = '" _
                          & Year(DateAdd("yyyy", liFirstMonth, msFedStartDate)) _
                          & Month(DateAdd("m", CDbl(liCount - 1), msFedStartDate)).ToString.PadLeft(2, "0"c)
                     lsSql = lsSql & "') THEN 1 " & vbNewLine
           lsSql = lsSql & "          ELSE 0" & vbNewLine
           lsSql = lsSql & "     END)" & vbNewLine
           lsSql = lsSql & ") AS " & larColNames(liCount) & "," & vbNewLine
         Next

         ' AvgCnt numerator. In the first three fiscal months, only rows from the start month are
         ' counted; otherwise every row outside the current issue month and the prior 30-day month
         ' counts. The +1 and +2 are numeric additions to CCYYMM, which stay valid months only
         ' because the start month is 10 (Y10 gives Y11 and Y12). Converting to DECIMAL keeps the
         ' division below from being integer division.
         lsSql = lsSql & "(SUM(CONVERT(DECIMAL,((CASE WHEN ('" & mCurr_CCYYMM & "' IN " & vbNewLine
         lsSql = lsSql & "                     ('" & msFedStart_CCYYMM & "'," & vbNewLine
         lsSql = lsSql & "                      '" & CDbl(msFedStart_CCYYMM) + 1 & "'," & vbNewLine
         lsSql = lsSql & "                      '" & CDbl(msFedStart_CCYYMM) + 2 & "')) /* Only add Oct counts if reporting month is Oct,Nov,Dec of Curr fiscal */" & vbNewLine
         lsSql = lsSql & "                  THEN (CASE WHEN (C.ParticipationCYM = '" & msFedStart_CCYYMM & "') THEN 1 " & vbNewLine
         lsSql = lsSql & "                             ELSE 0" & vbNewLine
         lsSql = lsSql & "                        END)" & vbNewLine
         lsSql = lsSql & "                WHEN (C.ParticipationCYM NOT IN ('" & mCurrentIssueMonthCCYYMM & "'," & vbNewLine
         lsSql = lsSql & "                                                  '" & mPriorMonth30DayCCYYMM & "')) THEN 1 /* Don't add if ParticipationCYM equal to ISSD or 30DY */" & vbNewLine
         lsSql = lsSql & "                ELSE 0" & vbNewLine
         lsSql = lsSql & "           END))))" & vbNewLine

         'Averaging for the A/C/O months coming in on the 2nd report.
         'This check extended to break down the two different months if the reporting year
         'crosses over to a new FYR (Oct) within different months.
         lsSql = lsSql & "/ (CASE WHEN ('" & mCurr_CCYYMM & "' IN " & vbNewLine
         ' AvgCnt divisor. It is 1 in the first three fiscal months. Otherwise it is the number of
         ' whole months from the fiscal start to the day after the month end, or to the day after
         ' the close-out month end once the current month is past the close-out month. For a start
         ' on the first of month 10 and a month end at the end of the following month 03, DATEDIFF
         ' gives 6.
         lsSql = lsSql & "             ('" & msFedStart_CCYYMM & "'," & vbNewLine
         lsSql = lsSql & "              '" & CDbl(msFedStart_CCYYMM) + 1 & "'," & vbNewLine
         lsSql = lsSql & "              '" & CDbl(msFedStart_CCYYMM) + 2 & "')) THEN 1   /* divide by one if reporting month is Oct,Nov,Dec of Curr fiscal */" & vbNewLine
         lsSql = lsSql & "        ELSE " & vbNewLine
         lsSql = lsSql & "          (CASE WHEN ('" & mCurr_CCYYMM & "' <= '" & mCloseOutMothCCYYMM & "')" & vbNewLine
         lsSql = lsSql & "                THEN " & vbNewLine
         lsSql = lsSql & "                   DATEDIFF( month ,'" & msFedStartDate & "','" & DateAdd("d", 1, mMonthEndDate) & "')" & vbNewLine
         lsSql = lsSql & "                 ELSE " & vbNewLine
         lsSql = lsSql & "                   DATEDIFF(month,'" & msFedStartDate & "','" & DateAdd("d", 1, msMonthEndCODate) & "')" & vbNewLine
         lsSql = lsSql & "           END) " & vbNewLine
         lsSql = lsSql & "   END)) AS AvgCnt" & vbNewLine

         lsSql = lsSql & "FROM " & vbNewLine
         ' Replace turns "A." into "A, " and "C." into "C", so this emits "Agency A, CaseloadCount
         ' C", a comma join whose join condition sits in the WHERE clause.
         lsSql = lsSql & "Agency " & Replace("A.", ".", ", ", 1, -1) & "CaseloadCount " & Replace("C.", ".", "", 1, -1) & vbNewLine
         ' ServiceSite joins in only for levels 5 and 6, the only ones that read S columns.
         If liGroupLevel = 5 Or liGroupLevel = 6 Then
            lsSql = lsSql & ", ServiceSite S" & vbNewLine
         End If
         lsSql = lsSql & " Left JOIN  PriorityPerWICStatus P  " & _
                         "ON C.WicStatus= P.WicStatus AND C." & _
                         " Priority=P.Priority" & vbNewLine
         lsSql = lsSql & "WHERE" & vbNewLine
         lsSql = lsSql & "A.AgencyID = C.AgencyID" & vbNewLine
         ' Keeps fiscal-year rows up to the current month, compared as fixed-width CCYYMM strings,
         ' and only redeemed rows of agencies that are not hidden.
         lsSql = lsSql & "AND C.ParticipationCYM BETWEEN '" & msFedStart_CCYYMM & "' AND '" & mCurr_CCYYMM & "'" & vbNewLine
         lsSql = lsSql & "AND C.RdmdThisMonth = 'Y'" & vbNewLine
         lsSql = lsSql & "AND A.HiddenAgency='N'" & vbNewLine
         ' Filters to one agency only for the StateOffice report with an agency set; doubling any
         ' single quote keeps the ID inside its literal.
         If ReportBy = StateOfficeReportEnum.StateOffice And Len(AgencyId) > 0 Then
            '--State program 'W'
            lsSql = lsSql & "AND C.AgencyID = '" & Replace(AgencyId, "'", "''") & "'" & vbNewLine
         End If
         ' Odd levels keep only the three listed statuses, which is what lets them be labelled
         ' 'W'.
         If liGroupLevel = 1 Or liGroupLevel = 3 Or liGroupLevel = 5 Then
            lsSql = lsSql & "AND C.WICStatus IN ('" & Enums.WicStatusCode.Pregnant & "','" & Enums.WicStatusCode.BreastFeeding & "','" & Enums.WicStatusCode.NonBreastFeeding & "')" & vbNewLine
         End If

         ' Level 3 adds no grouping column, so it sums all agencies into one row per priority;
         ' level 4 gives one row per WICStatus and priority.
         lsSql = lsSql & "GROUP BY" & vbNewLine
         Select Case liGroupLevel
            Case 1
               lsSql = lsSql & "A.AgencyID," & vbNewLine
               lsSql = lsSql & "A.Name," & vbNewLine
            Case 2
               lsSql = lsSql & "A.AgencyID," & vbNewLine
               lsSql = lsSql & "A.Name," & vbNewLine
               lsSql = lsSql & "C.WICStatus," & vbNewLine
            Case 4
               lsSql = lsSql & "C.WICStatus," & vbNewLine
            Case 5
               lsSql = lsSql & "A.AgencyID," & vbNewLine
               lsSql = lsSql & "A.Name," & vbNewLine
               lsSql = lsSql & "S.ServiceSiteID," & vbNewLine
               lsSql = lsSql & "S.SERVICESITENAME," & vbNewLine
            Case 6
               lsSql = lsSql & "A.AgencyID," & vbNewLine
               lsSql = lsSql & "A.Name," & vbNewLine
               lsSql = lsSql & "S.ServiceSiteID," & vbNewLine
               lsSql = lsSql & "S.SERVICESITENAME," & vbNewLine
               lsSql = lsSql & "C.WICStatus," & vbNewLine
         End Select
         lsSql = lsSql & "isnull( P.Priority,'U')" & vbNewLine
      Next

         ' Applies to the whole union: AgencyID, then WICStatus descending, then Priority, using
         ' column positions that hold for levels 1 to 4.
         lsSql = lsSql & " ORDER BY 1, 3 DESC, 4" & vbNewLine

      mSQL = lsSql

      Catch ex As Exception
         Throw ex
      End Try

   End Sub

   ''' <summary>
   ''' Returns 41 parameters in this layout: four fixed ones, a heading pair per calendar month at
   ''' indexes 4-27, the count of months reached at 28, and one Y/N flag per month at 29-40 in
   ''' fiscal order Oct to Sep.
   ''' </summary>
   Private Function CreateReportParameters() As Reporting.ReportParameter()
      Try
         Dim poReportParameter As New Reporting.ReportParameter
         Dim enClCO, enClO, enOctCO, enNovCO, enDecCO, enFebCO, enMarCO, enSepCO As String
         Dim enJanCO, enAprCO, enMayCO, enJunCO, enJulCO, enAugCO As String
         Dim enCountCloseOutMonths As Integer
         Dim lsPartCCYYMM As String
         Dim litemp As Integer
         Dim lsFiscalStart As String
         Dim larReportParameter As Reporting.ReportParameter()

         enJanCO = "N"
         enFebCO = "N"
         enMarCO = "N"
         enAprCO = "N"
         enMayCO = "N"
         enJunCO = "N"
         enJulCO = "N"
         enAugCO = "N"
         enSepCO = "N"
         enOctCO = "N"
         enNovCO = "N"
         enDecCO = "N"
         enCountCloseOutMonths = 0

         ' ReDim 40 gives indexes 0 to 40, and every slot is filled below.
         ReDim larReportParameter(40)

         larReportParameter(0) = New Reporting.ReportParameter
         larReportParameter(0).Name = RPTHEADING
         larReportParameter(0).Value = mReportHeading

         larReportParameter(1) = New Reporting.ReportParameter
         larReportParameter(1).Name = REPORTPERIOD
         larReportParameter(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)

         larReportParameter(2) = New Reporting.ReportParameter
         larReportParameter(2).Name = ENDOFLISTING
         larReportParameter(2).Value = "Y"

         larReportParameter(3) = New Reporting.ReportParameter
         larReportParameter(3).Name = "USERNAME"
         ' Replaces a missing staff member on the inherited field itself, so later readers also
         ' see the empty string.
         If mStaffMember Is Nothing Then
            mStaffMember = String.Empty
         End If
         larReportParameter(3).Value = mStaffMember

         litemp = 4
         ' Loops over calendar months 1-12 (January first, not fiscal order) and writes two
         ' parameters per month, so litemp ends at 28 after 4 + 24 slots.
         For liCount As Integer = 1 To 12
            larReportParameter(litemp) = New Reporting.ReportParameter
            larReportParameter(litemp).Name = UCase(MonthName(liCount, True)) & HD1_SUFFIX
            REM valid starting month: 10
            lsFiscalStart = IIf(liCount > 9, Mid(msFedStart_CCYYMM, 3, 2), CDbl(Mid((msFedStart_CCYYMM), 3, 2)) + 1)
            ' The heading year is the fiscal start's two-digit year for months 10-12 and that
            ' value plus one for months 1-9. With start digits YY, October shows "OCT YY" and
            ' January "JAN YY+1". CDbl drops a leading zero, which PadLeft puts back; a start year
            ' ending in 99 yields "100".
            lsFiscalStart = lsFiscalStart.PadLeft(2, "0"c)
            larReportParameter(litemp).Value = UCase(MonthName(liCount, True)) & " " & lsFiscalStart

            litemp = litemp + 1
            '-- get the month/year for this month in report
            larReportParameter(litemp) = New Reporting.ReportParameter
            larReportParameter(litemp).Name = UCase(MonthName(liCount, True)) & HD2_SUFFIX

            Dim lsMonth As String = liCount
            lsMonth = lsMonth.PadLeft(2, "0"c)
            ' Forms this month's CCYYMM within the fiscal year: the start year for months 10-12,
            ' the next year for months 1-9.
            lsPartCCYYMM = IIf(liCount > 9, Mid((msFedStart_CCYYMM), 1, 4), CDbl(Mid((msFedStart_CCYYMM), 1, 4)) + 1) & lsMonth

            ' Months after the current month get a blank marker. A reached month is tagged C/O if
            ' closed out, otherwise 30DY or ISSD if it matches the prior 30-day or current issue
            ' month, checked in that order, otherwise blank.
            If CDbl(lsPartCCYYMM) <= CLng(mCurr_CCYYMM) Then
               larReportParameter(litemp).Value =
                  IIf(CInt(lsPartCCYYMM) <= CDbl(mCloseOutMothCCYYMM),
                  "C/O",
                  IIf(CInt(lsPartCCYYMM) = CDbl(mPriorMonth30DayCCYYMM),
                  "30DY",
                  IIf(CInt(lsPartCCYYMM) = CDbl(mCurrentIssueMonthCCYYMM), "ISSD", "")))
            Else
               larReportParameter(litemp).Value = ""
            End If

            litemp = litemp + 1

            '-- set global boolean closeout variables to indicate whether data is available;
            '   this work will not work for Fiscal Year looping
            If CInt(lsPartCCYYMM) <= CInt(mCurr_CCYYMM) Then
               ' Counts every fiscal month up to and including the current one, whether closed out
               ' or not, and sets its flag to Y. With the current month at fiscal March, the count
               ' is 6 and Oct through Mar are Y.
               enCountCloseOutMonths = enCountCloseOutMonths + 1
               If Mid(lsPartCCYYMM, 5, 2) = "01" Then
                  enJanCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "02" Then
                  enFebCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "03" Then
                  enMarCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "04" Then
                  enAprCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "05" Then
                  enMayCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "06" Then
                  enJunCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "07" Then
                  enJulCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "08" Then
                  enAugCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "09" Then
                  enSepCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "10" Then
                  enOctCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "11" Then
                  enNovCO = "Y"
               ElseIf Mid(lsPartCCYYMM, 5, 2) = "12" Then
                  enDecCO = "Y"
               End If
            Else
               enCountCloseOutMonths = enCountCloseOutMonths + 0
            End If
         Next

         ' Index 28 follows directly after the last month-heading slot.
         larReportParameter(28) = New Reporting.ReportParameter
         larReportParameter(28).Name = "NumCloseOutMonths"
         larReportParameter(28).Value = enCountCloseOutMonths

         larReportParameter(29) = New Reporting.ReportParameter
         larReportParameter(29).Name = "IsOctCO"
         larReportParameter(29).Value = enOctCO

         larReportParameter(30) = New Reporting.ReportParameter
         larReportParameter(30).Name = "IsNovCO"
         larReportParameter(30).Value = enNovCO

         larReportParameter(31) = New Reporting.ReportParameter
         larReportParameter(31).Name = "IsDecCO"
         larReportParameter(31).Value = enDecCO

         larReportParameter(32) = New Reporting.ReportParameter
         larReportParameter(32).Name = "IsJanCO"
         larReportParameter(32).Value = enJanCO

         larReportParameter(33) = New Reporting.ReportParameter
         larReportParameter(33).Name = "IsFebCO"
         larReportParameter(33).Value = enFebCO

         larReportParameter(34) = New Reporting.ReportParameter
         larReportParameter(34).Name = "IsMarCO"
         larReportParameter(34).Value = enMarCO

         larReportParameter(35) = New Reporting.ReportParameter
         larReportParameter(35).Name = "IsAprCO"
         larReportParameter(35).Value = enAprCO

         larReportParameter(36) = New Reporting.ReportParameter
         larReportParameter(36).Name = "IsMayCO"
         larReportParameter(36).Value = enMayCO

         larReportParameter(37) = New Reporting.ReportParameter
         larReportParameter(37).Name = "IsJunCO"
         larReportParameter(37).Value = enJunCO

         larReportParameter(38) = New Reporting.ReportParameter
         larReportParameter(38).Name = "IsJulCO"
         larReportParameter(38).Value = enJulCO

         larReportParameter(39) = New Reporting.ReportParameter
         larReportParameter(39).Name = "IsAugCO"
         larReportParameter(39).Value = enAugCO

         larReportParameter(40) = New Reporting.ReportParameter
         larReportParameter(40).Name = "IsSepCO"
         larReportParameter(40).Value = enSepCO

         Return larReportParameter
      Catch ex As Exception
         Throw ex
      End Try

   End Function

   ''' <summary>
   ''' Runs mSQL and copies its rows into a new table of fixed layout: four text keys, twelve
   ''' integer month counts in fiscal order, and the decimal AvgCnt.
   ''' </summary>
   Private Function GetDataSet() As DataSet
      Try
         Dim dsSet, dsReturn As DataSet
         Dim dcCol As DataColumn
         Dim drAllCount, drRow As DataRow
         Dim dtTable As DataTable
         Dim dr1 As DataRow
         Dim liCount As Integer

         ' The Finally block below closes the connection afterward unless a transaction is active.
         dsSet = DBHelper.ExecuteDataSet(mSQL)
         '------ set table name
         dsSet.Tables(0).TableName = "RedeemedParticipation_ttx"
         mReportData.ReportName = msREPORT_NAME
         dsReturn = New DataSet()

         dtTable = New DataTable()
         dtTable.TableName = "RedeemedParticipation_ttx"

         dcCol = New DataColumn()
         dcCol.ColumnName = "AgencyId"
         dcCol.DataType = GetType(String)
         ' MaxLength makes the table reject a longer value when it is set; 3 fits the 'ZZZ' total
         ' rows.
         dcCol.MaxLength = 3
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "AgencyName"
         dcCol.DataType = GetType(String)
         dcCol.MaxLength = 50
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "WicStatus"
         dcCol.DataType = GetType(String)
         dcCol.MaxLength = 1
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "Priority"
         dcCol.DataType = GetType(String)
         dcCol.MaxLength = 1
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "OctCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "NovCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "DecCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "JanCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "FebCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "MarCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "AprCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "MayCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "JunCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "JulCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "AugCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         dcCol = New DataColumn()
         dcCol.ColumnName = "SepCnt"
         dcCol.DataType = GetType(Integer)
         dtTable.Columns.Add(dcCol)

         '' ------ AvgCnt column
         dcCol = New DataColumn()
         dcCol.ColumnName = "AvgCnt"
         dcCol.DataType = GetType(System.Decimal)
         dtTable.Columns.Add(dcCol)

         For Each dr1 In dsSet.Tables(0).Rows

            drRow = dtTable.NewRow

            ' Copies by position up to the source's column count but looks up by the new table's
            ' column names. So the query must return no more than these 17 columns, and each name
            ' must exist in it. Column lookup falls back to a case-insensitive match, which is how
            ' AgencyId finds AgencyID.
            For liCount = 0 To dsSet.Tables(0).Columns.Count - 1
               drRow.Item(dtTable.Columns.Item(liCount).ColumnName) = dr1.Item(dtTable.Columns.Item(liCount).ColumnName)
            Next

            dtTable.Rows.Add(drRow)
         Next

         dsReturn.Tables.Add(dtTable)

         Return dsReturn

      Catch ex As Exception
         Throw ex
      Finally
         ' Leaves the connection open inside a transaction so the caller's later statements can
         ' still use it.
         If Not DBHelper.inTransaction Then
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
         End If
      End Try

   End Function

#End Region

End Class
