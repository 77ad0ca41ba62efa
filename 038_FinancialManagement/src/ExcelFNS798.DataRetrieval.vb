' Fills the class's month-indexed report arrays from SQL queries: participation counts by
' category, other credits, the earliest paid month, food obligations, and rebate or direct-ship
' outlays per food category. Each Get method builds a query bounded by the YYYYMM strings
' FiscalBeginDateCYM, FiscalEndDateCYM, ThroughDateCYM or CloseoutMonth, runs it through
' GetDataset, and folds every returned row into class-level arrays. One-dimensional arrays are
' indexed by calendar month 1 to 12. Two-dimensional ones take their row from SetRowIndex on the
' paid or redeemed month and their column from the issue or participation calendar month. Most
' arrays are added to with +=, so they must start at zero and each method should run once per
' report build; GetOtherCredits overwrites its month slot instead.
Imports System.Runtime.InteropServices.Marshal
Imports WIC.Common

Partial Public Class ExcelFNS798


#Region " Class level variables "

#End Region


#Region " Data Retrieval "

    Private Sub GetOtherCredits()
        Dim strSQL As String
        Dim intMonth As Integer
        Dim dsData As New DataSet
        Dim strEndDate As String
        Dim drv As DataRowView

        Try
            ' A final closeout report always reads through the fiscal year end; otherwise the
            ' range stops at the closeout month, and the next check caps it at the fiscal year
            ' end. The comparisons are ordinal string comparisons, which order correctly only
            ' because both sides are six-digit YYYYMM strings.
            If IsFinalCloseOutReport Then
                strEndDate = FiscalEndDateCYM
            Else
                strEndDate = CloseoutMonth
            End If

            If strEndDate > FiscalEndDateCYM Then
                strEndDate = FiscalEndDateCYM
            End If

            ' If the capped end month falls before the fiscal begin month, no query runs and
            ' mOtherCredits is left untouched.
            If strEndDate >= FiscalBeginDateCYM Then
                ' Rebate per issue month is units times rebate per unit, summed over agreements
                ' whose base food category is 'B'. ISSUEDATE is built as YYYY plus the zero-padded
                ' month, so it matches the YYYYMM bounds.
                strSQL = "SELECT   (CAST(RI.ISSUEYR AS VARCHAR(4))+ dbo.LPAD(RI.ISSUEMO, 2, '0')) AS ISSUEDATE," & vbCrLf
                strSQL &= "       SUM(CAST(RI.UNITS AS NUMERIC(14,2)) * CAST(RI.REBATEPERUNIT AS NUMERIC(14,2))) AS REBATEAMT" & vbCrLf
                strSQL &= "  FROM dbo.REBATEINVOICEITEM RI, dbo.REBATEAGREEMENT RA" & vbCrLf
                strSQL &= " WHERE (CAST(ISSUEYR AS VARCHAR(4)) + dbo.LPAD(ISSUEMO, 2, '0')) BETWEEN '" & FiscalBeginDateCYM & "' AND '" & strEndDate & "'" & vbCrLf
                strSQL &= "   AND RI.SUPPLIERID = RA.SUPPLIERID" & vbCrLf
                strSQL &= "   AND RI.AGREEMENTID = RA.AGREEMENTID" & vbCrLf
                strSQL &= "   AND RA.BASEFOODCATEGORYID = 'B'" & vbCrLf
                strSQL &= "GROUP BY ISSUEYR, ISSUEMO"

                dsData = GetDataset(strSQL)

                For Each drv In dsData.Tables(0).DefaultView
                    ' Characters 5 and 6 of the YYYYMM string give the calendar month; for example
                    ' "202311" yields 11. Months from different years with the same number share
                    ' one slot.
                    intMonth = CInt(Mid(CStr(drv("IssueDate")), 5, 2))
                    ' The value is assigned as a string, not added, so a later row for the same
                    ' calendar month replaces an earlier one.
                    mOtherCredits(intMonth) = CStr(drv("RebateAmt"))
                Next
            End If

        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Sub

    Private Sub GetStatusCounts()
        Dim strSQL As String
        Dim intMonth As Integer
        Dim dsData As New DataSet
        Dim drv As DataRowView

        Try
            ' Counts distinct participants per participation month, WIC status and breastfeeding
            ' amount, limited to program code '0' and rows marked as reported this month.
            strSQL = "SELECT PARTICIPATIONCYM," & vbCrLf
            strSQL &= "       WICSTATUS," & vbCrLf
            strSQL &= "       AMOUNTBREASTFED," & vbCrLf
            strSQL &= "       COUNT(DISTINCT STATEWICID) AS STATUSCOUNT" & vbCrLf
            strSQL &= "  FROM dbo.CASELOADCOUNT" & vbCrLf
            strSQL &= " WHERE PROGRAMCODE = '0'" & vbCrLf
            strSQL &= "   AND PARTICIPATIONCYM BETWEEN '" & FiscalBeginDateCYM & "' AND '" & FiscalEndDateCYM & " '" & vbCrLf
            strSQL &= "   AND RPTEDTHISMONTH = 'Y'" & vbCrLf
            strSQL &= "GROUP BY PARTICIPATIONCYM, WICSTATUS, AMOUNTBREASTFED"

            dsData = GetDataset(strSQL)

            For Each drv In dsData.Tables(0).DefaultView
                ' The last two characters of PARTICIPATIONCYM give the month index, so "202402"
                ' adds to slot 2.
                intMonth = CInt(Right(CStr(drv("PARTICIPATIONCYM")), 2))

                ' The status is upper-cased before matching, so lower-case codes land in the same
                ' buckets. Rows with any status other than P, B, N, I, F or C are dropped.
                Select Case UCase(Utilities.IsItNull(drv("WICStatus")))
                    Case "P"
                        mPregnant(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                    Case "B"
                        ' For B status, an AmountBreastfed of "1" counts as fully breastfeeding;
                        ' every other value, including empty, counts as partial.
                        If Utilities.IsItNull(drv("AmountBreastfed")) = "1" Then
                            mFullyBreastFeeding(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                        Else
                            mPartialBreastFeeding(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                        End If
                    Case "N"
                        mPostpartum(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                    Case "I"
                        ' Infants split three ways: "1" is fully breastfed, "4" is fully formula
                        ' fed, and any other value falls into partially breastfed.
                        If Utilities.IsItNull(drv("AmountBreastfed")) = "1" Then
                            mInfantsFullyBreastfed(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                        ElseIf Utilities.IsItNull(drv("AmountBreastfed")) = "4" Then
                            mInfantsFullyFormulaFed(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                        Else
                            mInfantsPartiallyBreastfed(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                        End If
                    Case "F"
                        mFormulaFed(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                    Case "C"
                        mChildren(intMonth) += Utilities.IsItNull(drv("StatusCount"), SQLDBTypeEnum.Numeric)
                End Select
            Next

        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Sub

    Private Sub GetMinMaxPaidDates()
        Dim strSQL As String
        Dim dsData As New DataSet

        Try
            ' Only the minimum paid date decides mBeginDate; the maximum matters here only in that
            ' an empty value also triggers the fallback.
            strSQL = "SELECT MAX(FI.PAIDDATE) AS MAXPAIDDATE," & vbCrLf
            strSQL &= "       MIN(FI.PAIDDATE) As MINPAIDDATE" & vbCrLf
            strSQL &= "  FROM dbo.FOODINSTRUMENTSET FIS, dbo.FOODINSTRUMENT FI" & vbCrLf
            strSQL &= " WHERE FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" & vbCrLf
            strSQL &= "   AND FI.PROGRAMCODE = '0'" & vbCrLf
            strSQL &= "   AND FIS.PARTICIPATIONDATE BETWEEN '" & FiscalBeginDateCYM & "' AND '" & ThroughDateCYM & "'"

            dsData = GetDataset(strSQL)

            If dsData.Tables(0).Rows.Count > 0 Then
                ' If either aggregate comes back empty, or no row is returned at all, mBeginDate
                ' falls back to the fiscal begin month.
                If Utilities.IsItNull(dsData.Tables(0).Rows(0)("MINPAIDDATE")) = "" Or Utilities.IsItNull(dsData.Tables(0).Rows(0)("MAXPAIDDATE")) = "" Then
                    mBeginDate = FiscalBeginDateCYM
                Else
                    ' Rebuilds the YYYYMM form from the earliest paid date, padding the month to
                    ' two digits; a minimum of 15 Sep 2022 becomes "202209".
                    mBeginDate = CStr(Year(CDate(dsData.Tables(0).Rows(0)("MINPAIDDATE")))) & Convert.ToDateTime(dsData.Tables(0).Rows(0)("MINPAIDDATE")).Month.ToString.PadLeft(2, "0"c)
                End If
            Else
                mBeginDate = FiscalBeginDateCYM
            End If

        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Sub

    Private Sub GetFoodObligations()
        Dim intColumn, intRow As Integer
        Dim strSQL As String
        Dim dsData As New DataSet
        Dim drv As DataRowView

        Try
            ' The outer query sums a derived table "A" by participation month and paid month. The
            ' common part opens "FROM (" and ends with UNION ALL, so each branch below must supply
            ' the second SELECT and close the parentheses with the alias.
            strSQL = " SELECT A.THEDATE AS THEDATE, A.PAIDDATE AS PAIDDATE, SUM(A.THEAMOUNT) AS THEAMOUNT" & vbCrLf
            strSQL &= "  FROM (SELECT" & vbTab & "FIS.PARTICIPATIONDATE AS  THEDATE," & vbCrLf
            ' Style 120 truncated to four characters gives the year and style 101 truncated to two
            ' gives the month, producing YYYYMM to match SetRowIndex.
            strSQL &= "               CONVERT(varchar(4), FI.PAIDDATE, 120) + convert(varchar(2), FI.PAIDDATE, 101) AS PAIDDATE," & vbCrLf
            strSQL &= "               ISNULL(FI.PAIDAMT,0) As THEAMOUNT" & vbCrLf
            strSQL &= "          FROM dbo.FOODINSTRUMENTSET FIS," & vbCrLf
            strSQL &= "               dbo.FOODINSTRUMENT FI" & vbCrLf
            strSQL &= "         WHERE FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" & vbCrLf
            strSQL &= "           AND FI.PROGRAMCODE = '0'" & vbCrLf
            strSQL &= "           AND FIS.PARTICIPATIONDATE BETWEEN '" & FiscalBeginDateCYM & "' AND '" & ThroughDateCYM & "'" & vbCrLf
            strSQL &= "           AND FI.PAIDDATE IS NOT NULL" & vbCrLf
            strSQL &= "        UNION ALL" & vbCrLf

            ' The EBT branch uses left joins, so a redemption with no matching instrument or set
            ' still counts. Its participation month falls back to the purchase month, and its paid
            ' month comes from BusinessDay. Unlike the other branch, it applies no program code
            ' filter.
            If IsEbt() Then
                strSQL &= "SELECT" & vbCrLf
                strSQL &= "ISNULL(FIS.PARTICIPATIONDATE, CONVERT(varchar(4), PURCHASEDATE, 120) + convert(varchar(2), PURCHASEDATE, 101))" & vbCrLf
                strSQL &= "AS  THEDATE," & vbCrLf
                strSQL &= "CONVERT(varchar(4), BusinessDay, 120) + convert(varchar(2), BusinessDay, 101) As Paiddate," & vbCrLf
                strSQL &= "ISNULL(FIIR.PAIDAMOUNT,0) As THEAMOUNT" & vbCrLf
                strSQL &= "FROM FOODINSTRUMENTITEMREDEEMED_AGGREGATED FIIR" & vbCrLf
                strSQL &= "LEFT JOIN FoodInstrument FI ON FI.FOODINSTRUMENTID = FIIR.FOODINSTRUMENTID" & vbCrLf
                strSQL &= "LEFT JOIN FOODINSTRUMENTSET fis on FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbCrLf
                strSQL &= "   WHERE" & vbCrLf
                strSQL &= "ISNULL(FIS.PARTICIPATIONDATE, CONVERT(varchar(4), PURCHASEDATE, 120) + convert(varchar(2), PURCHASEDATE, 101))" & vbCrLf
                strSQL &= "BETWEEN '" & FiscalBeginDateCYM & "' AND '" & ThroughDateCYM & "'" & vbCrLf
                strSQL &= ") a" & vbCrLf
            Else
                ' The non-EBT branch inner-joins set, instrument and redemption, using the
                ' purchase month as the paid month and skipping redemptions with no purchase date.
                strSQL &= "        SELECT FIS.ParticipationDate AS  THEDATE," & vbCrLf
                strSQL &= "               CONVERT(varchar(4), FIIR.PURCHASEDATE, 120) + convert(varchar(2), FIIR.PURCHASEDATE, 101) AS PAIDDATE," & vbCrLf
                strSQL &= "               ISNULL(FIIR.PAIDAMOUNT,0) As THEAMOUNT" & vbCrLf
                strSQL &= "          FROM dbo.FOODINSTRUMENTSET FIS," & vbCrLf
                strSQL &= "               dbo.FOODINSTRUMENT FI," & vbCrLf
                strSQL &= "               dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED FIIR" & vbCrLf
                strSQL &= "         WHERE FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" & vbCrLf
                strSQL &= "           AND FI.FOODINSTRUMENTID = FIIR.FOODINSTRUMENTID" & vbCrLf
                strSQL &= "           AND FI.PROGRAMCODE = '0'" & vbCrLf
                strSQL &= "           AND FIS.PARTICIPATIONDATE BETWEEN '" & FiscalBeginDateCYM & "' AND '" & ThroughDateCYM & "'" & vbCrLf
                strSQL &= "           AND FIIR.PURCHASEDATE IS NOT NULL) A" & vbCrLf
            End If

            strSQL &= "GROUP BY A.THEDATE, A.PAIDDATE" & vbCrLf
            ' The ordering is by paid month, then participation month. It does not change the
            ' totals, because every row is added into the matrix.
            strSQL &= "ORDER BY 2, 1"

            dsData = GetDataset(strSQL)

            For Each drv In dsData.Tables(0).DefaultView
                ' Column is the participation calendar month and row is the paid month mapped by
                ' SetRowIndex. With fiscal begin "202210" and end "202309", a row dated "202211"
                ' and paid "202401" adds into (19, 11).
                intColumn = CInt(Right(CStr(drv("THEDATE")), 2))
                intRow = SetRowIndex(CStr(drv("PAIDDATE")))
                mObligationAmount(intRow, intColumn) += drv("THEAMOUNT")
            Next

        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Maps a YYYYMM string to one of 24 rows using only its month and whether it falls before the
    ''' fiscal begin or after the fiscal end. July to September before the begin map to rows 1 to 3.
    ''' October to December within the year map to rows 4 to 6, January to September within the year
    ''' to rows 7 to 15, October to December after the end to rows 16 to 18, and January to June
    ''' after the end to rows 19 to 24.
    ''' </summary>
    Public Function SetRowIndex(ByVal dateInCYMParameter As String) As Integer
        Dim intRow As Integer

        ' A non-numeric month suffix makes CInt throw. A month outside 1 to 12 reaches Case Else
        ' and shares row 24 with June after the fiscal end.
        Select Case CInt(Right(dateInCYMParameter, 2))
            Case 1
                ' January to June and October to December only test against the fiscal end, so a
                ' month before the fiscal begin takes the in-year row. For example, with end
                ' "202309", "202303" gives row 9 and "202403" gives row 21.
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 19
                Else
                    intRow = 7
                End If
            Case 2
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 20
                Else
                    intRow = 8
                End If
            Case 3
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 21
                Else
                    intRow = 9
                End If
            Case 4
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 22
                Else
                    intRow = 10
                End If
            Case 5
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 23
                Else
                    intRow = 11
                End If
            Case 6
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 24
                Else
                    intRow = 12
                End If
            Case 7
                ' July to September only test against the fiscal begin, so a month after the
                ' fiscal end takes the in-year row. For example, with begin "202210", "202208"
                ' gives row 2 and both "202308" and "202408" give row 14.
                If dateInCYMParameter < FiscalBeginDateCYM Then
                    intRow = 1
                Else
                    intRow = 13
                End If
            Case 8
                If dateInCYMParameter < FiscalBeginDateCYM Then
                    intRow = 2
                Else
                    intRow = 14
                End If
            Case 9
                If dateInCYMParameter < FiscalBeginDateCYM Then
                    intRow = 3
                Else
                    intRow = 15
                End If
            Case 10
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 16
                Else
                    intRow = 4
                End If
            Case 11
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 17
                Else
                    intRow = 5
                End If
            Case 12
                If dateInCYMParameter > FiscalEndDateCYM Then
                    intRow = 18
                Else
                    intRow = 6
                End If
            Case Else
                intRow = 24
        End Select

        Return intRow
    End Function

    Private Sub GetWorksheetOutlays(ByVal WorkSheetType As WorkSheetTypeEnum)
        Dim intColumn, intRow As Integer
        Dim strSQL As String = String.Empty
        Dim dsData As New DataSet
        Dim drv As DataRowView

        Try
            Select Case WorkSheetType
                Case WorkSheetTypeEnum.DirectShip
                    ' Direct-ship outlays are the paid amounts of instruments with delivery system
                    ' type 'S', grouped by paid year and month and by participation month. Each
                    ' group holds a single paid month, so MIN over the yyyymmdd prefix simply
                    ' yields that YYYYMM.
                    strSQL = "SELECT  REDEEMEDCYM = MIN(LEFT(CONVERT(VARCHAR(10), FI.PAIDDATE, 112), 6))," & vbCrLf
                    strSQL &= "       ISSUECYM = FIS.PARTICIPATIONDATE," & vbCrLf
                    strSQL &= "       REBATEAMT = SUM(CAST(FI.PAIDAMT AS NUMERIC(38, 2)))" & vbCrLf
                    strSQL &= "FROM" & vbTab & "FOODINSTRUMENTSET FIS" & vbCrLf
                    strSQL &= "       INNER JOIN FOODINSTRUMENT FI ON FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID" & vbCrLf
                    strSQL &= "WHERE  FI.DELIVERYSYSTEMTYPE = 'S'" & vbCrLf
                    strSQL &= "AND    FIS.PARTICIPATIONDATE BETWEEN '" & FiscalBeginDateCYM & "' AND '" & FiscalEndDateCYM & "'" & vbCrLf
                    strSQL &= "AND    FI.PAIDDATE IS NOT NULL" & vbCrLf
                    strSQL &= "GROUP BY DATEPART(YYYY, FI.PAIDDATE), DATEPART(MM, FI.PAIDDATE), FIS.PARTICIPATIONDATE" & vbCrLf

                    dsData = GetDataset(strSQL)

                Case Else
                    ' The rebate worksheets sum units times rebate per unit per redeemed month and
                    ' issue month. Issue months run from fiscal begin through ThroughDateCYM.
                    strSQL = "SELECT CAST(RI.REDEEMEDYR AS VARCHAR(4))+ dbo.LPAD(RI.REDEEMEDMO, 2, '0') AS REDEEMEDCYM," & vbCrLf
                    strSQL &= "       CAST(RII.ISSUEYR AS VARCHAR(4)) + dbo.LPAD(RII.ISSUEMO, 2, '0') AS ISSUECYM," & vbCrLf
                    strSQL &= "       SUM(CAST(RII.UNITS AS NUMERIC(14,2)) * CAST(RII.REBATEPERUNIT AS NUMERIC(14,2))) As REBATEAMT" & vbCrLf
                    strSQL &= "  FROM dbo.REBATEINVOICEITEM RII, dbo.REBATEINVOICE RI, dbo.REBATEAGREEMENT RA" & vbCrLf
                    ' Skips any invoice that another invoice names in ADJTOINVOICEID, so an
                    ' adjusted invoice is not counted alongside its adjustment.
                    strSQL &= " WHERE NOT EXISTS (SELECT RI2.ADJTOINVOICEID FROM rebateinvoice RI2 WHERE RI2.ADJTOINVOICEID = RI.INVOICEID)" & vbCrLf
                    strSQL &= "   AND RI.INVOICEID = RII.INVOICEID" & vbCrLf
                    strSQL &= "   AND (CAST(RII.ISSUEYR AS VARCHAR(4)) + dbo.LPAD(RII.ISSUEMO, 2, '0')) BETWEEN '" & FiscalBeginDateCYM & "' AND '" & ThroughDateCYM & "'" & vbCrLf
                    strSQL &= "   AND RA.SUPPLIERID = RII.SUPPLIERID" & vbCrLf
                    strSQL &= "   AND RA.AGREEMENTID = RII.AGREEMENTID" & vbCrLf

                    ' Each worksheet type adds its own base food category filter. A type not
                    ' listed here gets no category filter at all.
                    Select Case WorkSheetType
                        Case WorkSheetTypeEnum.Formula
                            strSQL &= "   AND RA.BASEFOODCATEGORYID = 'A'" & vbCrLf
                        Case WorkSheetTypeEnum.Milk
                            strSQL &= "   AND RA.BASEFOODCATEGORYID = 'B'" & vbCrLf
                        Case WorkSheetTypeEnum.InfantFruitAndVegetable
                            strSQL &= "   AND RA.BASEFOODCATEGORYID = 'M'" & vbCrLf
                        Case WorkSheetTypeEnum.InfantMeat
                            strSQL &= "   AND RA.BASEFOODCATEGORYID = 'O'" & vbCrLf
                        Case WorkSheetTypeEnum.Juice
                            strSQL &= "   AND RA.BASEFOODCATEGORYID = 'F'" & vbCrLf
                        Case WorkSheetTypeEnum.Cereal
                            strSQL &= "   AND RA.BASEFOODCATEGORYID = 'G'" & vbCrLf
                    End Select

                    strSQL &= "GROUP BY CAST(RI.REDEEMEDYR AS VARCHAR(4)) + dbo.LPAD(RI.REDEEMEDMO, 2, '0')," & vbCrLf
                    strSQL &= "         CAST(RII.ISSUEYR AS VARCHAR(4)) + dbo.LPAD(RII.ISSUEMO, 2, '0')"

                    dsData = GetDataset(strSQL)
            End Select

            ' Column is the issue calendar month and row is SetRowIndex of the redeemed month.
            ' Amounts are added into the matrix for the worksheet type; a type with no case below
            ' is read but stored nowhere.
            For Each drv In dsData.Tables(0).DefaultView
                intColumn = CInt(Right(CStr(drv("ISSUECYM")), 2))
                intRow = SetRowIndex(CStr(drv("REDEEMEDCYM")))

                Select Case WorkSheetType
                    Case WorkSheetTypeEnum.Milk
                        mMileRebateAmount(intRow, intColumn) += drv("REBATEAMT")
                    Case WorkSheetTypeEnum.Formula
                        mFormulaRebateAmount(intRow, intColumn) += drv("REBATEAMT")
                    Case WorkSheetTypeEnum.InfantFruitAndVegetable
                        mInfantFruitAndVegetableAmount(intRow, intColumn) += drv("REBATEAMT")
                    Case WorkSheetTypeEnum.InfantMeat
                        mInfantMeatAmount(intRow, intColumn) += drv("REBATEAMT")
                    Case WorkSheetTypeEnum.Juice
                        mJuiceAmount(intRow, intColumn) += drv("REBATEAMT")
                    Case WorkSheetTypeEnum.Cereal
                        mCerealAmount(intRow, intColumn) += drv("REBATEAMT")
                    Case WorkSheetTypeEnum.DirectShip
                        mDirectShipAmount(intRow, intColumn) += drv("REBATEAMT")
                End Select
            Next

        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            dsData = Nothing
        End Try
    End Sub

#End Region

End Class
