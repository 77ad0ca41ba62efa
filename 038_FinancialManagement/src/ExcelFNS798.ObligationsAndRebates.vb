' Loads the month-by-month figures for a fiscal-year financial report and stores them in arrays
' indexed by calendar month, plus one scalar. It gets them by running SQL against the food
' instrument, redeemed-item, rebate invoice, rebate agreement and fund obligation variant tables.
' Every date bound is a six-character year-month string such as 202403, so string comparisons and
' SQL BETWEEN order them by date, and the array slot comes from the last two characters. The
' shared members IsFinalCloseOutReport, FiscalBeginDateCYM, FiscalEndDateCYM, CloseoutMonth,
' PriorMonth, CurrentMonth and NextMonth decide which ranges each method queries, and slots 13 and
' 14 carry closeout-month amounts. Actual amounts are stored first, then later months are
' overwritten with projections that scale the closeout-month amount by variant factors.
Option Strict Off
Option Explicit On

Imports WIC.Common.Utilities
Imports System.Windows.Forms
Imports WIC.Security.SecurityUtilities
Imports WIC.DataAccess
Imports WIC.Reporting
Imports WIC.WindowsForms
Imports WIC.Common
Imports DRALENIA.BPDS.WindowsForms
Imports WICDataSet = WIC.DataAccess.DataSets
Imports System
Imports System.Object
Imports System.Exception
Imports DRALENIA.BPDS
Imports WIC.ServiceAgents

Partial Public Class ExcelFNS798

#Region " Declarations "


