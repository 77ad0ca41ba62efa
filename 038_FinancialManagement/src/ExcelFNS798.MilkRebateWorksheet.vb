' Fills the milk rebate worksheet page of the FNS798 Excel workbook through the class's shared
' Excel application object. Build_FNS798_Page5 selects the page's sheet and writes a heading
' naming the accounting period's month and year. It then grows a 24-row block by copying the
' template row, and labels each row with a month name, starting from a month derived from the
' fiscal begin value. Finally it copies the class's mMileRebateAmount grid into columns C through
' N, leaving zero amounts blank. The grid must already hold rows 1 to 24 and columns 1 to 12
' before this runs.
Imports WIC.ServiceAgents
Imports WIC.Common.Utilities
Imports WIC.Windows.FoodInstruments.FoodInstrumentsForms
Imports WIC.Windows.WICForms

Partial Public Class ExcelFNS798

#Region " Class Level Declarations "

#End Region

    ''' <summary>
    ''' Expects AccountingPeriod as a year-then-month string and mMileRebateAmount already filled;
    ''' any exception goes to Rethrow.
    ''' </summary>
    Private Sub Build_FNS798_Page5()
        Try
            Dim DisplayDateMY As String
            Dim DisplayMonth As String
            Dim Mo As Integer
            Dim Mo2 As Integer
            Dim Yr As Integer

            ' Reorders the year-then-month period into month/year for CDate to parse; for example
            ' "202403" becomes "03/2024".
            DisplayDateMY = Mid(Me.AccountingPeriod, 5, 2) & "/" & Mid(Me.AccountingPeriod, 1, 4)
            With mExcelApplication
                ' The later Range, Rows and Selection calls go through the application object and
                ' so act on the active sheet, which is why this sheet must be selected first.
                .Sheets(Report798Page5).Select()
                .Range(Page3CellHeadingMilkRebate).Select()
                .Range(Page3CellHeadingMilkRebate).Value = "WIC MONTHLY MILK REBATE WORKSHEET FOR MONTH ENDING " & UCase(GetMonthAlph(Month(CDate(DisplayDateMY)))) & " " & Year(CDate(DisplayDateMY))

                ' Each pass inserts an empty row 5 and pastes row 4 into it. After 24 passes, rows
                ' 5 to 28 are copies of template row 4, and anything that was below row 4 sits 24
                ' rows lower.
                For i = 1 To 24
                    .Rows("5").select
                    .Selection.Insert
                    .Rows("4").Select()
                    .Selection.Copy()
                    .Rows("5").Select()
                    .ActiveSheet.Paste()
                Next

                ' Steps the fiscal begin value back by three, then splits it as four year digits
                ' and two month digits; for example 202410 gives 202407, month 7, year 2024.
                mBeginDate = (FiscalBeginDateCYM) - 3
                Mo = CInt(Microsoft.VisualBasic.Right(mBeginDate, 2))
                Mo2 = Mo
                Yr = CInt(Microsoft.VisualBasic.Left(mBeginDate, 4))
                For i = 1 To 24
                    ' Array row i lands on sheet row 4 + i, so rows 5 through 28 match the block
                    ' made above.
                    Dim Point = 4 + i
                    ' Only the month of this date is shown, so the year only has to make the date
                    ' valid.
                    DisplayDateMY = CStr(Mo) & "/" & "01" & "/" & CStr(Yr)
                    DisplayMonth = GetMonthAlph(Month(CDate(DisplayDateMY)))


                    .Range("A" & Point).Select()
                    .Range("A" & Point).Value = UCase(DisplayMonth)

                    ' Sets the month for the next row as Mo2 plus i, brought back into 1 to 12.
                    ' With Mo2 = 7, i = 6 gives 13 and then 1, i = 17 gives 24 and then 12, and i
                    ' = 18 gives 25 and then 1. So the first row shows the start month, and the
                    ' twelve names repeat once over the 24 rows.
                    Mo = Mo2 + i

                    If Mo >= 25 Then
                        Mo = Mo - 24
                    End If

                    If Mo >= 13 Then
                        Mo = Mo - 12
                    End If


                    ' Grid columns 1 to 9 go to sheet columns F to N, and columns 10 to 12 go to
                    ' C, D and E. A zero amount is written as an empty string so the cell shows
                    ' blank instead of 0.
                    For j = 1 To 12
                        Select Case j
                            Case 1
                                .Range("F" & Point).Select()
                                'Mile
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("F" & Point).Value = ""
                                Else
                                    .Range("F" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 2
                                .Range("G" & Point).Select()
                                'ROP
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("G" & Point).Value = ""
                                Else
                                    .Range("G" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 3
                                .Range("H" & Point).Select()
                                'S&H
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("H" & Point).Value = ""
                                Else
                                    .Range("H" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 4
                                .Range("I" & Point).Select()
                                'F&M
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("I" & Point).Value = ""
                                Else
                                    .Range("I" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 5
                                .Range("J" & Point).Select()
                                'LS&I
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("J" & Point).Value = ""
                                Else
                                    .Range("J" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 6
                                .Range("K" & Point).Select()
                                'PIDP
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("K" & Point).Value = ""
                                Else
                                    .Range("K" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 7
                                .Range("L" & Point).Select()
                                'HC
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("L" & Point).Value = ""
                                Else
                                    .Range("L" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 8
                                .Range("M" & Point).Select()
                                'BFSP
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("M" & Point).Value = ""
                                Else
                                    .Range("M" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 9
                                .Range("N" & Point).Select()
                                'Totals
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("N" & Point).Value = ""
                                Else
                                    .Range("N" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 10
                                .Range("C" & Point).Select()
                                'Rebate Amount
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("C" & Point).Value = ""
                                Else
                                    .Range("C" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 11
                                .Range("D" & Point).Select()
                                'L2M Cash Rebate
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("D" & Point).Value = ""
                                Else
                                    .Range("D" & Point).Value = mMileRebateAmount(i, j)
                                End If

                            Case 12
                                .Range("E" & Point).Select()
                                'Paid by STS
                                If mMileRebateAmount(i, j) = 0 Then
                                    .Range("E" & Point).Value = ""
                                Else
                                    .Range("E" & Point).Value = mMileRebateAmount(i, j)
                                End If

                        End Select

                    Next
                Next
                ' A3 is written only after all 24 rows are filled, with the class's
                ' ColARow3ActualOutlays value.
                .Range("A3").Value = ColARow3ActualOutlays
                ' Leaves the selection at the top of the sheet once filling is done.
                .Range("A1").Select()
            End With
        Catch ex As Exception
            ' Hands any Excel or conversion error to the shared Rethrow helper, so the caller
            ' receives it.
            WIC.Common.Utilities.Rethrow(ex)
        End Try

    End Sub


End Class
