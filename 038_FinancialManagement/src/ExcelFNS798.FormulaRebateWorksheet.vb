' Fills the monthly formula rebate worksheet of the FNS 798 workbook through Excel interop on the
' shared mExcelApplication. Build_FNS798_Page4 works in order. It selects the page 4 sheet and
' writes a title naming the month taken from AccountingPeriod. It then clones template row 4 into
' 24 rows and labels each row with a month name, starting from a month derived from
' FiscalBeginDateCYM. Last, it copies the 24-by-12 mFormulaRebateAmount grid into columns C
' through N. It needs the workbook open, the class fields filled beforehand, and the sheet's row 4
' holding the row template.
Imports System.Runtime.InteropServices

Imports VB = Microsoft.VisualBasic
Imports DRALENIA.BPDS.DataAccess.SharedDataSet
Imports WIC.DataAccess
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.FinancialManagement
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Shared
Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Reporting


Imports Infragistics.Win.UltraWinGrid
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class ExcelFNS798
#Region "Worksheet names and data"


    ''--Row Header '--Column Header


#End Region

    '******************************************************************************
    'Name:  Build_FNS798_Page4()
    'Purpose - To build FNS 798 Report part 4, 
    ' this is because the FNS report part 4 keeps adding rows at each month and it's easy You can not export these tables in a grid to Excel and put them on part 4.
    '******************************************************************************
    Private Sub Build_FNS798_Page4()

        Dim MonthDate As String
        Dim DateCell, YearColumn As Integer
        Dim i, j, k As Integer
        Dim MonthDateCCYYMM As String

        Try
            'Load FNS Report Month Date into Variable
            MonthDate = Mid(AccountingPeriod, 5, 2) & "/" & Mid(AccountingPeriod, 1, 4)

            ' MonthDate reorders AccountingPeriod's characters into month/year for CDate:
            ' characters 5-6 come first and characters 1-4 follow, so "202403" becomes "03/2024".
            ' The heading reads its month name and year from that.
            With mExcelApplication
                .Sheets(Report798Page4).Select()
                'Put the Header on the Top
                .Range(Page3CellHeadingFormulaRebate).Select()
                ' The heading cell is named by Page3CellHeadingFormulaRebate but is written on the
                ' page 4 sheet selected just above, and the month name is upper-cased.
                .Range(Page3CellHeadingFormulaRebate).Value = "WIC MONTHLY FORMULA REBATE WORKSHEET" & " " & "FOR MONTH ENDING" & " " & UCase(GetMonthAlph(DateAndTime.Month(CDate(MonthDate)))) & " " & DateAndTime.Year(CDate(MonthDate))

                ' Copy Rows From Row 4 over to row 5 to row 28, This Formula insert in Between the Rows top of Excel
                For i = 1 To 24
                    ' Each pass inserts a blank row 5, pushing existing content down, then pastes
                    ' a copy of row 4 into it. After 24 passes rows 5 to 28 all carry row 4's
                    ' contents and formatting, and everything that was below row 4 now sits 24
                    ' rows lower.
                    .Rows("5").Select()
                    .Selection.Insert()
                    .Rows("4").Select()
                    .Selection.Copy()
                    .Rows("5").Select()
                    .ActiveSheet.Paste()
                Next i

                '  Calcualate the Opposite Year Begin Date
                mBeginDate = FiscalBeginDateCYM - 3

                ' Column C Will Row Form C29 to C5
                YearColumn = VB.Right(mBeginDate, 2)
                ' Despite the names, YearColumn holds the last two digits of mBeginDate (the
                ' month) and DateCell the first four (the year). If FiscalBeginDateCYM is 202310,
                ' mBeginDate is 202307, YearColumn 7 and DateCell 2023. k keeps that starting
                ' month.
                k = YearColumn
                DateCell = VB.Left(mBeginDate, 4)
                ' RowNumber 4 + i places the 24 month rows on rows 5 to 28, exactly the rows
                ' created by the copy loop.
                For i = 1 To 24
                    Dim RowNumber As Integer

                    RowNumber = 4 + i
                    ' Only the month of this m/01/yyyy string is used, since DateCell is never
                    ' advanced and only the month name reaches column A.
                    MonthDateCCYYMM = YearColumn & "/01/" & DateCell
                    Dim txtLine As String

                    txtLine = GetMonthAlph(VB.DateAndTime.Month(CDate(MonthDateCCYYMM)))

                    .Range("A" & RowNumber).Select()
                    .Range("A" & RowNumber).Value = UCase(txtLine)
                    ' The next row's month is k + i brought back into 1 to 12. With k = 7, i = 6
                    ' gives 13, which is reduced to 1, so row 11 is labeled January. At i = 24 the
                    ' sum is 31, which is reduced by 24 to 7.
                    YearColumn = k + i
                    If YearColumn >= 25 Then
                        YearColumn = YearColumn - 24
                    End If
                    If YearColumn >= 13 Then
                        YearColumn = YearColumn - 12
                    End If
                    ' Rebate columns 1 to 9 land in F through N and columns 10 to 12 in C through
                    ' E. Zero amounts are written as empty strings, so those cells look blank
                    ' instead of showing 0. mFormulaRebateAmount must accept indices 1 to 24 by 1
                    ' to 12.
                    For j = 1 To 12
                        Select Case j
                            Case 1
                                .Range("F" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("F" & RowNumber).Value = ""
                                Else
                                    .Range("F" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 2
                                .Range("G" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("G" & RowNumber).Value = ""
                                Else
                                    .Range("G" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 3
                                .Range("H" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("H" & RowNumber).Value = ""
                                Else
                                    .Range("H" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 4
                                .Range("I" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("I" & RowNumber).Value = ""
                                Else
                                    .Range("I" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 5
                                .Range("J" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("J" & RowNumber).Value = ""
                                Else
                                    .Range("J" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 6
                                .Range("K" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("K" & RowNumber).Value = ""
                                Else
                                    .Range("K" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 7
                                .Range("L" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("L" & RowNumber).Value = ""
                                Else
                                    .Range("L" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 8
                                .Range("M" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("M" & RowNumber).Value = ""
                                Else
                                    .Range("M" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 9
                                .Range("N" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("N" & RowNumber).Value = ""
                                Else
                                    .Range("N" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 10
                                .Range("C" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("C" & RowNumber).Value = ""
                                Else
                                    .Range("C" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 11
                                .Range("D" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("D" & RowNumber).Value = ""
                                Else
                                    .Range("D" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                            Case 12
                                .Range("E" & RowNumber).Select()
                                If mFormulaRebateAmount(i, j) = 0 Then
                                    .Range("E" & RowNumber).Value = ""
                                Else
                                    .Range("E" & RowNumber).Value = mFormulaRebateAmount(i, j)
                                End If
                        End Select
                    Next j
                Next i
                ' A3 receives ColARow3ActualOutlays once the grid is written, and selecting A1
                ' leaves the sheet's selection at the top left.
                .Range("A3").Value = ColARow3ActualOutlays
                .Range("A1").Select()
            End With
        Catch ex As Exception
            ' Errors from Excel interop or date conversion go to WIC.Common.Utilities.Rethrow. The
            ' Finally block is empty, so rows already inserted and cells already written stay in
            ' the sheet.
            WIC.Common.Utilities.Rethrow(ex)
        Finally

        End Try
    End Sub

End Class
