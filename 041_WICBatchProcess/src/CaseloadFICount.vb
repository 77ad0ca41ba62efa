' Builds one CaseLoadCount row for each participation month, StateWICID and program code, by
' counting food instruments for three months in turn. StartProcess reads the close, prior and
' current month-ends and calls BuildSQL for each one. BuildSQL assembles a three-branch UNION
' query and passes it to ProcessData. ProcessData walks the sorted rows, adds each group's totals
' into the class-level counters, and writes each finished group through UpdateCaseLoadCount or
' InsertCaseLoadCount, which read those shared fields. After all three months, ClearInvalidData
' zeroes rows from the close month onward that this run's process number did not touch.
Option Explicit On

Imports WIC.Utilities
Imports WIC.Common
Imports WIC.Common.Utilities
Public Class CaseloadFICount
    Inherits EOMReportingBase

#Region " ALL CONSTANTS - Public Private "
    ''' <summary>
    ''' The quotes are part of the value so it can be compared as a SQL literal; each comparison
    ''' strips them with Replace before matching StateWICID. BuildSQL writes the same text as a
    ''' literal in its second UNION branch.
    ''' </summary>
    Const NonIssueWICID As String = "'PAIDNISS'"
    ''' <summary>
    ''' Stripped of its quotes in the same way, this matches the literal StateWICID that the third
    ''' UNION branch in BuildSQL gives to compliance-buy instruments.
    ''' </summary>
    Const FIComByWICID As String = "'FICOMPBY'"
#End Region

#Region " ALL Class Level Variables - Private Public "
    ''' <summary>
    ''' The counters from here to mWrkCountFIRejected hold the totals of the group ProcessData is
    ''' adding up. They are reset at each group break and read by UpdateCaseLoadCount and
    ''' InsertCaseLoadCount when the group is written.
    ''' </summary>
    Private mWrkCountFIIssued As Long
    Private mWrkCountFIPresented As Long
    Private mWrkCountFIRedeemed As Long
    Private mWrkCountFIVoided As Long
    Private mWrkCountFIUnredeemed As Long
    Private mWrkCountFIIssuedRebate As Long
    Private mWrkCountFIRedeemedRebate As Long
    ''' <summary>
    ''' Holds the PaidAmt total of the instruments counted as redeemed. It is written into the SQL
    ''' text with CStr.
    ''' </summary>
    Private mWrkSumFIRedeemed As Double
    Private mWrkSumFIRedeemedRebate As Double
    ''' <summary>
    ''' Holds a 'Y' or 'N' flag set by ProcessData just before each write. Only InsertCaseLoadCount
    ''' uses the two flags; UpdateCaseLoadCount works them out again in SQL.
    ''' </summary>
    Private mWrkRptedThisMonth As String
    Private mWrkRdmdThisMonth As String
    Private mWrkCountFIRejected As Long

    ''' <summary>
    ''' Identifies this run. UpdateCaseLoadCount uses it to choose between adding to a row's counts
    ''' and replacing them. ClearInvalidData uses it to leave alone rows written during this run.
    ''' </summary>
    Private mProcessNbr As Long
    ''' <summary>
    ''' These five values are taken from the first row of each group, which is the row with the
    ''' latest FirstUseDate under BuildSQL's ORDER BY. Both writers store them on the CaseLoadCount
    ''' row.
    ''' </summary>
    Private mSavAgencyID As String
    Private mSavServiceSiteID As String
    Private mSavWICStatus As String
    Private mSavPriority As String
    Private mSavSubPriority As String

    ''' <summary>
    ''' StartProcess sets these three as yyyyMM strings. ProcessData compares them as strings with
    ''' ParticipationDate and as numbers, through CDbl, with the paid month.
    ''' </summary>
    Private mCloseMonthEndYYYYMM As String
    Private mPriorMonthEndYYYYMM As String
    Private mCurrentMonthEndYYYYMM As String
    ''' <summary>
    ''' Taken from the first row of each group. The writers store it only when it is one of four
    ''' accepted single characters.
    ''' </summary>
    Private mAmountBreastfed As String
#End Region

#Region " ALL PRIVATE - PUBLIC PROCEDURES FUNCTIONS "

    ''' <summary>
    ''' Builds the month's query in three branches. The first covers non-compliance-buy sets for the
    ''' month. The second covers non-compliance-buy sets with no participation date that were paid
    ''' within the month. The third covers compliance-buy sets for the month. The four ?
    ''' placeholders appear in the order month, start date, end date, month, and ProcessData fills
    ''' them in exactly that order.
    ''' </summary>
    Private Sub BuildSQL(ByVal ProcessMonthYYYYMM As String)
        Dim SelectFromText As String = String.Empty
        Dim MonthEndDate As DateTime
        Dim MonthStartDate As DateTime
        Dim MInfo As String
        Dim SInfo As String
        Dim WInfo As String
        Try

            ' Right gives the two-digit month and Left the four-digit year of the yyyyMM input.
            ' They are joined as "MM/01/YYYY" and parsed with Convert.ToDateTime under the current
            ' culture.
            MonthStartDate = Convert.ToDateTime(Microsoft.VisualBasic.Right(ProcessMonthYYYYMM, 2) + "/01/" + Microsoft.VisualBasic.Left(ProcessMonthYYYYMM, 4))
            ' DateSerial with month + 1 moves past December into January of the next year.
            ' Subtracting one day then gives the last day of the input month at midnight.
            MonthEndDate = Convert.ToDateTime(DateSerial(Year(MonthStartDate), Month(MonthStartDate) + 1, 1).AddDays(-1))

            ' The column order must be the same in all three branches for the UNION to work. The
            ' ORDER BY also uses positions: 1 ParticipationDate, 2 StateWICID, 3 ProgramCode, 9
            ' FirstUseDate, 10 IssuedDate.
            MInfo = "FI.ParticipationDate, " + ControlChars.NewLine
            MInfo += "FI.StateWICID, FI.ProgramCode, FI.SerialNo, FI.VoidedDate, " + ControlChars.NewLine
            MInfo += "FI.PresentmentAmt, FI.PaidDate, FI.PaidAmt, " + ControlChars.NewLine
            MInfo += "FI.FirstUseDate, FI.IssuedDate, "
            MInfo += "FI.AgencyID, FI.ServiceSiteID, " + ControlChars.NewLine
            MInfo += "FI.WICStatus, FI.Priority, FI.SubPriority, " + ControlChars.NewLine
            ' RebateAgreement is 'Y' when the RAGR join finds the serial number under an agreement
            ' whose dates cover IssuedDate. UNION removes duplicate rows, so a serial that matches
            ' several agreements still appears only once.
            MInfo += "CASE WHEN (RAGR.SerialNo IS NULL) THEN 'N' ELSE 'Y' END AS RebateAgreement, " + ControlChars.NewLine
            ' UpdateInd is 'Y' when a CaseLoadCount row with the same month, StateWICID and
            ' program code already exists. ProcessData uses it to choose an update instead of an
            ' insert.
            MInfo += "CASE WHEN (CLC.ParticipationCYM IS Null) THEN 'N' ELSE 'Y' END AS UpdateInd,  " + ControlChars.NewLine
            MInfo += "FI.Rejected, FI.AmountBreastfed " + ControlChars.NewLine

            ' The derived table takes participant, site and status columns from the set (FIS) and
            ' instrument columns from FI, and is then aliased as FI for the outer select.
            SInfo = "(SELECT " + ControlChars.NewLine
            SInfo += "FIS.ParticipationDate, FIS.StateWICID, FI.ProgramCode, " + ControlChars.NewLine
            SInfo += "FI.SerialNo, FI.VoidedDate, FI.PresentmentAmt, " + ControlChars.NewLine
            SInfo += "FI.PaidDate, FI.PaidAmt, FIS.FirstUseDate, FIS.IssuedDate, " + ControlChars.NewLine
            SInfo += "FIS.AgencyID, FIS.ServiceSiteID, FIS.WICStatus, " + ControlChars.NewLine
            SInfo += "FIS.Priority, FIS.SubPriority, FI.Rejected, FIS.AmountBreastfed " + ControlChars.NewLine
            SInfo += " FROM " + ControlChars.NewLine
            SInfo += Me.Qualifier + "FoodInstrumentSet FIS, " + ControlChars.NewLine
            SInfo += Me.Qualifier + "FoodInstrument FI " + ControlChars.NewLine
            SInfo += " WHERE " + ControlChars.NewLine
            ' Only sets that are not compliance buys, belong to the month, and have both a
            ' StateWICID and a WICStatus feed the first branch.
            SInfo += "FIS.ComplianceBuy = 'N' AND " + ControlChars.NewLine
            SInfo += "FIS.ParticipationDate = ? AND " + ControlChars.NewLine
            SInfo += "FIS.StateWICID IS NOT NULL AND " + ControlChars.NewLine
            SInfo += "FIS.WICStatus IS NOT NULL AND " + ControlChars.NewLine
            SInfo += "FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID ) FI " + ControlChars.NewLine
            ' These join keys are the same three columns that UpdateCaseLoadCount uses in its
            ' WHERE clause, so UpdateInd predicts whether that UPDATE will find a row.
            SInfo += "LEFT OUTER JOIN " + Me.Qualifier + "CaseLoadCount CLC ON FI.ParticipationDate = CLC.ParticipationCYM AND FI.StateWICID = CLC.StateWICID AND FI.ProgramCode = CLC.ProgramCode " + ControlChars.NewLine
            ' RAGR is grouped to one row per serial number and agreement period, so the outer join
            ' can test IssuedDate against each period.
            SInfo += " LEFT OUTER JOIN (SELECT FIC.SerialNo, RA.EffectiveDT, RA.ExpirationDT " + ControlChars.NewLine
            SInfo += " FROM " + ControlChars.NewLine
            SInfo += Me.Qualifier + "RebateAgreement RA, " + ControlChars.NewLine
            SInfo += Me.Qualifier + "RebateAgreementItemRX RAI, " + ControlChars.NewLine
            SInfo += Me.Qualifier + "V_FoodItemOnCheck FIC " + ControlChars.NewLine
            SInfo += " WHERE " + ControlChars.NewLine
            SInfo += "RA.AgreementID = RAI.AgreementID AND " + ControlChars.NewLine
            SInfo += "RA.SupplierID = RAI.SupplierID AND " + ControlChars.NewLine
            SInfo += "RAI.DistributionItemID = FIC.FoodDistributionItem " + ControlChars.NewLine
            SInfo += "GROUP BY FIC.SerialNo, RA.EffectiveDT, RA.ExpirationDT) RAGR ON FI.SerialNo = RAGR.SerialNo AND FI.IssuedDate BETWEEN RAGR.EffectiveDT And RAGR.ExpirationDT " + ControlChars.NewLine

            SelectFromText = "SELECT " + MInfo + "FROM " + SInfo

            SelectFromText += "UNION " + ControlChars.NewLine

            ' With CONVERT style 120 cut to varchar(4) the result is the year, and with style 101
            ' cut to varchar(2) it is the month. Joined, they give a yyyyMM value built from
            ' PaidDate in place of the missing participation month.
            MInfo = " CONVERT(varchar(4), FI.Paiddate, 120) + convert(varchar(2), FI.Paiddate, 101) AS ParticipationDate, " + ControlChars.NewLine
            MInfo += "'PAIDNISS', " + ControlChars.NewLine
            MInfo += "FI.ProgramCode, FI.SerialNo, FI.VoidedDate, " + ControlChars.NewLine
            MInfo += "FI.PresentmentAmt, FI.PaidDate, FI.PaidAmt, " + ControlChars.NewLine
            ' Fixed 'ZZZ' and 'Z' values fill the agency, site, status and priority columns. The
            ' unnamed 'N' takes the RebateAgreement position, because UNION uses the column names
            ' of the first branch.
            MInfo += "NULL AS FirstUseDate, NULL As IssuedDate, 'ZZZ' AS AgencyID, 'ZZZ' AS ServiceSiteID, 'Z' AS WICStatus,  'Z' AS Priority, 'Z' AS SubPriority, 'N', " + ControlChars.NewLine
            MInfo += "CASE WHEN (CLC.ParticipationCYM IS Null) THEN 'N' ELSE 'Y' END AS UpdateInd, FI.Rejected, FIS.AmountBreastfed  " + ControlChars.NewLine


            SInfo = Me.Qualifier + "FoodInstrument FI  " + ControlChars.NewLine
            SInfo += "INNER JOIN " + Me.Qualifier + "FoodInstrumentSet FIS ON FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID " + ControlChars.NewLine
            ' The CaseLoadCount lookup uses the same month value derived from PaidDate and the
            ' fixed StateWICID, so UpdateInd matches the key these rows are grouped under.
            SInfo += "LEFT OUTER JOIN " + Me.Qualifier + "CaseLoadCount CLC ON CONVERT(varchar(4), FI.PaidDate, 120) + convert(varchar(2), FI.PaidDate, 101) = CLC.ParticipationCYM AND FI.ProgramCode = CLC.ProgramCode" + ControlChars.NewLine
            SInfo += " AND 'PAIDNISS' = CLC.StateWICID " + ControlChars.NewLine

            ' The two placeholders receive MonthStartDate and MonthEndDate, so only instruments
            ' whose sets have no participation date and were paid within the processed month are
            ' included.
            WInfo = "FIS.ComplianceBuy = 'N' AND " + ControlChars.NewLine
            WInfo += "FIS.ParticipationDate is NULL AND " + ControlChars.NewLine
            WInfo += "FI.PaidDate BETWEEN ? AND ? " + ControlChars.NewLine
            SelectFromText += "SELECT " + MInfo + "FROM " + SInfo + "WHERE " + WInfo

            SelectFromText += "UNION " + ControlChars.NewLine

            MInfo = " FIS.ParticipationDate, " + ControlChars.NewLine
            MInfo += "'FICOMPBY', " + ControlChars.NewLine
            MInfo += "FI.ProgramCode, FI.SerialNo, FI.VoidedDate, " + ControlChars.NewLine
            MInfo += "FI.PresentmentAmt, FI.PaidDate, FI.PaidAmt, " + ControlChars.NewLine
            MInfo += "NULL AS FirstUseDate, NULL As IssuedDate, 'ZZZ' AS AgencyID, 'ZZZ' AS ServiceSiteID, 'Z' AS WICStatus,  'Z' AS Priority, 'Z' AS SubPriority, 'N', " + ControlChars.NewLine
            MInfo += "CASE WHEN (CLC.ParticipationCYM IS Null) THEN 'N' ELSE 'Y' END AS UpdateInd, " + ControlChars.NewLine
            MInfo += "FI.Rejected, FIS.AmountBreastfed AS AmountBreastfed  " + ControlChars.NewLine


            SInfo = Me.Qualifier + "FoodInstrument FI " + ControlChars.NewLine
            ' The joins are outer joins, but the WHERE tests FIS columns, so instruments without a
            ' matching set drop out.
            SInfo += " LEFT OUTER JOIN " + Me.Qualifier + "FoodInstrumentSet FIS ON FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID " + ControlChars.NewLine
            SInfo += " LEFT OUTER JOIN " + Me.Qualifier + "CaseLoadCount CLC ON FIS.ParticipationDate = CLC.ParticipationCYM AND FI.ProgramCode = CLC.ProgramCode" + ControlChars.NewLine
            SInfo += " AND 'FICOMPBY' = CLC.StateWICID " + ControlChars.NewLine

            ' Compliance-buy sets for the month are reported under the fixed StateWICID, whatever
            ' their real StateWICID is, as long as it is not null.
            WInfo = "FIS.ComplianceBuy = 'Y' AND " + ControlChars.NewLine
            WInfo += "FIS.ParticipationDate = ? AND " + ControlChars.NewLine
            WInfo += "FIS.StateWICID IS NOT NULL " + ControlChars.NewLine

            SelectFromText += "SELECT " + MInfo + "FROM " + SInfo + "WHERE " + WInfo
            ' Sorting by month, StateWICID and program code puts each group's rows next to each
            ' other, which ProcessData's group-break test depends on. Descending FirstUseDate and
            ' then IssuedDate decide which row comes first in each group and therefore supplies
            ' the saved agency, site and status.
            SelectFromText += "ORDER BY 1, 2, 3, 9 desc, 10 desc"
            ProcessData(SelectFromText, ProcessMonthYYYYMM, MonthStartDate, MonthEndDate)

        Catch ex As Exception
            Rethrow(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every row of the month's query, then adds them up group by group, inside one
    ''' transaction that is committed in batches. A group is written when the next row's key
    ''' differs, and the last group is written after the loop.
    ''' </summary>
    Private Sub ProcessData(ByVal sqlText As String, ByVal ProcessMonthYYYYMM As String, _
                            ByVal MonthStartDate As DateTime, ByVal MonthEndDate As DateTime)
        Dim wrkDS As New DataSet
        Dim wrkSavParticipationDate As String = String.Empty
        Dim wrkSavStateWICID As String = String.Empty
        Dim wrkSavProgramCode As String = String.Empty
        Dim wrkSavUpdateInd As String = String.Empty
        Dim processCounter As Long
        Dim wrkFirstTime As Boolean
        Dim wrkRedeemed As String
        Dim myData As DataRowView
        Try

            ' Each AddParameter call replaces the first remaining ?, so these four calls must
            ' follow the placeholder order in BuildSQL's text.
            sqlText = AddParameter(sqlText, SQLFormat(ProcessMonthYYYYMM))
            ' CStr formats the dates in the current culture's short date form before SQLFormat
            ' quotes them.
            sqlText = AddParameter(sqlText, SQLFormat(CStr(MonthStartDate)))
            sqlText = AddParameter(sqlText, SQLFormat(CStr(MonthEndDate)))
            sqlText = AddParameter(sqlText, SQLFormat(ProcessMonthYYYYMM))
            ' All rows are loaded before the transaction begins, so the read does not take part in
            ' the writes that follow.
            wrkDS = DBHelper.ExecuteDataSet(sqlText)
            ' Starting as True makes sure no write happens at the first group break, when nothing
            ' has been counted yet.
            wrkFirstTime = True
            DBHelper.BeginTrans()
            For Each myData In wrkDS.Tables(0).DefaultView
                ' A break happens when any of the three keys differs from the saved ones, after
                ' IsItNull has been applied to both sides.
                If _
                    (IsItNull(wrkSavParticipationDate) = IsItNull(myData("ParticipationDate"))) _
                     = False Or _
                     (IsItNull(wrkSavStateWICID) = IsItNull(myData(FOODINSTRUMENT_STATEWICID))) _
                     = False Or _
                     (IsItNull(wrkSavProgramCode) = IsItNull(myData(FOODINSTRUMENT_PROGRAMCODE))) _
                     = False Then
                    ' Skips the write when the group just ended produced no rows, which is only
                    ' the case before the first row is processed.
                    If wrkFirstTime = False Then
                        ' The flag is 'Y' when more instruments were issued than voided and the
                        ' group is neither of the two fixed StateWICIDs. For example, 3 issued and
                        ' 3 voided gives 'N', while 3 issued and 1 voided gives 'Y'.
                        mWrkRptedThisMonth = _
                        CType(IIf(mWrkCountFIIssued > mWrkCountFIVoided And _
                                  wrkSavStateWICID <> CType(Replace(FIComByWICID, "'", "", 1, -1, _
                                                                    Microsoft.VisualBasic _
                                                                        .CompareMethod.Binary), _
                                                            String) And _
                                  wrkSavStateWICID <> CType(Replace(NonIssueWICID, "'", "", 1, -1, _
                                                                    Microsoft.VisualBasic _
                                                                        .CompareMethod.Binary), _
                                                            String), _
                                  "Y", "N"), String)

                        ' The flag is 'Y' when at least one instrument was redeemed or rejected,
                        ' again leaving out the two fixed StateWICIDs. For example, 0 redeemed and
                        ' 1 rejected gives 'Y'.
                        mWrkRdmdThisMonth = _
                        CType(IIf(mWrkCountFIRedeemed + mWrkCountFIRejected > 0 And _
                                  wrkSavStateWICID <> CType(Replace(FIComByWICID, "'", "", 1, -1, _
                                                                    Microsoft.VisualBasic _
                                                                        .CompareMethod.Binary), _
                                                            String) And _
                                  wrkSavStateWICID <> CType(Replace(NonIssueWICID, "'", "", 1, -1, _
                                                                    Microsoft.VisualBasic _
                                                                        .CompareMethod.Binary), _
                                                            String), _
                                  "Y", "N"), String)


                        ' The update-or-insert choice uses the UpdateInd of the group's first row.
                        ' That value was set by the query's CaseLoadCount join before any writes
                        ' in this run.
                        If wrkSavUpdateInd = "Y" Then
                            UpdateCaseLoadCount(wrkSavParticipationDate, wrkSavStateWICID, wrkSavProgramCode)
                        Else
                            InsertCaseLoadCount(wrkSavParticipationDate, wrkSavStateWICID, wrkSavProgramCode)
                        End If

                        ' When the count of written groups reaches 1000, the work so far is
                        ' committed and a new transaction is opened, so the CommitTrans after the
                        ' loop has a transaction to close.
                        processCounter += 1
                        If processCounter >= 1000 Then
                            DBHelper.CommitTrans()
                            DBHelper.BeginTrans()
                        End If
                    End If
                    '10/30/08   Changing Ticket 101445, If the FI stateWICID is null should have an update ind which if set to 
                    '               Y will cause an update otherwise, insert.
                    '               Added to the select the update ind. 
                    wrkSavParticipationDate = IsItNull(myData("ParticipationDate"))
                    ' The saved keys are compared with each following row and passed to the writer
                    ' when this group ends.
                    wrkSavStateWICID = IsItNull(myData(FOODINSTRUMENT_STATEWICID))
                    wrkSavProgramCode = IsItNull(myData(FOODINSTRUMENT_PROGRAMCODE))
                    wrkSavUpdateInd = IsItNull(myData("UpdateInd"))
                    ' AmountBreastfed is taken from the group's first row and is not changed by
                    ' the rows after it.
                    mAmountBreastfed = IsItNull(myData("AmountBreastfed"))
                    ' Each counter starts again at zero so the new group's totals do not include
                    ' the group just written.
                    mWrkCountFIIssued = 0
                    mWrkCountFIPresented = 0
                    mWrkCountFIRedeemed = 0
                    mWrkCountFIVoided = 0
                    mWrkCountFIUnredeemed = 0
                    mWrkCountFIIssuedRebate = 0
                    mWrkCountFIRedeemedRebate = 0
                    mWrkSumFIRedeemed = 0
                    mWrkSumFIRedeemedRebate = 0
                    mWrkCountFIRejected = 0
                    ' Set back to True so the block below saves agency, site, status and priority
                    ' from this first row of the new group.
                    wrkFirstTime = True
                End If
                If wrkFirstTime = True Then
                    wrkFirstTime = False
                    mSavAgencyID = IsItNull(myData("AgencyID"))
                    mSavServiceSiteID = IsItNull(myData("ServiceSiteID"))
                    mSavWICStatus = IsItNull(myData("WICStatus"))
                    mSavPriority = IsItNull(myData("Priority"))
                    mSavSubPriority = IsItNull(myData("SubPriority"))
                End If
                ' Here wrkRedeemed = "N" is the case in which a paid instrument is counted as
                ' redeemed further down. "Y" leaves it out. For example, a close-month instrument
                ' paid in a month before the close month falls through to "Y" and is not counted
                ' as redeemed. A prior-month instrument paid in the current month matches and gets
                ' "N".
                If IsItNull(myData("ParticipationDate")) = String.Empty And _
                    (Not IsDBNull(myData(FOODINSTRUMENT_PAIDAMT)) AndAlso _
                    myData(FOODINSTRUMENT_PAIDAMT) > 0) Then
                    wrkRedeemed = "N"
                ElseIf IsItNull(myData(FOODINSTRUMENT_PAIDDATE)) = String.Empty Then
                    wrkRedeemed = "N"
                ElseIf IsItNull(myData("ParticipationDate")) = mCloseMonthEndYYYYMM And _
                        GetYearMonth(CDate(IsItNull(myData(FOODINSTRUMENT_PAIDDATE)))) >= CDbl(mCloseMonthEndYYYYMM) And _
                        GetYearMonth(CDate(IsItNull(myData(FOODINSTRUMENT_PAIDDATE)))) <= CDbl(mCurrentMonthEndYYYYMM) Then
                    wrkRedeemed = "N"
                ElseIf IsItNull(myData("ParticipationDate")) = mPriorMonthEndYYYYMM And _
                        GetYearMonth(CDate(IsItNull(myData(FOODINSTRUMENT_PAIDDATE)))) >= CDbl(mPriorMonthEndYYYYMM) And _
                        GetYearMonth(CDate(IsItNull(myData(FOODINSTRUMENT_PAIDDATE)))) <= CDbl(mCurrentMonthEndYYYYMM) Then
                    wrkRedeemed = "N"
                ElseIf IsItNull(myData("ParticipationDate")) = mCurrentMonthEndYYYYMM And _
                        GetYearMonth(CDate(IsItNull(myData(FOODINSTRUMENT_PAIDDATE)))) = CDbl(mCurrentMonthEndYYYYMM) Then
                    wrkRedeemed = "N"
                Else
                    wrkRedeemed = "Y"
                End If
                '8/2/06
                'It has been stated that the FI should be counted as an 
                'issue as soon as its paid date has elapsed;
                'but also that an FI should 
                'not be counted as redeemed until its
                'paid date is in the past.
                'Have removed statements in code that relate to this change since they conflict
                'with the statements below.

                'Accounting terms don't fit Wic situation.
                'Since FI is not received a wic participant and checks are not disbursed until
                'after paid date has elapsed and money is transferred than if counted as redeemed
                'prior to paid date it would still be an issue not as recived like from a participant
                'who redeemed it in the store.
                'If payments to state were made at the properate time "ie after paid date has passed"
                'then  it would be beter to count it as a redeem earlier than paid date
                'because we would get credit for amount of money automatically reinvested same as
                'a check from a participant. 
                'It would be real time to payment of state where the state would divided payment
                'to us "Wic agency" by carrying the balance until paid date has elasped because
                'that is when we can say for sure whats in the checkbook.  At any given point
                'of time there would be a difference of what state is carrying and what we truly have
                'available in checkbook "this is the risk for the state".


                'It was also stated that FI should not be counted a redeemed until its paid date has
                'passed. As a result, we have to consider
                'the scenario where you cannot count the FI as redeemed until its paid date 
                'has passed; however, on the day its paid date till current month the fi is
                'counted as an issue and not a redeem.
                'Because the FIs redeemed don't get counted as redeemed until their paid date has elapsed
                'these FIs stay on the unredeemed list even if they have been disbursed. This
                'then creates cents variance on the unredeemed report unless this variance is accounted for.




                mWrkCountFIIssued += 1
                ' Presented counts every row with a positive PresentmentAmt, whatever the
                ' redemption rule gives.
                If Not IsDBNull(myData(FOODINSTRUMENT_PRESENTMENTAMT)) AndAlso _
                        myData(FOODINSTRUMENT_PRESENTMENTAMT) > 0 Then
                    mWrkCountFIPresented += 1
                End If
                ' An instrument counts as redeemed, and its PaidAmt is added to the sum, only when
                ' it has a positive PaidAmt and the rule above set "N".
                If (Not IsDBNull(myData(FOODINSTRUMENT_PAIDAMT)) AndAlso _
                    myData(FOODINSTRUMENT_PAIDAMT) > 0) And _
                    wrkRedeemed = "N" Then
                    mWrkCountFIRedeemed += 1
                    mWrkSumFIRedeemed += myData(FOODINSTRUMENT_PAIDAMT)
                End If

                '9/13/08
                'Changing report for cash totals based state FI should only
                'be counted as outstanding if not paid date is NULL.
                'When checks over 4 years are expired they are state redeemed and no
                'longer outstanding; however, no food instrument was redeemed so they
                'are not counted as redeemed FI.
                'The summary for WIC redeemed FI does not show these FIs; rather it is
                'shown as an expired variance
                'Outstanding should not be used for compliance issues, rather actual transactions.
                'Since they don't know what the state did the expired checks and we 
                'should use actuals. The state redeemed them on the day they disbursed 
                'the check back to them, not actually on the date of the check like if 
                'a food instrument had been redeemed.

                If IsItNull(myData(FOODINSTRUMENT_VOIDEDDATE)) <> String.Empty And _
                            IsItNull(myData(FOODINSTRUMENT_PAIDDATE)) = String.Empty Then
                    ' An instrument counts as voided only when it is voided and unpaid. A row with
                    ' both a VoidedDate and a PaidDate counts as neither voided nor unredeemed.
                    mWrkCountFIVoided += 1
                End If
                If IsItNull(myData(FOODINSTRUMENT_PAIDDATE)) = String.Empty And _
                    IsItNull(myData(FOODINSTRUMENT_VOIDEDDATE)) = String.Empty Then
                    ' Unredeemed means neither paid nor voided.
                    mWrkCountFIUnredeemed += 1
                End If
                ' Rebate counts follow the same redeemed rule but only for rows whose
                ' RebateAgreement is 'Y'. Rows from the second and third branches always carry
                ' 'N'.
                If myData("RebateAgreement") = "Y" Then
                    mWrkCountFIIssuedRebate += 1
                    If (Not IsDBNull(myData(FOODINSTRUMENT_PAIDAMT)) AndAlso _
                        myData(FOODINSTRUMENT_PAIDAMT) > 0) And _
                        wrkRedeemed = "N" Then
                        mWrkCountFIRedeemedRebate += 1
                        mWrkSumFIRedeemedRebate += myData(FOODINSTRUMENT_PAIDAMT)
                    End If
                End If

                If UCase(myData(FOODINSTRUMENT_REJECTED)) = "Y" Then
                    mWrkCountFIRejected += 1
                End If

            Next
            ' Writes the last group, which never reaches a group break inside the loop. It uses
            ' the same flag rules and the same update-or-insert choice.
            If wrkFirstTime = False Then
                mWrkRptedThisMonth = CStr(IIf(mWrkCountFIIssued > mWrkCountFIVoided And _
                    wrkSavStateWICID <> Replace(FIComByWICID, "'", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary) And _
                    wrkSavStateWICID <> Replace(NonIssueWICID, "'", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary), "Y", "N"))
                mWrkRdmdThisMonth = _
                CStr(IIf(((mWrkCountFIRedeemed + mWrkCountFIRejected) > 0) And _
                    wrkSavStateWICID <> Replace(FIComByWICID, "'", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary) And _
                    wrkSavStateWICID <> Replace(NonIssueWICID, "'", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary), "Y", "N"))

                If wrkSavUpdateInd = "Y" Then
                    UpdateCaseLoadCount(wrkSavParticipationDate, wrkSavStateWICID, wrkSavProgramCode)
                Else
                    InsertCaseLoadCount(wrkSavParticipationDate, wrkSavStateWICID, wrkSavProgramCode)
                End If
            End If
            ' Commits the groups written since the last batch commit.
            DBHelper.CommitTrans()
        Catch ex As Exception
            ' A rollback undoes only the writes since the last 1000-group commit. Batches
            ' committed earlier stay in the table.
            DBHelper.RollbackTrans()
            Rethrow(ex)
        Finally
            ' The connection is closed only when no transaction is open, so a shared transaction
            ' is not cut off partway.
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes the current group into the existing CaseLoadCount row. Each counter is added to the
    ''' stored value when the row already has this run's ProcessNbr and replaces it otherwise. For
    ''' example, a row from an earlier run with COUNTFIISSUED 50 becomes 12 after a write of 12, and
    ''' a second write of 3 in the same run makes it 15.
    ''' </summary>
    Private Sub UpdateCaseLoadCount(ByVal participationDate As String, ByVal stateWICID As String, ByVal programCode As String)
        Dim strSQL As String
        Try
            strSQL = "UPDATE " + Qualifier + "CASELOADCOUNT "
            strSQL += "SET "
            strSQL += "AGENCYID = " + SQLFormat(mSavAgencyID)
            strSQL += ", SERVICESITEID = " + SQLFormat(mSavServiceSiteID)
            strSQL += ", WICSTATUS =  " + SQLFormat(mSavWICStatus)
            ' An empty saved priority is written as SQL NULL rather than as an empty quoted
            ' string.
            strSQL += ", PRIORITY = " + IIf(mSavPriority.Length > 0, SQLFormat(mSavPriority), "NULL").ToString
            strSQL += ", SUBPRIORITY = " + SQLFormat(mSavSubPriority)


            strSQL += ", COUNTFIISSUED = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN COUNTFIISSUED + " + CStr(mWrkCountFIIssued)
            strSQL += " ELSE " + CStr(mWrkCountFIIssued)
            strSQL += " END"

            strSQL += ", COUNTFIISSUEDREBATE = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN COUNTFIISSUEDREBATE + " + CStr(mWrkCountFIIssuedRebate)
            strSQL += " ELSE " + CStr(mWrkCountFIIssuedRebate)
            strSQL += " END"

            strSQL += ", COUNTFIPRESENTED = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN COUNTFIPRESENTED + " + CStr(mWrkCountFIPresented)
            strSQL += " ELSE " + CStr(mWrkCountFIPresented)
            strSQL += " END "

            strSQL += ", COUNTFIREDEEMED = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN COUNTFIREDEEMED + " + CStr(mWrkCountFIRedeemed)
            strSQL += " ELSE " + CStr(mWrkCountFIRedeemed)
            strSQL += " END "

            strSQL += ", COUNTFIREDEEMEDREBATE = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN COUNTFIREDEEMEDREBATE + " + CStr(mWrkCountFIRedeemedRebate)
            strSQL += " ELSE " + CStr(mWrkCountFIRedeemedRebate)
            strSQL += " END "

            strSQL += ", COUNTFIVOIDED = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN  COUNTFIVOIDED + " + CStr(mWrkCountFIVoided)
            strSQL += " ELSE " + CStr(mWrkCountFIVoided)
            strSQL += " END "

            strSQL += ", COUNTFIUNREDEEMEDNOTVOIDED = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN COUNTFIUNREDEEMEDNOTVOIDED + " + CStr(mWrkCountFIUnredeemed)
            strSQL += " ELSE " + CStr(mWrkCountFIUnredeemed)
            strSQL += " END "

            strSQL += ", SUMFIREDEEMED = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN SUMFIREDEEMED + " + CStr(mWrkSumFIRedeemed)
            strSQL += " ELSE " + CStr(mWrkSumFIRedeemed)
            strSQL += " END"

            strSQL += ", SUMFIREDEEMEDREBATE = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN SUMFIREDEEMEDREBATE + " + CStr(mWrkSumFIRedeemedRebate)
            strSQL += " ELSE " + CStr(mWrkSumFIRedeemedRebate)
            strSQL += " END"

            strSQL += ", COUNTFIREJECTED = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
            strSQL += " THEN COUNTFIREJECTED + " + CStr(mWrkCountFIRejected)
            strSQL += " ELSE " + CStr(mWrkCountFIRejected)
            strSQL += " END"

            ' SET expressions in the same UPDATE read the row as it was before the update, so the
            ' CASE tests above still see the earlier ProcessNbr.
            strSQL += ", ProcessNbr = " + CStr(mProcessNbr)

            ' Only the single characters 1, 2, 4 or 5 are stored. Any other value, including an
            ' empty one, is written as '4'.
            If mAmountBreastfed.Length = 1 AndAlso (mAmountBreastfed = "1" Or mAmountBreastfed = "2" Or mAmountBreastfed = "4" Or mAmountBreastfed = "5") Then
                strSQL += ", AmountBreastfed = '" + mAmountBreastfed + "'"
            Else
                strSQL += ", AmountBreastfed = '4'"
            End If

            '9/13/08 Ticket 182786
            'The WIC redeemed FIs doesn't add up correctly because the FIs check write 
            'placed in the truck can be printed in the next processing month. The redeem FIs
            'have already been counted in the report for the month that they are checked written.
            'The FIs whose check write instructions are not placed in the truck until the next processing month
            'should be counted as an issue in the report for the prior month since those FIs are not really
            'available to use.  
            If stateWICID = Replace(NonIssueWICID, "'", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary) Or _
                stateWICID = Replace(FIComByWICID, "'", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary) Then
                ' Rows under the two fixed StateWICIDs always get 'N' for both flags, as in
                ' ProcessData's in-memory calculation.
                strSQL += ", RPTEDTHISMONTH = 'N', RDMDTHISMONTH = 'N' "
            Else
                ' Because the SET sees the pre-update row, this rebuilds COUNTFIISSUED and
                ' COUNTFIVOIDED as they are being written above before comparing them.
                strSQL += ", RPTEDTHISMONTH = CASE WHEN (CASE ProcessNbr WHEN " + CStr(mProcessNbr) + " THEN COUNTFIISSUED + " + CStr(mWrkCountFIIssued) + " ELSE " + CStr(mWrkCountFIIssued) + " END) > (CASE ProcessNbr WHEN " + CStr(mProcessNbr) + " THEN COUNTFIVOIDED + " + CStr(mWrkCountFIVoided) + " ELSE " + CStr(mWrkCountFIVoided) + " END) THEN 'Y' ELSE 'N' END "
                ' When the row already belongs to this run, the stored redeemed and rejected
                ' counts are added to this group's totals before testing for zero. Otherwise only
                ' this group's totals are tested.
                strSQL += ", RDMDTHISMONTH = CASE ProcessNbr WHEN " + CStr(mProcessNbr)
                strSQL += " THEN (CASE COUNTFIREDEEMED + COUNTFIREJECTED + " + CStr(mWrkCountFIRedeemed + mWrkCountFIRejected) + " WHEN  0 THEN 'N' ELSE 'Y' END) "
                strSQL += " ELSE (CASE " + CStr(mWrkCountFIRedeemed + mWrkCountFIRejected) + " WHEN 0 THEN 'N' ELSE 'Y' END) END "

            End If

            strSQL += ", MODIFYUSERID = " + SQLFormat(mUserId)
            strSQL += ", MODIFYDTTM = GetDate() "

            strSQL += " WHERE "
            ' The participation month string is converted to a number for the comparison. The
            ' three keys match the CaseLoadCount join that produced UpdateInd.
            strSQL += "PARTICIPATIONCYM = " + CStr(CLng(participationDate)) + " AND "
            strSQL += "STATEWICID = '" + stateWICID + "' AND "
            strSQL += "PROGRAMCODE = '" + programCode + "'"

            ' Runs inside the transaction that ProcessData opened, so a later failure can roll it
            ' back.
            DBHelper.ExecuteNonQuery(strSQL)
        Catch ex As Exception
            Rethrow(ex)
        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new CaseLoadCount row from the saved group fields. The VALUES list is positional,
    ''' so its order must match the table's column order. It reads the flags that ProcessData sets
    ''' just before calling it.
    ''' </summary>
    Private Sub InsertCaseLoadCount(ByVal participationDate As String, ByVal stateWICID As String, ByVal programCode As String)
        Dim strSQL As String
        Try
            strSQL = "INSERT INTO " + Qualifier + "CASELOADCOUNT  VALUES ("
            ' The participation month is stored as a number, the same way UpdateCaseLoadCount
            ' compares it.
            strSQL += CStr(CLng(participationDate))
            strSQL += ", " + SQLFormat(stateWICID)
            strSQL += ", " + SQLFormat(programCode)
            strSQL += ", " + SQLFormat(mSavAgencyID)
            strSQL += ", " + SQLFormat(mSavServiceSiteID)
            strSQL += ", " + SQLFormat(mSavWICStatus)
            ' As in the update, an empty priority is stored as NULL.
            strSQL += ", " + IIf(mSavPriority.Length > 0, SQLFormat(mSavPriority), "NULL").ToString
            strSQL += ", " + SQLFormat(mSavSubPriority)
            strSQL += ", " + CStr(mWrkCountFIIssued)
            strSQL += ", " + CStr(mWrkCountFIIssuedRebate)
            strSQL += ", " + CStr(mWrkCountFIPresented)
            strSQL += ", " + CStr(mWrkCountFIRedeemed)
            strSQL += ", " + CStr(mWrkCountFIRedeemedRebate)
            strSQL += ", " + CStr(mWrkCountFIVoided)
            strSQL += ", " + CStr(mWrkCountFIUnredeemed)
            strSQL += ", " + CStr(mWrkSumFIRedeemed)
            strSQL += ", " + CStr(mWrkSumFIRedeemedRebate)
            ' These two flags come from ProcessData's calculation, which must run before this
            ' method is called.
            strSQL += ", " + SQLFormat(mWrkRptedThisMonth)
            strSQL += ", " + SQLFormat(mWrkRdmdThisMonth)
            strSQL += ", " + CStr(mWrkCountFIRejected)
            strSQL += ", " + CStr(mProcessNbr)
            strSQL += ", " + SQLFormat(mUserId)
            strSQL += ", getDate() "
            ' Two positional columns are filled with NULL.
            strSQL += ", null, null "
            ' Uses the same accepted single characters and the same default '4' as the update.
            If mAmountBreastfed.Length = 1 AndAlso (mAmountBreastfed = "1" Or mAmountBreastfed = "2" Or mAmountBreastfed = "4" Or mAmountBreastfed = "5") Then
                strSQL += ", '" + mAmountBreastfed + "'"
            Else
                strSQL += ", '4'"
            End If
            strSQL += ")"
            DBHelper.ExecuteNonQuery(strSQL)
        Catch ex As Exception
            Rethrow(ex)
        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " ALL Public Procedures Functions "

    ''' <summary>
    ''' Gets one process number for the whole run, then processes the close, prior and current
    ''' months in that order and clears leftover rows at the end.
    ''' </summary>
    Public Sub StartProcess()
        Dim icount As Integer
        Dim pcSysMgr As New ProcessControl
        Try
            mProcessNbr = GetProcessNbr()
            Dim sysManager As SystemManager = New SystemManager()
            pcSysMgr = sysManager.GetProcessControlInformation()
            sysManager = Nothing
            ' Formats each month-end as a yyyyMM string, the format that ParticipationDate uses in
            ' the query results.
            mCloseMonthEndYYYYMM = pcSysMgr.CloseMonthEndDate.ToString("yyyyMM")
            mPriorMonthEndYYYYMM = pcSysMgr.PriorMonthEndDate.ToString("yyyyMM")
            mCurrentMonthEndYYYYMM = pcSysMgr.CurrentMonthEndDate.ToString("yyyyMM")
            pcSysMgr = Nothing
            For icount = 1 To 3

                Select Case icount
                    Case 1
                        BuildSQL(mCloseMonthEndYYYYMM)
                    Case 2
                        BuildSQL(mPriorMonthEndYYYYMM)
                    Case 3
                        BuildSQL(mCurrentMonthEndYYYYMM)
                End Select
            Next
            ' Runs after all three months so that every row written in this run carries
            ' mProcessNbr and is not cleared.
            ClearInvalidData(CLng(mCloseMonthEndYYYYMM))
        Catch ex As Exception
            Rethrow(ex)
        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Resets counts, sums and flags, and sets AmountBreastfed to '4', on rows from the close month
    ''' onward whose ProcessNbr differs from this run's. These are keys for which none of the three
    ''' queries returned rows.
    ''' </summary>
    Private Sub ClearInvalidData(ByVal closeOutYYYYMM As Long)
        Dim strSQL As String
        Try
            strSQL = "UPDATE " + Qualifier + "CASELOADCOUNT "
            strSQL += "SET "
            strSQL += "COUNTFIISSUED = 0 "
            strSQL += ", COUNTFIISSUEDREBATE = 0 "
            strSQL += ", COUNTFIPRESENTED = 0 "
            strSQL += ", COUNTFIREDEEMED = 0 "
            strSQL += ", COUNTFIREDEEMEDREBATE = 0 "
            strSQL += ", COUNTFIVOIDED = 0 "
            strSQL += ", COUNTFIUNREDEEMEDNOTVOIDED = 0 "
            strSQL += ", SUMFIREDEEMED = 0 "
            strSQL += ", SUMFIREDEEMEDREBATE = 0 "
            strSQL += ", RPTEDTHISMONTH = 'N' "
            strSQL += ", RDMDTHISMONTH = 'N' "
            strSQL += ", MODIFYUSERID = " + SQLFormat(mUserId)
            strSQL += ", MODIFYDTTM = getdate() "
            strSQL += ", AMOUNTBREASTFED = '4' "
            strSQL += " WHERE "
            ' closeOutYYYYMM is compared numerically, so every later month in the table is
            ' included too.
            strSQL += "PARTICIPATIONCYM >= " + CStr(closeOutYYYYMM) + " AND "
            strSQL += "ProcessNbr <> " + CStr(mProcessNbr)
            DBHelper.ExecuteNonQuery(strSQL)
        Catch ex As Exception
            Rethrow(ex)
        Finally
            If DBHelper.inTransaction = False AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the first ? in SQLText with Value. Insert puts Value in front of the ?, and Remove
    ''' then deletes the first ? it finds. For example, "a = ? AND b = ?" with 'X' becomes "a = 'X'
    ''' AND b = ?". With no ? left, IndexOf returns -1 and Insert throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Function AddParameter(ByVal SQLText As String, ByVal Value As String) As String
        SQLText = SQLText.Insert(SQLText.IndexOf("?"), Value)
        SQLText = SQLText.Remove(SQLText.IndexOf("?"), 1)
        Return SQLText
    End Function

#End Region

End Class
