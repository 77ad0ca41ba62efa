' Fills the first worksheet of the FNS-798 Excel workbook with state header fields and twelve
' months of financial and participation figures, taken from the class's per-month string arrays.
' The sheet is activated first. For every value it writes, the routine selects the target cell,
' sets the value and then shades the current selection with color index 36 in a solid pattern, so
' each write depends on the Select just before it. The monthly arrays are indexed by calendar
' month, with indexes 10 to 12 standing for October to December of the year before FiscalYear, and
' an empty entry leaves its cell untouched. Net cost cells receive formulas naming either outlays
' or obligations, chosen from the closeout month, and any failure is handed to Rethrow.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Excel

Imports WIC.Common.Utilities
Imports WicServices = WIC.ServiceAgents.WicServices

Partial Public Class ExcelFNS798

#Region " P1: State Usage Data "

    ''' <summary>
    ''' Runs as one pass over the page with every input read from class members. mAdjGrossOblgs
    ''' needs index 14, mEstmtRebates needs index 13 and the other arrays need indexes 1 to 12.
    ''' mExcelApplication must already hold the workbook containing the sheet named by
    ''' Report798Page1.
    ''' </summary>
    Private Sub Build_FNS798_Page1()
        Dim CellAddress As String
        Dim ColorIndex As Integer

        Dim Answer As Long
        Dim CurrentCellValue As String
        Dim FederalFYString As String

        Dim CurrMonth As Integer
        Dim FiscalMonth As Integer

        Dim CYM As Date
        Dim FBD As Date
        Dim AbsMonth As Integer
        Dim DateOfLastClosedMonth As Date
        Dim PeriodDate As Date


        Try
            FederalFYString = "(" & FiscalYear - 1 & " to " & FiscalYear & ")"

            'Get the MONTHYEAR for the report in the form of 'mm/yyyy'. 
            CurrentCellValue = Mid(AccountingPeriod, 5, 2) & "/" & Mid(AccountingPeriod, 1, 4)

            'Get a reference to the Excel Application Object
            With mExcelApplication.Sheets(Report798Page1)
                ' Activating the sheet comes first because Excel's Range.Select fails on a sheet
                ' that is not active, and every write below begins with a Select.
                .Select()

                '-state
                .Range(Page1CellStateName).Select()
                ' Shading goes through mExcelApplication.Selection rather than the range itself,
                ' so the Select on the line before must stay ahead of each value-and-shade pair,
                ' or the color lands on whatever cell was selected last.
                .Range(Page1CellStateName).Value = mStateName
                With mExcelApplication.Selection.Interior
                    .ColorIndex = 36
                    .Pattern = XlPattern.xlSolid
                End With

                '-state loc code
                .Range(Page1CellLocation).Select()
                .Range(Page1CellLocation).Value = mStateLocCode
                With mExcelApplication.Selection.Interior
                    .ColorIndex = 36
                    .Pattern = XlPattern.xlSolid
                End With

                '-federal fiscal year
                .Range(Page1CellFederalFiscalYear).Select()
                .Range(Page1CellFederalFiscalYear).Value = FiscalYear
                With mExcelApplication.Selection.Interior
                    .ColorIndex = 36
                    .Pattern = XlPattern.xlSolid
                End With

                '-report month-year
                .Range(Page1CellReportMonthYear).Select()
                .Range(Page1CellReportMonthYear).Value = CurrentCellValue
                With mExcelApplication.Selection.Interior
                    .ColorIndex = 36
                    .Pattern = XlPattern.xlSolid
                End With

                '-state code
                .Range(Page1CellStateCode).Select()
                .Range(Page1CellStateCode).Value = mFederalStateCode
                With mExcelApplication.Selection.Interior
                    .ColorIndex = 36
                    .Pattern = XlPattern.xlSolid
                End With

                '- date submitted
                .Range(Page1CellDateSubd).Select()
                ' The submission date is today's date written as text in StandardDateFormat; it
                ' does not come from the accounting period.
                .Range(Page1CellDateSubd).Value = Date.Now.Date.ToString(StandardDateFormat)
                With mExcelApplication.Selection.Interior
                    .ColorIndex = 36
                    .Pattern = XlPattern.xlSolid
                End With

                '- Select Whether Report is a monthly or annual closeout report
                .Range(Page1CellMontlyOrAnnualCloseout).Select()
                ' Both choices are one fixed-width string with the X placed after the chosen
                ' option, and the two strings have the same length.
                If IsFinalCloseOutReport = True Then
                    .Range(Page1CellMontlyOrAnnualCloseout).Value = "MONTHLY REPORT         ANNUAL CLOSEOUT REPORT   X     "
                Else
                    .Range(Page1CellMontlyOrAnnualCloseout).Value = "MONTHLY REPORT   X     ANNUAL CLOSEOUT REPORT         "
                End If
                ' ActiveCell is the cell selected just above, so only this closeout text is
                ' bolded.
                mExcelApplication.ActiveCell.Font.Bold = True
                With mExcelApplication.Selection.Interior
                    .ColorIndex = 36
                    .Pattern = XlPattern.xlSolid
                End With

                '-gross oblgs adjustments
                If mAdjGrossOblgs(13) <> "" Then
                    CellAddress = Page1CellGrossOblgClosed
                    .Range(CellAddress).Select()
                    .Range(CellAddress).Value = Math.Round(CDbl(mAdjGrossOblgs(13)), 0)
                End If

                If mAdjGrossOblgs(14) <> "" Then
                    CellAddress = Page1CellGrossOblgClosed
                    .Range(CellAddress).Select()
                    .Range(CellAddress).Value = Math.Round(CDbl(mAdjGrossOblgs(14)), 0)
                End If

                '- est rebate closed amnt
                If mEstmtRebates(13) <> "" Then
                    CellAddress = Page1CellEstmRebatesClosed
                    .Range(CellAddress).Select()
                    .Range(CellAddress).Value = Math.Round(CDbl(mEstmtRebates(13)), 0)
                End If

                ' FBD is January 1 of FiscalYear and CYM is October 1 of the year before, the
                ' start of the federal fiscal year.
                FBD = CDate("1/1/" & FiscalYear)
                CYM = CDate("10/1/" & Format(FiscalYear - 1, "0000"))

                ' The month difference is always 3, whatever FiscalYear is: (12×FY + 1) −
                ' (12×(FY−1) + 10) = 12 + 1 − 10 = 3, so the test in the loop splits at 12 − 3 =
                ' 9.
                AbsMonth = (12 * (Microsoft.VisualBasic.DateAndTime.Year(FBD))) + Microsoft.VisualBasic.DateAndTime.Month(FBD) - _
                                ((12 * (Microsoft.VisualBasic.DateAndTime.Year(CYM))) + Microsoft.VisualBasic.DateAndTime.Month(CYM))

                ' ProcessCtlCloseOutCYM is read as a year in its first four characters and a month
                ' in its last two, and each part is converted implicitly to a number, so
                ' non-numeric text throws.
                DateOfLastClosedMonth = New Date(Left(ProcessCtlCloseOutCYM, 4), Right(ProcessCtlCloseOutCYM, 2), 1)

                ' FiscalMonth is both the array index and the suffix of each cell reference, and
                ' it equals the calendar month number, not the position within the fiscal year.
                For FiscalMonth = 1 To 12

                    PeriodDate = Nothing

                    ' Indexes 1 to 9 map to January through September of FiscalYear, and 10 to 12
                    ' map to October through December of FiscalYear − 1; FiscalMonth 11, for
                    ' example, gives November 1 of the prior year. Using day 1 keeps the
                    ' comparison with DateOfLastClosedMonth at whole-month granularity.
                    If FiscalMonth <= 12 - AbsMonth Then
                        PeriodDate = New Date(CInt(FiscalYear), FiscalMonth, 1)
                    Else
                        PeriodDate = New Date(CInt(FiscalYear) - 1, FiscalMonth, 1)
                    End If


                    'Gross Oblgs
                    If mAdjGrossOblgs(FiscalMonth) <> "" Then
                        ' The target is the text in Page1CellGrossOblg followed by the month
                        ' number, giving one cell reference per month; the other monthly blocks
                        ' build their references the same way.
                        CellAddress = Page1CellGrossOblg & FiscalMonth
                        .Range(CellAddress).Select()
                        ' Math.Round with 0 digits uses its default midpoint-to-even rule, so 2.5
                        ' is written as 2 and 3.5 as 4.
                        .Range(CellAddress).Value = Math.Round(CDbl(mAdjGrossOblgs(FiscalMonth)), 0)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    'Estmtd Rebates
                    If mEstmtRebates(FiscalMonth) <> "" Then
                        CellAddress = Page1CellEstmRebates & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = Math.Round(CDbl(mEstmtRebates(FiscalMonth)), 0)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    'Gross Outlays
                    If mGrossOutlays(FiscalMonth) <> "" Then
                        CellAddress = Page1CellGrossOutlays & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = Math.Round(CDbl(mGrossOutlays(FiscalMonth)), 0)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    'Incur Rebates
                    If FiscalMonth = 9 Then
                        If mUnliquidatedOblg <> "" Then
                            .Range(Page1CellUnliquidatedOblg).Select()
                            .Range(Page1CellUnliquidatedOblg).Value = Math.Round(CDbl(mUnliquidatedOblg), 0)
                            With mExcelApplication.Selection.Interior
                                .ColorIndex = 36
                                .Pattern = XlPattern.xlSolid
                            End With
                        End If
                    End If

                    'Rebates Billed
                    If mRebatesBilled(FiscalMonth) <> "" Then
                        CellAddress = Page1CellRebateBilled & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = Math.Round(CDbl(mRebatesBilled(FiscalMonth)), 0)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    'Program Income
                    If mProgramIncome(FiscalMonth) <> "" Then
                        CellAddress = Page1CellProgramIncome & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = Math.Round(CDbl(mProgramIncome(FiscalMonth)), 0)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    'Other Outlays
                    If mOtherCredits(FiscalMonth) <> "" Then
                        CellAddress = Page1CellOtherCredits & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = Math.Round(CDbl(mOtherCredits(FiscalMonth)), 0)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    ' CurrMonth does not depend on FiscalMonth, so every pass computes the same
                    ' value. A closeout month before FiscalBeginDateCYM gives 0, which sends every
                    ' month to the obligations formula below. Otherwise the last two characters of
                    ' CurrentMonth (final closeout) or of CloseoutMonth become the month number.
                    If CloseoutMonth < FiscalBeginDateCYM Then
                        CurrMonth = 0
                    ElseIf IsFinalCloseOutReport = True Then
                        CurrMonth = Right(CurrentMonth, 2)
                    Else
                        CurrMonth = Right(CloseoutMonth, 2)
                    End If


                    'Month Closed 
                    CellAddress = Page1CellMonthClosed & FiscalMonth
                    .Range(CellAddress).Select()
                    ' A month is marked Y when its first day falls on or before the first day of
                    ' the last closed month, and N otherwise.
                    If PeriodDate <= DateOfLastClosedMonth Then
                        .Range(CellAddress).Value = "Y"
                    Else
                        .Range(CellAddress).Value = "N"
                    End If
                    With mExcelApplication.Selection.Interior
                        .ColorIndex = 36
                        .Pattern = XlPattern.xlSolid
                    End With

                    CellAddress = Page1CellAnnualNetCost & FiscalMonth
                    .Range(CellAddress).Select()
                    ' Months from October up to CurrMonth get the outlays formula and the rest get
                    ' the obligations formula. CurrMonth 3 gives outlays for 10, 11, 12, 1, 2 and
                    ' 3 and obligations for 4 to 9. CurrMonth 11 gives outlays for 10 and 11 and
                    ' obligations for 12 and 1 to 9.
                    Select Case CurrMonth
                        Case 1, 2, 3, 4, 5, 6, 7, 8, 9
                            '##vb6 code: to prevent 9th month calculations to prevent annualy empty for months of Oct Nov & Dec
                            If FiscalMonth <= CurrMonth Then
                                ' A value starting with = is stored by Excel as a formula, so
                                ' these cells refer to the workbook names FNS798P1_NETFEDOUTLAYS_n
                                ' or FNS798P1_NETFEDOBLG_n and recalculate from them.
                                .Range(CellAddress).Value = "=FNS798P1_NETFEDOUTLAYS_" & FiscalMonth
                            ElseIf FiscalMonth > 9 Then
                                .Range(CellAddress).Value = "=FNS798P1_NETFEDOUTLAYS_" & FiscalMonth
                            Else
                                .Range(CellAddress).Value = "=FNS798P1_NETFEDOBLG_" & FiscalMonth
                            End If
                        Case 10, 11, 12
                            If FiscalMonth > 9 Then
                                If FiscalMonth <= CurrMonth Then
                                    .Range(CellAddress).Value = "=FNS798P1_NETFEDOUTLAYS_" & FiscalMonth
                                Else
                                    .Range(CellAddress).Value = "=FNS798P1_NETFEDOBLG_" & FiscalMonth
                                End If
                            Else
                                .Range(CellAddress).Value = "=FNS798P1_NETFEDOBLG_" & FiscalMonth
                            End If
                        ' Case Else covers 0, which comes from an early closeout month, and any
                        ' month number outside 1 to 12; every month then gets the obligations
                        ' formula.
                        Case Else
                            .Range(CellAddress).Value = "=FNS798P1_NETFEDOBLG_" & FiscalMonth
                    End Select

                    With mExcelApplication.Selection.Interior
                        .ColorIndex = 36
                        .Pattern = XlPattern.xlSolid
                    End With

                    'pregnant
                    If mPregnant(FiscalMonth) <> "" Then
                        CellAddress = Page1CellPregnant & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = mPregnant(FiscalMonth)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    If mFullyBreastFeeding(FiscalMonth) <> "" Then
                        CellAddress = Page1CellFullyBreastFeeding & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = mFullyBreastFeeding(FiscalMonth)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    If mPartialBreastFeeding(FiscalMonth) <> "" Then
                        CellAddress = Page1CellPartialBreastFeeding & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = mPartialBreastFeeding(FiscalMonth)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    If mPostpartum(FiscalMonth) <> "" Then
                        CellAddress = Page1CellPostPartum & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = mPostpartum(FiscalMonth)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    ' Answer is reset on each pass so a previous month's count never carries over.
                    ' The string is converted implicitly to Long, and non-numeric text throws into
                    ' the Catch.
                    Answer = 0
                    '===============================================
                    'Infants Fully Breast Fed
                    '===============================================
                    If Len(mInfantsFullyBreastfed(FiscalMonth)) > 0 Then
                        Answer = mInfantsFullyBreastfed(FiscalMonth)
                    End If

                    ' Unlike the raw-string counts above, this cell is filled only for a positive
                    ' count, so a zero or negative value leaves it blank and unshaded.
                    If Answer > 0 Then
                        'It is essential that the name in the active cell, in the in the
                        '   Named Range Object, be unique; otherwise it is not possible
                        '   to go to specific locations in the workbook through name goups.
                        CellAddress = Page1CellInfantsFullyBreastfed & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = Answer
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With

                    End If

                    Answer = 0
                    '===============================================
                    'Infants Partially Breast Fed
                    '===============================================
                    If Len(mInfantsPartiallyBreastfed(FiscalMonth)) > 0 Then
                        Answer = mInfantsPartiallyBreastfed(FiscalMonth)
                    End If

                    If Answer > 0 Then
                        'It is essential that the name in the active cell, in the in the
                        '   Named Range Object, be unique; otherwise it is not possible
                        '   to go to specific locations in the workbook through name goups.
                        CellAddress = Page1CellInfantsPartiallyBreastfed & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = Answer
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If


                    Answer = 0
                    '===============================================
                    'Infants fully formula fed
                    '===============================================
                    If Len(mInfantsFullyFormulaFed(FiscalMonth)) > 0 Then
                        Answer = mInfantsFullyFormulaFed(FiscalMonth)
                    End If

                    ' This cell takes the sum of two arrays: "5" in mInfantsFullyFormulaFed and
                    ' "3" in mFormulaFed write 8, and an empty entry in either adds nothing.
                    If Len(mFormulaFed(FiscalMonth)) > 0 Then
                        Answer += CLng(mFormulaFed(FiscalMonth))
                    End If

                    If Answer > 0 Then
                        'It is essential that the name in the active cell, in the in the
                        '   Named Range Object, be unique; otherwise it is not possible
                        '   to go to specific locations in the workbook through name goups.
                        CellAddress = Page1CellInfantsFullyFormulaFed & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = Answer
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With
                    End If

                    ' Children are written as the raw string, like the women's categories, rather
                    ' than through Answer, so a "0" entry is still written.
                    If mChildren(FiscalMonth) <> "" Then
                        'It is essential that the name in the active cell, in the in the
                        '   Named Range Object, be unique; otherwise it is not possible
                        '   to go to specific locations in the workbook through name goups.
                        CellAddress = Page1CellChildren & FiscalMonth
                        .Range(CellAddress).Select()
                        .Range(CellAddress).Value = mChildren(FiscalMonth)
                        With mExcelApplication.Selection.Interior
                            .ColorIndex = 36
                            .Pattern = XlPattern.xlSolid
                        End With

                    End If

                Next

            End With

        Catch ex As Exception
            ' An Excel or conversion error stops the page where it occurs and leaves the cells
            ' already written in place, and the exception is passed to Rethrow.
            Rethrow(ex)
        End Try
    End Sub


#End Region

End Class
