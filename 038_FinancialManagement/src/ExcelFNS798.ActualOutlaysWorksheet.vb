' Fills two worksheets of an Excel report workbook through the Interop application object in
' mExcelApplication. The page 2 routine writes formulas that point at named ranges, plus the
' certifying officer, the telephone number and a migrant-enrollment remark, and gives each of
' these cells a solid highlight. The page 3 routine writes a heading taken from AccountingPeriod
' and grows a template row into 24 month rows. It labels each row with a month name, starting
' three months before the fiscal begin month, and fills the rows from the mObligationAmount grid.
' Each routine first selects its sheet, because unqualified Application.Range calls act on the
' active sheet.
Imports WIC.Common
Imports WIC.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Shared

Imports Microsoft.Office.Interop

Partial Public Class ExcelFNS798
#Region " Variables "

#End Region

#Region " Properties "


#End Region

#Region " Constants "


#End Region

#Region " Build Report Functions "

    ''' <summary>
    ''' Writes the page 2 fields. Each field follows the same order: select the cell, set its value,
    ''' then color the current selection, so the fill lands on the cell just written.
    ''' </summary>
    Private Sub Build_FNS798_Page2()

        Try
            ' Every Range and Selection call below goes through the application object, so it acts
            ' on whichever sheet the preceding Sheets(...).Select() made active.
            With mExcelApplication


                'In Excel Work book on second page <tab>             

                .Sheets(ExcelFNS798.Report798Page2).Select()

                ' This Select is required because the formatting lines that follow work on
                ' Selection, not on the named range. Removing it would shade whatever cell was
                ' selected before.
                .Range(Page2CellNetFedCostFood).Select()
                ''Set the cell value                

                .Range(Page2CellNetFedCostFood).Value = "=FNS798P1_NETFEDCOST_FOOD"

                ' Color index 36 with a solid pattern is the highlight applied to every value this
                ' routine writes.
                .Selection.Interior.ColorIndex = 36
                .Selection.Interior.Pattern = Excel.XlPattern.xlPatternSolid

                .Range(Page2CellNetFedCostNSA).Select()
                ''Set the cell value                

                .Range(Page2CellNetFedCostNSA).Value = "=FNS798P1_NETFEDCOST_NSA"

                .Selection.Interior.ColorIndex = 36
                .Selection.Interior.Pattern = Excel.XlPattern.xlPatternSolid


                ' The selected cell comes from the Page1 constant even though the sheet selected
                ' above is the page 2 sheet.
                .Range(Page1CellCertOfficer).Select()
                ''Set the cell value                

                .Range(Page1CellCertOfficer).Value = CertifyingOfficer

                .Selection.Interior.ColorIndex = 36
                .Selection.Interior.Pattern = Excel.XlPattern.xlPatternSolid

                .Range(Page2CellTelephone).Select()
                ''Set the cell value                

                .Range(Page2CellTelephone).Value = Telephone

                .Selection.Interior.ColorIndex = 36
                .Selection.Interior.Pattern = Excel.XlPattern.xlPatternSolid

                ' The count is concatenated as text, so the cell holds a sentence rather than a
                ' number Excel could total.
                .Range(Page2CellRemarks).Select()
                ''Set the cell value                

                .Range(Page2CellRemarks).Value = ("Federal Unduplicated Migrant Enrollment = " & mMigrantUndupCount)

                .Selection.Interior.ColorIndex = 36
                .Selection.Interior.Pattern = Excel.XlPattern.xlPatternSolid

                'Move to A1                
                .Range("A1").Select()

            End With

        Catch ex As Exception

            ' Any Interop or conversion failure in the steps above is handed to Utilities.Rethrow.
            ' Cells written before the failure keep their values.
            Utilities.Rethrow(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the actual outlays worksheet. It sets the heading, inserts 24 formatted rows, writes
    ''' a month label into column A of rows 5 through 28, and writes twelve amounts per row from
    ''' mObligationAmount.
    ''' </summary>
    Private Sub Build_FNS798_Page3()

        Try
            Dim SectionHeadingDate As String

            ' AccountingPeriod is read as year-then-month digits, for example "202403", which
            ' becomes "03/2024". CDate then parses that month/year text, so the heading reads the
            ' month name and 2024.
            SectionHeadingDate = Mid(AccountingPeriod, 5, 2) & "/" & Mid(AccountingPeriod, 1, 4)

            With mExcelApplication

                ''In Excel Work book on third page <tab>             
                .Sheets(ExcelFNS798.Report798Page3).Select()

                .Range(Page3CellHeadingOblig).Select()
                '' Set the cell value               

                .Range(Page3CellHeadingOblig).Value = "WIC MONTHLY ACTUAL OUTLAYS WORKSHEET FOR MONTH ENDING " & UCase(GetMonthAlph(Month(CDate(SectionHeadingDate)))) & " " & Year(CDate(SectionHeadingDate))

                '' This loop appends 24 rows after row 4.  When the loop is complete you will have 26 rows between row 3 and row 29.  24 for the months and 2 for the header and Total 
                Dim RowsAddedAbove As Integer = 1

                ' Each pass inserts a blank row 5 and pastes row 4 into it. The earlier copies are
                ' pushed down, so after 24 passes rows 5 through 28 all carry row 4's layout and
                ' formulas.
                For RowsAddedAbove = 1 To 24
                    .Rows("5").Select()
                    .Selection.Insert()
                    .Rows("4").Select()
                    .Selection.Copy()
                    .Rows("5").Select()
                    ' This leaves row 4's copy on the clipboard and the pasted row selected. Later
                    ' Select calls move the selection but do not clear the clipboard.
                    .ActiveSheet.Paste()
                Next


                '' Subtract 3 from the beginning date.
                mBeginDate = CStr(CDbl(FiscalBeginDateCYM) - 3)

                Dim BeginningMonth As Integer
                Dim RowLoopCounter As Integer
                Dim TempBeginningMonth As Integer
                Dim TempSectionHeadingDateString As String
                Dim TempSectionHeadingMonth As String
                Dim TempBeginningYear As Integer
                Dim CurrentRow As Integer

                ' mBeginDate is a six-character year-then-month string. For example, a fiscal
                ' begin of 202310 minus 3 gives 202307, so the month is 7 and the year is 2023.
                TempBeginningMonth = CInt(Right(mBeginDate, 2))
                BeginningMonth = TempBeginningMonth

                TempBeginningYear = CInt(Left(mBeginDate, 4))

                ' Loop index N maps to sheet row 4+N and to row N of mObligationAmount. The grid
                ' is therefore read with indices 1 to 24 in its first dimension and 1 to 12 in its
                ' second.
                For RowLoopCounter = 1 To 24
                    CurrentRow = 4 + RowLoopCounter
                    ' The year never changes inside the loop. It only has to form a valid date,
                    ' because only the month is taken from the parsed value for the label.
                    TempSectionHeadingDateString = CStr(TempBeginningMonth) & "/01" & "/" & CStr(TempBeginningYear)

                    TempSectionHeadingMonth = GetMonthAlph(Month(CDate(TempSectionHeadingDateString)))
                    '' Defining the range to A + the correct row.
                    .Range("A" & CStr(CurrentRow)).Select()

                    ''Set the cell value
                    .Range("A" & CStr(CurrentRow)).Value = UCase(TempSectionHeadingMonth)

                    ' The next month is computed from the fixed start plus the loop index rather
                    ' than by incrementing, so the wrap checks below see values up to
                    ' BeginningMonth+24. For a start of 7: index 6 gives 13, which becomes 1;
                    ' index 18 gives 25, which becomes 1; index 24 gives 31, which becomes 7. Row
                    ' 28 therefore repeats the start month.
                    TempBeginningMonth = BeginningMonth + RowLoopCounter

                    ' Values from 25 up to 36 are brought back by 24 first. Values from 13 to 24
                    ' are then brought back by 12, which keeps the label month between 1 and 12.
                    If TempBeginningMonth >= 25 Then
                        TempBeginningMonth = TempBeginningMonth - 24
                    End If
                    If TempBeginningMonth >= 13 Then
                        TempBeginningMonth = TempBeginningMonth - 12
                    End If

                    Dim ColAccessor As Integer

                    ' Grid columns 1 to 9 go to sheet columns F through N, and columns 10 to 12 go
                    ' to C through E. The leading spreadsheet columns are therefore filled last.
                    For ColAccessor = 1 To 12
                        Select Case ColAccessor
                            Case 1
                                ''Select the cell from column F and the appropriate row based on the current iteration of the loop                                
                                .Range("F" & CStr(CurrentRow)).Select()

                                ' A zero amount is written as an empty string, so the cell is
                                ' blank instead of showing 0. Every other value is written as-is.
                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("F" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("F" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 2
                                .Range("G" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("G" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("G" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 3
                                .Range("H" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("H" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("H" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 4
                                .Range("I" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("I" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("I" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 5
                                .Range("J" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("J" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("J" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 6
                                .Range("K" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("K" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("K" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 7
                                .Range("L" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("L" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("L" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 8
                                .Range("M" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("M" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("M" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 9
                                .Range("N" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("N" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("N" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If


                            ' Reordering these three cases would change only the order of writes.
                            ' The column each index reaches is fixed by its Case label.
                            Case 10
                                .Range("C" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("C" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("C" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 11
                                .Range("D" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("D" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("D" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If

                            Case 12
                                .Range("E" & CStr(CurrentRow)).Select()

                                If mObligationAmount(RowLoopCounter, ColAccessor) = 0 Then
                                    .Range("E" & CStr(CurrentRow)).Value = ""
                                Else
                                    .Range("E" & CStr(CurrentRow)).Value = mObligationAmount(RowLoopCounter, ColAccessor)
                                End If


                        End Select
                    Next


                Next


                ' A3 is overwritten after the rows are built, so this label replaces whatever the
                ' copied template or heading left in that cell.
                .Range("A3").Value = ExcelFNS798.ColARow3ActualOutlays

                ''Move to A1                
                .Range("A1").Select()

            End With

        Catch ex As Exception

            ' Errors from date parsing, such as an AccountingPeriod or mBeginDate that CDate
            ' cannot read, surface here and go to Utilities.Rethrow after any partial writes.
            Utilities.Rethrow(ex)

        End Try

    End Sub

#End Region

End Class