#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Fills mAdjGrossOblgs. A final closeout report stores the actual paid total for every month
    ''' of the fiscal year. Any other report first stores the closeout month in slot 13 or 14 when
    ''' it falls before the fiscal year. It then stores paid plus outstanding amounts from fiscal
    ''' begin through the current month, and finally projects NextMonth through fiscal end. The
    ''' passes must stay in this order, because the projection pass reads dPaidAmt as set by the
    ''' earlier ones.
    ''' </summary>
    Private Sub GetAdjGrossObligations()
        Dim ix As Integer
        ' Holds the closeout-month paid total and keeps the last value any earlier pass assigned.
        ' It starts at 0, so when no pass matched CloseoutMonth every projected month comes out as
        ' 0.
        Dim dPaidAmt As Double
        Dim dInHouseAmt As Double
        Dim sBeginDate As String
        Dim sEndDate As String
        Dim sqlString As String
        Dim sPriorMonth As String
        Dim sCurrentMonth As String
        Dim dsData As New DataSet

        Try
            '-- Closeout Report - Get only GrossOutlays for the Closeout month, 
            '-- because it's the only month that report needs
            If IsFinalCloseOutReport Then
                ' The closeout report queries the whole fiscal year, and the loop below fills a
                ' slot for each month that returns a row.
                sBeginDate = Me.FiscalBeginDateCYM
                sEndDate = Me.FiscalEndDateCYM
                dsData = New DataSet
                ' Sums paid amounts per participation month from two sources,
                ' FoodInstrument.PAIDAMT and PAIDAMOUNT from the aggregated redeemed-item table.
                ' Both are limited to PROGRAMCODE '0' and instruments with a paid date. UNION ALL
                ' keeps both subtotals even when they are equal, whereas UNION would merge them
                ' into one row. The outer SUM then adds the two subtotals for each TheDate.
                sqlString = "SELECT TheDate, SUM(TotalPaidAmt) AS AmountPaid" & vbNewLine
                sqlString = sqlString & "  FROM (SELECT FIS.ParticipationDate AS TheDate, SUM(FI.PAIDAMT) AS TotalPaidAmt" & vbNewLine
                sqlString = sqlString & "          FROM dbo.FoodInstrument FI, " & vbNewLine
                sqlString = sqlString & "               dbo.FoodInstrumentSet FIS" & vbNewLine
                sqlString = sqlString & "         WHERE FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbNewLine
                sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
                sqlString = sqlString & "           AND FIS.ParticipationDate BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
                sqlString = sqlString & "           AND FI.PAIDDATE IS NOT NULL" & vbNewLine
                sqlString = sqlString & "        GROUP BY FIS.ParticipationDate" & vbNewLine
                sqlString = sqlString & "        UNION ALL" & vbNewLine
                sqlString = sqlString & "        SELECT FIS.PARTICIPATIONDATE AS TheDate, SUM(FIIR.PAIDAMOUNT) AS TotalPaidAmt" & vbNewLine
                sqlString = sqlString & "          FROM dbo.FoodInstrument FI," & vbNewLine
                sqlString = sqlString & "               dbo.FoodInstrumentSet FIS," & vbNewLine
                sqlString = sqlString & "               dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED FIIR" & vbNewLine
                sqlString = sqlString & "         WHERE FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbNewLine
                sqlString = sqlString & "           AND FI.FOODINSTRUMENTID = FIIR.FOODINSTRUMENTID" & vbNewLine
                sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
                sqlString = sqlString & "           AND FIS.PARTICIPATIONDATE BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
                sqlString = sqlString & "           AND FI.PAIDDATE IS NOT NULL" & vbNewLine
                sqlString = sqlString & "        GROUP BY FIS.PARTICIPATIONDATE) A" & vbNewLine
                sqlString = sqlString & "GROUP BY TheDate"

                dsData = GetDataset(sqlString)
                For Each drView As DataRowView In dsData.Tables(0).DefaultView
                    ' A row with a null date or amount is skipped, leaving that month's slot as it
                    ' was.
                    If drView.Item("TheDate") Is DBNull.Value Or drView.Item("AmountPaid") Is DBNull.Value Then
                        '//Do Nothing
                    Else
                        ' Example: TheDate 202403 gives Right(...,2) = "03", so ix = 3.
                        ix = CInt(Right(drView.Item("TheDate"), 2))
                        mAdjGrossOblgs(ix) = drView.Item("AmountPaid")
                        ' The closeout month's total is also copied to slot 14, so it appears both
                        ' in its own month slot and there.
                        If drView.Item("TheDate") = Me.CloseoutMonth Then
                            dPaidAmt = drView.Item("AmountPaid")
                            mAdjGrossOblgs(14) = dPaidAmt
                        End If

                    End If

                Next
                dsData = Nothing
            End If         ' If IsFinalCloseOutReport 

            '-- Monthly / COLA Reiport - Get Prior and Current Months Shifted to after Closeout
            '-- Don't want Closeout Month shifted into adjustments
            If IsFinalCloseOutReport = False Then
                ' Runs only when the closeout month precedes the fiscal year, using a one-month
                ' range that fetches just that month. A closeout month inside the fiscal year is
                ' picked up by the current-month pass instead.
                If Me.CloseoutMonth < Me.FiscalBeginDateCYM Then
                    sBeginDate = Me.CloseoutMonth
                    sEndDate = sBeginDate
                    sqlString = "SELECT TheDate, SUM(TotalPaidAmt) AS AmountPaid" & vbNewLine
                    sqlString = sqlString & "  FROM (SELECT FIS.ParticipationDate AS TheDate, SUM(FI.PAIDAMT) AS TotalPaidAmt" & vbNewLine
                    sqlString = sqlString & "          FROM dbo.FoodInstrument FI," & vbNewLine
                    sqlString = sqlString & "               dbo.FoodInstrumentSet FIS" & vbNewLine
                    sqlString = sqlString & "         WHERE FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbNewLine
                    sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
                    sqlString = sqlString & "           AND FIS.ParticipationDate BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
                    sqlString = sqlString & "           AND FI.PAIDDATE IS NOT NULL" & vbNewLine
                    sqlString = sqlString & "        GROUP BY FIS.ParticipationDate" & vbNewLine
                    sqlString = sqlString & "        UNION ALL" & vbNewLine
                    sqlString = sqlString & "        SELECT FIS.ParticipationDate AS TheDate, SUM(FIIR.PAIDAMOUNT) AS TotalPaidAmt" & vbNewLine
                    sqlString = sqlString & "          FROM dbo.FoodInstrument FI, " & vbNewLine
                    sqlString = sqlString & "               dbo.FoodInstrumentSet FIS," & vbNewLine
                    sqlString = sqlString & "               dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED FIIR" & vbNewLine
                    sqlString = sqlString & "         WHERE FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbNewLine
                    sqlString = sqlString & "           AND FI.FOODINSTRUMENTID = FIIR.FOODINSTRUMENTID" & vbNewLine
                    sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
                    sqlString = sqlString & "           AND FIS.ParticipationDate BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
                    sqlString = sqlString & "           AND FI.PAIDDATE IS NOT NULL" & vbNewLine
                    sqlString = sqlString & "        GROUP BY FIS.ParticipationDate) A " & vbNewLine
                    sqlString = sqlString & "GROUP BY TheDate"

                    dsData = GetDataset(sqlString)
                    For Each drView As DataRowView In dsData.Tables(0).DefaultView
                        If drView.Item("TheDate") Is DBNull.Value Or drView.Item("AmountPaid") Is DBNull.Value Then
                            '//Do Nothing
                        Else
                            ' Unlike the other passes, this one fills no month slot; it fills only
                            ' slot 13 or 14.
                            If drView.Item("TheDate") = Me.CloseoutMonth Then
                                dPaidAmt = drView.Item("AmountPaid")
                                ' Example: FiscalYear 2024 becomes 2024 - 1 = 2023, and appending
                                ' "08" gives "202308". A closeout month of 202308 goes to slot 13,
                                ' and any other closeout month, such as 202309, goes to slot 14.
                                If drView.Item("TheDate") = CStr(CDbl(Me.FiscalYear) - 1) & "08" Then
                                    mAdjGrossOblgs(13) = dPaidAmt
                                Else
                                    mAdjGrossOblgs(14) = dPaidAmt
                                End If
                            End If

                        End If

                    Next
                    dsData = Nothing
                End If         ' sCloseoutMonth < Me.FiscalBeginDateCYM 
            End If

            '-- GrossOutlays for CurrentMonth and Prior Month
            If IsFinalCloseOutReport = False Then
                ' Paid amounts are summed from fiscal begin through the current month.
                sBeginDate = Me.FiscalBeginDateCYM
                sEndDate = Me.CurrentMonth

                sCurrentMonth = Me.CurrentMonth
                sPriorMonth = Me.PriorMonth
                ' Clamping keeps the unpaid-obligation branch from reaching back before the fiscal
                ' year. When the current month is the first fiscal month, both of its bounds
                ' become that month.
                If Me.PriorMonth < Me.FiscalBeginDateCYM Then
                    sPriorMonth = Me.FiscalBeginDateCYM
                End If

                dsData = New DataSet

                sqlString = "SELECT TheDate, SUM(PaidAmt) AS AmountPaid" & vbNewLine
                sqlString = sqlString & "  FROM (SELECT FIS.PARTICIPATIONDATE AS TheDate, SUM(FI.PAIDAMT) AS PaidAmt" & vbNewLine
                sqlString = sqlString & "          FROM dbo.FOODINSTRUMENTSET FIS, " & vbNewLine
                sqlString = sqlString & "               dbo.FOODINSTRUMENT FI" & vbNewLine
                sqlString = sqlString & "         WHERE FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" & vbNewLine
                sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
                sqlString = sqlString & "           AND FIS.PARTICIPATIONDATE BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
                sqlString = sqlString & "           AND FI.paiddate IS NOT NULL" & vbNewLine
                sqlString = sqlString & "        GROUP BY FIS.PARTICIPATIONDATE " & vbNewLine
                sqlString = sqlString & "        UNION ALL" & vbNewLine
                sqlString = sqlString & "        SELECT FIS.PARTICIPATIONDATE AS TheDate, SUM(FIIR.PAIDAMOUNT) AS PaidAmt" & vbNewLine
                sqlString = sqlString & "          FROM dbo.FOODINSTRUMENTSET FIS, " & vbNewLine
                sqlString = sqlString & "               dbo.FOODINSTRUMENT FI," & vbNewLine
                sqlString = sqlString & "               dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED FIIR" & vbNewLine
                sqlString = sqlString & "         WHERE FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" & vbNewLine
                sqlString = sqlString & "           AND FI.FOODINSTRUMENTID = FIIR.FOODINSTRUMENTID" & vbNewLine
                sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
                sqlString = sqlString & "           AND FIS.PARTICIPATIONDATE BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
                sqlString = sqlString & "           AND FI.PAIDDATE IS NOT NULL" & vbNewLine
                sqlString = sqlString & "        GROUP BY FIS.PARTICIPATIONDATE " & vbNewLine
                '-- Add non adjusted
                sqlString = sqlString & "        UNION ALL" & vbNewLine
                ' The third branch adds the obligation amounts of instruments that are unpaid, not
                ' voided and not expired before the current month, but only for the prior and
                ' current months. Those two months therefore report paid plus outstanding amounts,
                ' while earlier months report paid amounts alone.
                sqlString = sqlString & "        SELECT FIS.PARTICIPATIONDATE AS TheDate, SUM(FI.OBLIGATIONAMT) AS PaidAmt" & vbNewLine
                sqlString = sqlString & "          FROM dbo.FOODINSTRUMENTSET FIS, dbo.FOODINSTRUMENT FI" & vbNewLine
                sqlString = sqlString & "         WHERE FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" & vbNewLine
                sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
                sqlString = sqlString & "           AND FIS.PARTICIPATIONDATE BETWEEN '" & sPriorMonth & "' AND '" & sCurrentMonth & "'" & vbNewLine
                sqlString = sqlString & "           AND FI.PAIDDATE IS NULL" & vbNewLine
                ' CONVERT style 120 cut to 4 characters yields the year, and style 101 cut to 2
                ' yields the month, giving a yyyymm string. Example: an expiration of 2024-04-15
                ' becomes "202404", which is kept while sEndDate (CurrentMonth) is 202404 or
                ' earlier.
                sqlString = sqlString & "           AND CONVERT(varchar(4), FI.EXPIRATIONDATE, 120) + convert(varchar(2), FI.EXPIRATIONDATE, 101)  >= '" & sEndDate & "'" & vbNewLine
                sqlString = sqlString & "           AND FI.VOIDEDDATE IS NULL" & vbNewLine
                sqlString = sqlString & "        GROUP BY FIS.PARTICIPATIONDATE)" & vbNewLine
                sqlString = sqlString & "AS X GROUP BY TheDate"

                dsData = GetDataset(sqlString)
                For Each drView As DataRowView In dsData.Tables(0).DefaultView
                    If drView.Item("TheDate") Is DBNull.Value Or drView.Item("AmountPaid") Is DBNull.Value Then
                        '//Do Nothing
                    Else
                        ix = CInt(Right(drView.Item("TheDate"), 2))
                        ' This overwrites whatever an earlier pass stored for the month, and a
                        ' closeout month inside the fiscal year is again copied to slot 14.
                        mAdjGrossOblgs(ix) = drView.Item("AmountPaid")
                        If drView.Item("TheDate") = Me.CloseoutMonth Then
                            dPaidAmt = drView.Item("AmountPaid")
                            mAdjGrossOblgs(14) = dPaidAmt
                        End If
                    End If

                Next

                dsData = Nothing

                '-- Get project Unpaid Instruments for Next Month - end of FY and age to prior row
                '-- get variants for NextMonth
                If CStr(Me.NextMonth) > CStr(Me.FiscalEndDateCYM) Then
                    sBeginDate = ""
                    sEndDate = ""
                Else
                    sBeginDate = CStr(Me.NextMonth)
                    sEndDate = CStr(Me.FiscalEndDateCYM)

                    dsData = New DataSet

                    ' Reads the factors for STMTID '11111' whose year plus zero-padded period
                    ' falls between NextMonth and fiscal end. Example: ACCTGYR 2024 with
                    ' ACCTGPERIOD 5 builds "202405".
                    sqlString = "SELECT FOV.ACCTGPERIOD, FOV.REDEMPTIONVARIANTVALUE, FOV.CASELOADVARIANTVALUE, FOV.INFLATIONVARIANTVALUE" & vbNewLine
                    sqlString = sqlString & "  FROM dbo.FUNDOBLIGATIONVARIANT FOV" & vbNewLine
                    sqlString = sqlString & " WHERE FOV.STMTID = '11111'" & vbNewLine
                    sqlString = sqlString & "   AND ( CAST(FOV.ACCTGYR as varchar(4)) + dbo. LPAD(FOV.ACCTGPERIOD, 2, '0')) BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
                    sqlString = sqlString & " ORDER BY FOV.ACCTGYR, FOV.ACCTGPERIOD "

                    dsData = GetDataset(sqlString)
                    For Each drView As DataRowView In dsData.Tables(0).DefaultView
                        ' A row with any null factor is skipped, so that month keeps its earlier
                        ' value.
                        If drView.Item("ACCTGPERIOD") Is DBNull.Value Or drView.Item("REDEMPTIONVARIANTVALUE") Is DBNull.Value Or drView.Item("CASELOADVARIANTVALUE") Is DBNull.Value Or drView.Item("INFLATIONVARIANTVALUE") Is DBNull.Value Then
                            '//Do Nothing
                        Else
                            ' ACCTGPERIOD is used directly as the array slot.
                            ix = CInt(drView.Item("ACCTGPERIOD"))
                            ' The projection replaces the stored amount for that month. Example:
                            ' 100000 * 1.02 * 0.98 * 1.01 = 100959.6.
                            dInHouseAmt = dPaidAmt * drView.Item("REDEMPTIONVARIANTVALUE") * drView.Item("CASELOADVARIANTVALUE") * drView.Item("INFLATIONVARIANTVALUE")
                            mAdjGrossOblgs(ix) = dInHouseAmt

                        End If

                    Next

                    dsData = Nothing

                End If ' sNextMonth > Me.FiscalEndDateCYM
            End If    ' If IsFinalCloseOutReport = False
        Catch ex As Exception
            Utilities.Rethrow(ex)
        End Try
    End Sub       ' GetAdjGrossObligations()

    ''' <summary>
    ''' Fills mEstmtRebates with the billed rebate per issue month over a chosen range and keeps the
    ''' closeout month's amount in slot 13. For any report other than the final closeout, it then
    ''' overwrites the months from PriorMonth to fiscal end with projections scaled from that
    ''' closeout amount.
    ''' </summary>
    Private Sub GetEstmtRebates()
        Dim dAmtPaid As Double
        Dim dPreviousAmt As Double
        Dim ix As Integer
        Dim sBeginDate As String
        Dim sEndDate As String
        Dim sqlString As String
        Dim dsData As New DataSet
        '-- get first batch of data

        Try
            '-- Get beginning and ending dates, 
            '-- dates are the minimum CloseoutMonth or FiscalBeginDateCYM and the minimum between CloseoutMonth and FiscalEndDateCYM
            If IsFinalCloseOutReport Then
                ' The final closeout report covers the full fiscal year.
                sBeginDate = FiscalBeginDateCYM
                sEndDate = FiscalEndDateCYM
            Else
                ' Example: a closeout month of 202308 that precedes the fiscal year queries only
                ' 202308. Otherwise the range runs from fiscal begin through the closeout month.
                If CloseoutMonth < FiscalBeginDateCYM Then
                    sBeginDate = CloseoutMonth
                    sEndDate = CloseoutMonth
                Else
                    sBeginDate = FiscalBeginDateCYM
                    sEndDate = CloseoutMonth
                End If
            End If
            '-- make sure sBeginDate isn't > sEndDate
            If sEndDate < sBeginDate Then
                ' Reversed bounds would make BETWEEN match nothing; after this step the range
                ' covers at least the begin month.
                sEndDate = sBeginDate
            End If

            ' Each issue month's rebate is the sum of units times rebate-per-unit, with both
            ' values cast to NUMERIC(14,2). Invoices named in another invoice's ADJTOINVOICEID are
            ' excluded, so an invoice that has an adjustment pointing at it is left out.
            sqlString = "SELECT CAST(ISNULL(RII.ISSUEYR,0) AS VARCHAR(4)) + dbo.LPAD(ISNULL(RII.ISSUEMO,0), 2, '0') AS ISSUEDATE," & vbNewLine
            sqlString = sqlString & "       SUM(CAST(RII.UNITS AS NUMERIC(14,2)) * CAST(RII.REBATEPERUNIT AS NUMERIC(14,2))) AS REBATEAMT" & vbNewLine
            sqlString = sqlString & "  FROM dbo.REBATEINVOICEITEM RII," & vbNewLine
            sqlString = sqlString & "       dbo.REBATEINVOICE RI" & vbNewLine
            sqlString = sqlString & " WHERE (CAST(RII.ISSUEYR AS VARCHAR(4)) + dbo.LPAD(RII.ISSUEMO, 2, '0')) BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
            sqlString = sqlString & "   AND RI.INVOICEID = RII.INVOICEID" & vbNewLine
            sqlString = sqlString & "   AND NOT EXISTS (SELECT RI2.ADJTOINVOICEID" & vbNewLine
            sqlString = sqlString & "                     FROM RebateInvoice RI2" & vbNewLine
            sqlString = sqlString & "                    WHERE RI2.ADJTOINVOICEID = RI.INVOICEID)" & vbNewLine
            sqlString = sqlString & " GROUP BY RII.ISSUEYR, RII.ISSUEMO" & vbNewLine
            sqlString = sqlString & " ORDER BY RII.ISSUEYR, RII.ISSUEMO"

            dsData = GetDataset(sqlString)
            For Each drView As DataRowView In dsData.Tables(0).DefaultView

                ' Example: an IssueDate of 202311 gives Mid(...,5,2) = "11", so ix = 11.
                ix = CInt(Mid(drView.Item("IssueDate"), 5, 2))
                mEstmtRebates(ix) = drView.Item("RebateAmt")

                ' The closeout month's amount goes into dAmtPaid, which is the base for the
                ' projections below. It stays 0 when the closeout month was outside the queried
                ' range.
                If drView.Item("IssueDate") = Me.CloseoutMonth Then
                    dAmtPaid = drView.Item("RebateAmt")
                    mEstmtRebates(13) = dAmtPaid
                End If
            Next

            If Not IsFinalCloseOutReport Then
                '-- for prior and current months after close out in new FY
                sBeginDate = PriorMonth
                ' The range runs from PriorMonth, clamped to fiscal begin, through fiscal end.
                ' Rows from this query replace any slots the first query already filled.
                sEndDate = FiscalEndDateCYM
                If sBeginDate < FiscalBeginDateCYM Then
                    sBeginDate = FiscalBeginDateCYM
                End If

                sqlString = "SELECT FOV.ACCTGPERIOD, FOV.REDEMPTIONVARIANTVALUE, FOV.CASELOADVARIANTVALUE, FOV.INFLATIONVARIANTVALUE" & vbNewLine
                sqlString = sqlString & "  FROM dbo.FUNDOBLIGATIONVARIANT FOV" & vbNewLine
                sqlString = sqlString & " WHERE FOV.STMTID = '11111'" & vbNewLine
                sqlString = sqlString & "   AND (CAST(FOV.ACCTGYR AS VARCHAR(4)) + dbo.LPAD(FOV.ACCTGPERIOD, 2, '0')) BETWEEN '" & sBeginDate & "' AND '" & sEndDate & "'" & vbNewLine
                sqlString = sqlString & "ORDER BY FOV.ACCTGYR, FOV.ACCTGPERIOD "

                dsData = GetDataset(sqlString)
                For Each drView As DataRowView In dsData.Tables(0).DefaultView
                    ix = CInt(drView.Item("ACCTGPERIOD"))
                    ' This projection uses only the redemption and caseload factors, not the
                    ' inflation factor used for obligations. Example: 50000 * 1.02 * 0.98 = 49980.
                    dPreviousAmt = dAmtPaid * drView.Item("REDEMPTIONVARIANTVALUE") * drView.Item("CASELOADVARIANTVALUE")
                    mEstmtRebates(ix) = dPreviousAmt
                Next

            End If       ' not IsFinalCloseOutReport
        Catch ex As Exception
            Utilities.Rethrow(ex)
        End Try
    End Sub       ' GetEstmtRebates()

    ''' <summary>
    ''' Fills mGrossOutlays with actual paid amounts per participation month from fiscal begin
    ''' through the current month, combining the same two paid sources. Outstanding obligations and
    ''' closeout slots are not included, and months outside the range keep their prior values.
    ''' </summary>
    Private Sub GetGrossOutlays()
        Dim ix As Integer
        Dim sqlString As String
        Dim dsData As New DataSet
        Try
            '-- get Current Month and Year Total, all cases
            sqlString = "SELECT TheDate, SUM(TotalPaidAmt) AS AmountPaid" & vbNewLine
            sqlString = sqlString & "  FROM (SELECT FIS.ParticipationDate AS TheDate, SUM(FI.PAIDAMT) AS TotalPaidAmt" & vbNewLine
            sqlString = sqlString & "          FROM dbo.FoodInstrument FI, " & vbNewLine
            sqlString = sqlString & "               dbo.FoodInstrumentSet FIS" & vbNewLine
            sqlString = sqlString & "         WHERE FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbNewLine
            sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
            sqlString = sqlString & "           AND FIS.ParticipationDate BETWEEN '" & FiscalBeginDateCYM & "' AND '" & CurrentMonth & "'" & vbNewLine
            ' This branch also requires PAIDAMT itself to be non-null, not just the paid date.
            sqlString = sqlString & "           AND FI.PAIDDATE IS NOT NULL AND FI.PAIDAMT IS NOT NULL" & vbNewLine
            sqlString = sqlString & "        GROUP BY FIS.ParticipationDate" & vbNewLine
            sqlString = sqlString & "        UNION ALL" & vbNewLine
            sqlString = sqlString & "        SELECT FIS.ParticipationDate AS TheDate, SUM(FIIR.PAIDAMOUNT) AS TotalPaidAmt" & vbNewLine
            sqlString = sqlString & "          FROM dbo.FoodInstrument FI, " & vbNewLine
            sqlString = sqlString & "               dbo.FoodInstrumentSet FIS," & vbNewLine
            sqlString = sqlString & "               dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED FIIR" & vbNewLine
            sqlString = sqlString & "         WHERE FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbNewLine
            sqlString = sqlString & "           AND FI.FOODINSTRUMENTID = FIIR.FOODINSTRUMENTID" & vbNewLine
            sqlString = sqlString & "           AND FI.PROGRAMCODE = '0'" & vbNewLine
            sqlString = sqlString & "           AND FIS.ParticipationDate BETWEEN '" & FiscalBeginDateCYM & "' AND '" & CurrentMonth & "'" & vbNewLine
            sqlString = sqlString & "           AND FI.PAIDDATE IS NOT NULL" & vbNewLine
            sqlString = sqlString & "        GROUP BY FIS.ParticipationDate) A" & vbNewLine
            sqlString = sqlString & "GROUP BY TheDate"

            dsData = GetDataset(sqlString)
            For Each drView As DataRowView In dsData.Tables(0).DefaultView
                ' Example: TheDate 202312 gives Mid(...,5,2) = "12", so the amount lands in slot
                ' 12.
                ix = CInt(Mid(drView.Item("TheDate"), 5, 2))
                mGrossOutlays(ix) = drView.Item("AmountPaid")
            Next
            dsData = Nothing
        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Sub    ' GetGrossOutlays()

    ''' <summary>
    ''' Sets mUnliquidatedOblg to the total obligation amount of unpaid, unvoided, unexpired
    ''' instruments whose participation month is CurrentMonth. It runs only for reports other than
    ''' the final closeout, so the final closeout report leaves mUnliquidatedOblg unchanged.
    ''' </summary>
    Private Sub GetUnliquidatedOblg()
        Dim iMonth As Integer
        Dim sqlString As String
        Dim sCurrentMonth As String
        Dim dsData As New DataSet


        Try
            '- get the Unliquidated Obligations at end of Prior FY - all cases
            If IsFinalCloseOutReport = False Then
                sCurrentMonth = CurrentMonth

                ' SUM without GROUP BY always returns one row, with a NULL sum when nothing
                ' matches. The value then passes through IsItNull before it is assigned.
                sqlString = "SELECT SUM(FI.OBLIGATIONAMT) AS OBLIGATIONAMT" & vbNewLine
                sqlString = sqlString & "  FROM dbo.FoodInstrument FI, dbo.FoodInstrumentSet FIS" & vbNewLine
                sqlString = sqlString & " WHERE FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" & vbNewLine
                sqlString = sqlString & "   AND FI.PROGRAMCODE = '0'" & vbNewLine
                sqlString = sqlString & "   AND FIS.ParticipationDate = '" & CurrentMonth & "'" & vbNewLine
                sqlString = sqlString & "   AND FI.PAIDDATE IS NULL" & vbNewLine
                sqlString = sqlString & "   AND FI.VOIDEDDATE IS NULL" & vbNewLine
                ' Uses the same yyyymm expiration cut-off as GetAdjGrossObligations, here compared
                ' against CurrentMonth.
                sqlString = sqlString & "   AND CONVERT(varchar(4), FI.EXPIRATIONDATE, 120) + convert(varchar(2), FI.EXPIRATIONDATE, 101)  >= '" & sCurrentMonth & "'" & vbNewLine

                dsData = GetDataset(sqlString)
                If dsData.Tables(0).Rows.Count > 0 Then
                    iMonth = CInt(gsENDMONTH)       '-- VB requires the same variable type
                    mUnliquidatedOblg = IsItNull(dsData.Tables(0).Rows(0).Item("ObligationAmt"))
                End If

                dsData = Nothing
            End If
        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Sub        ' GetUnliquidatedOblg()

    ''' <summary>
    ''' Fills mRebatesBilled with the billed rebate per issue month, from fiscal begin through an
    ''' end month that depends on the report type.
    ''' </summary>
    Private Function GetRebatesBilled() As Integer
        Dim iMonth As Integer
        Dim sqlString As String
        Dim sEndDate As String
        Dim dsData As New DataSet


        Try
            '-- get rebates billed
            If IsFinalCloseOutReport Then
                ' The final closeout report runs to fiscal end, and any other report runs to the
                ' closeout month.
                sEndDate = FiscalEndDateCYM
            Else
                sEndDate = CloseoutMonth
            End If

            ' Example: a closeout month of 202411 with a fiscal end of 202409 is capped at 202409.
            If sEndDate > FiscalEndDateCYM Then
                sEndDate = FiscalEndDateCYM
            End If

            ' When the end month precedes fiscal begin, for instance a closeout month in the prior
            ' fiscal year, no query runs and mRebatesBilled is left as it was.
            If sEndDate < FiscalBeginDateCYM Then
                '-- do nothing
            Else
                ' Unlike GetEstmtRebates, this query joins items to REBATEAGREEMENT on both
                ' supplier and agreement and keeps only the listed BASEFOODCATEGORYID values. It
                ' also does not exclude invoices that another invoice adjusts.
                sqlString = "SELECT (CAST(ISNULL(RI.ISSUEYR,0) AS VARCHAR(4)) + dbo.LPAD(RI.ISSUEMO, 2, '0'))      AS ISSUEDATE," & vbNewLine
                sqlString = sqlString & "       SUM(CAST(RI.UNITS AS NUMERIC(14,2)) * CAST(RI.REBATEPERUNIT AS NUMERIC(14,2))) AS REBATEAMT" & vbNewLine
                sqlString = sqlString & "  FROM dbo.REBATEINVOICEITEM RI, dbo.REBATEAGREEMENT RA" & vbNewLine
                sqlString = sqlString & " WHERE (CAST(ISSUEYR AS VARCHAR(4)) + dbo.lpad(ISSUEMO, 2, '0')) BETWEEN '" & FiscalBeginDateCYM & "' AND '" & sEndDate & "'" & vbNewLine
                sqlString = sqlString & "   AND RI.SUPPLIERID = RA.SUPPLIERID" & vbNewLine
                sqlString = sqlString & "   AND RI.AGREEMENTID = RA.AGREEMENTID" & vbNewLine
                sqlString = sqlString & "   AND RA.BASEFOODCATEGORYID IN ('A', 'F', 'G', 'M', 'O')" & vbNewLine
                sqlString = sqlString & "GROUP BY ISSUEYR, ISSUEMO"
                dsData = GetDataset(sqlString)
                For Each drView As DataRowView In dsData.Tables(0).DefaultView
                    ' The slot is the issue month, e.g. 202402 gives iMonth = 2.
                    iMonth = CInt(Mid(drView.Item("IssueDate"), 5, 2))
                    mRebatesBilled(iMonth) = drView.Item("RebateAmt")
                Next
            End If '--sEndDate < FiscalBeginDateCYM  FALSE
        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Function       ' GetRebatesBilled()

    Private Sub GetProgramIncome()
        Dim dsData As New DataSet


        Try
        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Sub      ' GetProgramIncome

#End Region
End Class
